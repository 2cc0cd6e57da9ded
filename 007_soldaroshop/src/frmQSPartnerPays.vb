' Shows quick-service partner payments in a grid and lets the user refresh, add, open and delete
' them. LoadItems runs on form load, on refresh and after a successful delete, and it rebuilds the
' shared filter array before each query. Each grid row's Tag holds the payment ID, and both
' double-click opening and multi-row deletion read it back. Opening first looks for a payment
' window that is already open with the same ID and activates it instead of creating another.
Imports soldaro.pos
Imports lordetra.ui

Public Class frmQSPartnerPays
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Single-element array handed to GetFilter; its one entry is overwritten on every load.
    ''' </summary>
    Private c_filter() As String = {""}
    Private Sub SetFilter()
        ' Any right value other than the exact string "True" limits rows to divisions the current
        ' SQL login manages on today's date.
        If Rights.GetRight("expr_onlymy") <> "True" Then
            c_filter(0) = "otdID in (select devmDeivision from DevisionManagers where devmManager = suser_sname() and getdate() between devmBegins and devmEnds)"
        Else
            c_filter(0) = ""
        End If
    End Sub

    Private Sub LoadItems()
        SetFilter()
        ' Sorted by descending qspyID, so the highest IDs appear at the top.
        Dim reader As services.SessionReader = Session.ExecuteReader(String.Format("select * from dbo.quickservice_PaysJoarnal {0} order by qspyID desc", services.mdlSQL.GetFilter(c_filter)), False, Nothing)
        ' BeginInit and EndInit wrap the whole clear-and-refill so the grid is rebuilt as one
        ' batch.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Dim item As Xceed.Grid.DataRow
        While reader.Read
            item = grdItems.DataRows.AddNew
            item.Tag = reader.Item("qspyID")
            item.Cells("itmID").Value = CInt(reader.Item("qspyID"))
            item.Cells("itmDate").Value = CDate(reader.Item("qspyDate"))
            item.Cells("itmPartner").Value = CStr(reader.Item("qspTitle"))
            item.Cells("itmDev").Value = CStr(reader.Item("whName"))
            item.Cells("itmCont").Value = CInt(reader.Item("qspyContract"))

            ' The sum cell stays empty when the value is null or not greater than zero.
            If Not IsDBNull(reader.Item("qspeSum")) AndAlso reader.Item("qspeSum") > 0 Then
                item.Cells("itmSum").Value = CDbl(reader.Item("qspeSum"))
            End If

            item.Cells("itmAuthor").Value = CStr(reader("mngName"))

            item.EndEdit()
        End While
        Call reader.Close()
        grdItems.EndInit()
    End Sub
    Private Sub BtnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The new payment is created with ID 0 and saved before it is opened, so it opens as a
        ' stored record.
        Dim pays As New QuickServicePays(0, Nothing)
        pays.Devision = DevisionServices.CurrentDevice.Devision

        If pays.Save(Nothing) Then
            pays.Open()
        Else
            lordetra.ui.UI.Error(Session.LastException, Nothing)
        End If
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call LoadItems()
    End Sub

    Private Sub frmQSPartnerPays_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadItems()
    End Sub

    Private Sub OpenPay(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick
        ' The Tag was set to qspyID in LoadItems.
        Dim pID As Integer = sender.ParentRow.Tag
        For Each frm As Form In PrimaryWindow.MdiChildren
            If TypeOf frm Is frmQSPartnerPay Then
                With DirectCast(frm, frmQSPartnerPay)
                    If .Pay.ID = pID Then
                        .Activate()
                        Exit Sub
                    End If
                End With
            End If
        Next

        Dim pay As New QuickServicePays(pID, Nothing)
        pay.Open()
    End Sub


    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim item As Object
        Dim ext As String = ""
        For Each item In grdItems.SelectedRows
            ' Builds a comma-separated ID list; for example, rows tagged 5 and 9 give "5,9".
            If TypeOf item Is Xceed.Grid.DataRow Then ext &= If(ext = "", "", ",") & item.Tag
        Next
        If ext <> "" Then
            If UI.Question("Вы действительно хотите удалить выбранные выплаты?", Nothing) Then
                Session.Execute("delete from [dbo].[QuickServicePays] where [qspyID] in (" & ext & ")", False, Nothing)
                ' Success is judged only by Session.LastException being empty after the delete.
                If Session.LastException Is Nothing Then
                    LoadItems()
                Else
                    UI.Error(Session.LastException, Nothing)
                End If
            End If
        Else
            UI.Error("Не выбораны выплаты для удаления", Nothing)
        End If
    End Sub
End Class
