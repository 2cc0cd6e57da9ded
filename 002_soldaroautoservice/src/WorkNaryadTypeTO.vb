' Implements the scheduled-maintenance work-order type (ID 1): it opens a work order in its MDI
' form, creates new ones through a dialog, and turns a finished work order into a sales order.
' Open keeps one form per work order. It checks a per-type right and a record lock before showing
' that form. Complete does most of the work. It finds the order linked by the work order's GUID,
' or creates one, saves its header, and fills its entries in one of two layouts chosen by the
' contract's "znclosemode" value. It then queues SQL for the next-service recommendation,
' completion stamps, reservation cleanup and an internal balance movement, and runs it all in one
' call.
Imports soldaro.shop
Imports soldaro.pos
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL
Imports taa.ui

Public Class WorkNaryadTypeTO : Inherits soldaro.autoservice.WorkNaryadType
	Public Overrides ReadOnly Property ID As Integer
		Get
			Return 1
		End Get
	End Property
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Регламентное ТО"
		End Get
	End Property
	Public Overrides ReadOnly Property Position As Integer
		Get
			Return 70
		End Get
	End Property
	Public Overrides Sub Open(ByVal n As soldaro.autoservice.WorkNaryad)
		' The right key is built from the work order's type, so type 1 checks "nar_new_1". Any
		' value other than the exact string "True" denies access.
		If Rights.GetRight(String.Format("nar_new_{0}", n.Type)) <> "True" Then
			Warning("Нет доступа", Nothing)
			Return
		End If

		Dim tof As frmWorkNaryadTypeTO = Nothing
		' Reuses an open form bound to the same work order ID, so opening it twice brings the
		' existing window forward instead of showing a second one.
		For Each frm As Form In PrimaryWindow.MdiChildren
			If TypeOf frm Is frmWorkNaryadTypeTO Then
				If DirectCast(frm, frmWorkNaryadTypeTO).NaryadID = n.ID Then
					tof = DirectCast(frm, frmWorkNaryadTypeTO)
					Exit For
				End If
			End If
		Next

		If tof Is Nothing Then
			' A new form is shown only when LockIt grants the lock for this work order. Otherwise
			' nothing opens, and no message is shown here.
			If LockIt(1, n.ID) Then
				tof = New frmWorkNaryadTypeTO
				With tof
					.MdiParent = PrimaryWindow
					.SetNaryad(n)
					.Show()
				End With
			End If
		Else
			tof.Activate()
		End If
	End Sub
	Public Overrides ReadOnly Property ExtendedCreate As Boolean
		Get
			Return True
		End Get
	End Property
	''' <summary>
	''' Only the car is passed to the extender control; the contract and client arguments are not
	''' used.
	''' </summary>
	Public Overrides Function GetCreateExtender(car As Cars, cont As Contract, client As Client) As Control
		Dim u As New ctrlNaryadTypeTOExtender
		u.SetCar(car)
		Return u
	End Function
	Public Overrides Function CreateNaryad() As WorkNaryad
		Dim frmCreate As New frmCreateNaryadTO
		With frmCreate
			' Returns Nothing when the creation dialog reports no work order was created.
			If .CreateNaryad Then
				Return .ResultNaryad
			Else
				Return Nothing
			End If
		End With
	End Function
	Public Overrides Function Complete(ByVal n As soldaro.autoservice.WorkNaryad) As Boolean
		' The order is found by sharing the work order's GUID. CInt of a missing result gives 0,
		' which means no order exists yet.
		Dim order_id As Integer = CInt(Session.ExecuteScalar(String.Format("select isnull(ordID, 0) from [dbo].[Orders] where [ordGUID] = '{0}'", n.GUID.ToString), False, Nothing))
		Dim time As Date = Now
		' Reusing the first completion time keeps the order date stable when a work order is
		' closed again.
		If n.FirstCompleted <> Nothing Then time = n.FirstCompleted

		Dim naryadContract As Contract = New Contract(n.Contract, Nothing)

		Dim ord As Order
		If order_id = 0 Then
			ord = New Order(0, Nothing) With {.Type = 3, .Date = time, .FirstComplete = time, .GUID = n.GUID}

			ord.Contract = n.Contract

			Dim dev As shop.Devision = New shop.Devision(n.Devision, Nothing)
			' For internal contracts closed in a division other than the work order's own, the
			' user picks the contract. Choosing the work order's own contract keeps its division,
			' and any other choice uses the current division. Cancelling (sel <= 0) returns False
			' before anything is saved.
			If n.Devision <> n.WorkAt Then
				If naryadContract.Type = Contract.Types.Internal Then
					Dim frm As New frmNaryadCloseOtherDevision
					Dim sel As Integer = frm.SelectContract(naryadContract, dev)
					If sel > 0 Then
						ord.Contract = sel
						If sel = naryadContract.ID Then
							ord.Devision = n.Devision
						Else
							ord.Devision = DevisionServices.CurrentDevision.ID
						End If
					Else
						Return False
					End If
				End If
			End If
		Else
			ord = New Order(order_id, Nothing)
			' An existing order is cleared so closing again rebuilds its entries instead of
			' appending duplicates.
			ord.Clear()
			ord.Contract = n.Contract
		End If

		With ord
			.SetEx("naryad", n.ID)

			.Client = n.Payer
			.Getter = n.Client
			.Car = n.Car
			.Comment = String.Format("Закрытие наряд-заказа №{0} от {1}", n.ID, n.Created.ToShortDateString)
		End With

		' Entries built below copy ord.ID, so the header is saved first. A failed save stops the
		' close.
		If Not ord.Save(Nothing) Then
			Return False
		End If

		' Only locked, non-discarded works count. Each line is rounded to 2 places away from zero,
		' for example Count 2 × Time 1.5 × FixedPrice 1000 = 3000. With Time 0 the time factor is
		' dropped, so Count 1 × 450.25 = 450.25.
		Dim work_sum As Double = 0
		For Each w As WorkNaryadEntry In n.Works
			With w
				If .Discarded <> Nothing Then Continue For
				If .Lock = WorkNaryadEntry.LockLevel.locked Then
					If .Time > 0 Then
						work_sum += Math.Round(.Count * .Time * .FixedPrice, 2, MidpointRounding.AwayFromZero)
					Else
						work_sum += Math.Round(.Count * .FixedPrice, 2, MidpointRounding.AwayFromZero)
					End If
				End If
			End With
		Next

		Dim close_mode As String = naryadContract.GetEx("znclosemode", "")
		' In mode "1", locked works collapse into one service line that absorbs their materials'
		' totals, and the material lines are hidden from print. Any other value lists the
		' materials with normal print settings.
		If close_mode = "1" Then
			Dim ser As OrderEntry = Nothing
			Dim material_sum As Double = 0, material_opt_sum As Double = 0, material_nalog As Double = 0
			For Each w As WorkNaryadEntry In n.Works
				With w
					If .Discarded <> Nothing Then Continue For
					If .Lock = WorkNaryadEntry.LockLevel.locked Then
						.FillMaterials()
						For Each m As WorkNaryadMaterials In .Materials
							' Materials flagged as Client are skipped here and in every loop
							' below, so they never reach the order.
							If m.Client Then Continue For

							' Overwritten for each billed material, so the service line gets the
							' Nalog of the last locked work that had one. It stays 0 when there
							' are none.
							material_nalog = w.Nalog

							Dim itm As New OrderEntry(0, Nothing)
							With itm
								.PrintVisible = False
								.Devision = m.Devision
								.Order = ord.ID
								.Parent = ord

								.Ex.InnerXml = m.Ex.InnerXml
								.Code = m.Code
								.GoodData = New GoodData(.Code)
								.Name = m.Name
								.Art = m.Art
								.Count = m.Count
								.Price = m.Price
								.Ed = m.Ed
								.SalePrice = m.SalePrice
								.DiscountedPrice = m.PayPrice
								.Nalog = w.Nalog
								.Bonuses = m.Bonuses

								' Running totals for the service line: the pay total goes into its
								' discounted price and the Price total into its Price.
								material_sum += Math.Round(.PayPrice * .Count, 2, MidpointRounding.AwayFromZero)
								material_opt_sum += Math.Round(.Price * .Count, 2, MidpointRounding.AwayFromZero)
							End With
							ord.AddItem(itm)
						Next
					End If
				End With
			Next

			' The single service line has Count 1, Price = material Price total, SalePrice =
			' work_sum and DiscountedPrice = work plus material pay totals. For example, 3000 +
			' 1250.50 gives 4250.50.
			ser = New OrderEntry(0, Nothing)
			With ser
				.Order = ord.ID
				.Parent = ord

				.Code = 500002
				.GoodData = New GoodData(.Code)
				.Name = n.GetEx("toname", "")
				.Art = ""
				.Count = 1
				.Ed = 10000
				.Price = material_opt_sum
				.SalePrice = work_sum
				.DiscountedPrice = Math.Round(work_sum + material_sum, 2, MidpointRounding.AwayFromZero)
				.Nalog = material_nalog
			End With
			ord.AddItem(ser)

			' Unlocked works each get their own line. Their materials are added hidden, and their
			' totals are folded into that work line per unit.
			For Each w As WorkNaryadEntry In n.Works
				With w
					If .Discarded <> Nothing Then Continue For
					If .Lock <> WorkNaryadEntry.LockLevel.locked Then
						.FillMaterials()

						Dim sum As Double = 0, opt_sum As Double = 0
						For Each m As WorkNaryadMaterials In .Materials
							If m.Client Then Continue For
							Dim itm As New OrderEntry(0, Nothing)
							With itm
								.PrintVisible = False
								.Visible = False
								.Devision = m.Devision
								.Order = ord.ID
								.Parent = ord

								.Ex.InnerXml = m.Ex.InnerXml
								.Code = m.Code
								.GoodData = New GoodData(.Code)
								.Name = m.Name
								.Art = m.Art
								.Count = m.Count
								.Price = m.Price
								.Ed = m.Ed
								.SalePrice = m.SalePrice
								.DiscountedPrice = m.PayPrice
								.Nalog = m.Nalog
								.Bonuses = m.Bonuses
							End With
							ord.AddItem(itm)

							sum += Math.Round(m.Count * m.PayPrice, 2, MidpointRounding.AwayFromZero)
							opt_sum += Math.Round(m.Count * m.Price, 2, MidpointRounding.AwayFromZero)
						Next
						Dim wrk As New OrderEntry(0, Nothing)
						With wrk
							.PrintVisible = False
							.Order = ord.ID
							.Parent = ord
							.Ex.InnerXml = w.Ex.InnerXml
							.Code = 500002
							.GoodData = New GoodData(.Code)
							.Name = w.Name
							.Art = w.Code
							.Count = w.Count
							.Ed = w.Ed
							If w.Time > 0 Then
								.SalePrice = Math.Round(w.FixedPrice * w.Time, 2, MidpointRounding.AwayFromZero)
								.DiscountedPrice = .SalePrice
							Else
								.SalePrice = w.FixedPrice
								.DiscountedPrice = w.FixedPrice
							End If
							' Material totals are spread per unit of the work line. For example,
							' Count 2, FixedPrice 500, Time 0 and a material pay sum of 300 give
							' 500 + 150 = 650 before the next assignment.
							.Price = opt_sum / .Count
							.DiscountedPrice += Math.Round(sum / .Count, 2, MidpointRounding.AwayFromZero)
							.DiscountedPrice = .PayPrice
							.Nalog = w.Nalog
							.Bonuses = w.Bonuses
						End With
						ord.AddItem(wrk)
					End If
				End With
			Next
		Else
			' One combined line is created lazily for the first locked work. It takes that work's
			' Ex, Ed, Nalog and Bonuses and carries work_sum for all locked works.
			Dim wrk As OrderEntry = Nothing
			For Each w As WorkNaryadEntry In n.Works
				With w
					If .Discarded <> Nothing Then Continue For
					If .Lock = WorkNaryadEntry.LockLevel.locked Then
						If wrk Is Nothing Then
							wrk = New OrderEntry(0, Nothing)
							With wrk
								.Order = ord.ID
								.Parent = ord
								.Ex.InnerXml = w.Ex.InnerXml
								.Code = 500002
								.GoodData = New GoodData(.Code)
								.Name = n.GetEx("toname", "")
								.Art = ""
								.Count = 1
								.Ed = w.Ed

								.SalePrice = work_sum
								.DiscountedPrice = .SalePrice
								.Nalog = w.Nalog
								.Bonuses = w.Bonuses
							End With
							ord.AddItem(wrk)
						End If
						.FillMaterials()
						For Each m As WorkNaryadMaterials In .Materials
							If m.Client Then Continue For
							Dim itm As New OrderEntry(0, Nothing)
							With itm
								.Devision = m.Devision
								.Order = ord.ID
								.Parent = ord
								.Ex.InnerXml = m.Ex.InnerXml
								.Code = m.Code
								.GoodData = New GoodData(.Code)
								.Name = m.Name
								.Art = m.Art
								.Count = m.Count
								.Price = m.Price
								.Ed = m.Ed
								.SalePrice = m.SalePrice
								.DiscountedPrice = m.PayPrice
								.Nalog = m.Nalog
								.Bonuses = m.Bonuses
							End With
							ord.AddItem(itm)
						Next
					End If
				End With
			Next

			' Unlocked works in this mode each get a priced line followed by their own visible
			' material lines.
			For Each w As WorkNaryadEntry In n.Works
				With w
					If .Discarded <> Nothing Then Continue For
					If .Lock <> WorkNaryadEntry.LockLevel.locked Then
						Dim work As New OrderEntry(0, Nothing)
						With work
							.Order = ord.ID
							.Parent = ord
							.Ex.InnerXml = w.Ex.InnerXml
							.Code = 500002
							.GoodData = New GoodData(.Code)
							.Name = w.Name
							.Art = w.Code
							.Count = w.Count
							.Ed = w.Ed
							If w.Time > 0 Then
								.SalePrice = Math.Round(w.FixedPrice * w.Time, 2, MidpointRounding.AwayFromZero)
								.DiscountedPrice = .SalePrice
							Else
								.SalePrice = w.FixedPrice
								.DiscountedPrice = w.FixedPrice
							End If
							.Nalog = w.Nalog
							.Bonuses = w.Bonuses
						End With
						ord.AddItem(work)

						w.FillMaterials()
						For Each m As WorkNaryadMaterials In .Materials
							If m.Client Then Continue For
							Dim itm As New OrderEntry(0, Nothing)
							With itm
								.Devision = m.Devision
								.Order = ord.ID
								.Parent = ord
								.Ex.InnerXml = m.Ex.InnerXml
								.Code = m.Code
								.GoodData = New GoodData(.Code)
								.Name = m.Name
								.Art = m.Art
								.Count = m.Count
								.Price = m.Price
								.Ed = m.Ed
								.SalePrice = m.SalePrice
								.DiscountedPrice = m.PayPrice
								.Nalog = m.Nalog
								.Bonuses = m.Bonuses
							End With
							ord.AddItem(itm)
						Next
					End If
				End With
			Next
		End If

		Dim commands As New StringCollection

		' A recommendation is queued only when the template names a next service and none of type
		' 1 is yet linked to this GUID, so closing again does not duplicate it.
		Dim [to] As New WorkReglamentTOs(CInt(n.GetEx("toid", "")), Nothing)
		If [to].NextTO > 0 Then
			Dim exists As Integer = CInt(Session.ExecuteScalar(String.Format("select count(*) from WorkNaryadRecomends where [wrcType] = 1 and [wrcLink] = '{0}'", n.GUID.ToString), False, Nothing))
			If exists = 0 Then
				Dim to_next As New WorkReglamentTOs([to].NextTO, Nothing)
				Dim rec As New WorkNaryadRecomends(0, Nothing) With {.Type = 1, .Link = n.GUID, .Priority = 0, .Naryad = n.ID, .Car = n.Car, .ClientAnswer = 0}
				' The memo is filled only when a mileage was recorded. With CarRunned 45000,
				' NextRunFrom 15000 and NextRunTo 16000, it reads 60000 - 61000 km. When both
				' offsets are equal, no range is shown.
				If n.CarRunned > 0 Then
					If to_next.NextRunFrom > 0 Then
						rec.Memo = String.Format("Следующее плановое регламентное обслуживание {0} пройти на пробеге {1}{2} км.",
																				 to_next.Name,
																				 n.CarRunned + to_next.NextRunFrom,
																				 If(to_next.NextRunFrom <> to_next.NextRunTo,
																				 String.Format(" - {0}", n.CarRunned + to_next.NextRunTo),
																				 ""))
						' A month limit adds a deadline counted from the creation date. The client
						' notification is set 14 days before that deadline.
						If to_next.NextMonths > 0 Then
							rec.Memo += String.Format(", но не позднее {0}", n.Created.AddMonths(to_next.NextMonths).ToShortDateString)
							rec.NotifyClient = n.Created.AddMonths(to_next.NextMonths).AddDays(-14)
						End If
					Else
						' Without a relative offset, the template's own Run value is quoted as the
						' target mileage.
						rec.Memo = String.Format("Следующее плановое регламентное обслуживание {0} пройти на пробеге {1} км.",
																				 to_next.Name,
																				 to_next.Run)
						If to_next.NextMonths > 0 Then
							rec.Memo += String.Format(", но не позднее {0}", n.Created.AddMonths(to_next.NextMonths).ToShortDateString)
							rec.NotifyClient = n.Created.AddMonths(to_next.NextMonths).AddDays(-14)
						End If
					End If
				End If
				commands.Add(rec.SaveSQL)
			End If
		End If

		' The first close stamps both completion columns with server time. Later closes restore
		' the completion time to the first one.
		If n.FirstCompleted = Nothing Then
			commands.Add(String.Format("update [dbo].[WorkNaryad] set [wknCompleted] = getdate(), [wknFirstCompleted] = getdate(), [wknCompleter] = suser_sname() where [wknID] = {0}", n.ID))
		Else
			commands.Add(String.Format("update [dbo].[WorkNaryad] set [wknCompleted] = {0}, [wknCompleter] = suser_sname() where [wknID] = {1}", classSQLCollection.GetSQLLikeValue(time), n.ID))
		End If

		' Stock reservations linked to the work order's GUID are released on completion.
		commands.Add(String.Format("delete from [dbo].[WareReserve] where [wresLink] = '{0}'", n.GUID.ToString))

		Dim cont As New Contract(n.Contract, Nothing)
		' Contracts allowing internal balance get a movement equal to the negated order sum,
		' linked to the order's GUID.
		If cont.GetDefinition.CanInternalBalance Then
			Dim item As New MoneyIOInternal(0, Nothing) With {.Devision = ord.Devision, .Contract = cont.ID, .Manual = False}
			With item
				.Description = String.Format("Закрытие заказ-наряда №{0} от {1}", n.ID, n.Created.ToShortDateString)
				.Link = ord.GUID
				.Summ = -ord.GetSumm
			End With
			commands.Add(item.SaveSQL)
		End If

		cont = Nothing

		' The queued statements run together. The order header and entries were handled earlier,
		' so a False here comes after the order was already saved.
		If Session.ExecuteCollection(commands, False) Then Return True
		Return False
	End Function

End Class
