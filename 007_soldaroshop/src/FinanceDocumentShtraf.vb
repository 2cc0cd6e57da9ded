''' <summary>
''' Handles outgoing bank items that need no contract, editing them in a simple form and recognising
''' them by configurable keywords. IsThis returns 0 for incoming items. Otherwise it scores the
''' description, destination title and DestinationINN, joined with spaces, through
''' ctrlKeywords.CheckKeywords using the stored settings. Accepting stamps the item with the server
''' time and login; unaccepting clears both fields.
''' </summary>
Public Class FinanceDocumentShtraf
    Inherits FinanceDocumentType

    Public Overrides Function Edit(bio As BankIO) As Boolean
        Return (New frmBankIOSimpleForm).Edit(bio)
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 9
        End Get
    End Property


    Public Overrides ReadOnly Property Name As String
        Get
            Return "Штрафы и пени"
        End Get
    End Property

    Public Overrides ReadOnly Property NeedContract As Boolean
        Get
            Return False
        End Get
    End Property

#Region "Config mode"
    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Config(xml As Xml.XmlDocument) As Boolean
        Return (New frmFinanceDocumentSimpleKeywords).Edit(xml)
    End Function

    Public Overrides Function IsThis(bt As frmBankInvoice.RecogniseItem, settings As Xml.XmlDocument) As Double
        If bt.IsInput Then Return 0
        Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription & " " & bt.BankItem.DestinationTitle & " " & bt.BankItem.DestinationINN, 2, settings)
    End Function

    Public Overrides Sub GetUnAcceptScript(bio As BankIO, ByVal c As Specialized.StringCollection)
        ' The statement is only appended to c, so it runs when the caller executes the whole
        ' collection.
        c.Add("UPDATE [dbo].[BankIO] SET bioAccepted = NULL, bioAcceptor = NULL where [bioID] = " & bio.ID)
    End Sub


    Public Overrides Sub GetAcceptScript(bio As BankIO, ByVal c As Specialized.StringCollection)
        Dim S As New services.SQL.classSQLCollection
        With S
            ' The values are the server functions getdate() and suser_sname(), so the time and
            ' user come from the database server when the script runs.
            .Add("[bioAccepted]", "getdate()", True)
            .Add("[bioAcceptor]", "suser_sname()", True)
        End With

        c.Add("UPDATE [dbo].[BankIO]  " & S.UpdateData() & " where [bioID] = " & bio.ID)
    End Sub

#End Region

End Class
