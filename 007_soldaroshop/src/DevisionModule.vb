''' <summary>All divisions by ID, read once per program run.</summary>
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

    Default Public Shadows Property Item(id As Integer) As Devision
        Get
            Return If(id = 0, DevisionServices.CurrentDevision, MyBase.Item(id))
        End Get
        Set(value As Devision)
            MyBase.Item(id) = value
        End Set
    End Property
End Class
