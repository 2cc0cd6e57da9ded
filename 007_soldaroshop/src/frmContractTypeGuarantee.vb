' Edits a guarantee contract that belongs to an order in a modal dialog. EditContract first saves
' a new order, then keeps the order and contract in the form's fields, fills the controls through
' LoadInfo, and returns True only when the dialog closes with OK. The close mode and the car mark
' are stored as string values on the contract through GetEx and SetEx. The output and sign buttons
' stamp dates and save at once, and printing runs the save first.
Imports System.Data.SqlClient
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.Reporting
Imports lordetra.services
Imports lordetra.ui

Public Class frmContractTypeGuarantee
    Private WithEvents c_con As Contract
    Private WithEvents c_ord As soldaro.shop.Order

    ''' <summary>
    ''' A new order must be saved before the contract can refer to it. If that save fails, the
    ''' method returns False without showing the dialog. A Nothing order skips this step.
    ''' </summary>
    Public Function EditContract(ByVal order As soldaro.shop.Order, ByVal cont As Contract) As Boolean
        If (Not (order) Is Nothing) AndAlso order.IsNew Then
            If order.Save Then
            Else
                UI.[Error]("Не удалось сохранить ихменения в заказе")
                Return False
            End If
        End If
        Me.c_ord = order
        Me.c_con = cont
        Me.LoadInfo()

        Return (Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function

    Private Sub LoadCars()
        Dim rdr As SessionReader

        rdr = Session.ExecuteReader("select * from [dbo].[CarMarks] order by [cmkTitle]")

        Dim idCarMark As Integer
        ' "0" is the default when no mark is stored, so an item is preselected only if its ID
        ' equals the stored value.
        idCarMark = c_con.GetEx("guaranteemark", "0")

        Dim car As CarMarks
        Do While rdr.Read
            car = New CarMarks(rdr)
            cmbMark.Items.Add(car)
            If car.ID = idCarMark Then
                ' Setting SelectedItem raises cmbMark_SelectedIndexChanged, which writes the same
                ' ID back to "guaranteemark".
                cmbMark.SelectedItem = car
            End If
        Loop
        rdr.Close()
    End Sub

    Private Sub LoadInfo()
        With piPrimary
            .ContractData = c_con
            .lnkSetGetter.Text = "Заказчик:"
            If Not c_ord Is Nothing Then
                .BeginCalendar.Value = c_ord.Date
                .EndCalendar.Visible = False
            End If
        End With
        btnPrint.Visible = Not c_con.IsNew
        sepPrint.Visible = Not c_con.IsNew

        ' The stored string is used as the list index. For example, "1" selects the second entry.
        ' btnSaveIt_Click writes it back the same way.
        cmbCloseMode.SelectedIndex = CType(c_con.GetEx("znclosemode", "0"), Integer)

        disPrimary.Contract = c_con

        ' Date.MinValue means the contract has not yet been handed to the client.
        If c_con.Outputed <> Date.MinValue Then
            Me.btnOuted.Enabled = False
        Else
            Me.btnOuted.Enabled = True
        End If

        If c_con.IsSigned Then
            Me.btnSign.Enabled = False
        Else
            Me.btnSign.Enabled = True
        End If

        If c_con.IsSigned Then
            piPrimary.ReadOnly = True
            ' Once signed, the primary info is read-only. The close mode stays editable only when
            ' the right "cont_editsigned" is the exact string "True".
            If (Rights.GetRight("cont_editsigned") <> "True") Then
                cmbCloseMode.Enabled = False
            End If
        Else
            piPrimary.ReadOnly = False
            cmbCloseMode.Enabled = True
        End If

        Me.LoadCars()

        CtrlPaymentGraph1.SetContract(c_con)
        CtrlPersonalWorkCost1.SetContract(c_con)
    End Sub

    Private Sub c_con_AfterPreSave(ByVal sender As Object, ByRef cancel As Boolean) Handles c_con.AfterPreSave
        ' This runs on every save of c_con, including the saves made by the output and sign
        ' buttons.
        c_con.DiscountsQuery()
    End Sub

    Private Sub btnSaveIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveIt.Click
        ' When validation fails, the primary tab is brought forward so its errors are visible, and
        ' nothing is saved.
        If Not piPrimary.CheckData Then
            tabPrimary.SelectedTab = tapPrimary
            Exit Sub
        End If
        c_con.SetEx("znclosemode", CStr(cmbCloseMode.SelectedIndex))

        If c_con.Save Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            UI.[Error]("Не удалось сохранить изменения в договоре")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnOuted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOuted.Click
        With c_con

            If .Outputed <> Date.MinValue Then
                UI.Alert("Договор уже передан клиенту.")

            Else
                .Outputed = Now
                If .Save Then
                    btnOuted.Enabled = False
                Else
                    ' The stamp is reverted when the save fails, so the form does not treat the
                    ' contract as handed over.
                    .Outputed = Date.MinValue
                End If
            End If
        End With
    End Sub

    Private Sub btnSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSign.Click
        With c_con

            If .Signed <> Date.MinValue Then
                UI.Alert("Договор уже умеет отмеьку о подписи")

            Else
                ' Signing also records the hand-over date if it is missing. SetSigned is called
                ' only after that save succeeds.
                If .Outputed = Date.MinValue Then
                    .Outputed = Now
                End If
                If .Save Then
                    If Not .IsSigned Then
                        If .SetSigned(True) Then
                            btnSign.Enabled = False
                        End If
                    End If
                End If
            End If
        End With

    End Sub

    Private Sub frmContractPerSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub lnkDocument_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Tag is expected to hold an Order. Opening it closes this dialog.
        If sender.Tag Is Nothing Then
            Exit Sub
        End If
        Dim ord As Order = CType(sender.Tag, Order)
        ord.OpenMe()
        Close()
        Exit Sub
    End Sub
    Private Sub HandleKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            e.Handled = True
            ' ParentRow is resolved late-bound on whatever control raised the key event.
            sender.ParentRow.Remove()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        btnSaveIt.PerformClick()
        ' DialogResult is OK only if the save succeeded. That save has already closed the dialog,
        ' so the report opens only for a saved contract.
        If DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim rep As frmReport = c_con.GetDefinition.LoadReport(c_con)
        rep.MdiParent = PrimaryWindow
        rep.Show()
    End Sub

    Private Sub cmbMark_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMark.SelectedIndexChanged
        ' The ID is stored as a string and read back by LoadCars.
        c_con.SetEx("guaranteemark", CStr(cmbMark.SelectedItem.ID))
    End Sub
End Class
