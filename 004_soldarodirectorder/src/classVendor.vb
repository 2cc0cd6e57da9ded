''' <summary>
''' Holds one vendor's ordering schedule and discount tiers, loaded from a Vendor row plus the XML
''' in its settings column. Both constructors go through LoadInfo, which fills the fields and parses
''' shipment days and discount thresholds from that XML. The next order date is derived from the
''' startup date, interval and pre-days, and the next invoice date from that order date; both are
''' cached on first read. GetDiscount walks the thresholds in document order, and a shared overload
''' does the same for any settings document.
''' </summary>
Public Class classVendor

    Private c_id As Integer
    Private c_name As String
    Private c_statup As Date
    ''' <summary>
    ''' These defaults remain when no row is loaded: interval 7, pre-days 1, parent -1.
    ''' </summary>
    Private c_inerval As Integer = 7
    Private c_predays As Integer = 1
    Private c_individuals As New Collection
    Private c_parent As Integer = -1
    Private c_shipmentdays As Integer = 0

    Private c_nod As Date = Nothing
    Private c_nid As Date = Nothing

    Public Sub New(id As Integer)
        ' If no row matches, LoadInfo is skipped and the object keeps its defaults, with ID 0.
        Dim reader As services.SessionReader = Session.ExecuteReader("select * from Vendor where venID = " + CStr(id), False, Nothing)
        Try
            If reader.Read Then
                LoadInfo(reader)
            End If
        Finally
            reader.Close()
        End Try
    End Sub

    Public ReadOnly Property ID As Integer
        Get
            Return c_id
        End Get
    End Property
    Public ReadOnly Property Name As String
        Get
            Return c_name
        End Get
    End Property
    Public ReadOnly Property Startup As Date
        Get
            Return c_statup
        End Get
    End Property
    Public ReadOnly Property Interval As Integer
        Get
            Return c_inerval
        End Get
    End Property
    Public ReadOnly Property PreDays As Integer
        Get
            Return c_predays
        End Get
    End Property
    Public ReadOnly Property Parent As Integer
        Get
            Return c_parent
        End Get
    End Property
    Public ReadOnly Property ShipmentDays As Integer
        Get
            Return c_shipmentdays
        End Get
    End Property


    Public ReadOnly Property InvoiceNextOrderDate As Date
        Get
            ' The result is cached, so it stays tied to the day of the first read.
            If c_nod = Nothing Then
                ' Rounds elapsed days up to an interval boundary, then steps back by pre-days; for
                ' example, 10 days after startup with interval 7 and pre-days 1 gives
                ' ceiling(1.43)*7-1 = 13.
                Dim days As Integer = Math.Ceiling(DateDiff(DateInterval.Day, c_statup, Today) / c_inerval) * c_inerval - c_predays
                Dim tdate As Date = DateAdd(DateInterval.Day, days, c_statup)
                ' At 14 days elapsed, 2*7-1 = 13 is already past, so one interval is added, giving
                ' day 20.
                If tdate < Today Then
                    tdate = tdate.AddDays(c_inerval)
                End If
                c_nod = tdate
            End If
            Return c_nod
        End Get
    End Property
    Public ReadOnly Property InvoceNextDate As Date
        Get
            If c_nid = Nothing Then
                ' Rounds the order day up to its interval boundary; day 20 with interval 7 gives
                ' ceiling(2.86)*7 = 21.
                Dim days As Integer = Math.Ceiling(DateDiff(DateInterval.Day, c_statup, InvoiceNextOrderDate) / c_inerval) * c_inerval
                c_nid = DateAdd(DateInterval.Day, days, c_statup)
            End If
            Return c_nid
        End Get
    End Property

    ''' <summary>
    ''' The caller must position the reader on a row and close it afterwards.
    ''' </summary>
    Public Sub New(reader As services.SessionReader)
        LoadInfo(reader)
    End Sub

    Public Function GetDiscount(price As Double) As Double
        Dim res As Double = 0.4
        ' Stops at the first threshold not below the price, so only thresholds in ascending order
        ' count; a price at or below the first threshold keeps 0.4.
        For Each di As Discount In c_individuals
            If di.c_price < price Then
                res = di.c_disc
            Else
                Exit For
            End If
        Next
        Return res
    End Function
    Public Shared Function GetDiscount(price As Double, settings As Xml.XmlDocument) As Double
        Dim individuals As New Collection
        If settings("data")("individuals") IsNot Nothing Then
            For Each it As Xml.XmlElement In settings("data")("individuals").ChildNodes
                individuals.Add(New Discount(it))
            Next
        End If
        ' Keeps the last threshold strictly below the price, as the instance method does.
        Dim res As Double = 0.4
        For Each di As Discount In individuals
            If di.c_price < price Then
                res = di.c_disc
            Else
                Exit For
            End If
        Next
        Return res
    End Function


    Private Sub LoadInfo(reader As services.SessionReader)
        c_id = CInt(reader("venID"))
        c_name = CStr(reader("venName"))
        c_statup = CDate(reader("venInvoiceStatup"))
        c_inerval = CInt(reader("velInvoiceInterval"))
        c_predays = CInt(reader("venInvoicePredays"))
        c_parent = CInt(reader("venParent"))

        Dim sett As New Xml.XmlDocument
        ' venSettings must be XML with a data root, because the lookups below index it without a
        ' check.
        sett.LoadXml(CStr(reader("venSettings")))

        If sett("data")("shipmentdays") IsNot Nothing Then
            c_shipmentdays = CInt(sett("data")("shipmentdays").InnerText)
        End If

        If sett("data")("individuals") IsNot Nothing Then
            For Each it As Xml.XmlElement In sett("data")("individuals").ChildNodes
                c_individuals.Add(New Discount(it))
            Next
        End If
    End Sub

    Private Class Discount
        Public c_price As Double
        Public c_disc As Double
        Public Sub New(el As Xml.XmlElement)
            ' A missing attribute gives an empty string, which CDbl cannot convert.
            c_price = CDbl(el.GetAttribute("price"))
            c_disc = CDbl(el.GetAttribute("perc"))
        End Sub
    End Class
End Class
