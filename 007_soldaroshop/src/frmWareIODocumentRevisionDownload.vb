Partial Public Class frmWareIODocumentRevisionDownload

    ''' <summary>
    ''' The designer hides the control box, so the form shows the user no close button.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()

        'Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

End Class
