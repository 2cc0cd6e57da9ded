''' <summary>
''' Коннектор для справочника ДДС
''' </summary>
Public Class DDSConnector
    Inherits classEmptyJournal

    Private c_rd As RightsDefinitions


    Public Overrides ReadOnly Property ID() As String
        Get
            Return "dds"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "ДДС"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Built on the first call and cached, so later calls return the same instance. Rights are
    ''' registered under the connector ID "dds" in two groups: managing entries and groups, and
    ''' monitor access.
    ''' </summary>
    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        If c_rd Is Nothing Then
            c_rd = New RightsDefinitions(ID)
            With c_rd
                With .AddGroup("dds_main", "Управление")
                    .AddRight("dds_manage", "Управление статьями ДДС", "False")
                    .AddRight("dds_mnggroups", "Управление группами ДДС", "False")
                End With
                With .AddGroup("dds_mon", "Монитор ДДС")
                    .AddRight("dds_monacc", "Доступ к монитору ДДС", "False")
                End With
            End With
        End If
        Return c_rd
    End Function

    Public Overrides Sub OnConnect()
    End Sub
End Class
