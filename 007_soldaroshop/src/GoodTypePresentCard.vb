' Defines a good type with fixed ID 34 for present cards; an order line of this type shows only
' the entry's name, and its name and count can't be edited. The constructor hooks three
' GlobalEvents handlers, and each reads a matching entry's "present_card_id" extra value and loads
' that card. Before an order completes, an order is cancelled if its card is missing or already
' sold. On completion acceptance, the card is stamped with the sale time, the division and the
' order, and its SaveSQL is queued. On un-completion, those sale fields are cleared unless the
' card was already returned.
Imports soldaro.services
Imports DevExpress.XtraEditors.BaseListBoxControl
Imports Xceed.Grid
Imports Xceed.Grid.DataCardPrinting
Imports System.Linq
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Filtering.Templates
Imports System.Security


''' <summary>
''' Тип товара "Подарочная карта"
''' </summary>
Public Class GoodTypePresentCard
	Inherits Good
	''' <summary>
	''' Both GetRenderHeight and Render use this font, so the row height that is measured matches
	''' the title that is drawn.
	''' </summary>
	Private c_titlefont As New Font("Tahoma", 8, FontStyle.Regular)
	Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
		Return False
	End Function
	Public Overrides ReadOnly Property CanEditCount As Boolean
		Get
			Return False
		End Get
	End Property

	Public Overrides ReadOnly Property ID As Integer
		Get
			Return 34
		End Get
	End Property

	Public Overrides ReadOnly Property EntryType As EntryTypes
		Get
			Return EntryTypes.etGood
		End Get
	End Property

	Public Overrides ReadOnly Property NameEditMode As NameEditModes
		Get
			Return NameEditModes.none
		End Get
	End Property

	Public Overrides ReadOnly Property ShowArticul As Boolean
		Get
			Return False
		End Get
	End Property
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Подарочная карта"
		End Get
	End Property

	''' <summary>
	''' Wraps text at width minus 4 (a 2 px margin on each side) and adds 1 px; empty text takes no
	''' height. For example, width 200 wraps at 196.
	''' </summary>
	Private Function GetHeight(g As Graphics, text As String, f As Font, top As Integer, width As Integer) As Integer
		If text = "" Then Return 0
		Return GraphicsServices.GetStringHeight(text, g, f, width - 4 - 0) + 1
	End Function
	''' <summary>
	''' The result is 2 px padding, plus the title height, plus 2 px; a one-line title measuring 13
	''' px gives 2 + 14 + 2 = 18.
	''' </summary>
	Public Overrides Function GetRenderHeight(ew As Integer, g As Graphics, oe As OrderEntry, deffont As Font) As Integer

		Dim top As Integer = 2
		top += GetHeight(g, oe.Name, c_titlefont, top, ew)
		Return top + 2
	End Function
	''' <summary>
	''' Draws at x = 2 inside the cell width minus 4, using the cell's font when none is given. It
	''' returns the height used, so callers can stack further lines below.
	''' </summary>
	Private Function AddRender(c As Cell, g As Graphics, text As String, p As Brush, top As Integer,
 Optional fnt As Font = Nothing) As Integer

		If text = "" Then Return 0
		g.DrawString(text, (If(fnt Is Nothing, c.Font, fnt)), p, New RectangleF(2, top, c.Bounds.Width - 4, c.Bounds.Height))
		Return GraphicsServices.GetStringHeight(text, g, (If(fnt Is Nothing, c.Font, fnt)), c.Bounds.Width - 4 - 0) + 1
	End Function
	Public Overrides Sub Render(c As Cell, g As Graphics, oe As OrderEntry)
		Dim top As Integer = 2
		Dim bSelect As Boolean = False
		' Text is white only when visual styles are off, the row is selected and this cell isn't
		' current; otherwise it is black.
		If Not Application.RenderWithVisualStyles And Not c.IsCurrent And DirectCast((c.ParentRow), Xceed.Grid.Row).IsSelected Then bSelect = True
		top += AddRender(c, g, oe.Name, (If(bSelect, Brushes.White, Brushes.Black)), top, c_titlefont)
	End Sub
	Sub New()
		' When an order is un-completed, each present-card entry has its sale fields cleared, and
		' its SaveSQL is added to e.sqls.
		AddHandler GlobalEvents.OrderUnCompleteAccept, Sub(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
														For Each it As OrderEntry In e.order.Items
															If it.GoodData.Type = ID Then
																Dim err As String = ""
																' A missing extra value defaults to "0", which
																' counts as no card and raises the not-found error.
																Dim pid As Integer = CType(it.GetEx("present_card_id", "0"), Integer)
																If pid <> 0 Then
																	Dim pc As New GoodPresentCard(pid, Nothing)
																	' A card already returned against an order can't be
																	' un-sold, so the handler throws instead.
																	If pc.Returned.HasValue Then
																		err = String.Format("По этой подарочной карте №{0} уже выдан товар в реализации №{1}!", pc.ID, pc.ReturnedOrder)
																	Else
																		pc.Saled = Nothing
																		pc.SaledDevision = Nothing
																		pc.SaledOrder = Nothing
																		e.sqls.Add(pc.SaveSQL)
																	End If
																Else
																	err = "Подарочная карта не найдена!"
																End If
																If err <> "" Then Throw New Exception(err)

															End If
														Next
													End Sub

		' This check only reads the card. Failures set e.cancel and add to e.exceptions instead of
		' throwing, so every entry is checked and all errors are reported together.
		AddHandler GlobalEvents.OrderBeforeCompleted, Sub(ByRef e As GlobalEvents.OrderEventArgs)
														For Each it As OrderEntry In e.ord.Items
															If it.GoodData.Type = ID Then
																Dim err As String = ""
																Dim pid As Integer = CType(it.GetEx("present_card_id", "0"), Integer)
																If pid <> 0 Then
																	Dim pc As New GoodPresentCard(pid, Nothing)
																	If pc.Saled.HasValue Then
																		err = String.Format("Подарочная карта №{0} уже продана в реализации {1}!", pc.ID, pc.SaledOrder)
																	End If
																Else
																	err = "Подарочная карта не найдена!"
																End If
																If err <> "" Then
																	e.cancel = True
																	e.exceptions.Add(New Exception(err))
																End If

															End If
														Next
													End Sub
		'подарочные карты
		AddHandler GlobalEvents.OrderCompleteAccept, Sub(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
														' The card is loaded again here and Saled is checked
														' once more, so a card sold since the earlier check
														' is refused.
														For Each oe As OrderEntry In e.order.Items
															If oe.GoodData.Type = ID Then
																Dim err As String = ""
																Dim pid As Integer = CType(oe.GetEx("present_card_id", "0"), Integer)
																If pid <> 0 Then
																	Dim pc As New GoodPresentCard(pid, Nothing)
																	If Not pc.Saled.HasValue Then
																		pc.Saled = Date.Now
																		pc.SaledDevision = DevisionServices.CurrentDevision.ID
																		pc.SaledOrder = e.order.ID
																		e.sqls.Add(pc.SaveSQL)
																	Else
																		err = String.Format("Подарочная карта №{0} уже продана в реализации {1}!", pc.ID, pc.SaledOrder)
																	End If
																Else
																		err = "Подарочная карта не найдена!"
																End If
																' Throwing ends the loop, so later entries are
																' skipped, while SQL already queued for earlier
																' entries stays in e.sqls.
																If err <> "" Then Throw New Exception(err)
															End If
														Next
			End Sub
	End Sub

End Class
