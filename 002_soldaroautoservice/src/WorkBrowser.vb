''' <summary>
''' Abstract base for pluggable work browsers: subclasses supply ID, Name and DoBrowse (given a
''' WorkNaryad, modification, car, ordering and optional owning form), and may override
''' IsComportabe, which otherwise returns False. WrokBrowsers fills its shared Collection once, on
''' first read, from plugins registered for this type, sorted by Name, then returns that cached
''' Collection on every later read.
''' </summary>
Public MustInherit Class WorkBrowser
    Private Shared c_worksbrowsers As Collection

    Public MustOverride ReadOnly Property ID As String
    Public MustOverride ReadOnly Property Name As String
    Public Overridable Function IsComportabe(ByVal n As WorkNaryad, ByVal car As soldaro.pos.Cars) As Boolean
        Return False
    End Function
    Public MustOverride Sub DoBrowse(ByVal n As WorkNaryad, ByVal modification As soldaro.pos.CarModification, ByVal car As soldaro.pos.Cars, ByVal ordering As WorkNaryadOrdering, Optional ByVal form As Windows.Forms.Form = Nothing)
    Protected Sub New()

    End Sub
    Public Shared ReadOnly Property WrokBrowsers As Collection
        Get
            If c_worksbrowsers Is Nothing Then
                Dim dv = soldaro.services.Plugin.GetPluginsByType(GetType(WorkBrowser))
                c_worksbrowsers = New Collection

                For Each tb In From ib In dv.Cast(Of Object)() Select ii = CType(ib, WorkBrowser) Order By ii.Name
                    c_worksbrowsers.Add(tb)
                Next
            End If
            Return c_worksbrowsers
        End Get
    End Property
End Class
