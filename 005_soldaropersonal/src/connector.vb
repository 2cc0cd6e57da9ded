' Adds a personnel module to the host application's main ribbon, with groups for the time sheet,
' vacancies, salary and personnel documents, and opens the matching forms when the buttons are
' clicked. GetRightsDefinition builds and caches the static rights list. On each user login,
' RightsEx extends that list once from the database and the document types, then RefreshRights
' turns every button on or off for the current user. RightsEx writes into c_rights, so
' GetRightsDefinition must have run before the first login. The constructor also stops a finance
' period from closing while any salary in it is still unpaid.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports Rights = soldaro.pos.Rights

Public Class connector
	Inherits pos.classEmptyJournal

	''' <summary>
	''' The ribbon page, groups and buttons are created with the object but appear only once
	''' OnConnect adds them to the main window's ribbon.
	''' </summary>
	Private pagePersonal As New RibbonPage("Персонал")
	Private grpTabel As New RibbonPageGroup("Табель") With {.ShowCaptionButton = False}
	Private WithEvents groupVacansii As New RibbonPageGroup("Вакансии") With {.ShowCaptionButton = False}
	Private WithEvents btnVacansies As New BarButtonItem With {.Caption = "Журнал вакансий", .Glyph = My.Resources.book}
	Private WithEvents btnVacSettings As New BarButtonItem With {.Caption = "Параметры"}
	Private WithEvents btnNewVacancy As New BarButtonItem With {.Caption = "Новая вакансия", .Glyph = My.Resources.user_search_32, .Hint = "Регистрация новой вакансии", .RibbonStyle = RibbonItemStyles.Large}
	Private WithEvents groupZP As New RibbonPageGroup("Зарплата") With {.ShowCaptionButton = False}
	Private WithEvents btnZPSettings As New BarButtonItem With {.Caption = "Настройка оплаты", .LargeGlyph = My.Resources.user_money_zp, .RibbonStyle = RibbonItemStyles.Large, .Hint = "Настройка статей по заработной плате сотрудников"}
	Private WithEvents btnZPJournal As New BarButtonItem With {.Caption = "Журнал начислений", .Glyph = My.Resources.book, .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Журнал начислений заработной платы по сотрудникам"}
	Private WithEvents btnZPVedomost As New BarButtonItem With {.Caption = "Ведомость", .Glyph = My.Resources.book, .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Ведомость заработной платы по сотрудникам"}
	Private WithEvents btnZPWizard As New BarButtonItem With {.Caption = "Начисление", .Glyph = My.Resources.zone_money, .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Мастер начисления заработной платы"}
	Private WithEvents btnZPFounds As New BarButtonItem With {.Caption = "Фонды", .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Управление фондами заработной платы"}
	Private WithEvents btnCorrects As New BarButtonItem With {.Caption = "Корректировки", .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Управление видами корректировок"}
	''' <summary>
	''' Starts disabled, like btnTabelDevices, until RefreshRights applies the logged-in user's
	''' rights.
	''' </summary>
	Private WithEvents btnTabel As New BarButtonItem With {.Caption = "Табель", .RibbonStyle = RibbonItemStyles.Large, .Hint = "Табель учета рабочего времени", .Glyph = My.Resources.report_user, .Enabled = False}
	Private WithEvents btnTabelDevices As New BarButtonItem With {.Caption = "Устройства учета", .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Устройства учета рабочего времени", .Glyph = My.Resources.fingerprint_attendant, .Enabled = False}

	Private grpPersonalDocuments As New RibbonPageGroup("Документы по персоналу") With {.ShowCaptionButton = False}
	''' <summary>
	''' A drop-down whose entries are added by RightsEx, one per document type.
	''' </summary>
	Private WithEvents btnDocNew As New BarSubItem With {.Caption = "Новый документ", .Hint = "Регистрация нового документа по персоналу", .RibbonStyle = RibbonItemStyles.Large, .LargeGlyph = My.Resources.document_notes_add}

	''' <summary>
	''' Cached rights definition, filled by GetRightsDefinition and later extended by RightsEx.
	''' </summary>
	Private c_rights As pos.RightsDefinitions
	''' <summary>
	''' Set by the first RightsEx call, so later logins do not add duplicate groups or duplicate
	''' document buttons.
	''' </summary>
	Private c_exbuilded As Boolean
	''' <summary>
	''' The buttons RightsEx generates for document types, kept so that RefreshRights can enable
	''' each one by its own right.
	''' </summary>
	Private c_newdocbuttons As List(Of BarButtonItem)

	#Region "Реализация интерфейса"
	''' <summary>
	''' Also used as the key of the RightsDefinitions built in GetRightsDefinition.
	''' </summary>
	Public Overrides ReadOnly Property ID As String
		Get
			Return "personal"
		End Get
	End Property
	Public Overrides ReadOnly Property IsEnabled As Boolean
		Get
			Return True
		End Get
	End Property
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Персонал"
		End Get
	End Property
	#End Region

	#Region "Реализация"
	''' <summary>
	''' Each button is enabled only when its right's stored value is exactly the string "True".
	''' btnZPJournal is assigned twice, so the later value, from zp_journal, is the one that
	''' remains.
	''' </summary>
	Private Sub RefreshRights()
		btnNewVacancy.Enabled = Rights.GetRight("pers_access") = "True"
		btnVacansies.Enabled = Rights.GetRight("pers_access") = "True"
		btnVacSettings.Enabled = Rights.GetRight("pers_access") = "True"
		btnZPSettings.Enabled = Rights.GetRight("pers_zp_settings") = "True"
		btnZPJournal.Enabled = Rights.GetRight("pers_zp_settings") = "True"
		btnTabel.Enabled = Rights.GetRight("tabel_access") = "True"
		btnZPJournal.Enabled = Rights.GetRight("zp_journal") = "True"
		btnZPVedomost.Enabled = Rights.GetRight("zp_vedomost") = "True"
		btnZPFounds.Enabled = Rights.GetRight("zp_foundsmanage") = "True"
		btnCorrects.Enabled = Rights.GetRight("zp_cortypes") = "True"
		btnTabelDevices.Enabled = Rights.GetRight("att_mamage") = "True"
		' Each generated button's Tag holds the DocumentType set in RightsEx, and that type's ID
		' is appended to the right key, for example "persdoc_create" & 5.
		For Each btn As BarButtonItem In c_newdocbuttons
			btn.Enabled = Rights.GetRight("persdoc_create" & btn.Tag.ID)
		Next
		btnZPWizard.Enabled = Rights.GetRight("zp_nachisl") = "True"
	End Sub
	''' <summary>
	''' Built only once and then returned from the cache. The third AddRight argument is the right's
	''' default value.
	''' </summary>
	Public Overrides Function GetRightsDefinition() As pos.RightsDefinitions
		If c_rights IsNot Nothing Then Return c_rights
		c_rights = New pos.RightsDefinitions(ID)
		With c_rights
			With .AddGroup("personal_main", "Общее")
				.AddRight("pers_access", "Доступ к вакансиям", False)
			End With
			With .AddGroup("personal_zp", "Заработная плата")
				.AddRight("zp_foundsmanage", "Управление фондами заработной платы", False)
				.AddRight("zp_cortypes", "Управление видами корректировок")
				.AddRight("pers_zp_settings", "Настройка заработной платы", False)
				.AddRight("zp_decalc", "Отмена начисления заработной платы"	, False)
				.AddRight("zp_outany", "Выдача заработной платы без фонда"	, False)
				.AddRight("zp_nachisl", "Мастер начисления заработной платы", False)
				.AddRight("zp_journal", "Доступ к журналу начислений", False)
				.AddRight("zp_vedomost", "Ведомость по заработным платам", False)
				' A multi-valued right. AddValue lists the allowed codes with their captions, and
				' the third AddRight argument picks the default; here it is "year", shown as
				' "Год".
				With .AddRight("zp_veddepth", "Глубина ведомости", "year")
					.AddValue("year", "Год")
					.AddValue("full", "Полный")
				End With
				With .AddRight("zp_vedomostsimple", "Упрощенная форма ведомости", "devision")
					.AddValue("devision", "Отдел")
					.AddValue("shop", "Подразделение")
					.AddValue("all", "Все")
				End With
				With .AddRight("zp_avanslen", "Период для выдачи авансов", "current")
					.AddValue("current", "В текущий период")
					.AddValue("2months", "Текущий и следующий")
					.AddValue("3months", "Текущий и два следующих")
					.AddValue("any", "Любые")
				End With
				' The allowed values mix the Booleans False and True with the string "NoCash", and
				' the default is False.
				With .AddRight("zp_avanskarman", "Выдача аванса без кассы", False)
					.AddValue(False, "Только с кассы")
					.AddValue(True, "С кассы и без")
					.AddValue("NoCash", "Только без кассы")
				End With
				With .AddRight("zp_getavans", "Выдача авансов", "no")
					.AddValue("no", "Нет")
					.AddValue("self", "Себе")
					.AddValue("devision", "По отделу")
					.AddValue("wh", "По подразделению")
					.AddValue("any", "По всем")
				End With
				.AddRight("zp_correctsecured", "Защищенные корректировки заработных плат", False)
			End With
			With .AddGroup("tabel_main", "Табель")
				.AddRight("tabel_access", "Доступ к табелю", False)
				.AddRight("tabel_override", "Ручное переопределение", False)
				With .AddRight("tabel_scope", "Видимость сотрудников", "dev")
					.AddValue("dev", "Отдел")
					.AddValue("shop", "Магазин")
					.AddValue("all", "Все")
				End With
				With .AddRight("tabel_depth", "Период редактирования", "no")
					.AddValue("no", "Нет")
					.AddValue("three", "Три дня")
					.AddValue("all", "Любой")
				End With
				' A subgroup nested inside the time-sheet group, not a top-level group.
				With .AddGroup("table_edit", "Правка данных")
					.AddRight("table_editattdata", "Правка данных системы учета рабочего времени", False)
					.AddRight("att_moremanaged", "Разрешить распределить больше фактически отработанного", False)
				End With
				.AddRight("att_mamage", "Управление устройствами учета рабочим временем", False)
			End With
		End With
		Return c_rights
	End Function
	''' <summary>
	''' Adds the rights that depend on data: one salary-calculation right per active department,
	''' grouped by warehouse, and one create right per personnel document type. It uses c_rights as
	''' GetRightsDefinition left it.
	''' </summary>
	Private Sub RightsEx()
		If c_exbuilded Then Return
		c_exbuilded = True
		With c_rights.AddGroup("zp_nachisl_ex", "Начисление заработной платы")
			.AddRight("zp_cansetglobal", "Начисление заработной платы административным сотрудникам", False)
			' Active departments joined to their warehouse, sorted by warehouse name so that all
			' departments of one warehouse come in consecutive rows.
			Dim _reader As services.SessionReader = PublicData.Session.ExecuteReader("select otdID, otdName, whID, whName from Devision" & vbNewLine & _
"inner join Warehouse on whID = otdWarehouse" & vbNewLine & _
"where otdActive = 1" & vbNewLine & _
"order by whName, otdName", False)
			Dim _cwname As String = ""
			Dim _gr As pos.RightsDefinitions.RightGroup
			While _reader.Read()
				' A new group starts whenever the warehouse name changes from the previous row.
				' For rows (A, d1), (A, d2), (B, d3), d1 and d2 go into A's group and d3 into B's.
				' This depends on the query's ordering.
				If _cwname <> _reader("whName") Then
					_cwname = _reader("whName")
					_gr = .AddGroup("zp_nach_wh_" & _reader("whID"), _cwname)
				End If
				' Each department gets a three-level right keyed by its otdID, and it defaults to
				' "no".
				With _gr.AddRight("zp_devcalc_" & _reader("otdID"), _reader("otdName"), "no")
					.AddValue("no", "Нет")
					.AddValue("avances", "Только авансы")
					.AddValue("full", "Авансы и зарплата")
				End With
			End While
			_reader.Close()
		End With
		With c_rights.AddGroup("persdoc", "Документы по персоналу")
			' Document types are taken in name order, so the rights and the drop-down entries
			' share that order.
			For Each dt As documents.ext.DocumentType In documents.ext.DocumentType.Types.Cast(Of documents.ext.DocumentType).OrderBy(Function(t) t.Name)
				.AddRight("persdoc_create" & dt.ID, dt.Name, False)
				Dim btn As New BarButtonItem With {.Caption = dt.Name, .Tag = dt}
				' A click reads the DocumentType back from the clicked item's Tag and opens a new
				' document of that type.
				AddHandler btn.ItemClick, Sub(s, e) Call New documents.ext.Documents() With {.Type = e.Item.Tag.ID}.Open()
				btnDocNew.AddItem(btn)
				c_newdocbuttons.Add(btn)
			Next
		End With
		shop.DatabaseServices.DumpDynamicCollection(10, ZPFoundsModule.ZPFounds)
		' Runs after every group has been added, so the merge includes the department rights and
		' the document rights.
		Rights.MergeRights(c_rights)
	End Sub
	#End Region

	''' <summary>
	''' The login handler is registered before the ribbon is built. It runs on every UserIn, but
	''' RightsEx does real work only the first time, while RefreshRights reapplies rights for each
	''' user.
	''' </summary>
	Public Overrides Sub OnConnect()
		AddHandler pos.GlobalAutentification.UserIn, Sub()
														 RightsEx()
														 RefreshRights()
													 End Sub
		pos.Program.PrimaryWindow.Ribbon.Pages.Add(pagePersonal)
		pagePersonal.Groups.Add(grpTabel)
		grpTabel.ItemLinks.Add(btnTabel)
		grpTabel.ItemLinks.Add(btnTabelDevices)
		pagePersonal.Groups.Add(groupVacansii)
		groupVacansii.ItemLinks.Add(btnNewVacancy)
		groupVacansii.ItemLinks.Add(btnVacansies)
		groupVacansii.ItemLinks.Add(btnVacSettings)
		pagePersonal.Groups.Add(groupZP)
		groupZP.ItemLinks.Add(btnZPSettings)
		groupZP.ItemLinks.Add(btnZPJournal)
		groupZP.ItemLinks.Add(btnZPWizard)
		groupZP.ItemLinks.Add(btnZPVedomost)
		groupZP.ItemLinks.Add(btnZPFounds)
		groupZP.ItemLinks.Add(btnCorrects)
		pagePersonal.Groups.Add(grpPersonalDocuments)
		grpPersonalDocuments.ItemLinks.Add(btnDocNew)
	End Sub

	''' <summary>
	''' Opens the time sheet or brings the open one forward. If ShowTabel returns False, the
	''' reference is dropped, so the next click builds a new form.
	''' </summary>
	Private Sub btnRepZPQuick_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnTabel.ItemClick
		If c_tabel Is Nothing OrElse c_tabel.IsDisposed Then
			c_tabel = New frmTabel With {.MdiParent = pos.Program.PrimaryWindow}
			If Not c_tabel.ShowTabel Then c_tabel = Nothing
		Else
			c_tabel.Activate()
		End If
	End Sub
	''' <summary>
	''' Single instances of the MDI child forms. Each is reused until it is disposed, and then
	''' recreated on the next click.
	''' </summary>
	Private c_journal As frmVacansies
	Private c_frmZPSet As frmZPShops
	Private c_ZPPeriods As frmZPPeriods
	Private c_vedomost As frmZPVedomost
	Private c_tabel As frmTabel
	Private Sub btnVacansies_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnVacansies.ItemClick
		' The form is rebuilt only after being closed, but it is shown and activated on every
		' click.
		If c_journal Is Nothing OrElse c_journal.IsDisposed Then
			c_journal = New frmVacansies() With {.MdiParent = pos.Program.PrimaryWindow}
		End If
		With c_journal
			.Show()
			.Activate()
		End With
	End Sub
	Private Sub btnNewVacancy_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNewVacancy.ItemClick
		' The vacancy journal is reloaded only if the editor reports success and the journal is
		' still open.
		If New frmVacansi().Edit(New PersonalVacancy(0)) Then
			If c_journal IsNot Nothing AndAlso Not c_journal.IsDisposed Then
				c_journal.LoadVacancy()
			End If
		End If
	End Sub
	Private Sub btnZPSettings_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZPSettings.ItemClick
		' Shown only when newly created. Activate runs in both cases to bring an existing window
		' to the front.
		If c_frmZPSet Is Nothing OrElse c_frmZPSet.IsDisposed Then
			c_frmZPSet = New frmZPShops() With {.MdiParent = pos.Program.PrimaryWindow}
			c_frmZPSet.Show()
		End If
		c_frmZPSet.Activate()
	End Sub
	Private Sub btnZPJournal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZPJournal.ItemClick
		If c_ZPPeriods Is Nothing OrElse c_ZPPeriods.IsDisposed Then
			c_ZPPeriods = New frmZPPeriods() With {.MdiParent = pos.Program.PrimaryWindow}
			c_ZPPeriods.Show()
		End If
		c_ZPPeriods.Activate()
	End Sub
	Private Sub btnZPWizard_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZPWizard.ItemClick
		' The wizard and the other dialog buttons below make a new modal form on each click, owned
		' by the main window.
		Dim _frm As New frmZPWizard()
		_frm.ShowDialog(pos.Program.PrimaryWindow)
	End Sub

	''' <summary>
	''' The period-close check is registered at construction, so it applies even before any ribbon
	''' button is used.
	''' </summary>
	Public Sub New()
		c_exbuilded = False
		c_newdocbuttons = New List(Of BarButtonItem)
		AddHandler pos.FinancePeriodEvents.FinancePeriodBeforeClose, Sub(ByRef e As pos.FinancePeriodEvents.FinancePeriodBeforeEventArgs)
																		 ' Counts FinanceZPFixed rows for the closing period
																		 ' whose zfxOutputed is still null, meaning not yet
																		 ' paid out. If 3 rows are found, the close is
																		 ' cancelled and the message reports 3 employees.
																		 Dim _count As Int32 = CInt(PublicData.Session.ExecuteScalar("select count(*) from [dbo].[FinanceZPFixed] where [zfxPeriod] = " & e.Period.ID & " and [zfxOutputed] is null", False))
																		 If _count > 0 Then
																			 e.Cancel = True
																			 e.Exceptions.Add(New Exception("Имеется " & _count & " сотрудников, по которым не выдана заработная плата. Закрытие периода невозможно."))
																		 End If
																	 End Sub
	End Sub

	''' <summary>
	''' Same single-instance pattern as the settings and journal forms: created and shown once, then
	''' only activated.
	''' </summary>
	Private Sub btnZPVedomost_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZPVedomost.ItemClick
		If c_vedomost Is Nothing OrElse c_vedomost.IsDisposed Then
			c_vedomost = New frmZPVedomost() With {.MdiParent = pos.Program.PrimaryWindow}
			c_vedomost.Show()
		End If
		c_vedomost.Activate()
	End Sub

	Private Sub btnZPFounds_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZPFounds.ItemClick
		Dim _frm As New frmZPContracts()
		_frm.ShowDialog(pos.Program.PrimaryWindow)
	End Sub

	Private Sub btnTabelDevices_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabelDevices.ItemClick
		Dim _frm As New frmTabelDevices
		_frm.ShowDialog(pos.Program.PrimaryWindow)
	End Sub

	Private Sub btnCorrects_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCorrects.ItemClick
		Dim _frm As New frmCorrectTypes()
		_frm.ShowDialog(pos.Program.PrimaryWindow)
	End Sub

	Private Sub btnVacSettings_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnVacSettings.ItemClick
		Dim _frm As New frmVacSettings
		_frm.ShowDialog(pos.Program.PrimaryWindow)
	End Sub
End Class
