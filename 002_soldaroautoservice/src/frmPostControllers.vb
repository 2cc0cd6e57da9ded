' Fills the grid with post controllers (ID, title, IP) read from WorkPostControllers, sorted by
' title. The grid loads when the form opens and again on Refresh. Double-clicking a cell opens
' that record's editor and reloads the grid after a successful edit.
Imports Xceed.Grid
Imports soldaro.services

Public Class frmPostControllers
    ' Загрузка элементов
    Private Sub LoadItems()
        Dim sql As String
        Dim rs As SessionReader
        Dim dr As DataRow

        sql = "select * from [dbo].[WorkPostControllers] order by pcntTitle"

        rs = PublicData.Session.ExecuteReader(sql, False, Nothing)

        grdItems.BeginInit()
        ' Clearing first makes each reload replace the rows instead of appending to them.
        grdItems.DataRows.Clear()

        While rs.Read
            dr = grdItems.DataRows.AddNew
            ' The row Tag keeps the record ID, which EditContr reads back.
            dr.Tag = rs("pcntID")

            dr.Cells("itmID").Value = CInt(rs("pcntID"))
            dr.Cells("itmTitle").Value = CStr(rs("pcntTitle"))
            dr.Cells("itmIP").Value = CStr(rs("pcntIP"))

            dr.EndEdit()
        End While

        rs.Close()

        grdItems.EndInit()
    End Sub

    ' Добавление
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

    End Sub
    ' Событие При загрузке
    Private Sub frmPostControllers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    ' Редактирование
    Private Sub EditContr(ByVal sender As Object, ByVal e As EventArgs) Handles celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        ' The sender is late-bound, and its parent row's Tag is the ID that LoadItems stored.
        Dim cntr As New WorkPostControllers(CInt(sender.ParentRow.Tag), Nothing)
        ' The grid reloads only when Edit returns True.
        If cntr.Edit() Then
            LoadItems()
        End If
    End Sub


End Class
