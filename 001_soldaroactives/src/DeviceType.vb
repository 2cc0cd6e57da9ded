' Abstract base for device types that are supplied as plugins. A shared, lazily built collection
' gathers every plugin of this type. Overridable members give each type its ID, its name, its
' placement and multiplicity rules, and an optional editor.
Imports soldaro.services

Public MustInherit Class DeviceType
    ''' <summary>
    ''' Filled on the first read of DeviceTypes and kept for the life of the process; no code here
    ''' resets it.
    ''' </summary>
    Shared _types As Collection

    Public Shared ReadOnly Property DeviceTypes As Collection
        Get
            If _types Is Nothing Then
                _types = New Collection
                ' Plugins are sorted by Name before insertion, so enumeration follows name order.
                ' Each is keyed by its ID as text, e.g. DeviceOther under "13", and two plugins
                ' with the same ID make Collection.Add throw.
                For Each dti As DeviceType In (From dtp As DeviceType In Plugin.GetPluginsByType(GetType(DeviceType)) Order By dtp.Name)
                    _types.Add(dti, CStr(dti.ID))
                Next
            End If
            Return _types
        End Get
    End Property

    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String

    Public Enum DevicePositions
        posRootOnly = 0
        posChildOnly = 1
        posBoth = 2
    End Enum

    Public Overridable ReadOnly Property CanMultiple As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property HaveEditor As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Function GetEditor(ByVal e As Actives) As Control
        Return Nothing
    End Function

    Public Overridable Function CanBeChildFor(ByVal e As Actives) As Boolean
        Return True
    End Function

    Public Overridable ReadOnly Property DevicePosition As DevicePositions
        Get
            ' Unless overridden, a device type may only be placed at the root.
            Return DevicePositions.posRootOnly
        End Get
    End Property

    Public Overridable ReadOnly Property HaveTitle As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overridable ReadOnly Property HavePrice As Double
        Get
            Return -1
        End Get
    End Property
End Class
