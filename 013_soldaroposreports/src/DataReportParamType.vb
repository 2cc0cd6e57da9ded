''' <summary>
''' Abstract base for report parameter input kinds: each subclass supplies a numeric ID, a display
''' name and a factory for the Windows Forms control that edits the value. Types asks
''' services.Plugin.GetPluginsByType for implementations once and caches the collection in a shared
''' field. Config opens frmReportParamTypeDefault unless overridden, and CanConfig is False unless
''' overridden.
''' </summary>
Public MustInherit Class DataReportParamType

    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String

    Public MustOverride Function CreateControl() As Windows.Forms.Control
    Private Shared c_types As Collection

    Public Shared ReadOnly Property Types() As Collection
        Get
            If c_types Is Nothing Then
                c_types = services.Plugin.GetPluginsByType(GetType(DataReportParamType))
            End If
            Return c_types
        End Get
    End Property

    Public Overridable ReadOnly Property CanConfig() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Function Config(ByVal p As DataReportsParams) As Boolean
        Dim f As New frmReportParamTypeDefault
        Return f.Edit(p)
    End Function
End Class
