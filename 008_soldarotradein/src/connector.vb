Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

''' <summary>
''' The trade-in plug-in: the rights its documents, journals and pickers read, and the ribbon
''' entries of the trade-in car journal and the module's settings.
''' </summary>
Public Class connector
    Inherits pos.classEmptyJournal

    ''' <summary>
    ''' Built once per connector; OnConnect attaches it to the warehouse ribbon page.
    ''' </summary>
    Private grpTradeIn As New RibbonPageGroup("Trade-In") With {.ShowCaptionButton = False}
    Private WithEvents btnCars As New BarButtonItem With {.Caption = "Автомобили Trade-In", .RibbonStyle = RibbonItemStyles.Large, .Hint = "Журнал б/у автомобилей"}
    Private WithEvents btnSettings As New BarButtonItem With {.Caption = "Параметры", .RibbonStyle = RibbonItemStyles.Large, .Hint = "Параметры модуля трейдин"}
    Private c_journal As frmTradeInCarsJournal

    Public Overrides ReadOnly Property ID As String
        Get
            Return "tradein"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Trade-In"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function GetRightsDefinition() As pos.RightsDefinitions
        ' The rights are kept under the connector's ID "tradein", in group "tin"; each flag
        ' defaults to "False", and tin_scope chooses between the own division's warehouse ("self",
        ' the default) and all.
        Dim rd As New pos.RightsDefinitions(ID)
        With rd.AddGroup("tin", "Trade-In")
            .AddRight("tin_vzach", "Прием автомобиля в зачет стоимости нового", "False")
            .AddRight("tin_vikup", "Выкуп автомобиля", "False")
            .AddRight("tin_vcredit", "Прием залоговых (кредитных) автомобилей", "False")
            With .AddRight("tin_scope", "Доступ к автомобилям", "self")
                .AddValue("self", "Склада своего подразделения")
                .AddValue("all", "Все")
            End With
            .AddRight("tin_catex", "Расширенный журнал автомобилей (маржа, продажи)", "False")
            .AddRight("tin_catlowprice", "Показывать закупочную цену", "False")
            .AddRight("tin_editpics", "Редактирование фотографий автомобилей", "False")
            .AddRight("tin_unware", "Отмена проведения прихода Trade-In", "False")
            .AddRight("tin_showinorder", "Выбор автомобиля Trade-In в реализации", "False")
        End With
        Return rd
    End Function

    Public Overrides Sub OnConnect()
        grpTradeIn.ItemLinks.Add(btnCars)
        grpTradeIn.ItemLinks.Add(btnSettings)
        PrimaryWindow.ripWarehouse.Groups.Add(grpTradeIn)
    End Sub

    ''' <summary>
    ''' Only one journal is kept: a new one is made when none exists or the last one was closed and
    ''' disposed, and otherwise the open one is brought forward.
    ''' </summary>
    Private Sub btnCars_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCars.ItemClick
        If c_journal Is Nothing OrElse c_journal.IsDisposed Then
            c_journal = New frmTradeInCarsJournal With {.MdiParent = PrimaryWindow}
            c_journal.Show()
        Else
            c_journal.Activate()
        End If
    End Sub

    Private Sub btnSettings_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSettings.ItemClick
        ' A new settings form is shown modally on each click.
        Call New frmTradeinSettings().ShowDialog(PrimaryWindow)
    End Sub
End Class
