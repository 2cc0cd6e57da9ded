''' <summary>Screen and focus questions the forms ask.</summary>
Public Module FormServices
    ''' <summary>Screens lower than 800 px get a minimised ribbon.</summary>
    Public ReadOnly Property IsSmallScreenHeight As Boolean
        Get
            Return Screen.PrimaryScreen.WorkingArea.Height < 800
        End Get
    End Property

    ''' <summary>Screens narrower than 1280 px hide secondary grid columns.</summary>
    Public ReadOnly Property IsSmallScreen As Boolean
        Get
            Return Screen.PrimaryScreen.WorkingArea.Width < 1280
        End Get
    End Property

    ''' <summary>Whether the control or one of its children holds the focus.</summary>
    Public Function CurrentControl(c As Control) As Boolean
        Return c IsNot Nothing AndAlso c.ContainsFocus
    End Function
End Module

''' <summary>What the process holds for all its parts.</summary>
Public Module GlobalSettings
    Public Property PrimaryWindows As Form
End Module

Public Enum HelpTopic
    P_CATALOG_USE = 3
End Enum

Partial Public Class MonitorsGroupAds
    ''' <summary>Content type codes, as frmMonitros stores them (0 image, 1 video).</summary>
    Public Enum ContentTypes
        Image = 0
        Video = 1
    End Enum
End Class

''' <summary>Web hosts the code names are reached through appSettings keyed by host ("corp.example" = "http://127.0.0.1:9330").</summary>
Public Module WebHosts
    Public Function Map(url As String) As String
        Dim u As Uri = Nothing
        If Not Uri.TryCreate(url, UriKind.Absolute, u) Then Return url
        Dim base = Configuration.ConfigurationManager.AppSettings(u.Authority)
        If String.IsNullOrEmpty(base) Then base = Configuration.ConfigurationManager.AppSettings(u.Host)
        If String.IsNullOrEmpty(base) Then Return url
        Return base.TrimEnd("/"c) & url.Substring(url.IndexOf(u.Authority) + u.Authority.Length)
    End Function
End Module
