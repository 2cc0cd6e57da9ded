''' <summary>
''' Defines an official, signed document type whose creation depends on the order's client type and
''' the contract type. LoadReport opens a settings dialog and applies the saved "subcontractdata"
''' value through SubcontractSet. It then fixes the report's receivers to the contract's contacts
''' and loads the report by document ID. A cancelled dialog or a failed apply returns Nothing, so no
''' form is shown. Numbers use their own sequence within each year.
''' </summary>
Public Class DocumentTypeSubContract
    Inherits DocumentType

    Public Sub New()
        MyBase.New()
    End Sub


    Public Overrides ReadOnly Property NeedAuthority() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function CanCreate(ByRef ord As Order, cont As Contract) As Boolean
        ' A Client is built from the order's client value only to read its Type, and only type 2
        ' allows creation.
        Dim cl As Client = New Client(ord.Client, Nothing)
        If cl.Type = 2 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Overrides ReadOnly Property ShowIndex As Integer
        Get
            Return 502
        End Get
    End Property
    Public Overrides ReadOnly Property IsOfficial As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CanCreate(cont As Contract) As Boolean
        ' Contracts of type 402 are refused, and every other contract type is accepted.
        If {402}.Contains(cont.Type) Then
            Return False
        End If
        Return True
    End Function
    Public Overrides Function CanPrint(doc As OrderDocument) As Boolean
        Return True
    End Function
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 11
        End Get
    End Property
    Public Overrides ReadOnly Property CanMultiply As Boolean
        Get
            Return True
        End Get
    End Property
    Protected Overrides Function LoadReport(doc As OrderDocument) As soldaro.services.Reporting.frmReport

        Dim frm As New soldaro.services.Reporting.frmReport
        Dim coll As New Collection
        Dim dlg As New frmDocumentTypeSubContractData
        ' If the dialog does not confirm the settings, the method stops here and the caller gets
        ' Nothing instead of a form.
        If dlg.EditSettings(doc) Then
            ' The value saved under "subcontractdata" is applied, with an empty string when none
            ' is stored, and a False result also returns Nothing.
            If doc.SubcontractSet(doc.GetEx("subcontractdata", "")) Then
                Dim _cont As New Contract(doc.Contract, Nothing)
                frm.Receivers.AddRange(_cont.GetContacts(Nothing))
                ' The receivers are locked so the report can only go to the contract's own
                ' contacts.
                frm.ReceiversFixed = True
                _cont = Nothing
                coll.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
                frm.LoadReport(".\reports\repDocumentSubContract.rpt", Program.Session, coll)
                ' The title joins the contract and the document number, so contract 15 with
                ' document number 3 gives "Договор №15-3".
                frm.Text = "Договор №" & doc.Contract & "-" & doc.Number
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
        Return frm
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Субдоговор (товары)"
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
        ' A document still numbered 0 is reloaded before printing, and the method returns True
        ' whether or not a reload happened.
        If doc.Number = 0 Then
            doc.QuickReload()
        End If
        Return True
    End Function
End Class
