Partial Public Class DevisionManagers
    ''' <summary>Assigns the employee (by login) to this division role and stores the assignment.</summary>
    Public Function CreateManager(m As soldaro.pos.Manager) As Boolean
        Manager = m.UID
        Return Save()
    End Function
End Class
