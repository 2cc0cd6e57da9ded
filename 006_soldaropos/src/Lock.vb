''' <summary>
''' Holds a document (an order, a work order) for one user while it is open, in table ObjectLocks
''' (one row per object). A lock held by another user refuses with a message naming the holder.
''' </summary>
Public Module Lock
    Public Enum LockObjectType
        Orders = 0
        Naryads = 1
    End Enum

    Public Function LockIt(type As Integer, id As Integer) As Boolean
        Dim s = Program.Session
        Const holderSql = "select [lckUser] from [dbo].[ObjectLocks] where [lckType] = @p0 and [lckObject] = @p1"
        Dim holder = s.QueryValue(holderSql, type, id)
        If holder Is Nothing OrElse IsDBNull(holder) Then
            s.QueryExecute("insert into [dbo].[ObjectLocks] ([lckType], [lckObject], [lckUser], [lckComputer], [lckDate]) values (@p0, @p1, suser_sname(), @p2, getdate())", type, id, GlobalAutentification.CompName)
            If s.LastException Is Nothing Then Return True
            holder = s.QueryValue(holderSql, type, id)
            If holder Is Nothing OrElse IsDBNull(holder) Then UI.Error(s.LastException, Nothing) : Return False
        End If
        If String.Equals(CStr(holder), s.CurrentLogin.Login, StringComparison.OrdinalIgnoreCase) Then Return True
        UI.Warning("Документ открыт для изменения пользователем <b>" & CStr(holder) & "</b>", Nothing)
        Return False
    End Function

    Public Sub UnLock(type As Integer, id As Integer)
        Program.Session.QueryExecute("delete from [dbo].[ObjectLocks] where [lckType] = @p0 and [lckObject] = @p1 and [lckUser] = suser_sname()", type, id)
    End Sub
End Module

''' <summary>Cash output type codes (CashOutputs.outType) handled by the pos.</summary>
Public Enum CashOutputTypes
    ExchangeOrdersExEnd = 55
End Enum
