' Shows a help topic, or opens it for editing, in a modal dialog that hosts a web browser. Each
' Show or Edit method first sizes the form, then navigates to an address made by WebHosts.Map plus
' query parameters, then blocks in ShowDialog. The dialog closes on Escape or through the link
' label, and pressing the mouse on the form drags the window.
Imports System.Windows.Forms

Public Class frmHelp

    Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте любую инициализацию после вызова InitializeComponent().

    End Sub
    ''' <summary>
    ''' Sizes the dialog to 70% of the primary screen's width and 80% of its height. For example, a
    ''' 1920 by 1080 screen gives 1344 by 864.
    ''' </summary>
    Private Sub Fit()
        Dim h As Integer = Screen.PrimaryScreen.Bounds.Height * 0.8
        Dim w As Integer = Screen.PrimaryScreen.Bounds.Width * 0.7

        Me.Width = w
        Me.Height = h
    End Sub

    Public Sub ShowHelp(ByVal id As Integer)
        Fit()
        webBrowser.Navigate(WebHosts.Map("http://help.example/pos/help/?topic=") & id)
        Me.ShowDialog()
    End Sub

    Public Sub ShowHelp(ByVal id As Integer, ByVal scope As Integer)
        Fit()
        ' The scoped form passes the number as id together with scope, while the single-value form
        ' passes it as topic.
        webBrowser.Navigate(WebHosts.Map("http://help.example/pos/help/?id=") & id & "&scope=" & scope)
        Me.ShowDialog()
    End Sub

    Public Sub EditHelp(ByVal id As Integer)
        Fit()
        webBrowser.Navigate(WebHosts.Map("http://help.example/pos/help/?topic=") & id & "&edit=1")
        Me.ShowDialog()
    End Sub

    Public Sub EditHelp(ByVal id As Integer, ByVal scope As Integer)
        Fit()
        webBrowser.Navigate(WebHosts.Map("http://help.example/pos/help/?id=") & id & "&scope=" & scope & "&edit=1")
        Me.ShowDialog()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Escape closes the dialog, and returning True marks the key as handled. Every other key
        ' goes to the base handling.
        If keyData = Keys.Escape Then
            Me.Close()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub frmHelp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        NativeMethods.DragWindow(Me.Handle)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub
End Class
