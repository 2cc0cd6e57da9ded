''' <summary>The report groups of the part: one instance of each ReportDefinition, kept for the session.</summary>
Module Definitions
    Private c_groups As Collection

    Public ReadOnly Property PerportGroups As Collection
        Get
            If c_groups Is Nothing Then c_groups = services.Plugin.GetPluginsByType(GetType(ReportDefinition))
            Return c_groups
        End Get
    End Property
End Module
