' Adds a security group to the primary window's ribbon and enables its buttons from the current
' user's rights. OnConnect subscribes to login events. Each UserIn builds the ribbon group once
' and then re-reads the rights, so the buttons stay disabled until someone logs in. The buttons
' open forms for security groups, employees, permission templates, roles and role groups.
' GetRightsDefinition describes this journal's rights as nested groups, each right with a caption
' and a "True" or "False" value.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars
Imports lordetra.ui

Public Class classSecurity
	Inherits classEmptyJournal

	''' <summary>
	''' The group is added to PrimaryWindow.ripDics only on the first InitInteface. Every button
	''' below starts disabled until RefreshRights sets it.
	''' </summary>
	Dim WithEvents c_secgroup As New RibbonPageGroup With {.Text = "Параметры безопасности", .ShowCaptionButton = False, .Enabled = True}
	''' <summary>
	''' Not declared WithEvents; InitInteface attaches its click handler with AddHandler, and that
	''' handler checks access again at click time.
	''' </summary>
	Dim btnRights As New BarButtonItem With {.Caption = "Группы доступа", .RibbonStyle = RibbonItemStyles.Large, .Hint = "Настройка групп доступа", .Enabled = False}
	Dim WithEvents btnUsers As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Сотрудники", .RibbonStyle = RibbonItemStyles.Large, .Hint = "Список сотрудников предприятия", .Glyph = My.Resources.user_edit, .Enabled = False}
	Dim WithEvents btnSecTemplates As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Шаблоны разрешений", .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Шаблоны запросов разрешений", .Enabled = False}
	Dim btn_connections As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Соединения", .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Список активных подключений к базе данных", .Glyph = My.Resources.database_link, .Enabled = False}
	Dim WithEvents btnRoles As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Роли", .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Роли пользователей", .Enabled = False}
	Dim WithEvents btnRolesGroups As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Группы ролей", .RibbonStyle = RibbonItemStyles.SmallWithText, .Hint = "Группы ролей пользователей", .Enabled = False}
	''' <summary>
	''' Set on the first call so that repeated UserIn events neither add the group twice nor attach
	''' a second click handler to btnRights.
	''' </summary>
	Private c_inited As Boolean = False

	Private Sub InitInteface()
		If (c_inited) Then Return
		c_inited = True
		PrimaryWindow.ripDics.Groups.Add(c_secgroup)
		AddHandler btnRights.ItemClick, Sub()
											' The check runs on each click, so the "sa" login gets
											' in even when security_manage is not "True". Any
											' other user needs the exact text "True".
											If Program.Session.CurrentLogin.Login = "sa" Or Rights.GetRight("security_manage") = "True" Then
												Dim h As New frmSecurityGroups
												h.ShowDialog(PrimaryWindow)
											Else
												UI.Alert("Нет доступа", Nothing)
											End If

										End Sub
		btnRights.ImageOptions.SvgImage = My.Resources.bo_department
		c_secgroup.ItemLinks.Add(btnRights)
		btnUsers.ImageOptions.SvgImage = My.Resources.bo_employee
		c_secgroup.ItemLinks.Add(btnUsers)
		c_secgroup.ItemLinks.Add(btnSecTemplates)
		c_secgroup.ItemLinks.Add(btnRoles)
		c_secgroup.ItemLinks.Add(btnRolesGroups)
	End Sub
	Public Overrides ReadOnly Property ID As String
		Get
			Return "security"
		End Get
	End Property
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Безопасность"
		End Get
	End Property

	Public Overrides ReadOnly Property IsEnabled As Boolean
		Get
			Return True
		End Get
	End Property

	Public Overrides Sub OnConnect()
		AddHandler GlobalAutentification.UserInterfaceInit, Sub()

															End Sub
		' Runs on every login. InitInteface does its work only the first time, while RefreshRights
		' applies the new user's rights each time.
		AddHandler GlobalAutentification.UserIn, Sub(ByVal sess As soldaro.services.Session)
													 InitInteface()
													 RefreshRights()
												 End Sub
		AddHandler GlobalAutentification.UserOut, Sub(ByVal sess As soldaro.services.Session)

												  End Sub
	End Sub
	Private Sub RefreshRights()
		' Each control is enabled only when its right reads exactly "True"; any other value,
		' including an empty one, leaves it disabled.
		PrimaryWindow.grpSettings.Enabled = Rights.GetRight("main_settings") = "True"
		btnRights.Enabled = Rights.GetRight("security_manage") = "True"
		btn_connections.Enabled = Rights.GetRight("security_connections") = "True"
		btnUsers.Enabled = Rights.GetRight("security_users") = "True"
		' Shares the security_users right with btnUsers, so both buttons switch together.
		btnSecTemplates.Enabled = Rights.GetRight("security_users") = "True"

		btnRoles.Enabled = Rights.GetRight("role_dic") = "True"
		btnRolesGroups.Enabled = Rights.GetRight("role_dicgroups") = "True"
		' The null checks let this run without a session or login. For "sa", three buttons are
		' then forced on whatever the stored rights say, but the template and role buttons still
		' follow their rights.
		If Not (Program.Session Is Nothing OrElse Program.Session.CurrentLogin Is Nothing) Then
			If Program.Session.CurrentLogin.Login = "sa" Then
				btnRights.Enabled = True
				btn_connections.Enabled = True
				btnUsers.Enabled = True
			End If
		End If
	End Sub

	''' <summary>
	''' Each AddGroup result becomes the With target, so nested With blocks create subgroups:
	''' susr_zpadm sits inside sec_users, which sits inside security_main. Each AddRight gets an ID,
	''' a caption and "True" or "False" as text, matching the string comparisons in RefreshRights.
	''' </summary>
	Public Overrides Function GetRightsDefinition() As RightsDefinitions
		Dim d As New RightsDefinitions(Me.ID)
		With d.AddGroup("security_main", "Безопасность")
			.AddRight("security_hidecmd", "Скрывать недоступные разделы", "True")
			.AddRight("security_connections", "Просмотр подключений", "False")
			.AddRight("security_manage", "Настройка прав доступа", "False")
			.AddRight("security_users", "Доступ к списку пользователей", "False")
			.AddRight("security_changerole", "Смена роли пользователя", "False")
			.AddRight("security_createuser", "Создание пользователя", "False")
			.AddRight("security_locktimeout", "Блокировка карты при простое", "True")
			.AddRight("security_dbregistrate", "Регистрация пользователя в БД", "False")
			.AddRight("security_nopassstore", "Разрешить не хранить пароли в открытом виде", "False")
			.AddRight("security_showcurrentpass", "Показывать действующий пароль", "False")

			With .AddGroup("sec_users", "Параметры сотрудника")
				.AddRight("susr_db", "Регистрация сотрудника в БД", "False")
				.AddRight("susr_primary", "Анкета сотрудника", "False")
				.AddRight("susr_rights", "Настройка прав", "False")
				.AddRight("susr_roles", "Настройка ролей", "False")
				' This group's ID is the same as the first right it contains.
				With .AddGroup("susr_zpadm", "Заработная плата")
					.AddRight("susr_zpadm", "Управление административным начислением", "False")
					.AddRight("susr_zp", "Настройка карточных счетов", "False")
					.AddRight("susr_zpyulsun", "Настройка связки с JALSANIA", "False")
				End With
				.AddRight("susr_mail", "Настройка почты", "False")
				.AddRight("susr_tabel", "Настройка табеля", "False")
				.AddRight("susr_photo", "Настройка фото", "False")
				.AddRight("susr_documents", "Управление документами", "False")
			End With

			With .AddGroup("sec_roles", "Роли пользователей")
				.AddRight("role_dic", "Справочник ролей", "False")
				.AddRight("role_dicgroups", "Управление группами ролей", "False")
			End With
		End With

		Return d
	End Function

	''' <summary>
	''' No rights check is made here; access rests on the button's Enabled state from RefreshRights.
	''' </summary>
	Private Sub btnUsers_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnUsers.ItemClick
		Dim j As New frmManagers
		j.ShowManagers()
	End Sub

	''' <summary>
	''' Each click creates a new non-modal MDI child, so repeated clicks open several template
	''' windows.
	''' </summary>
	Private Sub btnSecTemplates_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSecTemplates.ItemClick
		Dim frm As New frmSecurutyTemplates
		With frm
			.MdiParent = PrimaryWindow
			.Show()
		End With

	End Sub


	Private Sub btnRoles_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnRoles.ItemClick
		Dim r As New frmRoles
		r.ShowDialog(PrimaryWindow)
	End Sub

	''' <summary>
	''' Keeps a single role-groups window. A new one is made only when none exists or the previous
	''' one was closed and disposed; otherwise the existing window is brought to the front.
	''' </summary>
	Dim c_rolesgroups As frmRoleGroups
	Private Sub btnRolesGroups_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnRolesGroups.ItemClick
		If c_rolesgroups Is Nothing OrElse c_rolesgroups.IsDisposed Then
			c_rolesgroups = New frmRoleGroups With {.MdiParent = PrimaryWindow}
			c_rolesgroups.Show()
		Else
			c_rolesgroups.Activate()
		End If
	End Sub
End Class
