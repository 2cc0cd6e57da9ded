''' <summary>
''' Abstract base for contract kinds: each subclass supplies its ID, name, group, application
''' category and its own configuration, report and pre-print steps. The base gives permissive
''' defaults that subclasses override to restrict or to opt in: checks return True and optional
''' features return False. Two shared helpers walk the program's registered ContractTypes and join
''' the IDs that qualify into comma-separated text. One filters by per-type rights and the other by
''' CanCompareAct. ToString returns Name, so instances display directly wherever they are listed.
''' </summary>
Public MustInherit Class ContractType
    Public Enum ContractApplications
        caRealisation
        caInvoices
        caRealisationManual
        caWorks
        caOther
        Складской
        Bank
        Доходные
        Flowers
        Purchases
        Customer
        WarePostSale
        Other
        Revenue
        PersonalFund
        Поставки = caInvoices
        Реализация_Служебное = caRealisationManual
        ''' <summary>
        ''' External and Поставки both alias caInvoices, value 1, so the three names are
        ''' indistinguishable at run time and converting the value back to text yields only one of
        ''' them.
        ''' </summary>
        External = caInvoices
    End Enum

    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String
    Public MustOverride ReadOnly Property Group() As String
    Public MustOverride ReadOnly Property ContractApplication() As ContractApplications
    Public MustOverride ReadOnly Property CanConfig() As Boolean
    Public MustOverride Function Config(ByVal ord As Order, ByVal cont As Contract) As Boolean
    Public MustOverride Function LoadReport(ByVal doc As Contract) As services.Reporting.frmReport
    Public MustOverride Function PrePrint(ByVal doc As Contract) As Boolean

    ''' <summary>
    ''' Walks every registered type and joins the IDs it may show, e.g. IDs 3 and 7 allowed give
    ''' "3,7". The text "NULL" is returned instead of an empty string when none qualify.
    ''' </summary>
    Public Shared Function GetVisibleTypes() As String
        Dim ids As String = ""
        For Each ct As ContractType In soldaro.shop.Program.ContractTypes
            ' Only a right equal to exactly "False" hides a type, so any other value, including an
            ' empty one, leaves it visible.
            If soldaro.pos.Rights.GetRight("contract_" & ct.ID) = "False" Then Continue For
            ids &= If(ids = "", "", ",") & ct.ID
        Next
        If ids = "" Then ids = "NULL"

        Return ids
    End Function

    ''' <summary>
    ''' Same joining as GetVisibleTypes, but the filter is each type's CanCompareAct, which is False
    ''' unless a subclass overrides it.
    ''' </summary>
    Public Shared Function GetCompareActedTypes() As String
        Dim ids As String = ""
        For Each ct As ContractType In soldaro.shop.Program.ContractTypes
            If Not ct.CanCompareAct Then Continue For
            ids &= If(ids = "", "", ",") & ct.ID
        Next
        If ids = "" Then ids = "NULL"

        Return ids
    End Function

    Public Overrides Function ToString() As String
        Return Name
    End Function

    ''' <summary>
    ''' These capability and completion checks accept everything by default, and a subclass
    ''' overrides only the overloads it needs to restrict.
    ''' </summary>
    Public Overridable Function CheckCapability(ByRef ord As Order) As Boolean
        Return True
    End Function
    Public Overridable Function CheckCapability(ByRef cl As Client) As Boolean
        Return True
    End Function
    Public Overridable Function CheckCapability(ByRef cl As WareDocument) As Boolean
        Return True
    End Function
    Public Overridable Function CanComplete(ByRef ord As Order) As Boolean
        Return True
    End Function
    Public Overridable Function CanComplete(ByRef ord As WareDocument) As Boolean
        Return True
    End Function

    Public Enum Rounding
        none
        ceiling
        goodview
    End Enum
    ''' <summary>
    ''' Types that do not override this use goodview rounding for discounts.
    ''' </summary>
    Public Overridable ReadOnly Property DiscountRounding() As Rounding
        Get
            Return Rounding.goodview
        End Get
    End Property

    Public Overridable ReadOnly Property CanInternalBalance() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property AllowSwithPayer() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property AllowSwithGetter() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property CanCompareAct() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property NeedAuthority() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property UseLimit() As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Both bank-rate hooks do nothing unless overridden.
    ''' </summary>
    Public Overridable Sub ClientBankRate(ByVal bi As frmBankInvoice.RecogniseItem, cont As Collection)
    End Sub
    Public Overridable Sub ClientBankRateUnknown(bi As frmBankInvoice.RecogniseItem, cont As Collection)
    End Sub

    Public Overridable ReadOnly Property CanReInclude() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property CanConfigFromOrder() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returning True by default keeps every MoneyIO, and an override returns False to drop one.
    ''' </summary>
    Public Overridable Function MoneyIOFilter(ByVal mio As MoneyIO, ByVal ord As Order, cont As Contract, cl As Client) As Boolean
        Return True
    End Function
End Class
