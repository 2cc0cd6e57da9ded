' Defines a warehouse-release invoice document type. Creation is allowed only for a saved,
' completed order that has a client and at least one item whose goods type is in a fixed set.
' Printing asks the user whether to show sums, then loads a report file with the document id and
' the hide-sums flag.
Imports lordetra.ui

Public Class DocumentTypeWareOut : Inherits DocumentType

 Public Sub New()
 End Sub

 Public Overrides Function CanCreate(ByRef ord As Order, ByVal cont As Contract) As Boolean
  ' Each check that fails rejects creation at once, so later checks can rely on earlier ones.
  If ord.Client = 0 Then Return False
  If Not ord.Completed Then Return False
  If ord.IsNew Then Return False
  If ord.Items Is Nothing Then Return False
  Dim e As OrderEntry
  For Each e In ord.Items
   ' A single matching item is enough; for example, an item of type 4 returns True immediately.
   If (New Integer() {20, 0, 4, 22, 24, 1000}).Contains(e.GoodData.Type) Then
    Return True
   End If
  Next
  Return False
 End Function

 Public Overrides Function CanPrint(ByVal doc As OrderDocument) As Boolean
  Return True
 End Function

 Public Overrides ReadOnly Property ID() As Integer
  Get
   Return 21
  End Get
 End Property

 Protected Overrides Function LoadReport(ByVal doc As OrderDocument) As soldaro.services.Reporting.frmReport
  Dim report As New soldaro.services.Reporting.frmReport
  Dim params As New Collection
  ' The question asks whether to print sums, so a No answer sets hidesum to True.
  Dim hidesum As Boolean = Not UI.Question("Печатать суммы")
  params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
  params.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("hidesumm", hidesum))
  report.LoadReport(".\reports\repDocumentWareOut.rpt", Program.Session, params)
  Return report
 End Function

 Public Overrides ReadOnly Property CanMultiply() As Boolean
  Get
   Return False
  End Get
 End Property

 Public Overrides ReadOnly Property Name() As String
  Get
   Return "Накладная для выдачи со склада"
  End Get
 End Property

 Public Overrides ReadOnly Property NeedSign() As Boolean
  Get
   Return False
  End Get
 End Property

 Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
  Get
   Return NumberingScope.self
  End Get
 End Property

 Public Overrides ReadOnly Property NumerationScope() As DocumentType.NumerationScopes
  Get
   Return NumerationScopes.noscopes
  End Get
 End Property

 Protected Overrides Function PrePrint(ByVal doc As OrderDocument) As Boolean
  Return True
 End Function

End Class
