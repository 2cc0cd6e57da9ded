' Shows the history records of one revision entry in a grid and lets the current user change the
' counts of records they made. ShowHistory stores the counter and entry first, then LoadItems
' fills the grid from them, and only then is the form shown modally. Each row's Tag keeps its
' recID, which the edit handler uses to write the new count back to the database.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL
Imports taa.ui

Public Class frmElementHistory

    Dim c_entry As Integer
    Dim c_counter As Counter

    Private Sub frmElementHistory_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Public Sub ShowHistory(ByVal c As Counter, ByVal entry As Integer)
        c_entry = entry
        c_counter = c
        LoadItems()
        ' ShowDialog blocks until the form closes by Escape or the close link.
        Me.ShowDialog()
    End Sub

    Private Sub LoadItems()
        ' The order by recID lists records in recID order.
        Dim rsHistory As SessionReader = c_counter.Session.ExecuteReader("select * from shop_RevisionEntryHistory where recEntry = " & c_entry & " order by recID", False, Nothing)
        Dim grdRow As Xceed.Grid.DataRow
        While (rsHistory.Read())
            grdRow = grdItems.DataRows.AddNew
            grdRow.Tag = rsHistory.Item("recID")
            grdRow.Cells.Item("itmManager").Value = CStr(rsHistory.Item("mngName"))
            ' If recPlaceID is not among the known places, the place cell stays empty.
            If (Place.Places.Contains(CStr(rsHistory.Item("recPlaceID")))) Then
                Dim PlaceCurrent As Place = Place.Places(CInt(CStr(rsHistory.Item("recPlaceID"))))
                grdRow.Cells.Item("itmPlace").Value = PlaceCurrent.PlacePath
            End If
            With grdRow.Cells.Item("itmCount")
                ' The count is rounded to two decimals with midpoints going away from zero, so
                ' 2.125 becomes 2.13.
                .Value = CDbl(Math.Round(rsHistory.Item("recCount"), 2, MidpointRounding.AwayFromZero))
                ' Records whose mngUID differs from the current login are read-only, so only the
                ' user's own counts can be edited.
                If c_counter.Session.CurrentLogin.Login <> rsHistory.Item("mngUID") Then
                    .ReadOnly = True 'запрет на редактирование чужих записей
                End If
            End With
            grdRow.Cells.Item("itmDate").Value = CDate(rsHistory.Item("recDate"))
            grdRow.EndEdit()
        End While
        rsHistory.Close()
    End Sub

    Private Sub celldataRowTemplate1Column12_EditLeft(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column12.EditLeft
        ' Tag holds the recID stored by LoadItems.
        Dim h_entry As Integer = sender.ParentRow.Tag
        Dim u As New SQL.classSQLCollection
        Dim coun As Double = sender.Value
        If coun = 0 Then coun = 0
        With u
            .Add("[recCount]", coun, False)
        End With
        c_counter.Session.Execute("update [dbo].[RevisionCount] " & u.UpdateData & " where [recID] = " & h_entry, False, Nothing)
        ' A failed update is detected through LastException and reported with an error message.
        If c_counter.Session.LastException IsNot Nothing Then
            UI.Error("Ошибка при правке значения", Nothing)
        End If
    End Sub

    Private Sub lnkClose_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClose.LinkClicked
        Me.Close()
    End Sub

End Class
