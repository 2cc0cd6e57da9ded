' Provides the service with ID 1. It applies to a work order entry that has a material whose name
' begins with a fixed prefix, and it prints one label from a template file.
Imports System.Linq
Imports System.Xml

Public Class WorkServicesOilReplace
	Inherits WorkServices

	Public Sub New()
	End Sub

	Public Overrides ReadOnly Property ID() As Integer
		Get
			Return 1
		End Get
	End Property

	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Замена масла"
		End Get
	End Property

	''' <summary>
	''' Returns True on the first material that passes the name filter, so an entry with no such
	''' material gives False.
	''' </summary>
	Public Overrides Function Applicable(ByVal we As WorkNaryadEntry) As Boolean
		For Each gl As WorkNaryadMaterials In we.Materials.Where(
		 Function(gi As WorkNaryadMaterials)
			 Return gi.Name.StartsWith("Масло моторное")
		 End Function)
			Return True
		Next
		Return False
	End Function

	Public Overrides Function CanLabels(ByVal we As WorkNaryadEntry) As Boolean
		Return True
	End Function

	Public Overrides Function LabelsPrint(ByVal we As WorkNaryadEntry) As Boolean
		Dim label As New device.client.Label()
		Dim lbldoc As New Xml.XmlDocument
		lbldoc.Load(String.Format("{0}label.invoice.xml", AppDomain.CurrentDomain.BaseDirectory))
		With label
			.AddParam("code", CStr(ID))
			.Template = lbldoc("root").InnerXml
			' Print is asked for one copy, and any other returned count counts as failure.
			If .Print(1, False) <> 1 Then Return False
		End With
           Return True
       End Function
End Class

'Namespace
