' Base type for actions on cars. Each action supplies an ID, a display name, an optional icon and
' a flag saying whether it accepts several cars, and implements both DoAction overloads. The
' shared Actions property finds every plugin of this type once and caches them.
Imports soldaro.services
Imports soldaro.services.SQL
Imports XUtils = soldaro.services.Utils
Imports XForms = System.Windows.Forms
Imports XUI = lordetra.ui.UI

Public MustInherit Class CarContextAction
    Private Shared c_Actions As Collection

    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String

    Public Overridable ReadOnly Property CanMultiple As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property Icon As Image
        Get
            Return Nothing
        End Get
    End Property

    Public MustOverride Sub DoAction(cars As List(Of Cars))
    Public MustOverride Sub DoAction(car As Cars)

    Public Shared ReadOnly Property Actions As Collection
        Get
            If c_Actions Is Nothing Then
                ' The collection is built only on first access, sorted by Name and keyed by ID.
                ' Two actions with the same ID make Add throw.
                Dim _Actions As Collection = Plugin.GetPluginsByType(GetType(CarContextAction))
                c_Actions = New Collection
                For Each action As CarContextAction In From ci As CarContextAction In _Actions Order By ci.Name
                    c_Actions.Add(action, action.ID)
                Next
                _Actions = Nothing
            End If
            Return c_Actions
        End Get
    End Property

End Class
