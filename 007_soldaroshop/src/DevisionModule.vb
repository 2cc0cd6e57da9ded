''' <summary>All divisions by ID, read once per program run.</summary>
Public Module DevisionModule
    Private c_devisions As Dictionary(Of Integer, Devision)
    Public ReadOnly Property Devisions As Dictionary(Of Integer, Devision)
        Get
            If c_devisions Is Nothing Then c_devisions = Devision.GetDevisions()
            Return c_devisions
        End Get
    End Property
End Module
