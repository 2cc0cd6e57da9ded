' Shows a modal list of error messages taken from exceptions, a string collection or a string
' list. Each public ShowErrors overload re-enters itself on the primary window's thread through
' Invoke when called from another thread. On the UI thread it creates the form, fills the list and
' shows it modally, and disposes the form once it closes. List items are owner-drawn with word
' wrap, and a link copies all messages to the clipboard.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Text
Imports DevExpress.Utils

Public Class frmCompleteErrors
    ''' <summary>
    ''' Only each exception's message is listed; stack traces and inner exceptions are not shown.
    ''' </summary>
    Private Sub ShowErrorsList(ByVal sc As List(Of Exception))
        For Each s As Exception In sc
            Me.lstProblems.Items.Add(s.Message)
        Next
        ShowDialog()
    End Sub

    Private Sub ShowErrorsList(ByVal sc As System.Collections.Specialized.StringCollection)
        For Each S As String In sc
            Me.lstProblems.Items.Add(S)
        Next
        ShowDialog()
    End Sub

    Private Sub ShowErrorsList(ByVal sc As List(Of String))
        For Each s As String In sc
            Me.lstProblems.Items.Add(s)
        Next
        ShowDialog()
    End Sub

    Public Shared Sub ShowErrors(ByVal sc As List(Of String))
        ' Invoke blocks the calling thread until the dialog is closed on the UI thread, because
        ' the delegate re-enters this same method there.
        If Program.PrimaryWindow.InvokeRequired Then
            Dim d As New ShowErrorsCall3(AddressOf ShowErrors)
            Program.PrimaryWindow.Invoke(d, New Object() {sc})
        Else
            Using w As New frmCompleteErrors
                w.ShowErrorsList(sc)
            End Using
        End If
    End Sub

    Public Shared Sub ShowErrors(ByVal sc As List(Of Exception))
        If Program.PrimaryWindow.InvokeRequired Then
            Dim d As New ShowErrorsCall(AddressOf ShowErrors)
            Program.PrimaryWindow.Invoke(d, New Object() {sc})
        Else
            Using w As New frmCompleteErrors
                w.ShowErrorsList(sc)
            End Using
        End If
    End Sub

    Public Shared Sub ShowErrors(ByVal sc As System.Collections.Specialized.StringCollection)
        If Program.PrimaryWindow.InvokeRequired Then
            Dim d As New ShowErrorsCall2(AddressOf ShowErrors)
            Program.PrimaryWindow.Invoke(d, New Object() {sc})
        Else
            Using w As New frmCompleteErrors
                w.ShowErrorsList(sc)
            End Using
        End If
    End Sub

    Private Delegate Sub ShowErrorsCall(ByVal sc As List(Of Exception))
    Private Delegate Sub ShowErrorsCall2(ByVal sc As System.Collections.Specialized.StringCollection)
    Private Delegate Sub ShowErrorsCall3(ByVal sc As List(Of String))
    Private Delegate Sub ShowErrorsListCall(ByVal sc As List(Of Exception))

    ''' <summary>
    ''' Height is measured with wrapping to the client width, so long messages get rows tall enough
    ''' for the multi-line drawing below; 5 pixels of padding are added.
    ''' </summary>
    Private Sub lstProblems_MeasureItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles lstProblems.MeasureItem
        Dim listBox As ListBoxControl = DirectCast(sender, ListBoxControl)
        Dim s As String = listBox.GetItemText(e.Index)

        Dim size As Size = TextUtils.GetStringSize(e.Graphics, s, listBox.Appearance.Font, StringFormat.GenericDefault, listBox.ClientRectangle.Width)

        e.ItemHeight = size.Height + 5
    End Sub

    Private Sub lstProblems_DrawItem(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.ListBoxDrawItemEventArgs) Handles lstProblems.DrawItem
        Dim listBox As ListBoxControl = DirectCast(sender, ListBoxControl)

        e.Appearance.DrawBackground(e.Cache, e.Bounds)

        StringPainter.Default.DrawString(e.Cache, e.Appearance, listBox.GetItemText(e.Index), e.Bounds, TextOptions.DefaultOptionsMultiLine)

        ' Marking the event handled stops the default single-line painting from drawing over the
        ' wrapped text.
        e.Handled = True
    End Sub

    Private Sub lnkCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkCopy.Click
        Dim s As String = ""
        For Each obj As String In Me.lstProblems.Items
            ' Joins the items with line breaks and no separator before the first; for items "a"
            ' and "b" the result is "a", a newline, then "b".
            s &= If(s = "", "", vbNewLine) & obj
        Next
        ' A failure to clear the clipboard is ignored; only a failure to set the text is reported
        ' to the user.
        Try
            Clipboard.Clear()
        Catch ex As Exception
        End Try
        Try
            Clipboard.SetText(s)
        Catch ex As Exception
            UI.Error("Не удалось скопировать сообщения в буфер обмена из-за ошибки: " & ex.Message, Nothing)
        End Try
    End Sub

End Class
