' Builds and saves an expense cash operation through a wizard. CreateOperation fills the grid with
' eligible cash contracts and opens the dialog only if at least one row was loaded. Leaving the
' contract page builds c_contract from the selected row and loads the expense-type list. Leaving
' the expense-type page forward stores c_dds, and leaving the parameters page forward validates
' the inputs, then builds and saves c_res from c_contract, c_dds and c_manager. Because of this,
' the pages must be passed in order before saving.
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui

Public Class frmKKMOperationOutsWizard
    Private c_res As KKMOperations

#Region "Главный фрейм"

    ''' <summary>
    ''' Lists open contracts of type 0 or 144 (and 147 when the cash_allowbuh right is "True") whose
    ''' pioBalance is below zero, limited to contracts the current user may access. The filter parts
    ''' are joined by mdlSQL.GetFilter; the empty third slot is filled in below before the join.
    ''' </summary>
    Private Sub LoadContracts()
        Dim prm() As String = {"contType in (0, 144)", _
            "pioBalance < 0", _
            "", _
            "[contClosed] is null"}

        If Rights.GetRight("cash_allowbuh") = "True" Then
            prm(0) = "contType in (0, 144, 147)"
        End If

        ' Access is checked on whID when the contract has one, otherwise on otdID. String.Format
        ' without arguments leaves the text unchanged.
        prm(2) = String.Format( _
            "(case when whID is null then dbo.mgroup_haveaccesscurrent(otdID, 1, getdate()) else dbo.mgroup_haveaccesscurrentWH(whID, 1, getdate()) end = 1)")

        Dim sql As String = String.Format( _
            "select * from [dbo].[shop_Contracts]" & vbCrLf & _
            "             left outer join [dbo].[shop_ContractBalance] on [pioContract] = contID " & vbCrLf & _
            "{0} order by [contTitle]", mdlSQL.GetFilter(prm))

        Database.Session.ExecuteReader(sql, _
            Sub(e As Session.ReaderArgs)
                If e.IsOk Then
                    grdItems.BeginInit()
                    ' Clearing first means calling CreateOperation again does not duplicate rows.
                    grdItems.DataRows.Clear()

                    Do While e.Read()
                        With grdItems.DataRows.AddNew
                            ' The row Tag keeps contID so the contract page can build the Contract
                            ' from the selection.
                            .Tag = e.Reader("contID")

                            .Cells("itmID").Value = CInt(e.Reader("contID"))
                            .Cells("itmTitle").Value = CStr(e.Reader("contTitle"))
                            .Cells("itmFirm").Value = CStr(e.Reader("orgName"))

                            ' The filter allows only 0, 144 and 147, so the final branch labels
                            ' type 144.
                            If e.Values("contType") = 0 Then
                                .Cells("itmType").Value = "Касса"
                            ElseIf e.Values("contType") = 147 Then
                                .Cells("itmType").Value = "Бухгалтерия"
                            Else
                                .Cells("itmType").Value = "Сейф"
                            End If

                            ' Rows without a balance leave the cell empty. Otherwise the negative
                            ' stored balance is shown with its sign flipped, so a pioBalance of
                            ' -1500 displays as 1500.
                            If Not IsDBNull(e.Values("pioBalance")) Then
                                .Cells("itmBalance").Value = CDbl(-(e.Values("pioBalance")))
                            End If

                            .EndEdit()
                        End With
                    Loop

                    grdItems.EndInit()
                Else
                    ' On a failed query the grid is left as it was and the error is shown.
                    UI.Error(Database.Session.LastException, Nothing)

                End If
            End Sub, 60)
    End Sub

    Public Function CreateOperation() As KKMOperations
        LoadContracts()
        ' With no eligible contract, the dialog is never shown and the caller gets Nothing.
        If grdItems.DataRows.Count = 0 Then
            UI.Error("Ни в кассе, ни в сейфе нет доступных средств для формирования расходной операции.", Nothing)
            Return Nothing
        End If

        If Me.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then Return c_res Else Return Nothing
    End Function

#End Region

#Region "Выбор кассового договора"

    Private c_contract As shop.Contract = Nothing
    Private Sub wipContract_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipContract.PageValidating
        If grdItems.SelectedRows.Count = 0 Then
            e.Valid = False
            e.ErrorText = "Укажите кассовый договор"
            e.ErrorIconType = Windows.Forms.MessageBoxIcon.Warning
        Else
            ' Only the first selected row is used.
            c_contract = New shop.Contract( _
                CInt(grdItems.SelectedRows(0).Tag), Nothing)

            ' The expense-type list is reloaded each time this page passes validation.
            ddsList.LoadItems()

        End If
    End Sub

    ''' <summary>
    ''' Double-clicking one of these cells moves forward, which still goes through
    ''' wipContract_PageValidating.
    ''' </summary>
    Private Sub SelectCont(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        wizPrimary.SetNextPage()
    End Sub

#End Region

#Region "Выбор ДДС"

    Private c_dds As pos.DDSTypes = Nothing
    Private Sub ddsList_DDSSelected() Handles ddsList.DDSSelected
        wizPrimary.SetNextPage()
    End Sub

    Private Sub wipDDS_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipDDS.PageValidating
        ' Going back skips the check, so the user can return without choosing an expense type.
        If e.Direction = Global.DevExpress.XtraWizard.Direction.Forward Then
            c_dds = ddsList.SelectedDDS
            If c_dds Is Nothing Then
                e.Valid = False
                e.ErrorText = "Не указан вид расхода"
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Warning
            End If
        End If
    End Sub

#End Region

#Region "Параметры расходной операции"

    Private c_manager As pos.Manager = Nothing
    Private Sub lnkManager_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkManager.Click
        Dim m As pos.Manager = New pos.frmManagerSelect().SelectManager()
        If m Is Nothing Then Return

        c_manager = m
        lnkManager.Text = m.FullName
    End Sub

    Private Sub frmKKMOperationOutsWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextServices.AddTextServices(txtComment)
    End Sub

    Private Sub wipParams_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipParams.PageValidating
        If e.Direction = Global.DevExpress.XtraWizard.Direction.Forward Then
            ' Only the first missing input is reported: manager, then sum, then comment.
            If c_manager Is Nothing Then
                e.ErrorText = "Не указано подотчетное лицо за данную операцию"
            ElseIf numSum.Value = 0 Then
                e.ErrorText = "Не указана сумма операции"
            ElseIf txtComment.Text = "" Then
                e.ErrorText = "Не указано описание расходной операции"
            End If

            ' This relies on ErrorText arriving empty, so any message set above marks the page
            ' invalid.
            If e.ErrorText <> "" Then
                e.ErrorIconType = Windows.Forms.MessageBoxIcon.Warning
                e.Valid = False
            Else
                ' The operation type is looked up by the key "6" in KKMOperationType.Types.
                Dim t As KKMOperationType = KKMOperationType.Types(CStr(6))
                c_res = New KKMOperations(0)

                With c_res
                    .Type = t.ID
                    .Devision = shop.DevisionServices.CurrentDevision.ID
                    .KKMContract = c_contract.ID
                    .KKM = 0
                    .KKMMode = KKMOperationType.KKMModes.Undefined
                    .KKMGoodMode = 0
                    .KKMGoodPaymode = 0
                    .NeedFiscal = False
                    .NeedSign = True

                    .Contract = 0
                    .Manager = c_manager.ID
                    .DDS = c_dds.ID
                    .Sum = CDbl(numSum.Value)
                    .Description = txtComment.Text

                    ' On success the dialog closes with OK, and CreateOperation returns c_res. On
                    ' failure the page stays open and c_res is cleared, so the next attempt builds
                    ' a fresh record.
                    If .Save(True) Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    Else
                        UI.Error(Database.Session.LastException, Nothing)
                        e.Valid = False
                        c_res = Nothing
                    End If
                End With
            End If
        End If
    End Sub

#End Region

End Class
