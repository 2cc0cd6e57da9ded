Imports System.Windows.Forms
Imports Xceed.Grid
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.pos
Imports taa.ui

''' <summary>
''' Форма журнала документов
''' </summary>
Public Class frmDocuments

    ''' <summary>
    ''' Shows a journal of documents from dbo.documents_Journal in a grid, narrowed by five SQL
    ''' condition fragments held in c_filter and joined into one clause by mdlSQL.GetFilter. Load
    ''' sets the access-based fragments (divisions and permitted document types). The status radio
    ''' buttons and date pickers feed fragments 0 and 1 through SetFilter, and the search box feeds
    ''' fragment 4. Every path ends in LoadItems, which rebuilds the grid. c_loading stays True
    ''' until the first load finishes, so radio-button changes before then do not reload.
    ''' </summary>
    Dim c_loading As Boolean = True
    ''' <summary>
    ''' Slots are indexed as listed in SetFilter. Slots 2 and 3 are set only in Load, slot 4 only by
    ''' a search, and slots 0 and 1 are rewritten on every SetFilter call.
    ''' </summary>
    Dim c_filter() As String = {"", "", "", "", ""}

    ''' <summary>
    ''' Устанавливает условия отбора
    ''' </summary>
    Private Sub SetFilter()

        '[0] - общий фильтр (отображаются доступные все или доступные на согласовании или согласованные)
        '[1] - по дате
        '[2] - по подразделению
        '[3] - по типу документа
        '[4] - по значению поиска

        Me.c_filter(1) = ""

        ' Delete stays hidden unless drafts are shown, in line with the delete statement, which
        ' only removes rows with docStatus = 0.
        Me.btnDelete.Visible = False
        Me.sipDel.Visible = False

        If Me.rbtDraft.Checked Then
            Me.c_filter(0) = "docStatus = 0"

            Me.btnDelete.Visible = True
            Me.sipDel.Visible = True

        ElseIf Me.rbtInWork.Checked Then
            Me.c_filter(0) = "docStatus = 1"

        Else
            ' If neither of these buttons is checked, fragment 0 keeps its previous value while
            ' the date range below still applies.
            If Me.rbtAccepted.Checked Then
                Me.c_filter(0) = "docStatus = 2"

            ElseIf Me.rbtDiscarded.Checked Then
                Me.c_filter(0) = "docStatus = 3"
            End If

            ' Both dates are formatted as yyyyMMdd with the invariant culture, so the text does
            ' not depend on the user's locale. The end bound gets 23:59:59 so that documents
            ' accepted during the whole last day are included.
            Me.c_filter(1) = String.Format("[docAccepted] between '{0}' and '{1} 23:59:59'", Me.calBegin.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture), Me.calEnd.Value.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture))
        End If

    End Sub

    '''<summary>
    ''' Загружает список документов
    ''' </summary>
    Private Sub LoadItems()

        Me.SetFilter()
        ' Rows come newest first by docID.
        Dim reader = program.Session.ExecuteReader(String.Format("select * from dbo.documents_Journal {0} order by [docID] desc", mdlSQL.GetFilter(Me.c_filter)), False, Nothing)
        Try
        ' The Finally block closes the reader and ends the grid update even if a cast fails
        ' partway through.
        Me.grdItems.BeginInit()
        Me.grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow

        While reader.Read()
            row = Me.grdItems.DataRows.AddNew()
            ' Tag keeps docID for OpenDoc and GetSelected.
            row.Tag = reader.Item("docID")
            row.Cells("itmID").Value = CInt(reader.Item("docID"))
            row.Cells("itmFirm").Value = CStr(reader.Item("orgName"))
            row.Cells("itmType").Value = CStr(reader.Item("dscName"))
            row.Cells("itmNumber").Value = CInt(reader.Item("docNumber"))
            row.Cells("itmDate").Value = CDate(reader.Item("docDate"))
            row.Cells("itmComment").Value = CStr(reader.Item("docComment"))

            ' docAccepted holds the decision time for both outcomes. Status 2 puts it in the
            ' signed column and any other status in the discarded column. The reason is read only
            ' when docAccepted is set.
            If Not IsDBNull(reader.Item("docAccepted")) Then
                If (reader.Item("docStatus") = 2) Then
                    row.Cells("itmSigned").Value = CDate(reader.Item("docAccepted"))
                Else
                    row.Cells("itmDiscarded").Value = CDate(reader.Item("docAccepted"))
                End If

                row.Cells("itmReason").Value = CStr(reader.Item("docReason"))
            End If

            row.Cells("itmAuthor").Value = CStr(reader.Item("mngName"))
            row.Cells("itmDevision").Value = CStr(reader.Item("whName"))
            row.EndEdit()
        End While

        Finally
        reader.Close()
        Me.grdItems.EndInit()
        End Try

    End Sub

    Private Sub frmDocuments_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        'Рассчитываем доступ
        'Если нет полного доступа, то
        If Rights.GetRight("docf_full") <> "True" Then
            'отфильтровываем данные по подразделениям, которыми владеет пользователь/или пользователь им руководит
            Me.c_filter(2) = "([docDevisioin] in (select [devmDeivision] from [dbo].[DevisionManagers] where [devmManager] = suser_sname() and [devmRole] in (5,9,22,11,14,24,1) and getdate() between [devmBegins] and [devmEnds]) or [docOwner] = suser_sname())"
        End If

        Dim str As String = ""
        For Each doctype As ext.DocumentType In ext.DocumentType.Types
            ' Only types whose create right is "True" are collected. For example, rights for types
            ' 3 and 7 give str "3,7" and fragment 3 "[docType] in (3,7)".
            If Rights.GetRight("docf_create_" + CStr(doctype.ID)) = "True" Then
                str = str + If(str = "", "", ",") + CStr(doctype.ID)
            End If
        Next

        If str = "" Then
            ' The condition 1=2 never holds, so a user with no permitted types sees an empty
            ' journal.
            Me.c_filter(3) = "1=2"
        Else
            Me.c_filter(3) = "[docType] in (" + str + ")"
        End If

        Me.LoadItems()
        Me.c_loading = False
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Me.LoadItems()
    End Sub

    Private Sub OpenDoc(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick,
        celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick

        ' The sender is the double-clicked cell, and the Tag of its parent row holds docID.
        Dim doc As New ext.Documents(CInt(sender.ParentRow.Tag), Nothing)
        doc.Open()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub rbtDraft_CheckedChanged(sender As Object, e As EventArgs) Handles rbtAccepted.CheckedChanged, rbtDiscarded.CheckedChanged, rbtDraft.CheckedChanged, rbtInWork.CheckedChanged
        'показываем/прячем отборные поля

        Me.calBegin.Enabled = Me.rbtAccepted.Checked Or Me.rbtDiscarded.Checked
        Me.calEnd.Enabled = Me.rbtAccepted.Checked Or Me.rbtDiscarded.Checked

        Me.itmAccepted.Visible = False
        Me.itmSigned.Visible = False
        Me.itmDiscarded.Visible = False
        Me.itmReason.Visible = False
        Me.itmSigned.Visible = False

        If Me.rbtDiscarded.Checked Then
            Me.itmReason.Visible = True
            Me.itmDiscarded.Visible = True
        ElseIf Me.rbtAccepted.Checked Then
            Me.itmSigned.Visible = True
        End If

        ' Switching radio buttons raises CheckedChanged on both the unchecked and the checked
        ' button. Returning on the unchecked one makes the journal load once per switch.
        If sender.Checked = False Then Return
        If Me.c_loading Then Return

        Me.LoadItems()
    End Sub

    Private Function GetSelected() As String
        Dim ret As String = ""

        For Each o As Object In Me.grdItems.SelectedRows
            If TypeOf o Is Xceed.Grid.DataRow Then
                ' Only data rows contribute their Tag. For example, selected rows with IDs 12 and
                ' 15 give "12,15".
                ret = ret & (If(ret = "", "", ",") & o.Tag)
            End If
        Next

        Return ret
    End Function


    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim selected As String = Me.GetSelected()

        If selected <> "" Then
            If UI.Question("Вы действительно хотите удалить выбранные документы?", Nothing) Then
                ' Because of the status check, selected documents that are not drafts are left in
                ' place.
                program.Session.Execute(String.Format("delete from [dbo].[Documents] where [docID] in ({0}) and docStatus = 0", selected), False, Nothing)
                ' Failure is read from LastException. The grid reloads only on success.
                If program.Session.LastException Is Nothing Then
                    Me.LoadItems()
                Else
                    UI.Error(program.Session.LastException, Nothing)
                End If
            End If
        Else
            UI.Warning("Не выбраны документы для удаления", Nothing)
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' The condition stays in slot 4 for later reloads until the next search replaces it.
        Me.c_filter(4) = mdlSQL.GetSearchConditionByMultyField(Me.txtSearch.Text, "docID,dscName,docNumber,docComment,mngName,whName")

        Me.LoadItems()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter runs the search, and marking the key handled stops the text box from
            ' processing it further.
            e.Handled = True
            Me.btnSearch.PerformClick()
        End If
    End Sub
End Class
