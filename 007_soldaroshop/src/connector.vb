Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports Xceed.Grid.Merged

Partial Public Class connector
    Inherits soldaro.pos.classEmptyJournal
    Private grpSales As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private btnAddOtherRealizationsTypes As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Because this field is declared WithEvents, a method with a Handles clause on it is attached
    ''' when an instance is assigned. It is detached when the field is reassigned or set to Nothing.
    ''' Dropping WithEvents turns every such Handles clause into a compile error.
    ''' </summary>
    Private WithEvents btnRemoteSales As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnPlansGraph As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnWorkCalendar As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnBrandings As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnKKMS As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnClientCards As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnClientCardsOps As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnClientCardsSett As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnCardsSegSett As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnPresentCards As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnAutoColors As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnReclJournal As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnRevPlaces As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnRevJournal As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnRevWizard As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btn_Marks As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btn_CarScheme As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btn_Cars As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnNewComapreAct As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnCompareActJournal As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btn_CompareActStates As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnDocumentFlow As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A ribbon group declared WithEvents can take Handles clauses on its own events, the same way
    ''' the buttons do.
    ''' </summary>
    Private WithEvents grpMaterials As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents btnMaterialsDict As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnDamagedCatalog As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnKonkursSettings As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A form held in a field stays reachable after its window closes. Showing a form that has
    ''' already been disposed throws ObjectDisposedException, so code that reuses these fields has
    ''' to check IsDisposed or create a new form.
    ''' </summary>
    Private c_orderdocs As frmOrderDocuments
    Private c_contracts As frmContracts
    Private c_bankinvoices As frmBankIOJournal
    Private WithEvents btnBankEquaringToCont As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnKKMProblems As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnAcquaringCompareTotals As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnAcquaringRecords As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnBankEquaringBankCompare As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnGoodCatalog As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnExpress As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnExpressPartners As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnExpressPartnersPays As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' This field and the form fields after it hold their forms between clicks, under the same
    ''' IsDisposed rule as the fields above.
    ''' </summary>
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
