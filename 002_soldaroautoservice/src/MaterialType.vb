' Base type for pluggable material handlers. Each subclass supplies an ID, a Name and a browse
' step for a work order entry, and may override the default capability flags and the output hook.
' MaterialBrowsers discovers every subclass through the plugin service once and caches the
' instances in a shared field.
Imports soldaro.services

Public MustInherit Class MaterialType
	Public MustOverride ReadOnly Property ID As Integer
	Public MustOverride ReadOnly Property Name As String

	Public MustOverride Function DoBrowse(n As WorkNaryad, work As WorkNaryadEntry) As Boolean

	Private Shared c_browsers As Collection


	Protected Sub New()
	End Sub
	''' <summary>
	''' Built on first access and then reused. The instances are ordered by Name and keyed by ID, so
	''' two plugins with the same ID make Collection.Add throw.
	''' </summary>
	Public Shared ReadOnly Property MaterialBrowsers As Collection
		Get
			If c_browsers Is Nothing Then
				Dim c As New Collection()
				c = (Plugin.GetPluginsByType(GetType(MaterialType)))
				c_browsers = New Collection()

				For Each mti As MaterialType In (From i As MaterialType In c Order By i.Name)
					c_browsers.Add(mti, mti.ID)
				Next
				c = Nothing
			End If
			Return c_browsers
		End Get
	End Property

	Public Overridable ReadOnly Property ShowCode As Boolean
		Get
			Return False
		End Get
	End Property


	Public Overridable ReadOnly Property CanEdit As Boolean
		Get
			Return False
		End Get
	End Property
	Public Overridable Function Edit(w As autoservice.WorkNaryadMaterials) As Boolean
		Return False
	End Function


	Public Overridable ReadOnly Property AutoReserve As Boolean
		Get
			Return False
		End Get
	End Property


	Public Overridable ReadOnly Property CanEditCount() As Boolean
		Get
			Return True
		End Get
	End Property


	Public Overridable Function CanOutput() As Boolean
		Return False
	End Function

	Public Overridable Sub DoOutput(e As OutputArgs)

	End Sub

	Public Overridable Function Applicable(nar As WorkNaryad, we As WorkNaryadEntry) As Boolean
		Return True
	End Function

	''' <summary>
	''' Passed to DoOutput. cancel starts False and sqls starts empty, so an override can set the
	''' flag or add statements to the collection.
	''' </summary>
	Public Class OutputArgs
		Public naryad As WorkNaryad
		Public items As New List(Of WorkNaryadMaterials)
		Public cancel As Boolean = False
		Public sqls As New Specialized.StringCollection()
	End Class
End Class
