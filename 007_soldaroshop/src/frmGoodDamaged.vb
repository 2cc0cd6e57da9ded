' Edits one damaged-goods record and lists its stock movements. Edit copies the record into the
' controls through LoadInfo and shows the form modally. SetData checks the fields and writes them
' back into the shared c_good record, and both btnOK and btnAdd use it. LoadIO refills the
' movements grid when its tab is selected and after an add, edit, delete or refresh. User rights,
' read on Load and in LoadInfo, decide which controls are enabled or visible.
Imports taa.ui
Imports taa.ui.UI

Public Class frmGoodDamaged
    ''' <summary>
    ''' Set by Edit and used by every other method, so Edit must run before the form is shown.
    ''' </summary>
    Private c_good As soldaro.shop.GoodsDamaged
    Public Function Edit(ByVal dg As soldaro.shop.GoodsDamaged) As Boolean
        c_good = dg
        LoadInfo()
        ' Returns True only when the dialog result is OK. Only btnOK_Click sets that, after a
        ' successful save, so closing the form any other way gives False.
        Return (Me.ShowDialog(DirectCast(soldaro.pos.Program.PrimaryWindow, System.Windows.Forms.IWin32Window)) = System.Windows.Forms.DialogResult.OK)
    End Function
    Private Sub LoadInfo()
        With c_good
            txtArt.Text = .Art
            txtName.Text = .Name
            numLowPrice.Value = .LowPrice
            numSalePrice.Value = .SalePrice

            txtComment.Text = .Description

            ' Defect images are shown only for records that are not new.
            If .IsNew = False Then
                'Выведем изображения дефекта
                ctrlImages.SetID(.ID, "", "")
            End If
        End With
        ' The form becomes read-only when the damage_createmanual right is not exactly the string
        ' "True", or when Link holds a non-empty Guid. Or evaluates both sides.
        If (soldaro.pos.Rights.GetRight("damage_createmanual") <> "True") Or (c_good.Link <> New System.Guid) Then
            btnOK.Enabled = False
            txtArt.ReadOnly = True
            txtName.ReadOnly = True
            txtComment.ReadOnly = True
            numLowPrice.Enabled = False
            numSalePrice.Enabled = False
            ctrlImages.Enabled = False
        End If
    End Sub
    Private Sub LoadIO()
        ' A new record has no movements, and the grid is left unchanged.
        If c_good.IsNew Then Exit Sub
        ' The record ID is formatted into the SQL text. Rows come back ordered by date, with
        ' manager and warehouse names.
        Dim sel As soldaro.services.SessionReader = Program.Session.ExecuteReader(String.Format("select * from dbo.damaged_IO where [gdioItem] = {0} order by [gdioDate]", c_good.ID), False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While sel.Read
            With grdItems.DataRows.AddNew
                .Tag = sel("gdioID")
                .Cells("itmID").Value = CType(sel("gdioID"), Integer)
                .Cells("itmDate").Value = CType(sel("gdioDate"), Date)
                ' The count is rounded to two decimals away from zero, so 3.125 shows as 3.13.
                .Cells("itmCount").Value = CType(Math.Round(sel("gdioCount"), 2, MidpointRounding.AwayFromZero), Double)
                .Cells("itmAuthor").Value = CType(sel("mngName"), String)
                .Cells("itmDevision").Value = CType(sel("whName"), String)
                .Cells("itmComment").Value = CType(sel("gdioComment"), String)
                ' Rows with a link get a lock icon. The delete statement also leaves these rows
                ' alone.
                If Not IsDBNull(sel("gdioLink")) Then
                    .Cells("itmLock").Value = My.Resources.lock
                End If
                .EndEdit()
            End With
        End While
        sel.Close()
        grdItems.EndInit()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' An unsaved record is validated and saved first, so the new movement can take its ID.
        If c_good.IsNew Then
            If SetData() = False Then Exit Sub
            If c_good.Save(Nothing) = False Then
                UI.Error(Program.Session.LastException, Nothing)
                Exit Sub
            End If
        End If
        ' ID 0 opens a blank movement. The empty Guid link marks it as manual, and it is tied to
        ' this record and the current division.
        With New GoodsDamagedIO(0, Nothing)
            .Link = New System.Guid
            .Item = c_good.ID
            .Devision = DevisionServices.CurrentDevision.ID
            ' The grid reloads only when the movement dialog is confirmed.
            If .Edit Then LoadIO()
        End With
    End Sub

    Private Sub tabPrimary_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPrimary.TabIndexChanged

    End Sub

    Private Sub tabPrimary_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPrimary.SelectedPageChanged
        If tabPrimary.SelectedTabPage Is tapWareIO Then
            LoadIO()
        End If
    End Sub
    ''' <summary>
    ''' The checks run in order. The first one that fails warns and returns False without copying
    ''' anything. A price of zero counts as missing.
    ''' </summary>
    Function SetData() As Boolean
        If txtArt.Text = "" Then
            Warning("Не указан артикул", Nothing)
            Return False
        End If
        If txtName.Text = "" Then
            Warning("Не указано наименование", Nothing)
            Return False
        End If
        If txtComment.Text = "" Then
            Warning("Не указано описание дефекта", Nothing)
            Return False
        End If
        If numLowPrice.Value = 0 Then
            Warning("Не указана закупочная цена", Nothing)
            Return False
        End If
        If numSalePrice.Value = 0 Then
            Warning("Не указана розничная цена", Nothing)
            Return False
        End If

        With c_good
            .Art = txtArt.Text
            .Name = txtName.Text
            .LowPrice = numLowPrice.Value
            .SalePrice = numSalePrice.Value
            .Description = txtComment.Text
        End With


        Return True

    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SetData() Then
            If c_good.Save(Nothing) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking any of the six cells opens the movement whose ID is in the row's Tag. The
    ''' sender is late-bound.
    ''' </summary>
    Private Sub EditIO(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick
        With New GoodsDamagedIO(CType(sender.ParentRow.Tag, Integer), Nothing)
            If .Edit Then LoadIO()
        End With
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadIO()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim sel As String = ""
        ' Only data rows count. Their tags are joined into a comma list, so IDs 5 and 9 give
        ' "5,9".
        For Each r As Object In grdItems.SelectedRows
            If TypeOf r Is Xceed.Grid.DataRow Then
                sel &= If(sel = "", "", ",") & r.Tag
            End If
        Next
        If sel = "" Then Exit Sub
        If UI.Question("Вы действительно хотите удалить выбранные складские движения?", Nothing) = False Then Exit Sub
        ' The clause gdioLink is null keeps linked movements even when they are selected.
        Program.Session.Execute(String.Format("delete from [dbo].[GoodsDamagedIO] where [gdioID] in ({0}) and [gdioLink] is null", sel), False, Nothing)
        ' Success is judged only by LastException being Nothing.
        If Program.Session.LastException Is Nothing Then
            LoadIO()
        Else
            UI.Error(Program.Session.LastException, Nothing)
        End If
    End Sub

    Private Sub frmGoodDamaged_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Rights are compared with the string "True". Manual movements need damage_manio. Without
        ' damage_lowprices, the purchase price and its label are hidden.
        btnAdd.Enabled = (soldaro.pos.Rights.GetRight("damage_manio") = "True")
        btnDelete.Enabled = (soldaro.pos.Rights.GetRight("damage_manio") = "True")
        numLowPrice.Visible = (soldaro.pos.Rights.GetRight("damage_lowprices") = "True")
        Label3.Visible = numLowPrice.Visible
    End Sub
End Class
