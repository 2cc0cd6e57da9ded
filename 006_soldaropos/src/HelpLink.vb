Public Class HelpLink
    Public Sub New()

        ' Этот вызов является обязательным для конструктора Windows Forms.
        InitializeComponent()

        ' Добавьте любую инициализацию после вызова InitializeComponent().

    End Sub

    Private c_topic As Integer = 0

    Public Property Topic() As Integer
        Get
            Return c_topic
        End Get
        Set(ByVal value As Integer)
            c_topic = value
        End Set
    End Property

    ''' <summary>
    ''' Topic defaults to 0, which makes a click do nothing. Otherwise each click opens a new modal
    ''' help window.
    ''' </summary>
    Private Sub HelpLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Me.LinkClicked
        If Topic = 0 Then Exit Sub

        Dim hlp As New frmHelp
        hlp.ShowHelp(Topic)
    End Sub
End Class
