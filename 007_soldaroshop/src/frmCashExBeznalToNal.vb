' A modal dialog that shows a cash output's order list, sum and client contract, lets the user
' change the contract, and fiscalizes the payment on an online cash register. Edit stores the
' record in c_co, fills the labels and returns True only when the dialog closes with OK. The only
' code that sets OK is a successful fiscal sale followed by a successful CashRecords insert. The
' contract lives in the "pkocont" field and the fiscal flag lives in "fiscalized", both on c_co.
Imports taa.UI
Imports soldaro.supply
Imports soldaro.pos
Imports soldaro.store
Imports soldaro.device.client
Imports soldaro.services.SQL
Imports taa.SQL

Public Class frmCashExBeznalToNal
	Private c_co As CashOutputs
	Public Function Edit(ByVal co As CashOutputs) As Boolean
		c_co = co
		LoadInfo()
		Return (Me.ShowDialog(PrimaryWindow) = Windows.Forms.DialogResult.OK)
	End Function
	Private Sub RefreshClientContract()
		' A missing or zero "pkocont" shows the "not set" text instead of loading a contract.
		Dim ext = c_co.GetEx("pkocont", 0)
		If ext > 0 Then
			Dim cc = New soldaro.shop.Contract(ext, Nothing)
			Dim cl = New soldaro.shop.Client(cc.Client, Nothing)
			lblCont.Text = "№" & cc.ID & " от " & cc.Date.ToShortDateString & ", " & cl.Name
		Else
			lblCont.Text = "Не указан"
		End If
	End Sub
	Private Sub LoadInfo()
		With c_co
			lblOrders.Text = .GetEx("pkoorders", "")
			lblSumm.Text = FormatNumber(.Summ, 2)
		End With
		RefreshClientContract()
	End Sub
	Private Sub lnkContract_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		Dim selector = New frmSelectContract
		Dim selected = selector.SelectContract
		If selected IsNot Nothing Then
			' The new contract is only held on c_co. It is saved to the database when a fiscal
			' sale succeeds and .Save runs.
			c_co.SetEx("pkocont", selected.ID)
			RefreshClientContract()
		End If
	End Sub
	Private Sub btnKKM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' The record is reloaded first so that a "fiscalized" flag set elsewhere after the dialog
		' opened is seen. A second receipt for the same payment is then refused.
		c_co.Reload()
		If c_co.GetEx("fiscalized", "") <> "" Then
			Alert("Ордер был фискализирован ранее", Nothing)
            DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
			Exit Sub
		End If

        Dim cashBox = New Cash(DevisionServices.CurrentDevice.KKM)
        Dim corg = New Organisation(cashBox.Firm, Nothing)
        ' The cheque has one item of quantity 1 priced at the full sum, paid entirely in cash, so
        ' the item total and the payment total match.
        Dim newCheque = New OnlineKKM.Cheque
        With newCheque
            .DocumentNumber = "Кассовая операция №" & c_co.ID
            .UserName = cashBox.Kassir.Name
            .UserINN = cashBox.Kassir.INN
            .NalogMode = corg.NalogMode
			With .Items
                .Add(New OnlineKKM.Cheque.Item With {.Name = "Оплата", .Count = 1, .Price = c_co.Summ})
			End With
			With .Payments
                .Add(New OnlineKKM.Cheque.Payment With {.Type = OnlineKKM.Cheque.Payment.PaymentTypes.Cash, .Sum = c_co.Summ})
			End With
		End With

        Dim kkm = New OnlineKKM(cashBox.EntryPoint)
		Dim rr = kkm.Sale(newCheque)
		' If the sale fails, nothing is saved and the dialog stays open.
		If rr.IsOk Then
			With c_co
				.SetEx("fiscalized", True)
				.Save(Nothing)
				.Locked = True
			End With
			' The serial number reported by the register replaces the stored one on the cash box
			' when they differ.
			If rr.Results("SerialNumber") <> cashBox.Serial Then
				cashBox.Serial = rr.Results("SerialNumber")
				cashBox.Save(Nothing)
			End If
			' The CashRecords row is linked to the cash output by GUID. Date, session, document
			' numbers, register ID, fiscal drive and sign are added only when the register
			' returned non-empty values.
			Dim q = New classSQLCollection
			With q
				.Add("cshLink", c_co.GUID, False)
				If rr.Results("CheckDate") <> "" Then
					.Add("[cshDate]", CDate(rr.Results("CheckDate")), False)
				End If
				.Add("[cshType]", 0, False)
				.Add("[cshCash]", cashBox.ID, False)
				.Add("[cshSumm]", c_co.Summ, False)
				.Add("[cshComment]", "Оплата №" & c_co.ID & " от " & c_co.CreateDate.ToShortDateString, False)
				If rr.Results("Session") <> "" Then
					.Add("[cshSession]", CInt(rr.Results("Session")), False)
				End If
				If rr.Results("DocNumber") <> "" Then
					.Add("[cshDocNumberAll]", CInt(rr.Results("DocNumber")), False)
				End If
				If rr.Results("CheckInSession") <> "" Then
					.Add("[cshDocNumber]", CInt(rr.Results("CheckInSession")), False)
				End If
				If rr.Results("RNKKT") <> "" Then
					.Add("[cshKKT]", rr.Results("RNKKT"), False)
				End If
				If rr.Results("FN") <> "" Then
					.Add("[cshFP]", rr.Results("FN"), False)
				End If
				If rr.Results("FiscalSign") <> "" Then
					.Add("[cshSign]", rr.Results("FiscalSign"), False)
				End If
			End With
			Session.Execute("insert into [dbo].[CashRecords] " & q.InsertData, False, Nothing)
			' An insert error is rethrown, so the dialog does not close with OK. By then the
			' "fiscalized" flag has already been saved.
			If Session.LastException IsNot Nothing Then Throw Session.LastException
			DialogResult = Windows.Forms.DialogResult.OK
			Me.Close()
		End If
	End Sub
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

	End Sub
End Class
