Partial Public Class frmClientAuthorityServiceFL
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' Controls exist only after InitializeComponent, so use them after this call.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

End Class
