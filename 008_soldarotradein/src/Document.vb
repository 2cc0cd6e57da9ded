''' <summary>The ware-document type codes this part's handlers compare against.</summary>
Public Class Document
    Public Enum DocumentTypes
        wdtTradeIn = 300
    End Enum
End Class
