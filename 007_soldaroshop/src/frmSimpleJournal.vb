''' <summary>
''' A list window over one query: a toolbar and a read-only grid. The list windows of the shop that
''' need no more (partners, express services, gift cards, promotions, damage catalogue) derive from it.
''' </summary>
Public MustInherit Class frmSimpleJournal
    Inherits Form
    ''' <summary>
    ''' The grid is read-only and selects whole rows, so a double click on any cell opens that row's
    ''' key.
    ''' </summary>
    Protected ReadOnly grdItems As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False,
        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Protected ReadOnly toolMain As New ToolStrip

    ''' <summary>The query; its first column is the key a row opens.</summary>
    Protected MustOverride ReadOnly Property Query As String
    ''' <summary>"column|header" for each shown column.</summary>
    Protected MustOverride ReadOnly Property Columns As String()
    ''' <summary>
    ''' The default opens nothing. A double click then only refreshes the list.
    ''' </summary>
    Protected Overridable Sub OpenItem(id As Object)
    End Sub

    Public Sub New()
        Size = New Size(820, 520)
        ' The grid is added before the toolbar, so the toolbar docks to the top first and the grid
        ' fills the rest.
        Controls.Add(grdItems) : Controls.Add(toolMain)
        AddTool("Обновить", AddressOf LoadItems)
        ' Header clicks (RowIndex -1) are ignored. After OpenItem the list is reloaded, so the
        ' changes show at once.
        AddHandler grdItems.CellDoubleClick, Sub(s, e)
                                                 If e.RowIndex < 0 Then Return
                                                 OpenItem(grdItems.Rows(e.RowIndex).Tag)
                                                 LoadItems()
                                             End Sub
        ' Loading waits for the Load event. In VB a derived class's property initializers, such as
        ' Columns, run only after this constructor returns, and properties like Good are set later
        ' still.
        AddHandler Load, Sub() LoadItems()
    End Sub

    Protected Sub AddTool(text As String, action As Action)
        toolMain.Items.Add(text, Nothing, Sub() action())
    End Sub

    Public Sub LoadItems()
        ' The columns are built only once, on the first load, from Columns; later loads just
        ' refill the rows.
        If grdItems.Columns.Count = 0 Then
            For Each c In Columns
                ' For example, "qsID|№" gives a column named qsID with the header №.
                Dim p = c.Split("|"c)
                grdItems.Columns.Add(p(0), p(1))
            Next
        End If
        grdItems.Rows.Clear()
        Dim r As SessionReader = Program.Session.ExecuteReader(Query, False, Nothing)
        ' On a failed query the error is shown and the already-cleared grid stays empty.
        If r Is Nothing Then UI.Error(Program.Session.LastException) : Return
        While r.Read
            ' Cells are taken by name in Columns order, not in query order, and DBNull becomes
            ' Nothing. Only the first query column's position carries meaning.
            Dim i = grdItems.Rows.Add(Columns.Select(Function(c) DatabaseServices.IsNull(r(c.Split("|"c)(0)), Nothing)).ToArray)
            ' The key is the first query column, which can differ from the first shown column.
            ' frmQuickServiceJournal selects qsOrder first, so a row opens its order while № shows
            ' qsID.
            grdItems.Rows(i).Tag = r.GetValue(0)
        End While
        r.Close()
    End Sub

    Protected ReadOnly Property SelectedID As Object
        Get
            ' Gives Nothing when the grid has no current row.
            Return grdItems.CurrentRow?.Tag
        End Get
    End Property
End Class

Public Class frmQuickServiceJournal
    Inherits frmSimpleJournal
    Public Sub New()
        Text = "Экспресс-услуги"
    End Sub
    ''' <summary>
    ''' qsOrder is selected first, so it is the ID that OpenItem receives.
    ''' </summary>
    Protected Overrides ReadOnly Property Query As String = "select qs.qsOrder, qs.qsID, o.ordDate, p.qspTitle, qs.qsPIN, qs.qsCarRun, qs.qsCompleted from QuickServices qs join Orders o on o.ordID = qs.qsOrder left join QuickServicePartners p on p.qspID = qs.qsPartner order by qs.qsID desc"
    Protected Overrides ReadOnly Property Columns As String() = {"qsID|№", "qsOrder|Реализация", "ordDate|Дата", "qspTitle|Исполнитель", "qsPIN|PIN", "qsCarRun|Пробег", "qsCompleted|Выполнено"}
    Protected Overrides Sub OpenItem(id As Object)
        Dim o As New Order(CInt(id), Nothing)
        ' Only an order that actually exists is opened.
        If Not o.IsNew Then o.OpenMe()
    End Sub
End Class

Public Class frmQuickServicePartners
    Inherits frmSimpleJournal
    Public Sub New()
        Text = "Партнеры экспресс-услуг"
        ' Unlike a double click, a toolbar action gets no automatic reload, so the action reloads
        ' the list itself.
        AddTool("Добавить", Sub()
                                ' ID 0 makes the editor start a new partner.
                                OpenItem(0)
                                LoadItems()
                            End Sub)
    End Sub
    Protected Overrides ReadOnly Property Query As String = "select qspID, qspTitle, qspName, qspPhone, qspEmail, qspActive from QuickServicePartners order by qspTitle"
    Protected Overrides ReadOnly Property Columns As String() = {"qspID|№", "qspTitle|Название", "qspName|Юр. название", "qspPhone|Телефон", "qspEmail|E-mail", "qspActive|Активен"}
    Protected Overrides Sub OpenItem(id As Object)
        Dim f As New frmQuickServicePartner
        f.Edit(New QuickServicePartners(CInt(id), Nothing))
    End Sub
End Class

Public Class frmPresentCards
    Inherits frmSimpleJournal
    Public Sub New()
        Text = "Подарочные карты"
    End Sub
    ''' <summary>
    ''' gpcSaledOrder is selected first, so a row opens the order that sold the card.
    ''' </summary>
    Protected Overrides ReadOnly Property Query As String = "select gpcSaledOrder, gpcID, gpcSalePrice, gpcSaled, gpcReturned, gpcReturnedOrder from GoodPresentCards order by gpcID desc"
    Protected Overrides ReadOnly Property Columns As String() = {"gpcID|№", "gpcSalePrice|Номинал", "gpcSaled|Продана", "gpcSaledOrder|Реализация", "gpcReturned|Погашена", "gpcReturnedOrder|Реализация погашения"}
    Protected Overrides Sub OpenItem(id As Object)
        If id Is Nothing Then Return
        Dim o As New Order(CInt(id), Nothing)
        If Not o.IsNew Then o.OpenMe()
    End Sub
End Class

Public Class frmActions
    Inherits frmSimpleJournal
    Public Sub New()
        Text = "Акции автосалона"
        AddTool("Добавить", Sub()
                                OpenItem(0)
                                LoadItems()
                            End Sub)
    End Sub
    Protected Overrides ReadOnly Property Query As String = "select auaID, auaTitle from AutoActions order by auaTitle"
    Protected Overrides ReadOnly Property Columns As String() = {"auaID|№", "auaTitle|Акция"}
    Protected Overrides Sub OpenItem(id As Object)
        Dim f As New frmAutoAction
        ' ID 0 gives a new action; otherwise the row's action is loaded by its ID.
        f.Edit(New AutoActions(CInt(id), Nothing))
    End Sub
End Class

Public Class frmDamageCatalog
    Inherits frmSimpleJournal
    Public Sub New()
        Text = "Каталог повреждений"
        AddTool("Добавить", Sub()
                                OpenItem(0)
                                LoadItems()
                            End Sub)
    End Sub
    Protected Overrides ReadOnly Property Query As String = "select gdmID, gdmCode, gdmArt, gdmName, gdmLowPrice, gdmSalePrice, whName, gdmCreated from damage_Catalog order by gdmID desc"
    Protected Overrides ReadOnly Property Columns As String() = {"gdmID|№", "gdmCode|Код", "gdmArt|Артикул", "gdmName|Наименование", "gdmLowPrice|Закупка", "gdmSalePrice|Цена", "whName|Склад", "gdmCreated|Создан"}
    Protected Overrides Sub OpenItem(id As Object)
        ' The damaged good is loaded by its ID, and its own Edit does the editing.
        Dim g As New GoodsDamaged(CInt(id), Nothing)
        g.Edit()
    End Sub
End Class

''' <summary>The logistics queue entries (WMSQueueIO) of one good, newest first.</summary>
Public Class frmGoodQueueHistory
    Inherits frmSimpleJournal
    ''' <summary>
    ''' Set this before the form loads, because Query reads it when Load triggers the first
    ''' LoadItems. Left unset, it stays 0.
    ''' </summary>
    Public Property Good As Integer
    Public Sub New()
        Text = "История логистики товара"
    End Sub
    Protected Overrides ReadOnly Property Query As String
        Get
            ' Entries are ordered newest first by queueID.
            Return "select queueID, queueDate, queueCount, queueSourceWH, queueDestinationWH, queueStatus, queueCompleted, queueDiscarded from WMSQueueIO where queueCode = " & Good & " order by queueID desc"
        End Get
    End Property
    ''' <summary>
    ''' There is no OpenItem override, so a double click only refreshes the list.
    ''' </summary>
    Protected Overrides ReadOnly Property Columns As String() = {"queueID|№", "queueDate|Дата", "queueCount|Кол-во", "queueSourceWH|Со склада", "queueDestinationWH|На склад", "queueStatus|Статус", "queueCompleted|Выполнено", "queueDiscarded|Отменено"}
End Class
