' Extends the inherited empty journal with private fields: a ribbon page group and a bar submenu,
' plus one reference per form for orders, contracts, bank journal, cash problems, cards,
' calendars, quick service and present cards. None of these forms is created or shown here, so
' each field starts as Nothing.
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports Xceed.Grid.Merged

Partial Public Class connector
    Inherits soldaro.pos.classEmptyJournal
    Private grpSales As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' As a BarSubItem, this button can hold a dropdown of further bar items.
    ''' </summary>
    Private btnAddOtherRealizationsTypes As DevExpress.XtraBars.BarSubItem
    Private c_orderdocs As frmOrderDocuments
    Private c_contracts As frmContracts
    Private c_bankinvoices As frmBankIOJournal
    Private f As frmAutoColors
    Private c_problems As frmCashProblems
    Private c_workgraph As soldaro.pos.frmWorkGraph
    Private c_goodcatalog As frmCatalog
    Private c_remotessales As frmRemoteSales
    Private c_ccards As soldaro.pos.frmCards
    Private c_ccardsops As soldaro.pos.frmCardOperations
    Private c_ccardset As soldaro.pos.frmCardSettings
    Private c_cardsegset As soldaro.pos.frmSegSettings
    Private c_calend As soldaro.pos.frmWorkCalendar
    Private c_qs As frmQuickServiceJournal
    Private c_parts As frmQuickServicePartners
    Private c_partpays As frmQSPartnerPays
    Private c_pres_cards As frmPresentCards
End Class
