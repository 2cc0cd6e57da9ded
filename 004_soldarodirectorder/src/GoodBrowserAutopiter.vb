''' <summary>
''' Registers one vendor with the GoodVendor base by giving a fixed ID, a display name, an icon, a
''' browser control, a settings dialog and an availability check. Enabled treats the vendor as
''' usable only when the settings hold a non-empty login for the current division's warehouse.
''' AddItem sends one item to a web service as query-string parameters and reports whether the reply
''' begins with "OK".
''' </summary>
Public Class GoodBrowserAutopiter
    Inherits GoodVendor

    Public Overrides Function CreateBrowser(mo As MemoryOrder, xml As shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem) As Windows.Forms.Control
        Return New BrowserAutopiter With {.Order = mo, .Settings = xml}
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 100
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Иномарки"
        End Get
    End Property
    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Icon As System.Drawing.Image
        Get
            Return My.Resources.bmw
        End Get
    End Property

    Public Overrides Function Config(xml As shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem) As Boolean
        Return New frmSettingAutopiter().Edit(xml)
    End Function

    Public Overrides Function Enabled(xml As shop.DatabaseServices.DynamicDatabaseCollection.CollectionItem) As Boolean
        ' Each check runs only after the one above has passed, so a missing node returns False
        ' before any further indexing.
        If xml.Ex("data")("autopiter") Is Nothing Then Return False
        ' The element name carries the warehouse as a suffix: warehouse 3 reads "login3".
        If xml.Ex("data")("autopiter")("login" & shop.DevisionServices.CurrentDevision.Warehouse) Is Nothing Then Return False
        If xml.Ex("data")("autopiter")("login" & shop.DevisionServices.CurrentDevision.Warehouse).InnerText = "" Then Return False
        Return True
    End Function
    Private Function AddItem(ByVal code As String, ByVal cat As String, ByVal number As String, ByVal count As Integer, ByVal comment As String, ByVal price As Double) As Boolean
        ' CStr follows the current culture, so a comma decimal separator is replaced: 12,5 is sent
        ' as 12.5.
        Dim url As String = pos.WebHosts.Map("http://services.example/iauto/priceproviers/autopiter.php?login=") & "YOUR_LOGIN" & "&act=add&search=" & number & "&cat=" & cat & "&item=" & code & "&count=" & count & "&comment=" & comment & "&price=" & CStr(price).Replace(",", ".")
        Dim c As New System.Net.WebClient
        Try
            ' Trim drops surrounding whitespace, so a reply such as " OK" still counts as success.
            Dim s As String = Trim(c.DownloadString(url))
            Return s.StartsWith("OK")
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function RunOrder(o As DirectOrder) As Boolean
        Return True
    End Function
End Class
