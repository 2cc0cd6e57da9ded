' Defines the abstract base for order (sale document) types and the shared logic that completes
' and un-completes an order against the database. CompleteDocument and UncompleteDocument each run
' a fixed chain of checks (connection, financial period, contract, rights, limits, marking codes,
' global events), returning a CompleteResult at the first failure. Meanwhile they gather SQL
' statements into one StringCollection that handlers of GlobalEvents may extend. Nothing is
' written until the whole collection is sent in a single Session.ExecuteCollection call at the
' end. Each subclass instance also answers finance-movement requests for orders whose Type equals
' its ID.
Imports System.Data.SqlClient
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports soldaro.images.client
Imports soldaro.pos
Imports soldaro.pos.Updates
Imports soldaro.robot.command
Imports soldaro.services
Imports soldaro.store
Imports soldaro.wms.ext
Imports GemBox.Spreadsheet
Imports taa.ui

''' <summary>
''' Subclasses supply ID, Name, OpenOrderInt and CreateNew; ID is compared with Order.Type to route
''' finance requests to the matching type.
''' </summary>
Public MustInherit Class OrderType

	Public Delegate Sub RequestFinanceMovings(ByVal ord As Order, ByVal mode As FinanceModule.Modes)

	''' <summary>
	''' Outcome of a complete or uncomplete attempt: a result code plus any exceptions collected
	''' from failed checks, event handlers or the last SQL error.
	''' </summary>
	Public Class CompleteResult
		''' <summary>
		''' Numeric values are assigned explicitly and do not follow declaration order, for example
		''' canceledbywareblocks is 5 while canceledbycontract is 2.
		''' </summary>
		Public Enum Results As Integer
			unknownerror = 0
			ok = 1
			canceledbywareblocks = 5
			canceledbycontract = 2
			canceledbyends = 3
			connectionproblem = 4
			canceledbypreevent = 6
		End Enum

		Public Property ResultCode As Results
		''' <summary>
		''' Starts empty; several paths replace the whole list with the exceptions gathered by a
		''' cancelled event instead of adding to it.
		''' </summary>
		Public Property Exceptions As New List(Of Exception)

		Public Sub New(ByVal r As Results)
			ResultCode = r
		End Sub
	End Class

	''' <summary>
	''' Holds a quantity and price for one order entry; the constructor is limited to this assembly
	''' and derived types, so the entry reference is fixed at creation.
	''' </summary>
	Public Class WareMoving
		Private c_count As Double = 0
		Private c_price As Double = 0
		Private c_orderentry As OrderEntry

		Protected Friend Sub New(ByVal ore As OrderEntry)
			c_orderentry = ore
		End Sub

		Public ReadOnly Property Entry() As OrderEntry
			Get
				Return c_orderentry
			End Get
		End Property

		Public Property Count() As Double
			Get
				Return c_count
			End Get
			Set(ByVal value As Double)
				c_count = value
			End Set
		End Property

		Public Property Price() As Double
			Get
				Return c_price
			End Get
			Set(ByVal value As Double)
				c_price = value
			End Set
		End Property
	End Class

	Public Class ExceptionNoCashed
		Inherits Exception

	End Class

	' дефолтные заглушки
	Public MustOverride ReadOnly Property ID() As Integer
	Public MustOverride ReadOnly Property Name() As String
	''' <summary>
	''' Called only through the public OpenOrder wrapper, which passes the same ByRef order so a
	''' subclass may replace the instance.
	''' </summary>
	Protected MustOverride Sub OpenOrderInt(ByRef ord As Order)
	Public MustOverride Sub CreateNew()


	' методы доступные всем
	Public Overrides Function ToString() As String
		Return Name
	End Function

	Public Overridable ReadOnly Property CanCreate() As Boolean
		Get
			Return True
		End Get
	End Property

	Public Overridable ReadOnly Property Description() As String
		Get
			Return ""
		End Get
	End Property

	Public Overridable ReadOnly Property DontCheckPrices() As Boolean
		Get
			Return False
		End Get
	End Property

	Public Overridable ReadOnly Property QuickAccess As Boolean
		Get
			Return False
		End Get
	End Property

	Public Sub OpenOrder(ByRef ord As Order)
		OpenOrderInt(ord)
	End Sub

	Public Overridable ReadOnly Property LargeImage() As SvgImage
		Get
			Return Nothing
		End Get
	End Property

	Public Overridable ReadOnly Property SmallImage() As System.Drawing.Image
		Get
			Return Nothing
		End Get
	End Property

	''' <summary>
	''' Nothing converts to Keys.None here, so the base type has no creation hotkey.
	''' </summary>
	Public Overridable ReadOnly Property CreateNewShotcut As System.Windows.Forms.Keys
		Get
			Return Nothing
		End Get
	End Property

#Region "UN COMPLETE"

	''' <summary>
	''' Only raises the before-uncomplete event; a handler setting cancel yields canceledbycontract,
	''' otherwise ok, and no SQL is run.
	''' </summary>
	Protected Overridable Function UnCompletePaymentsInternal(ByRef ord As Order, ByVal contr As Contract, ByVal client As Client, ByVal GUI As Boolean) As CompleteResult
		Dim e As New GlobalEvents.OrderEventArgs With {.ord = ord, .contract = contr}
		GlobalEvents.OnOrderBeforeUnComplete(e)
		If e.cancel Then
			Return New CompleteResult(CompleteResult.Results.canceledbycontract)
		End If

		Return New CompleteResult(CompleteResult.Results.ok)
	End Function

	''' <summary>
	''' Collects each distinct good type in the order once, keyed by its type value, and lets that
	''' type's Good handler undo its own warehouse effects before the robot workload rows for this
	''' order are deleted.
	''' </summary>
	Protected Overridable Function UncompleteWarehouseInternal(ByRef ord As Order, ByVal contr As Contract, ByVal client As Client, ByVal GUI As Boolean) As CompleteResult
		Dim types As New Collection
		' получаем список всех вид товаров в реализации
		For Each oe As OrderEntry In ord.Items
			' Collection.Contains checks the key, so an order with ten entries of two types calls
			' Uncomplete only twice.
			If Not types.Contains(oe.GoodData.Type) Then
				types.Add(GoodTypes(CStr(oe.GoodData.Type)), oe.GoodData.Type)
			End If
		Next

		' вызываем для них снятие с проведения
		If types.Count > 0 Then
			For Each gd As Good In types
				gd.Uncomplete(ord, contr, client)
			Next
		End If

		' очищаем таблицу трудозатрат на роботов
		Session.Execute("delete from dbo.WareIO where wioLink = '" & ord.GUID.ToString & "'", False, Nothing)

		' The delete is run without error reporting, so failure is detected only through
		' Session.LastException and mapped to canceledbycontract.
		If Session.LastException IsNot Nothing Then
			Return New CompleteResult(CompleteResult.Results.canceledbycontract)
		End If

		Return New CompleteResult(CompleteResult.Results.ok)


	End Function

	''' <summary>
	''' Reloads the order and refuses in a locked period, when completed return documents exist,
	''' when the contract forbids it, on event cancel, without the right or with marked goods;
	''' otherwise it applies all collected reversal SQL in one batch.
	''' </summary>
	Public Overridable Function UncompleteDocument(ByRef ord As Order, GUI As Boolean) As CompleteResult
		If Not Session.CheckConnection Then Return New CompleteResult(CompleteResult.Results.connectionproblem)

		' перечитываем реализацию
		ord.QuickReload()

		' проверяем период
		Dim fp As FinancePeriod = FinancePeriod.CreateByDate(ord.FirstComplete)
		' The period is taken from FirstComplete, the date of the first completion, not from the
		' order date.
		If fp.Locked Then
			Dim nr As New CompleteResult(CompleteResult.Results.canceledbypreevent)
			nr.Exceptions.Add(New Exception("Снятие с проведения реализаций в закрытом периоде не допустимо"))
			Return nr
		End If

		' проверка на наличие выпонеленных возвратов
		Dim cs As Integer = Session.ExecuteScalar("select count(*) from [dbo].[WareDocuments] where wdcLink = '" & ord.GUID.ToString & "' and wdcCompleted is not null", False, Nothing)
		If cs > 0 Then
			Dim nr As New CompleteResult(CompleteResult.Results.canceledbypreevent)
			nr.Exceptions.Add(New Exception("Запрещено снимать с проведения реализации, по которым имеются возвраты."))
			Return nr
		End If

		' парсим товары в ордере
		If Not ord.FillItems() Then
			Return New CompleteResult(CompleteResult.Results.unknownerror)
		End If

		' получаем договор по реализации
		Dim con As New Contract(ord.Contract, Nothing)
		Dim client As New Client(ord.Client, Nothing)

		'  проверка договора
		If con.GetDefinition.CheckCapability(ord) Then
			' Both the capability test and CanComplete must pass; either failing returns
			' canceledbycontract with no exceptions attached.
			If Not con.GetDefinition.CanComplete(ord) Then
				Return New CompleteResult(CompleteResult.Results.canceledbycontract)
			End If
		Else
			Return New CompleteResult(CompleteResult.Results.canceledbycontract)
		End If


		' вызвать событие снятия с проведения
		Dim ereventArgs As New GlobalEvents.OrderEventArgs With {.ord = ord, .contract = con, .cancel = False}
		GlobalEvents.OnOrderBeforeUnComplete(ereventArgs)
		If ereventArgs.cancel Then
			Dim ret As New CompleteResult(CompleteResult.Results.canceledbypreevent)
			ret.Exceptions = ereventArgs.exceptions
			Return ret
		End If


		' формируем строку для диалога
		Dim askstr As String = $"снятие с проведения реализации №{ord.ID} от {ord.Date.ToShortDateString} по договору №{ord.Contract} ({con.GetDefinition.Name}) клиент - {client.Name}"
		Dim href As String = "http://corp.example/cabinet/order/" & Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(ord.ID)) & "/"
		askstr &= vbNewLine & "<a href=""" & href & """>Подробнее...</a>"

		' проверка права снимать проведение
		If Not CBool(Rights.GetRight("so_allowuncomplete", {"True"}, askstr)) Then
			Dim r As New CompleteResult(CompleteResult.Results.canceledbypreevent)
			r.Exceptions.Add(New Exception("Отсутствует разрешение на снятие с проведения реализаций"))
			Return r
		End If

		' инициализируем коллекцию sql-запросов, которые будут помещены в результат
		Dim sqls As New Collections.Specialized.StringCollection
		Dim uncompargs As New GlobalEvents.OrderCompleteAcceptEventArgs With {.order = ord, .contract = con, .sqls = sqls}

		' удаляем строку денежного перемещения
		uncompargs.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" & ord.GUID.ToString & "'")

		' For an order included into another, the inclusion and lock level are cleared first, then
		' the parent's included total is recomputed and rounded to two decimals; both run later in
		' the same batch.
		If ord.IsIncluded Then
			uncompargs.sqls.Add("update Orders set ordIncluded = null, ordLockLevel = 0 where ordID = " & ord.ID)
			uncompargs.sqls.Add(
				"declare @summ money = 0 
		            select @summ = isnull(inc.incSumm, 0) from shop_OrderIncludedSumm inc where inc.incOrder = " & ord.IncludedIn & "
		            update Orders set ordIncludedSumm = round(@summ, 2) where ordID = " & ord.IncludedIn)
		End If

		' вызываем событие добавки SQL
		GlobalEvents.OnOrderUnCompleteAccept(uncompargs)

		' если в реализации есть строка проверки с разбросом - снимаем отметку
		If ord.GetEx("sourcecheck", 0) > 0 Then
			' Resets the difference flag on the stock-check row this order came from; a
			' sourcecheck of 0 means there is none.
			uncompargs.sqls.Add("update [dbo].[WareCheck] set [wchDifferents] = 0 where [wchID] = " & ord.GetEx("sourcecheck", 0))
		End If

		' очищаем маркера проведения в реализации
		uncompargs.sqls.Add("update [dbo].[Orders] set [ordCompleted] = null, [ordCompleteUser] = null where ordID = " & ord.ID)

		' Adds a history record with action 6 for the current division to the same batch, so it is
		' written only if the reversal succeeds.
		uncompargs.sqls.Add(HistoryActions.HistoryEventSQL(ord.GUID, 6, 1, DevisionServices.CurrentDevision.ID, "Снятие с проведения"))

		' Runs after SQL has been collected but before execution, so an entry with a nonzero
		' MarkID aborts without any statement being applied.
		For Each oe As OrderEntry In ord.Items
			If oe.MarkID Then
				Dim nr As New OrderType.CompleteResult(OrderType.CompleteResult.Results.canceledbypreevent)
				nr.Exceptions.Add(New Exception("Нельзя снимать с проведения продажи с маркированным товаром"))
				Return nr
			End If
		Next

		' On failure the batch error is taken from Session.LastException and returned as
		' unknownerror.
		If Session.ExecuteCollection(uncompargs.sqls, False) Then
			Return New CompleteResult(CompleteResult.Results.ok)
		End If

		' ошибка бросания sqlзапросов
		Dim ret2 As New CompleteResult(CompleteResult.Results.unknownerror)
		ret2.Exceptions.Add(Session.LastException)
		Return ret2
	End Function

#End Region

#Region "спец класс снятия кадров"
	''' <summary>
	''' Carries the card number and camera to the snapshot thread as the single object a
	''' parameterized thread start accepts.
	''' </summary>
	Private Class SnapArgs
		Public card As Integer
		Public cam As DevisionCams
	End Class
#End Region

	''' <summary>
	''' Validates the order through a long chain of checks, builds inclusion, internal-balance,
	''' marking, order-update, history and cost-recalculation SQL, lets event handlers veto or
	''' extend it, then executes everything at once and optionally starts a background camera
	''' snapshot.
	''' </summary>
	Public Overridable Function CompleteDocument(ByRef ord As Order, ByVal GUI As Boolean) As CompleteResult
		If Not Session.CheckConnection Then Return New CompleteResult(CompleteResult.Results.connectionproblem)

		ord.QuickReload()
		ord.FillItems()

		' провереяем наличие обновлений
		If UpdateController.HaveUpdate And UpdateController.Countdown < 300 Then
			' Completion is refused only when a POS update is pending and its countdown is below
			' 300; with a larger countdown completion still goes ahead.
			Dim nx As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
			nx.Exceptions.Add(New Exception("Проведение реализаций не доступно из-за наличия обновлений POS"))
			Return nx
		End If


		' перечитываем реализацию
		ord.QuickReload()

		' провереяем период дата проведения
		Dim finperdate As DateTime = DateTime.MinValue

		' A never-completed order is checked against the database server's current date, while a
		' re-completion is checked against its original first completion date.
		If ord.FirstComplete = DateTime.MinValue Then
			' проведение, значит текущая дата
			finperdate = Session.ExecuteScalar("select getdate()", False, Nothing)
		Else
			finperdate = ord.FirstComplete
		End If

		' Counts locked FinancePeriod rows whose range contains that date; one match is enough to
		' refuse.
		Dim c As Integer = Session.ExecuteScalar($"select count(*) from FinancePeriod where ('{finperdate.ToShortDateString}' between perBegin and perEnd) and perLocked = 1 ", False, Nothing)
		If c > 0 Then
			Dim r As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
			r.Exceptions.Add(New Exception($"Проведение документа в закрытый финансовый период ({finperdate:d}) не допустимо"))
			Return r
		End If


		' коллекция sql-запросов проведения
		Dim sqls As New Collections.Specialized.StringCollection


		' проверка документа на удаленность
		If ord.IsDeleted Then
			Dim r As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
			r.Exceptions.Add(New Exception("Реализация №" & ord.ID & " помечена как удаленная, проведение не возможно."))
			Return r
		End If

		' проверяем что документ еще не проведен
		If ord.Completed Then
			Dim r As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
			r.Exceptions.Add(New Exception("Реализация уже проведена."))
			Return r
		End If


		' парсим строки в документе
		If Not ord.FillItems() Then Return New CompleteResult(CompleteResult.Results.connectionproblem)

		' получаем подразделение
		Dim dev As Devision = Devisions(ord.Devision)
		Dim wh As Warehouse = New Warehouse(dev.Warehouse, Nothing)
		Dim idents As String = ""

		' пробегаемся по товарам для проверки налия заблокированных отметок
		Dim res As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
		' Only stock goods are examined; an entry is collected when its division's warehouse
		' differs from the order's, or is the same warehouse but another division and that
		' warehouse has IsolatedEnds set.
		For Each oe As OrderEntry In ord.Items
			' анализ блокировки
			If oe.GoodData.Type = Good.Types.Good Then
				' только для складских товаров
				Dim gwh As Devision = Devisions(oe.Devision)

				' если склад товара задан, отличен от склада реализации, то блокируем
				If gwh.Warehouse <> dev.Warehouse Or (gwh.Warehouse = dev.Warehouse And gwh.ID <> dev.ID And wh.IsolatedEnds) Then
					' Builds a quoted, comma-separated GUID list for an IN clause, for example two
					' entries give 'guid1','guid2'.
					idents &= (If(idents = "", "", ",")) & "'" & oe.GUID.ToString & "'"
				End If
			End If
		Next

		' проверка заблокированных строк по складам
		If res.Exceptions.Count > 0 Then
			' есть ошибки проведения по складу, возвращаем их
			Return res
		End If

		' Open WMS tasks (neither discarded nor completed) for any collected entry block
		' completion, since delivery from the remote warehouse is still pending.
		If idents <> "" Then
			' будем гасить проведение, если по выданной накладной остались заблокированные задачи


			Dim rco As Integer = Session.ExecuteScalar($"select count(*) from [dbo].[WMSQueueIO] where [queueLink] in ({idents}) and [queueDiscarded] is null and [queueCompleted] is null", False, Nothing)
			If rco > 0 Then
				Dim nx As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
				nx.Exceptions.Add(New Exception($"Имеются <b>{rco}</b> задач на доставку с удаленных складов. Удаленная прямая продажа по таким реализация не доступна, т.к. приведет к двойному изъятию остатков с удаленного склада."))
				Return nx
			End If
		End If

		' проверка на пустой документ
		If ord.Items.Count = 0 Then
			Dim r As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
			r.Exceptions.Add(New Exception("Нет смысла проводить пустую реализацию."))
			Return r
		End If

		'  проверка актуальности цен
		If Not ord.PricesIsActual Then
			' Outdated prices are accepted only for users whose money_limitignore right is exactly
			' True.
			If Rights.GetRight("money_limitignore") <> "True" Then
				Dim r As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
				r.Exceptions.Add(New Exception("Цены в реализации не актуальны. Выполните обновление цен."))
				Return r
			End If
		End If

		' проверка на подписанность договора
		Dim con As New Contract(ord.Contract, Nothing)
		' An unsigned contract has Signed equal to Date.MinValue; the cont_sellunsigned right then
		' decides what happens.
		If con.Signed = Date.MinValue Then
			' With first7 the sale is allowed with a warning only within 7 days of contract
			' creation; all asks for confirmation; any other value refuses outright.
			If Rights.GetRight("cont_sellunsigned") = "first7" Then
				If DateDiff(DateInterval.Day, con.CreateDate, Now) > 7 Then
					Dim st As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
					st.Exceptions.Add(New Exception("Запрещены отгрузки по не подписанным договорам и с момента создания договора прошло более 7 дней"))
					Return st
				End If
				UI.Warning("Внимание! Вы пытаетесь сделать отгрузку по не подписанному договору", Nothing)
			ElseIf Rights.GetRight("cont_sellunsigned") = "all" Then
				If Not UI.QuestionImportant("Вы пытаетесь провести отгрузку по договору, который не имеет пометки, что он ""Подписан"". Для продолжения проведения необходимо установить эту отметку. Продолжить?", Nothing) Then
					Dim st As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
					st.Exceptions.Add(New Exception("Договор еще не подписан"))
					Return st
				End If
			Else
				Dim st As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
				st.Exceptions.Add(New Exception("Запрещены отгрузки по не подписанным договорам"))
				Return st
			End If
		End If

		' Проверяем Авито скидку для юриков
		If (con.Type <> Contract.Types.Retail) And (ord.Discounts.Where(Function(d) d.Type = OrderDiscounts.Types.Avito)).Count > 0 Then
			Dim st As New CompleteResult(CompleteResult.Results.canceledbycontract)
			st.Exceptions.Add(New Exception("Cкидку Авито можно использовать только для розничного покупателя"))
			Return st
		End If

		' переключение кассового договора
		If (con.Type = Contract.Types.Retail Or con.Type = Contract.Types.RetailInternet) Then
			' если если подразделение обслуживает несколько договоров, или в принудительном режиме, тогда проверяем
			If DevisionServices.GetEquaringContract > 0 Or Rights.GetRight("cash_nocheck") = "True" Then
				' надо переключиться на договор эквайринга или на договор не обслуживаемого подразделения
				' используется и для проверки достоверности договора проведени. определяется при снятии проведения,
				' только по подсчетам строк документа в таблице реквизитов
				Dim sw As New frmContractSwitch
				' For retail contracts the user may switch the order to another contract here;
				' cancelling the dialog aborts completion.
				If Not sw.DoSwitch(ord) Then
					Dim nq As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
					nq.Exceptions.Add(New Exception("Отмена проведения"))
					Return nq
				End If

				' если контракт был изменен, то перечитаем его параметры
				If ord.Contract <> con.ID Then
					' The contract object is re-read so every later check uses the contract the
					' order now points to.
					con = New Contract(ord.Contract, Nothing)
				End If
			End If
		End If

		Dim client As New Client(ord.Client, Nothing)


		' проверка доступности действий с реализациями по подчиненности договора
		If con.GetDefinition.CheckCapability(ord) Then
			If Not con.GetDefinition.CanComplete(ord) Then
				Return New CompleteResult(CompleteResult.Results.canceledbycontract)
			End If
		Else
			Return New CompleteResult(CompleteResult.Results.canceledbycontract)
		End If

		' ------------------------------------------------------------------------------------------
		' проверка наличия вложенных внутренних перемещ и их удаление
		' или подготовка отмены средств при отмене проведения реализации
		' определяем, происходит ли внутреннее поступление при проведении вложенно реализации 
		Dim inclogic As Boolean = False

		' Если договор возможно проводить в разные
		If con.GetDefinition.CanReInclude Then

			' The automatic inclusion is attempted only for unlocked orders without official
			' documents; a locked order is instead refused if other orders are already included
			' into it.
			If Not ord.Locked Then
				' Делаем это если реализация не заблокирована, начале проверяем наличие авто/ручного вложения
				' а не наличие охренительного списка вложенных в эту реализацию

				' проверяем, есть ли хоть один оффициальный документ по проведенной реализации
				If Not Order.HaveOfficialDocuments(ord.ID) Then

					' Проверяем наличие автоприема для клиента
					Dim inc As Integer = AutoAcceptModule.CheckAutoAccept(
						con.ID, (ord.GetSumm), ord.ID, {0, 1}.Contains(ord.Type))

					' CheckAutoAccept returns -1 to abort, 0 to continue without inclusion, or the
					' ID of the order to include this one into.
					If inc = -1 Then
						' Ну если нет услуг и нет автоприема, то вообще - ставьте документы или отказывайтесь
						Dim nr As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
						nr.Exceptions.Add(New Exception("Проведение реализации, отменено на этапе попытки вложения."))
						Return nr

					ElseIf inc = 0 Then
						' это отмена проведения
						inclogic = False
					Else
						' Определено вложение, продолжаем проведение
						inclogic = True

						' Marks this order as included with lock level 1 and recomputes the target
						' order's included total, mirroring the reset done in UncompleteDocument.
						sqls.Add("update Orders set ordIncluded = " & inc & ", ordLockLevel = 1 where ordID = " & ord.ID)
						sqls.Add(
							"declare @summ money = 0 
		                              select @summ = isnull(inc.incSumm, 0) from shop_OrderIncludedSumm inc where inc.incOrder = " & inc & "
		                              update Orders set ordIncludedSumm = round(@summ, 2) where ordID = " & inc)

					End If
				End If
			Else
				' реализация заблокирована, при этом чекаем наличие вложенных 
				' и отменяем проведение, если они есть
				Dim vlozh As Double = Session.ExecuteScalar("exec order_includedsum " & ord.ID, False, Nothing)
				If vlozh > 0 Then

					Dim nr As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
					nr.Exceptions.Add(New Exception("Проведение реализации, имеющее вложенные, не допустимо."))
					Return nr
				End If
			End If
		End If

		' Если договор с ограничением сумм, то проверка совокупной суммы отгрузки 
		If con.TotalSumm > 0 Then
			' Sums all completed orders on this contract; this order is not yet completed so it is
			' added separately.
			Dim sd As Double = Session.ExecuteScalar("select isnull(sum([ordSumm]), 0) from [dbo].[Orders] where ordContract = " & con.ID & " and [ordCompleted] is not null", False, Nothing)
			Dim ordsumm As Double = ord.GetSumm
			' Example: limit 10000, already shipped 9000, this order 1500 gives 10500, so the
			' excess reported is 500.
			If sd + ordsumm > con.TotalSumm Then
				Dim exc As Double = sd + ordsumm - con.TotalSumm
				Dim ri As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
				ri.Exceptions.Add(New Exception("Превышен общий лимит отгрузок по договору на " & FormatCurrency(exc, 2) & ". Лимит " &
												FormatCurrency(con.TotalSumm, 2) & ", уже отгружено " & FormatCurrency(sd, 2) &
												", сумма реализации " & FormatCurrency(ordsumm, 2)))
				Return ri
			End If
		End If

		' проверка лимитированности
		If con.GetDefinition.UseLimit Then

			' проверка на отстутствие документов у первичек
			If con.PayCollect = 0 And Not {3}.Contains(con.Type) And con.PayMode = Contract.PayModes.pmOffset Then
				If Not ord.Locked And Not inclogic And Not con.GetEx("nodocuments", "") = "True" Then
					Dim ri As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
					ri.Exceptions.Add(New Exception("Параметры договора не допускают отгрузку без документов. Сформируйте первичные документы."))
					Return ri
				End If
			End If

			' проверим наличие неотработанных и общий баланс по договору
			Dim rdr As SessionReader = Session.ExecuteReader("exec dbo.contract_fullbalance " & con.ID, False, Nothing)

			Dim doced As Double = 0
			Dim official As Double = 0
			Dim undoced As Double = 0

			' помнить о наличии документов из вложенных реализаций
			Dim firstundoc As Date = Now

			' If the procedure returns no row, all balances stay 0 and firstundoc stays Now, so
			' the age check below passes.
			If rdr.Read Then
				doced = rdr("doced")
				official = rdr("official")
				undoced = rdr("undoced")
				If Not IsDBNull(rdr("firstundoc")) Then
					firstundoc = rdr("firstundoc")
				End If
			End If
			rdr.Close()

			' если по договору не отрабатывабтся внутренний баланс, то мы работаем только с оффициальными документами
			If Not con.GetDefinition.CanInternalBalance Then
				' Without an internal balance only official documents count toward the balance
				' used below.
				doced = official
			End If

			' проверяем нет ли документа неотписанного более допустимого времени
			If DateDiff(DateInterval.Day, firstundoc, Now) > con.PayCollect And doced > 0 And Not ord.Locked And con.PayMode = Contract.PayModes.pmOffset Then
				' Applies when the oldest undocumented shipment is older than PayCollect days; the
				' user may continue only after confirming and holding money_limitignore.
				Dim ri As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
				ri.Exceptions.Add(New Exception("Имеются проведенные реализации не отписанные клиенту более " & con.PayCollect & " дн. Сформируйте документы для этих реализаций, после чего повторите попытку."))
				If Not UI.Question("Имеются старые неотписанные документы. Продолжить?", Nothing) Then
					Return ri
				Else
					' даем право игнорировать старые неоплаченные реализации
					If Rights.GetRight("money_limitignore", {"True"}, "проведение реализации №" & ord.ID & " при наличии старых не отписанных реализаций") <> "True" Then
						Return ri
					End If
				End If
			End If


			' проверим лимит долга у клиента для позволения проведения
			If con.PayDolgLimit > 0 Then

				' doced is negative when the client owes; for example doced -1000 and a 500 order
				' give a debt of 1500, which exceeds a limit of 1200. Orders of type 3 add
				' nothing.
				Dim dolg As Double = (-doced) + If(ord.Type <> 3, ord.GetSumm, 0)
				' Exceeding the limit requires both the user's confirmation and the
				' money_limitignore right, checked with a message describing the resulting
				' balance.
				If dolg > con.PayDolgLimit Then
					Dim nr As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
					nr.Exceptions.Add(New Exception("Превышел лимит (" & FormatNumber(con.PayDolgLimit, 2) & "руб.) отгрузки по клиенту. Баланс клиента: " & FormatNumber(doced, 2) & ", из них без документов: " & FormatNumber(undoced, 2) & "."))

					If Not UI.Question($"Данная проводка превысит лимит отгрузки по договору и установит долг в размере <b>{dolg:c}</b>. Продолжить?", Nothing) Then
						Return nr
					Else
						' даем право игнорировать старые неоплаченные реализации
						If Rights.GetRight("money_limitignore", {"True"}, "проведение реализации №" & ord.ID & " на сумму " & FormatNumber(ord.GetSumm, 2) & " с превышением лимита активного долга в сумме " & FormatNumber(con.PayDolgLimit, 2) & ". После проведения реализации баланс по договору будет составлять: " & FormatNumber(dolg, 2)) <> "True" Then
							Return nr
						End If
					End If
				Else
					If dolg > con.PayDolgLimit Then
						UI.Warning("Внимание вы превысили лимит отгрузки клиенту. Срочно сформируйте документы на все отгрузки. Дальнейшие отгрузки заблокированы.", Nothing)
					End If
				End If
			Else

				' если не попадаем в лимит, проверяем на баланс
				Dim bal As Double = (doced) - If(ord.Type <> 3, ord.GetSumm, 0)
				' Without a debt limit the order must be covered by the balance, for example doced
				' 300 and order 500 give -200, which blocks unless money_limitignore is True.
				If bal < 0 Then
					If Rights.GetRight("money_limitignore") <> "True" Then
						Dim r As New CompleteResult(CompleteResult.Results.canceledbywareblocks)
						r.Exceptions.Add(New Exception("Для проведения реализации недостаточно " & FormatCurrency(Math.Abs(doced - ord.GetSumm), 2)))

						Return r
					End If
				End If
			End If
		End If

		' вызвать события проверки возможности проведения реализации
		Dim eventArgs As New GlobalEvents.OrderCompleteAcceptEventArgs With {.order = ord, .contract = con, .sqls = sqls}


		' The old internal money row for this order is deleted first and a new one added, so
		' repeated completion leaves one row per order.
		If ord.Contract > 0 AndAlso con.GetDefinition.CanInternalBalance() Then
			' бросаем sql на обновление строки денежного перемещения по внутреннему количеству
			eventArgs.sqls.Add("delete from [dbo].[MoneyIOInternal] where [iioLink] = '" & ord.GUID.ToString & "'")

			Dim iio As New MoneyIOInternal(0, Nothing)
			With iio
				If ord.FirstComplete = Date.MinValue Then
					.Date = Now
				Else
					.Date = ord.FirstComplete
				End If

				.Contract = ord.Contract
				.Devision = ord.Devision
				.Link = ord.GUID

				.Manual = False
				' The order amount is stored as a negative movement, so a 500 order records -500
				' against the contract.
				.Summ = -(ord.GetSumm)
				.Description = ord.GetDefinition.Name & " №" & ord.ID & If(ord.Comment <> "", ", " & ord.Comment, "")
			End With
			eventArgs.sqls.Add(iio.SaveSQL)
		End If

		' проверка наличия маркировки
		For Each oe As OrderEntry In ord.Items
			' Each marked entry needs a marking code that no other sale has claimed; a free code
			' is bound to this order by SQL that runs only with the final batch.
			If oe.IsMarked Then
				If oe.MarkID = 0 Then
					' маркер не задан
					Dim nr As New CompleteResult(CompleteResult.Results.canceledbypreevent)
					nr.Exceptions.Add(New Exception("Не задан код макировки для " & oe.Name))
					Return nr
				Else
					' Маркер задан, Проверяем его на наличие маркировки 

					Dim saleDocument As Integer = Session.ExecuteScalar($"Select isnull(gmkSaleDocument,0) from GoodsMarkirovka where [gmkID]={oe.MarkID}", False, Nothing)

					' isnull turns an unbound code into 0, so 0 means free and any other value is
					' the ID of the order that already used it.
					If saleDocument = 0 Then
						' маркер свободен
						eventArgs.sqls.Add($"UPDATE [dbo].[GoodsMarkirovka] set [gmkSaleDocument]={ord.ID} where [gmkID]={oe.MarkID}")
					Else
						' маркер занят
						Dim nr As New CompleteResult(CompleteResult.Results.canceledbypreevent)
						nr.Exceptions.Add(New Exception("Не могу провести реализацию с кодом маркировки " & oe.Name & " который прошел по другой реализации " & saleDocument))
						Return nr
					End If

					' Orders flagged nocheck cannot contain marked goods; this is tested per
					' marked entry, after the code binding was queued, but the return still
					' prevents execution.
					If ord.GetEx("nocheck", "False") = "True" Then
						Dim nr As New CompleteResult(CompleteResult.Results.canceledbypreevent)
						nr.Exceptions.Add(New Exception("Не могу провести без чека реализацию с маркировки рованным товаром"))
						Return nr
					End If

				End If
			End If
		Next

		' вызовем события проверки проведения
		' вызвать событие
		Dim ereventArgs As New GlobalEvents.OrderEventArgs With {.ord = ord, .contract = con, .cancel = False}
		' The veto event runs after all checks and before the accept event, so handlers see the
		' final contract and can cancel with their own exceptions.
		GlobalEvents.OnOrderBeforeCompleted(ereventArgs)
		If ereventArgs.cancel Then
			Dim ret As New CompleteResult(CompleteResult.Results.canceledbypreevent)
			ret.Exceptions = ereventArgs.exceptions
			Return ret
		End If


		' Accept handlers may add SQL to eventArgs.sqls; an exception from any of them aborts
		' completion as unknownerror.
		Try
			GlobalEvents.OnOrderCompleteAccept(eventArgs)
		Catch ex As Exception
			Dim nr As New CompleteResult(CompleteResult.Results.unknownerror)
			nr.Exceptions.Add(ex)
			Return nr
		End Try


		' обновляем реализацию
		Dim ordSql As New SQL.classSQLCollection
		' FirstComplete is set only once, and ordCompleted receives the same value, so
		' re-completing keeps the original completion date rather than the current time.
		Dim firstcomplete As Date = ord.FirstComplete
		With ordSql
			If firstcomplete = Date.MinValue Then
				firstcomplete = Now
				.Add("[ordFirstComplete]", firstcomplete, False)
			End If
			' The True flag is used only for the server function that supplies the completing
			' login.
			.Add("[ordCompleted]", firstcomplete, False)
			.Add("[ordCompleteUser]", "suser_sname()", True)
		End With

		' финализируем основной sql
		eventArgs.sqls.Add("update [dbo].[Orders] " & ordSql.UpdateData & " where [ordID] = " & ord.ID)

		' The history record and the cost recalculation follow the order update in the same batch,
		' after every statement added by checks and handlers.
		eventArgs.sqls.Add(HistoryActions.HistoryEventSQL(ord.GUID, 4, 0, DevisionServices.CurrentDevision.ID, "Проведение реализации"))

		' вызываем пересчет действительной закупочной цены по реализации
		eventArgs.sqls.Add("exec dbo.sys_recalcAVGInvoice " & ord.ID)

		' выполняем
		If Session.ExecuteCollection(eventArgs.sqls, False) Then
			' успешно

			' если подключена камера, то надо сделать снимок товара
			If eventArgs.order.Card > 0 And DevisionServices.CurrentDevice.Camera > 0 Then
				' Runs only after a successful batch and only when the order has a card and the
				' current device has a camera configured.
				Dim pd As New SnapArgs
				pd.card = eventArgs.order.Card
				pd.cam = New DevisionCams(DevisionServices.CurrentDevice.Camera, Nothing)

				' A background thread does not keep the application alive, and the result is
				' already returned as ok before the snapshot is taken.
				Dim t As New Threading.Thread(AddressOf DoSnapshot) With {.IsBackground = True, .Name = "snap"}
				t.Start(pd)
			End If

			Return New CompleteResult(CompleteResult.Results.ok)
		End If

		' ошибка бросания sqlзапросов
		Dim ret2 As New CompleteResult(CompleteResult.Results.unknownerror)
		ret2.Exceptions.Add(Session.LastException)
		Return ret2
	End Function

	''' <summary>
	''' Takes one image from the camera and publishes it under the order's card; any failure is only
	''' written to debug output, so completion is never affected.
	''' </summary>
	Private Sub DoSnapshot(ord As SnapArgs)
		Try
			Dim bl As New List(Of Drawing.Bitmap)
			bl.Add(ord.cam.GetSnapshot(True))
			Galery.PublishImage(bl, 200, ord.card, Nothing)
		Catch ex As Exception
			Debug.WriteLine("Ошибка публикации снапа: " & ex.ToString)
		End Try
	End Sub


	''' <summary>
	''' Reads the order's money rows from a stored procedure and appends one FinanceMove per row to
	''' the caller's list; the list is only added to, never replaced.
	''' </summary>
	Friend Overridable Sub FillLinks(ByVal ord As Order, ByRef e As List(Of FinanceModule.FinanceMove))
		Dim rdr As SessionReader = Session.ExecuteReader("exec shop_moneyiooreder " & ord.ID, False, Nothing)

		Do While rdr.Read
			Dim fm As New FinanceModule.FinanceMove()
			With fm
				.Source = "Реализация"
				.Sum = rdr("pioSum")
				.Description = rdr("pioDescription")
				.Contract = rdr("pioContract")
			End With
			e.Add(fm)
		Loop
		rdr.Close()
	End Sub

	''' <summary>
	''' Every instance subscribes to the finance request event, and the ID filter makes only the
	''' instance whose ID equals the order's Type fill the list.
	''' </summary>
	Protected Sub New()
		AddHandler FinanceModule.RequestFinanceMovingsByOrder,
			Sub(ord As Order, ByRef e As List(Of FinanceModule.FinanceMove))
				If ord.Type = Me.ID Then
					FillLinks(ord, e)
				End If
			End Sub
	End Sub

End Class
