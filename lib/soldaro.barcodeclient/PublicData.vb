Imports System.Configuration
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace soldaro.barcodeclient
    ''' <summary>
    ''' Keeps the barcode scanner chosen by the current user in a file under the user's application
    ''' data.
    ''' </summary>
    Public Class PublicData
        ''' <summary>A scanner on a barcode server: Host is "host:port", DeviceID the scanner, SubDevice the server's description of it.</summary>
        Public Class PortSettings
            Public Property Host As String = ""
            Public Property DeviceID As String = ""
            Public Property SubDevice As String = ""

            Public Sub New()
            End Sub

            ''' <summary>From the text GetXMLBase64 gave.</summary>
            Public Sub New(xmlBase64 As String)
                ' Expects the text made by GetXMLBase64, UTF-8 XML encoded as base64; a missing
                ' attribute reads as an empty string, and text that is not base64 makes Convert
                ' throw.
                Dim x As New XmlDocument
                x.LoadXml(Encoding.UTF8.GetString(Convert.FromBase64String(xmlBase64)))
                Host = x.DocumentElement.GetAttribute("host")
                DeviceID = x.DocumentElement.GetAttribute("device")
                SubDevice = x.DocumentElement.GetAttribute("sub")
            End Sub

            Public Function GetXMLBase64() As String
                Dim x As New XmlDocument
                ' One root element, "scanner", carries all three values as attributes.
                Dim e = x.AppendChild(x.CreateElement("scanner"))
                CType(e, XmlElement).SetAttribute("host", Host)
                CType(e, XmlElement).SetAttribute("device", DeviceID)
                CType(e, XmlElement).SetAttribute("sub", SubDevice)
                Return Convert.ToBase64String(Encoding.UTF8.GetBytes(x.OuterXml))
            End Function
        End Class

        Private Shared ReadOnly Property DefaultFile As String
            Get
                ' The file is per user, in the roaming application data folder.
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "soldaro", "barcode.device")
            End Get
        End Property

        ''' <summary>
        ''' The scanner this user chose last; else the BarcodeServer setting (empty: no scanner),
        ''' 127.0.0.1:9311 when the setting is absent.
        ''' </summary>
        Public Shared Function GetDefaultDevice() As PortSettings
            ' A scanner saved by SetDefaultDevice takes precedence over the configuration
            ' settings.
            If File.Exists(DefaultFile) Then Return New PortSettings(File.ReadAllText(DefaultFile))
            ' Only an absent BarcodeServer setting gets the default; a present but empty one means
            ' no scanner.
            Dim host = If(ConfigurationManager.AppSettings("BarcodeServer"), "127.0.0.1:9311")
            If host = "" Then Return Nothing
            ' SubDevice stays empty for a scanner taken from the settings.
            Return New PortSettings With {.Host = host, .DeviceID = If(ConfigurationManager.AppSettings("BarcodeDevice"), "")}
        End Function

        Public Shared Sub SetDefaultDevice(d As PortSettings)
            ' Creating the folder does nothing when it already exists, and WriteAllText replaces
            ' any earlier choice.
            Directory.CreateDirectory(Path.GetDirectoryName(DefaultFile))
            File.WriteAllText(DefaultFile, d.GetXMLBase64())
        End Sub
    End Class
End Namespace
