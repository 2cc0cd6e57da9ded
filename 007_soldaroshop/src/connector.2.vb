Imports soldaro.services, soldaro.pos, lordetra.buh
Imports lordetra.buh.AccountData

Partial Public Class connector
    Inherits soldaro.pos.classEmptyJournal

    ''' <summary>
    ''' Fixed identifier of this module. The same value is passed to RightsDefinitions for
    ''' c_rights, so it has to stay constant for the lifetime of the rights built here.
    ''' </summary>
    Public Overrides ReadOnly Property ID() As String
        Get
            ' The c_rights initializer reads this value while fields are still being set up,
            ' before any constructor body runs. Because the getter returns a literal and touches
            ' no instance state, that early read yields the same text as any later one.
            Return "86712cdc-c505-4d72-8de8-28cd49c523d6"
        End Get
    End Property

    ''' <summary>
    ''' Display name of the module; it is a fixed string and does not depend on any setting.
    ''' </summary>
    Public Overrides ReadOnly Property Name() As String
        Get
            ' The getter reads no field or setting, so every caller on every instance gets exactly
            ' this Cyrillic text, letter for letter. That holds for any code that compares or
            ' displays the name.
            Return "Модуль магазина автозапчастей"
        End Get
    End Property

    ''' <summary>
    ''' Always True; no condition is checked before the module is treated as enabled.
    ''' </summary>
    Public Overrides ReadOnly Property IsEnabled() As Boolean
        Get
            ' The getter ignores all instance state. Unassigned buttons, an empty brand table or a
            ' failed RightsEx call leave this result unchanged.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' A constant 0; no other priority is ever returned.
    ''' </summary>
    Public Overrides ReadOnly Property Priority() As Integer
        Get
            ' Every connector instance reports the same 0, so any comparison a caller makes on
            ' Priority cannot tell two instances apart.
            Return 0
        End Get
    End Property

#Region "Параметры"

    ''' <summary>
    ''' Declared without an initializer, so it stays Nothing until assigned. Code that adds
    ''' items to it must run after the assignment.
    ''' </summary>
    Public grpShops As DevExpress.XtraBars.Ribbon.RibbonPageGroup

    ' Параметры расчета автомобильных цепочек
    Public btn_CarChainCalcSettings As DevExpress.XtraBars.BarButtonItem

    ' Параметры выплат менеджера по страхованию
    Public btn_ManagerInsSettings As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Like the settings fields around it, these buttons have no initializer and are Nothing
    ''' until assigned.
    ''' </summary>
    Public btnPrintConfig As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' This field is not declared WithEvents, so no Handles clause can bind to it. A Click handler
    ''' has to be attached with AddHandler after an instance has been assigned.
    ''' </summary>
    Public btnMessageCommands As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Any member access here, such as Caption or ItemClick, raises a NullReferenceException until
    ''' the field is given an instance.
    ''' </summary>
    Public btnMessageSMTP As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' This is a plain field with no initializer, so each connector starts with its own Nothing
    ''' here, and assigning it on one instance leaves other instances untouched.
    ''' </summary>
    Public btnOrderAutoNotify As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Handlers follow the same rule as the buttons above: they are wired with AddHandler, and only
    ''' after assignment.
    ''' </summary>
    Public btnRWSTypeOps As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' This field is independent of btnRWSTypeOps above. Assigning one does not create or configure
    ''' the other.
    ''' </summary>
    Public btnRWSTypes As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Also Nothing until assigned; any handler wiring or ribbon placement has to come after
    ''' that.
    ''' </summary>
    Public btnEmplRights As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' This field is not WithEvents, so a Handles clause cannot name it. Event wiring uses
    ''' AddHandler once the field holds an instance.
    ''' </summary>
    Public btnBankEquaringUsers As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' This field is the last of the settings buttons left at Nothing. Every button in the regions
    ''' below is created by its own initializer instead.
    ''' </summary>
    Public btnPostFilterSettings As DevExpress.XtraBars.BarButtonItem

#End Region

#Region "Техника"

    ''' <summary>
    ''' The X report is taken without clearing and the Z report with clearing, as the hints
    ''' state. Glyph is Nothing, so with SmallWithText these two show text only.
    ''' </summary>
    Public btnKKMX As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "X отчет", .Hint = "Снятие Х отчета (без гашения)", _
                                                                                                        .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                        .Glyph = Nothing}
    ''' <summary>
    ''' This Z-report button is a different field from btnKKMZ in the finance region, which has its
    ''' own caption and glyph. Keep the two apart when attaching handlers or adding them to groups.
    ''' </summary>
    Public btnKKMZOth As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Z отчет", .Hint = "Снятие Z отчета (с гашением)", _
                                                                                                           .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                           .Glyph = Nothing}
    ''' <summary>
    ''' Every ribbon item below is an instance field created by its initializer. Each connector
    ''' instance therefore gets its own set of buttons and groups.
    ''' </summary>
    Public btnCashIO As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал операций", _
                                                                                                          .Hint = "Журнал кассовых операций", _
                                                                                                          .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                          .Glyph = My.Resources.money_io}
    ''' <summary>
    ''' No Hint is set, so the tooltip keeps the BarButtonItem default. The small book glyph pairs
    ''' with the SmallWithText style.
    ''' </summary>
    Public btnJournal As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Главный журнал", _
                                                                                                          .Glyph = My.Resources.book, _
                                                                                                          .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    ''' <summary>
    ''' This field is declared WithEvents, so Handles clauses in any part of this partial class can
    ''' bind to its events. RibbonStyle is not set, so the item keeps the BarButtonItem default
    ''' style.
    ''' </summary>
    Public WithEvents btnRemoteSales As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал выдачи", _
                                                                                                              .Glyph = My.Resources.book_go, _
                                                                                                              .Hint = "Очередь выдачи по удаленной продаже"}

#End Region

#Region "Компания"

    ''' <summary>
    ''' The group caption is set through the Text property here. Other groups pass the caption
    ''' to the constructor instead, with the same result.
    ''' </summary>
    Public dicshop As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.Text = "Компания", _
                                                                                                                           .ShowCaptionButton = False}
    ''' <summary>
    ''' This is a plain field, not WithEvents, so its click handling has to be attached with
    ''' AddHandler rather than a Handles clause.
    ''' </summary>
    Public btnFirms As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Организации", .Glyph = My.Resources.building, _
                                                                                                         .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    ''' <summary>
    ''' No Glyph or LargeGlyph is assigned, so this Large button carries only its caption and hint.
    ''' Being WithEvents, it can be handled by name with Handles.
    ''' </summary>
    Public WithEvents btnPlansGraph As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "График работы", _
                                                                                                              .Hint = "Управление графиком работы подразделений", _
                                                                                                              .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large}
    ''' <summary>
    ''' This button is WithEvents and SmallWithText with no image assigned, so it shows only its
    ''' caption.
    ''' </summary>
    Public WithEvents btnWorkCalendar As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Праздники", _
                                                                                                                .Hint = "Управление календарем праздничных дней", _
                                                                                                                .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    ''' <summary>
    ''' This button has no Hint and no image, and it is not WithEvents, so both its tooltip text and
    ''' its click wiring come from elsewhere, if at all.
    ''' </summary>
    Public btnShops As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Подразделения", _
                                                                                                         .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    ''' <summary>
    ''' This button sets only a caption and a style. Its handlers can attach through Handles because
    ''' the field is WithEvents.
    ''' </summary>
    Public WithEvents btnBrandings As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Брендирование", _
                                                                                                             .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    ''' <summary>
    ''' This item is distinct from the X and Z report buttons in the hardware region. Handles
    ''' clauses bind to this one through its WithEvents declaration.
    ''' </summary>
    Public WithEvents btnKKMS As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Кассы", _
                                                                                                         .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}

#End Region

#Region "Склад"

    ''' <summary>
    ''' ShowCaptionButton = False hides the group's caption button. Most groups in this class do
    ''' the same.
    ''' </summary>
    Public grpWareIODocs As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Складские документы") With {.ShowCaptionButton = False}
    ''' <summary>
    ''' A drop-down holder that starts empty; it shows nothing until items are added to it.
    ''' </summary>
    Public btnAddCustomWareio As DevExpress.XtraBars.BarSubItem = New DevExpress.XtraBars.BarSubItem() With {.Caption = "Создать", .Glyph = My.Resources.add, .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}

    ''' <summary>
    ''' The caption is passed to the constructor here, while dicshop sets it through Text. Both
    ''' forms give the group the same caption.
    ''' </summary>
    Public grpWareCheck As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Проверка") With {.ShowCaptionButton = False}
    ''' <summary>
    ''' The Large style is set but only the small Glyph is assigned, and LargeGlyph is left unset.
    ''' The field is not WithEvents, so wiring uses AddHandler.
    ''' </summary>
    Public btnWareCheckJournal As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал проверок", _
                                                                                                                    .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                    .Hint = "Журнал проверок приходных документов", _
                                                                                                                    .Glyph = My.Resources.page_white_magnify}

#End Region

#Region "Контрагенты"

    ''' <summary>
    ''' This group is created empty like the others. btnClients and the card buttons below are not
    ''' placed in it by these declarations.
    ''' </summary>
    Public grpClients As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Контрагенты") With {.ShowCaptionButton = False}
    ''' <summary>
    ''' Caption and Hint carry identical text, and no image is assigned, so the Large button shows
    ''' only text.
    ''' </summary>
    Public btnClients As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Контрагенты", _
                                                                                                           .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                           .Hint = "Контрагенты"}
    ''' <summary>
    ''' This is the only Large button among the three client-card buttons that follow. It has no
    ''' image, so its caption alone fills the large slot.
    ''' </summary>
    Public WithEvents btnClientCards As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Карты", _
                                                                                                              .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                              .Hint = "Карты клиентов"}
    ''' <summary>
    ''' This button shares the SmallWithText style with the settings button on the next line, so the
    ''' two stack as small rows in whatever group receives them.
    ''' </summary>
    Public WithEvents btnClientCardsOps As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Операции", _
                                                                                                                  .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                                  .Hint = "Операции по бонусным счетам"} ' Операции по бонусным счетам
    ''' <summary>
    ''' This button is WithEvents, so a Handles clause naming btnClientCardsSett.ItemClick binds
    ''' automatically when the field holds this instance.
    ''' </summary>
    Public WithEvents btnClientCardsSett As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Настройка", _
                                                                                                                  .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                                  .Hint = "Настройка бонусной программы"}
    ''' <summary>
    ''' This button has no image, so SmallWithText renders only the caption.
    ''' </summary>
    Public WithEvents btnCardsSegSett As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Сегментация", _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                               .Hint = "Параметры сегментации"}
    ''' <summary>
    ''' The Large style is paired with a small Glyph and no LargeGlyph, the same combination
    ''' btnCashIO uses.
    ''' </summary>
    Public WithEvents btnPresentCards As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Подарочные карты", _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                               .Hint = "Подарочные карты", _
                                                                                                               .Glyph = My.Resources.vm_card_32}

#End Region

#Region "Автосалон"

    ''' <summary>
    ''' A separate ribbon page that starts with no groups. The Autosalon groups below are
    ''' created on their own and have to be added to it.
    ''' </summary>
    Public pageAutosalon As DevExpress.XtraBars.Ribbon.RibbonPage = New DevExpress.XtraBars.Ribbon.RibbonPage("Автосалон")

    ''' <summary>
    ''' The caption is set through Text, matching dicshop. ShowCaptionButton is turned off at
    ''' creation.
    ''' </summary>
    Public grpAutosalon As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.ShowCaptionButton = False, _
                                                                                                                               .Text = "Каталог автомобилей"}
    ''' <summary>
    ''' This is the second autosalon group. It is independent of grpAutosalon, and neither is tied
    ''' to pageAutosalon by its declaration.
    ''' </summary>
    Public grpAutosalonSales As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.ShowCaptionButton = False, _
                                                                                                                                    .Text = "Автомобили"}

    ''' <summary>
    ''' This button is not WithEvents, so it cannot appear in a Handles clause, and a Click handler
    ''' must be added with AddHandler.
    ''' </summary>
    Public btnAutoPrice As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Прайс-лист", _
                                                                                                             .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                             .Hint = "Редактирование розничного прайс-листа", _
                                                                                                             .Glyph = My.Resources.application_view_list}
    ''' <summary>
    ''' No image is assigned, unlike btnAutoPrice just above, so this row shows text only.
    ''' </summary>
    Public btnAutoDops As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Доп. оборудование", _
                                                                                                            .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                            .Hint = "Дополнительное оборудование"}

    ''' <summary>
    ''' The four Friend lists are created empty, so they are never Nothing. They are visible
    ''' across this assembly and start with no buttons.
    ''' </summary>
    Friend buttons_waredocsjournals As New List(Of DevExpress.XtraBars.BarButtonItem)
    ''' <summary>
    ''' This list is separate from buttons_waredocsjournals. A button added to one list is not seen
    ''' by code that walks the other.
    ''' </summary>
    Friend buttons_waredocs As New List(Of DevExpress.XtraBars.BarButtonItem)
    ''' <summary>
    ''' Starts with no items, like btnAddCustomWareio.
    ''' </summary>
    Public btnAddCustomWareIOJournal As DevExpress.XtraBars.BarSubItem = New DevExpress.XtraBars.BarSubItem() With {.Caption = "Другие"}
    ''' <summary>
    ''' This is a SmallWithText item with a small glyph, a plain field without WithEvents, so
    ''' handlers need AddHandler.
    ''' </summary>
    Public btnAutoActions As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Акции и скидки", _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                               .Hint = "Управление доступными акциями и скидками автосалона", _
                                                                                                              .Glyph = My.Resources.lightbulb}
    ''' <summary>
    ''' This is the Large entry among the autosalon buttons. It sets only the small Glyph and leaves
    ''' LargeGlyph empty.
    ''' </summary>
    Public btnAutoCatalog As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Каталог автомобилей", _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                               .Hint = "Универсальный каталог автомобилей", _
                                                                                                               .Glyph = My.Resources.page_car}

    ''' <summary>
    ''' This is the only autosalon button declared WithEvents, so only it can be handled by a
    ''' Handles clause directly.
    ''' </summary>
    Public WithEvents btnAutoColors As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Цвета", _
                                                                                                              .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                              .Hint = "Каталог цветов", _
                                                                                                              .Glyph = My.Resources.color_swatch_2}

#End Region

#Region "Рекламации"

    ''' <summary>
    ''' The group starts with no items. btnReclJournal below is created on its own and is not linked
    ''' to this group by the declaration.
    ''' </summary>
    Public grpReclamation As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.ShowCaptionButton = False, _
                                                                                                                                .Text = "Рекламации"}
    ''' <summary>
    ''' Same pattern as the new-revision button: a Large style with LargeGlyph set and no small
    ''' Glyph.
    ''' </summary>
    Public WithEvents btnReclJournal As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Рекламации", _
                                                                                                               .LargeGlyph = My.Resources.user_comment, _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                               .Hint = "Журнал рекламаций"}

#End Region

#Region "Инвентаризация"

    ''' <summary>
    ''' Like grpReclamation, this group sets its caption through Text and hides its caption button.
    ''' </summary>
    Public grpRevision As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.ShowCaptionButton = False, _
                                                                                                                               .Text = "Инвентаризация"}
    ''' <summary>
    ''' The caption text is used exactly as written here. The field is WithEvents, so Handles can
    ''' bind its click.
    ''' </summary>
    Public WithEvents btnRevPlaces As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Места храненния", _
                                                                                                            .Glyph = My.Resources.drawer, _
                                                                                                            .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                            .Hint = "Управление местами хранения"}
    ''' <summary>
    ''' This button reuses the same book resource as btnJournal and btnKKMIncash, so all three show
    ''' the same small image.
    ''' </summary>
    Public WithEvents btnRevJournal As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Инвентаризации", _
                                                                                                             .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                             .Glyph = My.Resources.book, _
                                                                                                             .Hint = "Журнал инвентаризаций"}
    ''' <summary>
    ''' Uses LargeGlyph with the Large style, matching how the other Large buttons that set
    ''' LargeGlyph are declared.
    ''' </summary>
    Public WithEvents btnRevWizard As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Новая ревизия", _
                                                                                                             .LargeGlyph = My.Resources.page_white_find, _
                                                                                                             .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                             .Hint = "Мастер формирования новой ревизии"}


#End Region

#Region "Автокаталог"

    ''' <summary>
    ''' RibbonStyle and Glyph are both left unset, so the item keeps the BarButtonItem defaults and
    ''' shows no image.
    ''' </summary>
    Public WithEvents btn_Marks As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Каталог моделей", _
                                                                                                          .Hint = "Справочник моделей автомобилей"}
    ''' <summary>
    ''' The Hint repeats the caption text. Like btn_Marks, this button has no style or image set.
    ''' </summary>
    Public WithEvents btn_CarScheme As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Схемы автомобилей", _
                                                                                                             .Hint = "Схемы автомобилей"}
    ''' <summary>
    ''' This is the third car-catalog button with default style and no image. It is WithEvents like
    ''' the two before it.
    ''' </summary>
    Public WithEvents btn_Cars As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Автомобили", _
                                                                                                        .Hint = "Справочник автомобилей клиентов"}

    ''' <summary>
    ''' This group hides its caption button and starts empty. The compare-act buttons that follow
    ''' are not attached by this line.
    ''' </summary>
    Public grpCompareActs As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.ShowCaptionButton = False, _
                                                                                                                                 .Text = "Акты сверки"}
    ''' <summary>
    ''' Only LargeGlyph is set, matching btnReclJournal and btnRevWizard, the other buttons that
    ''' pair Large with LargeGlyph.
    ''' </summary>
    Public WithEvents btnNewComapreAct As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Новый акт сверки", _
                                                                                                                .LargeGlyph = My.Resources.page_white_add_act_compare, _
                                                                                                                .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                .Hint = "Новый акт сверки с контрагентом"}
    ''' <summary>
    ''' This is the small journal entry for compare acts and uses the shared book glyph.
    ''' </summary>
    Public WithEvents btnCompareActJournal As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал актов", _
                                                                                                                   .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                                   .Hint = "Журнал актов сверки с контрагентами", _
                                                                                                                   .Glyph = My.Resources.book}
    ''' <summary>
    ''' No RibbonStyle is set, so only the glyph and caption are defined and the style stays at its
    ''' default.
    ''' </summary>
    Public WithEvents btn_CompareActStates As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Состояние сверок", _
                                                                                                                    .Hint = "Состояние сверки с контрагентами", _
                                                                                                                    .Glyph = My.Resources.clipboard_text}

    ''' <summary>
    ''' This is a Large button with only the small Glyph set. It uses the same resource as
    ''' btnMaterialsDict.
    ''' </summary>
    Public WithEvents btnDocumentFlow As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Контроль документов", _
                                                                                                                .Hint = "Контроль исходящих первичных документов", _
                                                                                                                .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                .Glyph = My.Resources.apply_to_all}

    ''' <summary>
    ''' This group is declared WithEvents, unlike the other groups, so Handles clauses in the class
    ''' can bind to its events. Its caption button is still hidden.
    ''' </summary>
    Public WithEvents grpMaterials As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.ShowCaptionButton = False, _
                                                                                                                               .Text = "Материалы"}

    ''' <summary>
    ''' This button shares the apply_to_all resource with btnDocumentFlow, so both display the same
    ''' image.
    ''' </summary>
    Public WithEvents btnMaterialsDict As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Материалы", _
                                                                                                                .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                .Hint = "Каталог материалов", _
                                                                                                                .Glyph = My.Resources.apply_to_all}


    ''' <summary>
    ''' This is a Large button with a small Glyph only, declared WithEvents for Handles binding.
    ''' </summary>
    Public WithEvents btnDamagedCatalog As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Каталог уценки", _
                                                                                                                  .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                  .Hint = "Каталог уцененных материалов", _
                                                                                                                  .Glyph = My.Resources.delete_package}
    ''' <summary>
    ''' No image is assigned and Hint equals Caption, so the Large button shows text only.
    ''' </summary>
    Public WithEvents btnKonkursSettings As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Параметры конкурсов", _
                                                                                                                  .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                  .Hint = "Параметры конкурсов"}

    ''' <summary>
    ''' Empty at construction; buttons are added elsewhere in the assembly.
    ''' </summary>
    Friend buttons_endsjouarnals As New List(Of DevExpress.XtraBars.BarButtonItem)
    ''' <summary>
    ''' This list is separate from buttons_endsjouarnals above. Each starts empty, and neither is
    ''' filled by these declarations.
    ''' </summary>
    Friend buttons_ordertypes As New List(Of DevExpress.XtraBars.BarButtonItem)

#End Region

#Region "Финансы"

    ''' <summary>
    ''' This is a plain field, not WithEvents, so a Click handler has to be added with AddHandler.
    ''' It differs from btnBankEquaringToCont below, which is WithEvents.
    ''' </summary>
    Public btnBankEquaring As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Эквайринг", _
                                                                                                                .Hint = "Журнал договоров по эквайрингу", _
                                                                                                                .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                                .Glyph = My.Resources.Card___Visa_16x16}
    ''' <summary>
    ''' This is the Large acquiring-payment button. It is WithEvents, so a Handles clause can bind
    ''' to its click.
    ''' </summary>
    Public WithEvents btnBankEquaringToCont As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Оплата по договору", _
                                                                                                                      .Hint = "Внести оплату по договору банковской картой", _
                                                                                                                      .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                      .Glyph = My.Resources.card_move}
    ''' <summary>
    ''' This is SmallWithText with a small glyph, and handler wiring uses AddHandler because there
    ''' is no WithEvents.
    ''' </summary>
    Public btnBankCredits As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Кредиты", _
                                                                                                               .Hint = "Журнал договоров с банками-кредиторами", _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                               .Glyph = My.Resources.zone_money}
    ''' <summary>
    ''' This follows the same pattern as btnBankCredits: small style, small glyph and no WithEvents.
    ''' </summary>
    Public btnRozn As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Розничные договора", _
                                                                                                        .Hint = "Общие розничные договора", _
                                                                                                        .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                        .Glyph = My.Resources.coins}


    ''' <summary>
    ''' Glyph is set to Nothing explicitly, so with SmallWithText this button shows text only, like
    ''' the X and Z report buttons.
    ''' </summary>
    Public btnInsuranceContracts As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Страхование", _
                                                                                                                      .Hint = "Агентские договора по страхованию клиентов", _
                                                                                                                      .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                                      .Glyph = Nothing}

    ''' <summary>
    ''' This is the only button here that sets both LargeGlyph and Glyph, so each size has its own
    ''' image.
    ''' </summary>
    Public btnContracts As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Общий журнал договоров", _
                                                                                                             .Hint = "Список заключеных договоров", _
                                                                                                             .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                             .LargeGlyph = My.Resources.report_user, _
                                                                                                             .Glyph = My.Resources.icon_bookalt}

    ''' <summary>
    ''' Only LargeGlyph is set. The button is not WithEvents, so clicks need AddHandler.
    ''' </summary>
    Public btnOrderDocuments As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Общий журнал документов", _
                                                                                                                  .Hint = "Журнал сопроводительных документов реализации", _
                                                                                                                  .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                  .LargeGlyph = My.Resources.report}

    ''' <summary>
    ''' This button follows the same Large-plus-LargeGlyph pattern as btnOrderDocuments.
    ''' </summary>
    Public btnMultyDoc As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Пакет документов", _
                                                                                                           .Hint = "Мастер формирования пакета документов", _
                                                                                                           .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                           .LargeGlyph = My.Resources.page_white_stack_add}

    ''' <summary>
    ''' Unlike the other groups created here, this one leaves ShowCaptionButton at its default
    ''' value.
    ''' </summary>
    Public grpFinance As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Расчетный счет")
    ''' <summary>
    ''' Caption and Hint carry identical text. The small book glyph is shared with the other journal
    ''' buttons.
    ''' </summary>
    Public btnKKMIncash As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал инкассаций", _
                                                                                                             .Hint = "Журнал инкассаций", _
                                                                                                             .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                             .Glyph = My.Resources.book}
    ''' <summary>
    ''' This is a Large button with only a small Glyph set. It is paired by purpose with the
    ''' collection journal button above.
    ''' </summary>
    Public btnKKMNewIncass As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Инкассация", _
                                                                                                               .Hint = "Новый документ инкассации наличных средств", _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                               .Glyph = My.Resources.money_page_go}

    ''' <summary>
    ''' This button sets RibbonStyle last. Property order inside With makes no difference, because
    ''' each assignment is independent.
    ''' </summary>
    Public btnClientBank As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Клиент банк", _
                                                                                                              .Glyph = My.Resources.wand, _
                                                                                                              .Hint = "Загрузка выписок из клиента-банка", _
                                                                                                              .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large}
    ''' <summary>
    ''' This is a SmallWithText summary button with a small glyph and no WithEvents.
    ''' </summary>
    Public btnKKMSummary As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Сводка", _
                                                                                                             .Hint = "Сводка по кассовому учету", _
                                                                                                             .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                             .Glyph = My.Resources.lightning}
    ''' <summary>
    ''' This is the only button in the finance region between the collection buttons and btnKKMZ
    ''' that is declared WithEvents.
    ''' </summary>
    Public WithEvents btnKKMProblems As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал проблем", _
                                                                                                               .Hint = "Журнал учета проблем по кассе", _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                               .Glyph = My.Resources.book_error}
    ''' <summary>
    ''' This is the turnover button, not the Z report. Its Z report counterpart is btnKKMZOth in the
    ''' hardware region.
    ''' </summary>
    Public btnKKMZ As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Обороты", .Hint = "Обороты по фискальным регистраторам", _
                                                                                                        .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, .Glyph = My.Resources.doc_table_z}

#End Region

#Region "Партнеры"

#Region "Эквайринг"

    ''' <summary>
    ''' Holds the acquiring buttons declared right after it. Nothing in this declaration links
    ''' the group to those buttons.
    ''' </summary>
    Public grpAcquaring As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup() With {.ShowCaptionButton = False, _
                                                                                                                               .Text = "Эквайринг"}

    ''' <summary>
    ''' Only LargeGlyph is set, matching the Large style, and the field is WithEvents.
    ''' </summary>
    Public WithEvents btnAcquaringCompareTotals As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Сверка итогов", _
                                                                                                                         .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, _
                                                                                                                         .Hint = "Сверка итогов по операциям с банком", _
                                                                                                                         .LargeGlyph = My.Resources.Card___Visa__Share__32x32}
    ''' <summary>
    ''' Both Glyph and LargeGlyph point at the same book resource, so this button shows that image
    ''' at either size.
    ''' </summary>
    Public WithEvents btnAcquaringRecords As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Журнал операций", _
                                                                                                                    .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                                    .Hint = "Журнал эквайринговых операций", _
                                                                                                                    .Glyph = My.Resources.book, _
                                                                                                                    .LargeGlyph = My.Resources.book}

    ''' <summary>
    ''' Glyph is set to Nothing explicitly, so this SmallWithText item is text only. It is
    ''' WithEvents for Handles binding.
    ''' </summary>
    Public WithEvents btnBankEquaringBankCompare As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Сверка с банком", _
                                                                                                                           .Hint = "Сверка реестров проведенных платежей с банком", _
                                                                                                                           .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText, _
                                                                                                                           .Glyph = Nothing}

#End Region

    ''' <summary>
    ''' Starts as False; nothing shown here changes it.
    ''' </summary>
    Friend c_switchhandled As Boolean = False

#End Region


#Region "Каталог"

    ''' <summary>
    ''' This Large button has no image, and Hint repeats Caption.
    ''' </summary>
    Public WithEvents btnGoodCatalog As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Каталог товаров", _
                                                                                                               .Hint = "Каталог товаров", _
                                                                                                               .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large}

#End Region

#Region "Услуги"

    ''' <summary>
    ''' Caption and Hint are given on one line, and style and LargeGlyph on the next. Because it is
    ''' WithEvents, Handles clauses can bind to it.
    ''' </summary>
    Public WithEvents btnExpress As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Экспресс сервис", .Hint = "Журнал оказания услуг", _
                                                                                                           .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large, .LargeGlyph = My.Resources.magic_wand_2}
    ''' <summary>
    ''' This is the partners entry of the express-service set. It has SmallWithText with no image,
    ''' so only text is shown.
    ''' </summary>
    Public WithEvents btnExpressPartners As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Партнеры", _
                                                                                                                  .Hint = "Справочник партнеров по экспресс-сервису", .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}
    ''' <summary>
    ''' This is the payouts entry of the same set. It also has no image and is declared WithEvents.
    ''' </summary>
    Public WithEvents btnExpressPartnersPays As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem() With {.Caption = "Выплаты", .Hint = "Журнал выплат партнерам экспресс-сервиса", _
                                                                                                                   .RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText}

#End Region

#Region "Уценка"

    ''' <summary>
    ''' Created with its caption and no items; anything it shows must be added later.
    ''' </summary>
    Public grpDamaged As DevExpress.XtraBars.Ribbon.RibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup("Уценка") With {.ShowCaptionButton = False}

#End Region

    ''' <summary>
    ''' Guards RightsEx. It starts False for each connector instance and is set to True on the
    ''' first call, never reset.
    ''' </summary>
    Private c_exbuilded As Boolean = False
    ''' <summary>
    ''' Created during construction from the module's ID. This field initializer calls the
    ''' overridden ID property, which returns a literal, so it does not depend on any other
    ''' field being set first. Changing the ID string changes what these rights definitions are
    ''' built with.
    ''' </summary>
    Private c_rights As soldaro.pos.RightsDefinitions = New soldaro.pos.RightsDefinitions(ID)
    ''' <summary>
    ''' Builds the extra rights definitions once, then merges them into the shared rights. Under
    ''' the "shop_auto" group it adds an "auto_params" group and then runs a query over the
    ''' active car brands, ordered by title.
    ''' </summary>
    Private Sub RightsEx()
        ' The check is per instance. Another connector object has its own c_exbuilded set to False
        ' and its own c_rights, so it runs the build and the merge again. For example, calling
        ' RightsEx twice on one instance: the first call sees False and proceeds, and the second
        ' sees True and returns before touching c_rights or the database.
        If c_exbuilded Then Exit Sub
        ' The flag is set before any work is done. A second call exits at the check above even
        ' if the first call threw partway, so a failed build is not retried. The "auto_params"
        ' group is also never added twice.
        c_exbuilded = True
        ' Expects a group named "shop_auto" to be reachable through c_rights.Groups before
        ' anything is added under it.
        With c_rights.Groups("shop_auto")
            ' grp_prms holds the new "auto_params" group. The brand query below adds its
            ' rights through the callback, not through this variable.
            Dim grp_prms = .AddGroup("auto_params", "Управление характеристиками")
            ' Only brands with amkActive = 1 are returned, sorted by amkTitle. Each row goes
            ' to AddAutoParamsRights, so brand rights follow that title order. If no brand
            ' is active, the callback never runs and only the "auto_params" group is added.
            ' Keep the selected columns in step with what AddAutoParamsRights reads.
            Program.Session.ExecuteReader("select [amkID], [amkTitle] from [dbo].[AutoMarks] where [amkActive] = 1 order by [amkTitle]", AddressOf AddAutoParamsRights, 60)
        End With
        ' Merging is the last step, so it covers everything added to c_rights above. Moving it
        ' above the query would merge the rights before the brand rows have been added.
        soldaro.pos.Rights.MergeRights(c_rights)
    End Sub

End Class
