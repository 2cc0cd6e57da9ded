' Codes the shop's records carry (type and state columns), named after the plug-in types that own them.

Partial Public Class Good
    Public Enum Types
        Good = 0
        Dummy = 3
        Car = 4
        AddedService = 23
        service = 24
    End Enum
End Class

Partial Public Class MoneyIO
    Public Enum States
        Failed = -1
        Null = 0
        Executed = 1
        Ready = 1
        ok = 1
    End Enum
    ''' <summary>Codes of rows that are not cash or payments: a write-off (Drop) carries the warehouse write-off code.</summary>
    Public Enum MoneyIOTypes
        Drop = 11
    End Enum
    Public Enum Types
        Cash = 0
        Payment = 1
        Agent = 2
        Unknown = -1
        priv = 0
    End Enum
End Class

Partial Public Class WareDocument
    Public Enum Types
        Invoice = 0
        Moving = 1
        Correct = 2
        ClientReturn = 4
        Revision = 8
        VendorReturn = 15
        Drop = 12
        ReduceGoods = 42
        ClientReturnNoChange = 44
    End Enum
End Class

Partial Public Class OrderDiscounts
    Public Enum Types
        Sum = 0
        AKB = 1
        Bonuses = 2
        InvalidPrice = 3
        PerPosition = 4
        Damaged = 5
        PrePay = 6
        SalonActions = 7
        Garant = 8
        SalonPerAuto = 9
        Avito = 10
        Tender = 11
        PresentCard = 12
    End Enum
End Class

Partial Public Class Contract
    ''' <summary>Contract type codes; those without a type of their own in this build (601 up) match no contract.</summary>
    Public Enum Types
        Retail = 0
        InDolg = 3
        PerPeriod = 4
        Cards = 5
        Credit = 7
        LTK = 24
        SaleCarWithTradeIn = 141
        SaleCreditCarWithTradeIn = 142
        SalonExternal = 601
        RetailInternet = 602
        pko = 603
        ros = 604
        postlink = 605
        probuy = 606
        postbuy = 607
        directvalue = 608
        dvig = 610
        Internal = 611
    End Enum
    Public Enum Documents
        Реализация = 6
        СписаниеДебиторки = 609
    End Enum
End Class

Public Enum ShopDevisionTypes
    Autoservice = 3
End Enum

''' <summary>Finance document types (bioType) that the bank import falls back to: the client's payment and the payment to a vendor.</summary>
Public Enum IODT
    Incoming = 0
    OutboundOutsideSalary = 30
End Enum

Partial Public Class Organisation
    Public Enum NalogModes
        ОСН = 0
        УСН = 1
    End Enum
End Class

''' <summary>An error whose message comes with a page that explains what to do.</summary>
Public Class HelpedExceptions
    Inherits Exception
    Public ReadOnly Property HelpUrl As String
    Public Sub New(message As String, helpUrl As String)
        MyBase.New(message)
        Me.HelpUrl = helpUrl
        HelpLink = helpUrl
    End Sub
End Class
