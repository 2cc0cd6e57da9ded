' Adds an "Активы" group to the warehouse ribbon page, with a button for the assets journal and a
' button for the documents journal. It also declares the access rights that govern them. OnConnect
' only subscribes to the login event. On each login, the group is built the first time, and button
' availability is then re-read from the current user's rights. The assets journal opens a new
' window on every click, while the documents journal reuses a single window until it is closed.
Imports soldaro.services
Imports soldaro.services.SQL
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports soldaro.pos
Imports soldaro.shop

Imports DevExpress.XtraEditors

Public Class connector
    Inherits classEmptyJournal

#Region "Fields"

    ''' <summary>
    ''' Created once per connector instance and attached to the warehouse page only by RunInterface.
    ''' </summary>
    Private grpBaseActives As RibbonPageGroup = New RibbonPageGroup("Активы") With {.ShowCaptionButton = False}

    Private WithEvents btnJornal As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Оборудование и материалы", .Hint = "Журнал учета оборудования и основных средств и материалов", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .LargeGlyph = My.Resources.Resources.book_keyb}
    Private WithEvents btnDocumentsJornal As New DevExpress.XtraBars.BarButtonItem With {.Caption = "Документы", .Hint = "Журнал документов по материалам", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Glyph = My.Resources.Resources.book}

    ''' <summary>
    ''' Guards RunInterface so that repeated logins never add the group or its item links a second
    ''' time.
    ''' </summary>
    Private c_interface As Boolean = False

#End Region


    ''' <summary>
    ''' Holds the only documents window, so a second click activates it instead of opening another.
    ''' </summary>
    Private c_journal As frmDocuments
#Region "Интерфейс объекта"

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "actives"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Активы"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Runs once, on the first login; besides the ribbon setup it passes the DeviceType.DeviceTypes
    ''' collection to DatabaseServices.DumpDynamicCollection.
    ''' </summary>
    Private Sub RunInterface()
        grpBaseActives.ItemLinks.Add(btnJornal)
        grpBaseActives.ItemLinks.Add(btnDocumentsJornal)
        pos.Program.PrimaryWindow.ripWarehouse.Groups.Add(grpBaseActives)
        DatabaseServices.DumpDynamicCollection(8, DeviceType.DeviceTypes)

    End Sub

    ''' <summary>
    ''' The four per-type groups build right IDs by appending the type ID to a prefix, so a type
    ''' with ID 3 yields act_visible_3, act_create_3, act_drop_3 and act_append_3. Each group gets
    ''' one right per type, and stays empty when there are no types.
    ''' </summary>
    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        Dim f_res As New RightsDefinitions("actives")

        With f_res.AddGroup("actives_main", "Общее")
            ' The third argument "no" is one of the values listed below, and the same string
            ' RefreshRights tests against.
            With .AddRight("act_journallevel", "Уровень доступа к журналу", "no")
                .AddValue("no", "Нет")
                .AddValue("dev", "Отдел")
                .AddValue("shop", "Подразделение")
                .AddValue("all", "Все")
            End With
            .AddRight("act_movedelete", "Удаление движений по складу")
            .AddRight("act_delete", "Удаление актива")
            .AddRight("act_drop_priceany", "Произвольная цена при списании")
            .AddRight("act_journal_summ", "Суммы в журнале")
            With .AddRight("act_drop_to", "Разрешить списание на", "curdev")
                .AddValue("curdev", "Текущий отдел")
                .AddValue("shop", "Подразделение")
                .AddValue("all", "Любое подразделение")
            End With
            .AddRight("act_nodriectadd", "Запретить свободное добавление активов", "True")
            .AddRight("act_discardchanges", "Запретить редактирование активов", "True")
            .AddRight("act_changedislocation", "Запретить смену размещения", "True")
            .AddRight("act_changetype", "Смена типа актива")
            .AddRight("act_prints", "Печать документов и реестров по активам")
        End With

        With f_res.AddGroup("act_visibility", "Видимость")
            For Each f_type As DeviceType In DeviceType.DeviceTypes
                .AddRight("act_visible_" & f_type.ID, f_type.Name)
            Next
        End With
        With f_res.AddGroup("act_creates", "Создание")
            For Each f_type As DeviceType In DeviceType.DeviceTypes
                .AddRight("act_create_" & f_type.ID, f_type.Name)
            Next
        End With
        With f_res.AddGroup("act_drops", "Списание")
            For Each f_type As DeviceType In DeviceType.DeviceTypes
                .AddRight("act_drop_" & f_type.ID, f_type.Name)
            Next
        End With
        With f_res.AddGroup("act_appends", "Поступление")
            For Each f_type As DeviceType In DeviceType.DeviceTypes
                .AddRight("act_append_" & f_type.ID, f_type.Name)
            Next
        End With

        With f_res
            With .AddGroup("act_wareio", "Складские движения")
                .AddRight("act_wiojrn", "Журнал складских документов")
            End With
        End With

        Return f_res
    End Function

    Private Sub RefreshRights()
        ' The journal is enabled for any level except "no", while the documents button needs the
        ' exact string "True".
        btnJornal.Enabled = Rights.GetRight("act_journallevel") <> "no"
        btnDocumentsJornal.Enabled = Rights.GetRight("act_wiojrn") = "True"
    End Sub

    Public Overrides Sub OnConnect()
        ' Runs on every login, so the interface is created once but the button states follow
        ' whichever user signs in.
        AddHandler GlobalAutentification.UserIn,
            Sub()
                If Not c_interface Then c_interface = True : RunInterface()
                RefreshRights()
            End Sub
    End Sub

    Private Sub btnJornal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnJornal.ItemClick
        ' Each click opens a separate journal window, so several can be open at the same time.
        With New frmJournal()
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub
    Private Sub btnDocumentsJornal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDocumentsJornal.ItemClick
        ' A closed MDI child is disposed, so a disposed reference is treated like no window and a
        ' new one is created.
        If c_journal Is Nothing OrElse c_journal.IsDisposed Then
            c_journal = New frmDocuments()
            With c_journal
                .MdiParent = pos.Program.PrimaryWindow
                .Show()
            End With
        Else
            c_journal.Activate()
        End If
    End Sub
#End Region
End Class
