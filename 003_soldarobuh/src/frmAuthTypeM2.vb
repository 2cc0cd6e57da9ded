''' <summary>
''' Dialog for the M-2 goods-receipt authority.
''' </summary>
Public Class frmAuthTypeM2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
