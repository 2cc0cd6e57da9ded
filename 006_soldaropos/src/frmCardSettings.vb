' Lists card settings records in a grid and opens a CardSettings dialog to create or edit them.
' LoadItems fills the grid from dbo.card_Settings on form load, on Refresh, and after a dialog's
' Edit returns True. Each row keeps its casID in Tag, so double-clicking a row's cells can open
' that record.
Imports System.Data.SqlClient
Imports soldaro.services

Public Class frmCardSettings

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click

        LoadItems()

    End Sub

    Private Sub LoadItems()

        Dim R As SessionReader = Program.Session.ExecuteReader("select * from dbo.card_Settings order by [casID] desc", False, Nothing)

        Dim kRow As Xceed.Grid.DataRow

        ' BeginInit/EndInit wrap the whole rebuild so the grid updates once rather than per row.
        grdItems.BeginInit()

        ' Clearing first means a reload replaces the rows instead of appending duplicates.
        grdItems.DataRows.Clear()
        Do While R.Read
            kRow = grdItems.DataRows.AddNew()
            ' The double-click handler reads this Tag to get the record id.
            kRow.Tag = R("casID")
            kRow.Cells("itmID").Value = CInt(R("casID"))
            kRow.Cells("itmTitle").Value = CStr(R("casTitle"))
            ' Null names leave the cell empty; casTitle and the dates are converted without a null
            ' check.
            If Not IsDBNull(R("whName")) Then kRow.Cells("itmDev").Value = CStr(R("whName"))
            If Not IsDBNull(R("otdName")) Then kRow.Cells("itmOtd").Value = CStr(R("otdName"))
            kRow.Cells("itmBegin").Value = CDate(R("casBegin"))
            kRow.Cells("itmEnd").Value = CDate(R("casEnds"))
            kRow.EndEdit()
        Loop
        R.Close()

        grdItems.EndInit()

    End Sub

    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click

        ' Passes 0 instead of a row's casID, as EditIt does.
        Dim dlg As New CardSettings(0, Nothing)

        If dlg.Edit() Then LoadItems()

    End Sub

    Private Sub EditIt(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick,
                                                                 celldataRowTemplate1Column11.DoubleClick,
                                                                 celldataRowTemplate1Column12.DoubleClick,
                                                                 celldataRowTemplate1Column13.DoubleClick,
                                                                 celldataRowTemplate1Column14.DoubleClick,
                                                                 celldataRowTemplate1Column15.DoubleClick

        ' The sender is late-bound: its ParentRow is the grid row whose Tag LoadItems set to
        ' casID.
        Dim dlg As New CardSettings(CInt(sender.ParentRow.Tag), Nothing)

        If dlg.Edit() Then LoadItems()

    End Sub

    Private Sub frmCardSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadItems()

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

    End Sub
End Class
