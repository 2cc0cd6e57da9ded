''' <summary>All divisions by ID, read once per program run (and again for a division made since).</summary>
Public Module DevisionModule
    Private c_devisions As DevisionsByID
    Public ReadOnly Property Devisions As DevisionsByID
        Get
            If c_devisions Is Nothing Then c_devisions = New DevisionsByID(Devision.GetDevisions())
            Return c_devisions
        End Get
    End Property
End Module

''' <summary>The divisions by ID; 0 is the current division, as the callers that pass no division mean it.</summary>
Public Class DevisionsByID
    Inherits Dictionary(Of Integer, Devision)

    Public Sub New(all As Dictionary(Of Integer, Devision))
        MyBase.New(all)
    End Sub

    ''' <summary>A division saved since the list was read (made in this run's Подразделения) is read in when asked for.</summary>
    Private Sub ReadNew(id As Integer)
        If id <> 0 AndAlso Not MyBase.ContainsKey(id) Then
            For Each d In Devision.GetDevisions() : MyBase.Item(d.Key) = d.Value : Next
        End If
    End Sub

    Public Shadows Function ContainsKey(id As Integer) As Boolean
        ReadNew(id)
        Return MyBase.ContainsKey(id)
    End Function

    Default Public Shadows Property Item(id As Integer) As Devision
        Get
            ReadNew(id)
            Return If(id = 0, DevisionServices.CurrentDevision, MyBase.Item(id))
        End Get
        Set(value As Devision)
            MyBase.Item(id) = value
        End Set
    End Property
End Class
