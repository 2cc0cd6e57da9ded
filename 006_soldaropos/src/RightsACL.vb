' Keeps named rights as child elements of an "acl" element under the document's "data" element.
' The constructor creates "acl" if it is absent. Each right's text is then read or written by its
' element name. Also declares an abstract definition whose ToString returns Name, and a nested
' definition that holds an ID and a collection of title/value pairs.
Imports System.Xml

Public Class RightsACL
	Private rroot As XmlElement

	Public Sub New(ByRef xml As XmlDocument)
		' A document with no top-level "data" element makes Item("data") return Nothing, so this
		' line throws.
		If xml.Item("data").Item("acl") Is Nothing Then
			Dim r = xml.CreateElement("acl")
			xml.Item("data").AppendChild(r)
		End If
		rroot = xml.Item("data").Item("acl")
	End Sub

	Public Function GetRight(ByVal name As String, Optional ByVal def As String = "") As String
		' Item reads only the first child with this name. A missing right returns def, so
		' GetRight("x", "False") gives "False".
		If rroot.Item(name) Is Nothing Then Return def
		Return rroot.Item(name).InnerText
	End Function

	Public Sub SetRight(ByVal name As String, ByVal value As String)
		' The element is created on the first set, and later sets overwrite its text.
		If rroot.Item(name) Is Nothing Then
			Dim newr As XmlElement = rroot.OwnerDocument.CreateElement(name)
			rroot.AppendChild(newr)
		End If
		rroot.Item(name).InnerText = value
	End Sub
End Class

Public MustInherit Class RightsACLDefinition
	Public MustOverride ReadOnly Property ID As String
	Public MustOverride ReadOnly Property Name As String

	Public Overrides Function ToString() As String
		Return Name
	End Function

	Public Class ACLDefinition
		Private c_ID As String
		Public ReadOnly Property ID As String
			Get
				Return c_ID
			End Get
		End Property

		Public Sub New(ByVal id As String)
			c_ID = id
		End Sub
		Public Property Values As Collection

		Public Class Value
			Public ReadOnly Property lt As String
				Get
					Return c_value
				End Get
			End Property
			Private c_value As String
			Public ReadOnly Property Name As String
				Get
					Return c_title
				End Get
			End Property
			Private c_title As String
			Public Overrides Function ToString() As String
				Return c_title
			End Function
			''' <summary>
			''' The title comes first and the value second; lt returns the value, while Name and
			''' ToString return the title.
			''' </summary>
			Public Sub New(ByVal n As String, ByVal v As String)
				c_title = n
				c_value = v
			End Sub
		End Class
	End Class

End Class
