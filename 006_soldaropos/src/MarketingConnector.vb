''' <summary>
''' Registers an always-enabled module under the id "marketing" and declares two right groups, each
''' holding one right that defaults to "False". Once OnConnect has run, every UserIn event from
''' GlobalAutentification calls RefreshRights. RefreshRights enables the main window's monitors and
''' radio buttons only when the matching right reads exactly "True", so any other stored value
''' leaves them disabled.
''' </summary>
Public Class MarketingConnector
    Inherits classEmptyJournal

    Public Overrides ReadOnly Property ID As String
        Get
            Return "marketing"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Маркетинг"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        Dim g_rights As New RightsDefinitions(ID)
        With g_rights
            With .AddGroup("mark_monitors", "Мониторы")
                .AddRight("mon_manage", "Управление мониторами и контентом", "False")
            End With
            With .AddGroup("mark_radio", "Радиоточки")
                .AddRight("radio_manage", "Управление радиоточками и контентом", "False")
            End With
        End With
        Return g_rights
    End Function

    Private Sub RefreshRights()
        Program.PrimaryWindow.btnMonitors.Enabled = Rights.GetRight("mon_manage") = "True"
        Program.PrimaryWindow.btnRadios.Enabled = Rights.GetRight("radio_manage") = "True"
    End Sub

    Public Overrides Sub OnConnect()
        AddHandler GlobalAutentification.UserIn, AddressOf RefreshRights
    End Sub

End Class
