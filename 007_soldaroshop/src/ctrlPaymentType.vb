''' <summary>
''' Exposes Title and Description as pass-through properties over the text of Label1 and Label2, so
''' callers set captions without touching the labels.
''' </summary>
Public Class ctrlPaymentType
    Public Property Title As String
        Get
            Return Label1.Text
        End Get
        Set(value As String)
            Label1.Text = value
        End Set
    End Property
    Public Property Description As String
        Get
            Return Label2.Text
        End Get
        Set(value As String)
            Label2.Text = value
        End Set
    End Property
End Class
