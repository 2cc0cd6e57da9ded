' Lists the request templates attached to the security right chosen in CtrlRights1, and lets the
' user add, edit and delete them. Picking a right stores it in c_current, switches the Add and
' Delete buttons on or off and fills the grid through LoadItems. Each grid row's Tag holds its
' template ID, which the edit and delete handlers read back. A successful add, edit or delete
' calls LoadItems again so the grid matches the database.
Imports Xceed.Utils.Collections
Imports Xceed.Grid
Imports taa.ui

Public Class frmSecurutyTemplates

    ''' <summary>
    ''' The right currently picked in CtrlRights1, or Nothing before any pick. LoadItems reads
    ''' c_current.ID, so it must only run while this is set.
    ''' </summary>
    Private c_current As RightsDefinitions.RightGroup.Right

    ''' <summary>
    ''' A Nothing selection disables both buttons and empties the grid instead of querying.
    ''' </summary>
    Private Sub CtrlRights1_RightSelected(ByVal r As RightsDefinitions.RightGroup.Right) Handles CtrlRights1.RightSelected
        c_current = r
        If c_current IsNot Nothing Then
            Me.btnAdd.Enabled = True
            Me.btnDelete.Enabled = True
            Me.LoadItems()
        Else
            Me.btnAdd.Enabled = False
            Me.btnDelete.Enabled = False
            Me.grdItems.DataRows.Clear()
        End If
    End Sub

    Private Sub LoadItems()
        ' Single quotes in the right ID are doubled so the ID stays inside the SQL literal. Rows
        ' come back sorted by stmpPriority, so the grid shows templates in priority order.
        Dim rr As soldaro.services.SessionReader = Session.ExecuteReader("select * from dbo.security_RequestTemplates where stmpRight = '" & Replace(c_current.ID, "'", "''") & "' order by stmpPriority", False, Nothing)
        ' BeginInit and EndInit wrap the clear and refill so the grid is rebuilt as one update.
        Me.grdItems.BeginInit()
        Me.grdItems.DataRows.Clear()
        While rr.Read
            Dim dr As DataRow = Me.grdItems.DataRows.AddNew
            ' The raw template ID kept in Tag is what EditTemplate and btnDelete_Click read.
            dr.Tag = rr.Item("stmpID")
            dr.Cells("itmID").Value = CInt(rr.Item("stmpID"))
            If Not IsDBNull(rr.Item("whName")) Then dr.Cells("itmWH").Value = CStr(rr.Item("whName"))
            If Not IsDBNull(rr.Item("otdName")) Then dr.Cells("itmDevision").Value = CStr(rr.Item("otdName"))
            If Not IsDBNull(rr.Item("srcManager")) Then dr.Cells("itmManager").Value = CStr(rr.Item("srcManager"))
            ' A positive destination manager id shows that manager's name. Zero or less shows a
            ' fixed label for any manager.
            If rr.Item("stmpDestManager") > 0 Then
                dr.Cells("itmDest").Value = CStr(rr.Item("destManager"))
            Else
                dr.Cells("itmDest").Value = "Любой"
            End If
            If Not IsDBNull(rr.Item("stmpTill")) Then dr.Cells("itmTill").Value = CDate(rr.Item("stmpTill"))
            dr.Cells("itmCreated").Value = CDate(rr.Item("stmpCreated"))
            dr.Cells("itmAuthor").Value = CStr(rr.Item("Author"))

            ' Commits the row started by AddNew.
            dr.EndEdit()
        End While
        rr.Close()
        Me.grdItems.EndInit()
    End Sub

    Private Sub frmSecurutyTemplates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CtrlRights1.OnlyWithRequests = True
        Me.CtrlRights1.SetSecurytyElement(Nothing)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A double-click on any of the listed cells opens the template whose ID is in that cell's
    ''' parent row Tag, using late binding on sender. The grid is reloaded only when Edit returns
    ''' True.
    ''' </summary>
    Private Sub EditTemplate(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, _
                                                                        celldataRowTemplate1Column11.DoubleClick, _
                                                                        celldataRowTemplate1Column12.DoubleClick, _
                                                                        celldataRowTemplate1Column13.DoubleClick, _
                                                                        celldataRowTemplate1Column14.DoubleClick, _
                                                                        celldataRowTemplate1Column15.DoubleClick, _
                                                                        celldataRowTemplate1Column16.DoubleClick, _
                                                                        celldataRowTemplate1Column17.DoubleClick
        Dim frm As New SecurityRequestTemplates(CInt(sender.ParentRow.Tag), Nothing)
        If frm.Edit Then Me.LoadItems()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If c_current Is Nothing Then
            UI.Warning("Нужно выбрать объект для формирования шаблона", Nothing)
            Return
        End If
        ' Passes ID 0 and sets Right to the selected right's ID.
        Dim frm As New SecurityRequestTemplates(0, Nothing) With {.Right = c_current.ID}
        If frm.Edit Then Me.LoadItems()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Me.grdItems.SelectedRows.Count = 0 Then Exit Sub
        Dim toDelete As String = ""
        ' Only DataRow entries add to the list. For example, rows tagged 5 and 9 give "5,9", which
        ' becomes the IN list of the delete statement.
        For Each dr In Me.grdItems.SelectedRows
            If TypeOf dr Is DataRow Then
                toDelete &= If(toDelete = "", "", ",") & dr.Tag
            End If
        Next
        If toDelete <> "" Then
            If UI.QuestionImportant("Вы действительно хотите удалить выбранные шаблоны запросов?", Nothing) Then
                Session.Execute("delete from [dbo].[SecurityRequestTemplates] where [stmpID] in (" & toDelete & ")", False, Nothing)
                ' Failure is detected through Session.LastException, not a thrown exception. On
                ' failure the error is shown and the grid is not reloaded.
                If Session.LastException Is Nothing Then
                    Me.LoadItems()
                Else
                    UI.Error(Session.LastException, Nothing)
                End If
            End If
        End If
    End Sub
End Class
