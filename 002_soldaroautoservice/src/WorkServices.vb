''' <summary>
''' A base for service plugins that apply to a work order entry. Each subclass gives an ID and a
''' name, and label support and label printing default to False. Applicable matches the ID, as text,
''' against the sid attribute of the children of data/services in the entry's Ex XML. Services
''' caches the plugin lookup result in a shared collection on first access.
''' </summary>
Public MustInherit Class WorkServices

	Public MustOverride ReadOnly Property ID() As Integer
	Public MustOverride ReadOnly Property Name() As String

	Public Overridable Function CanLabels(ByVal we As WorkNaryadEntry) As Boolean
		Return False
	End Function
	Public Overridable Function LabelsPrint(ByVal we As WorkNaryadEntry) As Boolean
		Return False
	End Function

	Public Overridable Function Applicable(ByVal we As WorkNaryadEntry) As Boolean
		If we.Ex("data")("services") Is Nothing Then Return False
		For Each el As Xml.XmlElement In we.Ex("data")("services").ChildNodes
			If el.GetAttribute("sid") = CStr(ID) Then
				Return True
			End If
		Next
		Return False
	End Function

	Private Shared c_Services As Microsoft.VisualBasic.Collection
	Public Shared ReadOnly Property Services() As Microsoft.VisualBasic.Collection
		Get
			If c_Services Is Nothing Then
				c_Services = soldaro.services.Plugin.GetPluginsByType(GetType(WorkServices))
			End If
			Return c_Services
		End Get
	End Property
End Class

'Namespace
