Imports soldaro.services

''' <summary>Picks one employee from the Managers list, optionally narrowed by the caller's SQL conditions and a search text.</summary>
Public Class frmManagerSelect
    ''' <summary>
    ''' Caller conditions collect here and are kept across reloads; both setters append to this same
    ''' list.
    ''' </summary>
    Private c_conds As New List(Of String)

    Public Sub SetSearchCondition(cond As String)
        c_conds.Add(cond)
    End Sub

    Public Sub SetConditions(cond As String)
        c_conds.Add(cond)
    End Sub

    Public Function SelectManager() As Manager
        LoadItems()
        If ShowDialog(Program.PrimaryWindow) <> DialogResult.OK Then Return Nothing
        Return TryCast(lstItems.SelectedItem, Manager)
    End Function

    Private Sub LoadItems()
        ' A copy is used so that the search condition is added only for this load and never piles
        ' up in c_conds when Enter reloads repeatedly.
        Dim conds As New List(Of String)(c_conds)
        ' The trimmed text is matched against name, full name and UID through the shared helper.
        If txtSearch.Text.Trim <> "" Then conds.Add(mdlSQL.GetSearchConditionByMultyField(txtSearch.Text.Trim, "mngName,mngFullName,mngUID"))
        lstItems.BeginUpdate()
        lstItems.Items.Clear()
        Dim r = Program.Session.ExecuteReader("select * from [dbo].[Managers] " & mdlSQL.GetFilter(conds.ToArray) & " order by [mngName]", False, Nothing)
        If r IsNot Nothing Then
            While r.Read
                lstItems.Items.Add(New Manager(r))
            End While
            r.Close()
        End If
        lstItems.EndUpdate()
        ' OK is disabled on an empty result, and the first row is preselected so OK or Enter has
        ' something to return.
        btnOK.Enabled = lstItems.Items.Count > 0
        If lstItems.Items.Count > 0 Then lstItems.SelectedIndex = 0
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter reloads the list with the current search text instead of reaching any default
        ' button.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : LoadItems()
    End Sub

    Private Sub Accept(sender As Object, e As EventArgs) Handles btnOK.Click, lstItems.DoubleClick
        If lstItems.SelectedItem IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub
End Class
