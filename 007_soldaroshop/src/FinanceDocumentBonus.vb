' Defines a finance document type for incoming payments that need no contract. It edits a BankIO
' record in a simple form, lets its keywords be configured, scores bank statement items against
' those keywords, and builds SQL UPDATE statements that set or clear the record's acceptance
' fields. The statements are only added to the caller's collection, so the caller decides when
' they run.
Imports soldaro.pos
Public Class FinanceDocumentBonus
    Inherits FinanceDocumentType
    Public Overrides Function Edit(bio As BankIO) As Boolean
        Dim fr As New frmBankIOSimpleForm
        Return fr.Edit(bio)

    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 13
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Премии и прочие поступления"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(xml As System.Xml.XmlDocument) As Boolean
        Dim fr As New frmFinanceDocumentSimpleKeywords
        Return fr.Edit(xml)
    End Function


    ''' <summary>
    ''' Outgoing items always score 0. For incoming items, the payment description, destination
    ''' title and destination INN are joined with spaces and checked against the keyword settings. A
    ''' positive score also clears AssignedContract, which fits NeedContract being False.
    ''' </summary>
    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, settings As System.Xml.XmlDocument) As Double

        If bt.IsInput Then
            Dim c As Double = ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription & " " & bt.BankItem.DestinationTitle & " " & bt.BankItem.DestinationINN, 2, settings)
            If c > 0 Then
                bt.AssignedContract = Nothing
                Return c
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function
    Public Overrides Sub GetUnAcceptScript(bio As BankIO, c As System.Collections.Specialized.StringCollection)
        c.Add("UPDATE [dbo].[BankIO] SET bioAccepted = NULL, bioAcceptor = NULL where [bioID] = " & CStr(bio.ID))
    End Sub

    ''' <summary>
    ''' Acceptance is stamped with the SQL Server expressions getdate() and suser_sname(), so the
    ''' time and login are taken when the statement runs. GetUnAcceptScript resets both columns to
    ''' NULL.
    ''' </summary>
    Public Overrides Sub GetAcceptScript(bio As BankIO, c As System.Collections.Specialized.StringCollection)
        Dim sqlm As New services.SQL.classSQLCollection
        With sqlm
            .Add("[bioAccepted]", "getdate()", True)
            .Add("[bioAcceptor]", "suser_sname()", True)
        End With
        c.Add("UPDATE [dbo].[BankIO]  " & sqlm.UpdateData() & " where [bioID] = " & CStr(bio.ID))
    End Sub
End Class
