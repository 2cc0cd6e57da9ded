''' <summary>Asks for a period; OK closes with DialogResult.OK.</summary>
Public Class frmDateSelector
    Public ReadOnly Property Begin As Date
        Get
            Return calBegin.Value.Date
        End Get
    End Property

    Public ReadOnly Property [End] As Date
        Get
            Return calEnd.Value.Date
        End Get
    End Property
End Class
