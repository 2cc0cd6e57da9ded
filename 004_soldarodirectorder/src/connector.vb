' Adds a direct-order feature to the host POS window's sales ribbon. It provides an "Orders" group
' with a new-order button and a journal button, a caption button that opens vendor settings, and
' barcode commands that open an order in the journal. The constructor builds the ribbon items and
' registers the "DO" barcode command. OnConnect then registers "OD", puts the group on the ribbon,
' and subscribes to login and invoice-close events. Rights are re-evaluated on every login, and
' one journal form is reused until it is disposed.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports taa.ui
Imports soldaro.pos

Public Class connector
    Inherits classEmptyJournal
    Public Overrides ReadOnly Property ID As String
        Get
            Return "directorder"
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Поставки под заказ"
        End Get
    End Property
    Public Overrides ReadOnly Property IsEnabled() As Boolean
        Get
            Return True
        End Get
    End Property
    Private WithEvents group As RibbonPageGroup
    Private WithEvents btnNewOrder As BarButtonItem
    Private WithEvents btnJournal As BarButtonItem
    Private Sub RefreshRights()
        ' Rights come back as strings, so only the exact value "True" enables a control and any
        ' other value leaves it off.
        group.Enabled = Rights.GetRight("direct_access") = "True"
        group.ShowCaptionButton = Rights.GetRight("direct_settings") = "True"
        btnNewOrder.Enabled = Rights.GetRight("direct_neworder") = "True"
    End Sub
    Private Sub BCShowOrder(be As GlobalBarcode.BarcodeDataEventArgs)
        ' Barcode events may arrive off the UI thread, so the call is re-posted to the primary
        ' window's thread and this invocation returns before touching forms.
        If Program.PrimaryWindow.InvokeRequired Then Program.PrimaryWindow.Invoke(New OpenOrderCallback(AddressOf BCShowOrder), be) : Return
        If c_journal Is Nothing OrElse c_journal.IsDisposed Then
            c_journal = New frmJournal With {
                       .MdiParent = Program.PrimaryWindow
                   }
        End If
        ' The order number is the text after the last colon: "OD:123" gives 123. Val returns 0 for
        ' text it cannot read, so "OD:abc" gives 0.
        c_journal.ShowOrder(CInt(Val(Split(be.Barcode, ":").Last)))
    End Sub
    Public Overrides Sub OnConnect()
        ' Both the "OD" and "DO" prefixes end in BCShowOrder, so either barcode form opens the
        ' same journal.
        GlobalBarcode.AddBarcodeCommand("OD", New GlobalBarcode.OnBarcodeEventHandler(AddressOf BCShowOrder))
        group.ItemLinks.Add(btnNewOrder)
        group.ItemLinks.Add(btnJournal)
        Program.PrimaryWindow.ripSales.Groups.Add(group)

        ' On each login the vendor collection, which GetRightsDefinition also enumerates, is
        ' reloaded before the ribbon rights are reapplied for the new user.
        AddHandler GlobalAutentification.UserIn, Sub()
                                                     shop.DatabaseServices.DumpDynamicCollection(5, GoodVendorModule.GoodVendors)
                                                     RefreshRights()
                                                 End Sub
        ' Each time an invoice packet closes, CompleteTasker can add to the statement list that
        ' the closing code is building.
        AddHandler shop.WareCheckCloserInvoice.InvoicePacketClose, AddressOf CompleteTasker
    End Sub
    Private Sub CompleteTasker(packet As shop.WareCheck, results As List(Of shop.WareCheckCloser.ApplyData), sqls As Specialized.StringCollection)
        ' The statement is appended to the supplied collection rather than executed here, so it is
        ' run by whoever processes that collection.
        sqls.Add("exec dbo.direct_NotifyTasksByWareCheck " & packet.ID)
    End Sub
    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        ' Every right defaults to "False", so a new right grants nothing until it is set.
        Dim r As New RightsDefinitions("direct.order")
        With r
            With .AddGroup("direct_main", "Общее")
                .AddRight("direct_lowprices", "Закупочные цены", "False")
                .AddRight("wms_dir_journals", "Журнал заказов", "False")
                .AddRight("direct_neworder", "Создание заказов", "False")
                .AddRight("direct_access", "Доступ к товарам под заказ", "False")
                .AddRight("direct_settings", "Настройка поставщиков", "False")
                .AddRight("direct_delete", "Удаление заказов", "False")
                .AddRight("direct_stop", "Остановка заказов", "False")
                .AddRight("direct_showvendor", "Показывать поставщиков", "False")
                .AddRight("direct_crosscontract", "Прозрачно для договоров", "False")
                .AddRight("direct_allowchangecontract", "Смена договора на запущенных заказах", "False")
                .AddRight("direct_changeprice", "Смена цены у запущенных заказов", "False")
                .AddRight("direct_createrecomend", "Рекомендация на наличие", "False")
                ' This right has three values instead of a boolean, so checks against it must
                ' compare with "tocont" as well as "True".
                With .AddRight("direct_droptocont", "Списание убытков по заказам", "False")
                    .AddValue("False", "Нет")
                    .AddValue("tocont", "Только на автора")
                    .AddValue("True", "Любые")
                End With
            End With
            With .AddGroup("direct_money", "Финансы")
                .AddRight("direct_ignorebalance", "Игнорировать баланс при отгрузках", "False")
                .AddRight("direct_viewwareprice", "Суммы в движении по складу", "False")
                .AddRight("direct_moneydelete", "Прямое удаление сумм", "False")
            End With
            With .AddGroup("direct_vendors", "Доступ к каталогам")
                ' One right is created per vendor, keyed "direct_ven" plus the vendor ID and
                ' ordered by name, so the set of rights follows the current vendor list.
                For Each vendor As GoodVendor In From eli As GoodVendor In GoodVendorModule.GoodVendors Order By eli.Name
                    .AddRight("direct_ven" & vendor.ID, vendor.Name, "False")
                Next
            End With
            ' The arrival-time vendor rights use the prefix "direct_invven", which keeps their
            ' keys separate from the catalog rights above.
            With .AddGroup("direct_vendors", "Доступ к каталогам при приходах")
                For Each vendor As GoodVendor In From eli As GoodVendor In GoodVendorModule.GoodVendors Order By eli.Name
                    .AddRight("direct_invven" & vendor.ID, vendor.Name, "False")
                Next
            End With
        End With
        Return r
    End Function
    ''' <summary>
    ''' Only the controls are built here; OnConnect attaches them to the ribbon, and RefreshRights
    ''' relies on these fields already existing.
    ''' </summary>
    Public Sub New()
        group = New RibbonPageGroup With
            {
                .Text = "Заказы",
                .ShowCaptionButton = True
            }
        btnNewOrder = New BarButtonItem With
                     {
                         .Caption = "Новый заказ",
                         .RibbonStyle = RibbonItemStyles.Large,
                         .Hint = "Размещение заказа на товары отсутствующие в прайс-листе",
                         .LargeGlyph = My.Resources.page_white_star
                     }
        btnJournal = New BarButtonItem With
           {
               .Caption = "Журнал заказов",
               .RibbonStyle = RibbonItemStyles.SmallWithText,
               .Hint = "Журнал заказов",
               .Glyph = My.Resources.book
           }
        GlobalBarcode.AddBarcodeCommand("DO", New OpenOrderCallback(AddressOf OpenOrder))

    End Sub
    ''' <summary>
    ''' One journal instance is shared by the journal button and the barcode handler. It is
    ''' recreated only when missing or disposed.
    ''' </summary>
    Private c_journal As frmJournal
    Private Sub btnNewOrder_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnNewOrder.ItemClick
        ' Each click opens a new, independent order form inside the main window.
        With New frmOrder
            .MdiParent = Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub group_CaptionButtonClick(sender As Object, e As RibbonPageGroupEventArgs) Handles group.CaptionButtonClick
        ' The settings dialog is modal, so the caller blocks until it is closed.
        With New frmVendorSettings
            .ShowDialog(Program.PrimaryWindow)
        End With
    End Sub

    Private Sub btnJournal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnJournal.ItemClick
        If c_journal Is Nothing OrElse c_journal.IsDisposed Then
            c_journal = New frmJournal With {
                        .MdiParent = Program.PrimaryWindow
                    }
        End If
        With c_journal
            .Show()
            ' Activate brings an already open journal to the front instead of opening a second
            ' one.
            .Activate()
        End With
    End Sub
    Private Delegate Sub OpenOrderCallback(bd As GlobalBarcode.BarcodeDataEventArgs)
    ''' <summary>
    ''' Forwards the "DO" barcode with the same signature as OpenOrderCallback, so both prefixes
    ''' share BCShowOrder's thread handling.
    ''' </summary>
    Private Sub OpenOrder(bd As GlobalBarcode.BarcodeDataEventArgs)
        BCShowOrder(bd)
    End Sub
End Class
