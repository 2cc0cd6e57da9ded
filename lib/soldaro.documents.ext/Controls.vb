Namespace soldaro.documents.ext

    ''' <summary>A document's signing chain: each signer by level with its answer.</summary>
    Public Class SignFlowControl
        Inherits UserControl

        ''' <summary>
        ''' Fills the whole control; clicking a cell selects the whole row.
        ''' </summary>
        Private ReadOnly lst As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HeaderStyle = ColumnHeaderStyle.Nonclickable}

        Public Sub New()
            MinimumSize = New Size(300, 120)
            For Each c In {"Уровень", "Сотрудник", "Решение", "Дата", "Комментарий"}
                ' The signer and comment columns get 160 px; the others get 80.
                lst.Columns.Add(c, If(c = "Сотрудник" OrElse c = "Комментарий", 160, 80))
            Next
            Controls.Add(lst)
        End Sub

        Public Sub SetDocument(doc As Documents)
            ' Redraw is suspended while the rows are rebuilt and resumed by EndUpdate.
            lst.BeginUpdate()
            lst.Items.Clear()
            For Each c In doc.Chains
                ' AnswerStatus indexes both the text and colour arrays, so it must be 0–2: 0 is
                ' waiting/black, 1 is signed/green, 2 is refused/red. An unanswered step
                ' (Date.MinValue) shows an empty date.
                lst.Items.Add(New ListViewItem({CStr(c.Level), c.ManagerName, {"Ожидает", "Согласовано", "Отклонено"}(c.AnswerStatus),
                                               If(c.Answered = Date.MinValue, "", c.Answered.ToString("g")), c.Memo}) With {
                                               .ForeColor = {Color.Black, Color.Green, Color.Red}(c.AnswerStatus)})
            Next
            lst.EndUpdate()
        End Sub
    End Class

    ''' <summary>A link to the document's attached files (file store, type 9), opening them for editing.</summary>
    Public Class ctrlDocumentAttachments
        Inherits UserControl

        ''' <summary>
        ''' Passed with the document GUID to select the store's file set.
        ''' </summary>
        Public Const FileType As Integer = 9
        Private ReadOnly lnk As New LinkLabel With {.Dock = DockStyle.Fill, .Text = "Вложения", .AutoSize = True}
        Private c_doc As Documents

        Public Sub New()
            Controls.Add(lnk)
            AddHandler lnk.LinkClicked, Sub()
                                            ' Clicks made before SetDocument do nothing.
                                            If c_doc Is Nothing Then Return
                                            Dim fc As New soldaro.store.FileContainer(c_doc.GUID, FileType)
                                            fc.Open()
                                            ' The count is redrawn from the same container after
                                            ' Open returns.
                                            ShowCount(fc)
                                        End Sub
        End Sub

        Public Sub SetDocument(doc As Documents)
            c_doc = doc
            ShowCount(New soldaro.store.FileContainer(doc.GUID, FileType))
        End Sub

        Private Sub ShowCount(fc As soldaro.store.FileContainer)
            ' When the store reports an error, the count is left off rather than shown as zero.
            lnk.Text = If(fc.LastError Is Nothing, "Вложения (" & fc.Files.Count & ")", "Вложения")
        End Sub
    End Class
End Namespace
