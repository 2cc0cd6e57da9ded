' Abstract base for report groups that the connector casts, sorts by Priority, initialises once on
' connect and refreshes on each login. Subclasses must supply ID, Name, Initialise and
' RefreshRights, while Priority, Hint and Icon have defaults.
Imports System.Drawing
Imports DevExpress.XtraEditors

Public MustInherit Class ReportDefinition
    Public MustOverride ReadOnly Property ID() As String
    Public MustOverride ReadOnly Property Name() As String
    '===============================================================
    Public Overridable ReadOnly Property Priority() As Integer
        Get
            Return 100
        End Get
    End Property
    '==============================================================
    Public Overridable ReadOnly Property Hint() As String
        Get
            Return ""
        End Get
    End Property
    '--------------------------------------------------------------------
    Public Overridable ReadOnly Property Icon() As Image
        Get
            Return Nothing
        End Get
    End Property
    '--------------------------------------------------------------------
    Public MustOverride Sub Initialise()
    Public MustOverride Sub RefreshRights()
End Class
