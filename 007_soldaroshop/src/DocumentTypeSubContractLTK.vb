' Defines a document type that can be created only for saved orders under contracts of type LTK
' that contain at least one added-service item. Its printed form is built only when the document
' has a subcontract set. The report's receivers come from the document's contract contacts. Before
' printing, a document whose number is still zero is quick-reloaded. It is numbered within its own
' scope, per year.
Imports soldaro.services

Public Class DocumentTypeSubContractLTK
    Inherits DocumentType
    Public Overrides ReadOnly Property NeedAuthority As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Three conditions must all hold. The order must already be saved, the contract must be of
    ''' type LTK, and at least one item's good must be an added service. An order with no items
    ''' returns False.
    ''' </summary>
    Public Overrides Function CanCreate(ByRef ord As Order, cont As Contract) As Boolean
        If ord.IsNew Then Return False
        If cont.Type <> Contract.Types.LTK Then Return False
        Dim hasmaincontract As Boolean = False
        For Each oe As OrderEntry In ord.Items
            If oe.GoodData.Type = Good.Types.AddedService Then
                hasmaincontract = True
                Exit For
            End If
        Next
        If Not hasmaincontract Then Return False
        Return True
    End Function
    Public Overrides ReadOnly Property IsOfficial As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property ShowIndex As Integer
        Get
            Return 503
        End Get
    End Property
    ''' <summary>
    ''' This contract-only overload checks just the contract type and ignores any order contents.
    ''' </summary>
    Public Overrides Function CanCreate(cont As Contract) As Boolean
        Return cont.Type = Contract.Types.LTK
    End Function
    Public Overrides Function CanPrint(doc As OrderDocument) As Boolean
        Return True
    End Function
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 18
        End Get
    End Property
    Public Overrides ReadOnly Property CanMultiply As Boolean
        Get
            Return True
        End Get
    End Property
    Protected Overrides Function LoadReport(doc As OrderDocument) As Reporting.frmReport
        Dim rep As New Reporting.frmReport
        Dim repparams As New Collection
        ' When no subcontract is set, an empty form is returned with no report loaded and no
        ' receivers.
        If doc.SubcontractSet() Then
            Dim cont As New Contract(doc.Contract, Nothing)
            rep.Receivers.AddRange(cont.GetContacts(Nothing))
            ' Only contracts whose type is in this list get fixed receivers; for all others the
            ' flag is left untouched.
            If {31, 200, 1, 400, 3, 4, 24}.Contains(cont.Type) Then
                rep.ReceiversFixed = True
            End If

            repparams.Add(New Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
            rep.LoadReport(".\reports\repDocumentContractLTK.rpt", Session, repparams)
            ' For example, contract 120 with document number 7 gives the title "Договор №120-7".
            rep.Text = "Договор №" & doc.Contract & "-" & doc.Number
        End If
        Return rep
    End Function
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Субдоговор ЛТК"
        End Get
    End Property
    Public Overrides ReadOnly Property NeedSign As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property NumberScope As NumberingScope
        Get
            Return NumberingScope.self
        End Get
    End Property
    Public Overrides ReadOnly Property NumerationScope As NumerationScopes
        Get
            Return NumerationScopes.year
        End Get
    End Property
    Protected Overrides Function PrePrint(doc As OrderDocument) As Boolean
        ' A zero number triggers QuickReload before printing. The method returns True in every
        ' case, so printing always proceeds.
        If doc.Number = 0 Then doc.QuickReload()
        Return True
    End Function
End Class
