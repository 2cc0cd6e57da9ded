' Gives typed access to mail account settings kept as child elements of one XML element. Every
' property goes through GetValue and SetValue. Reads fall back to a default when the child is
' missing, and writes create the child the first time. The element is edited in place, so changes
' land in the document that owns it. Port and SSL properties rely on VB implicit conversion
' between the stored text and Integer or Boolean.
Imports System.Xml

Public Class MailSettings
  Private c_root As XmlElement = Nothing
  Private ReadOnly Property Root() As XmlElement
    Get
      Return c_root
    End Get
  End Property

  ''' <summary>
  ''' The element is kept as given. It must not be Nothing, since every accessor indexes it.
  ''' </summary>
  Public Sub New(ByVal el As XmlElement)
    c_root = el
  End Sub

  ''' <summary>
  ''' The default is used only when the child is absent. For example, an empty smtp element makes
  ''' SMTP return "", while a missing one returns the built-in host.
  ''' </summary>
  Private Function GetValue(ByVal name As String, Optional ByVal def As String = "") As String
    If (Root(name) Is Nothing) Then
      Return def
    End If
    Return Root(name).InnerText
  End Function
  Private Sub SetValue(ByVal name As String, ByVal value As String)
    If (Root(name) Is Nothing) Then
      ' Created through OwnerDocument so the new child belongs to the same document, and appended
      ' after the existing children.
      Root.AppendChild(Root.OwnerDocument.CreateElement(name))
    End If
    Root(name).InnerText = value
  End Sub


  Public Property Address() As String
    Get
      Return GetValue("address")
    End Get
    Set(ByVal value As String)
      SetValue("address", value)
    End Set
  End Property

  Public Property Name() As String
    Get
      Return GetValue("name")
    End Get
    Set(ByVal value As String)
      SetValue("name", value)
    End Set
  End Property

  Public Property Password() As String
    Get
      Return GetValue("password")
    End Get
    Set(ByVal value As String)
      SetValue("password", value)
    End Set
  End Property

  Public Property SMTP() As String
    Get
      Return GetValue("smtp", "smtp.yandex.ru")
    End Get
    Set(ByVal value As String)
      SetValue("smtp", value)
    End Set
  End Property
  Public Property SMTPPort() As Integer
    Get
      ' The "465" default converts to 465. Stored text that is not a number makes the conversion
      ' throw InvalidCastException.
      Return GetValue("smtpport", "465")
    End Get
    Set(ByVal value As Integer)
      ' The Integer is written as its decimal text, so 587 is stored as "587".
      SetValue("smtpport", value)
    End Set
  End Property
  Public Property SMTPSSL() As Boolean
    Get
      ' Stored "True" or "False" converts to the Boolean. The setter writes those same words back.
      Return GetValue("smtpssl", "True")
    End Get
    Set(ByVal value As Boolean)
      SetValue("smtpssl", value)
    End Set
  End Property

  Public Property IMAP() As String
    Get
      Return GetValue("imap", "imap.yandex.ru")
    End Get
    Set(ByVal value As String)
      SetValue("imap", value)
    End Set
  End Property

  Public Property IMAPPort() As Integer
    Get
      Return GetValue("imapport", "993")
    End Get
    Set(ByVal value As Integer)
      SetValue("imapport", value)
    End Set
  End Property
  Public Property IMAPSSL() As Boolean
    Get
      Return GetValue("imapssl", "True")
    End Get
    Set(ByVal value As Boolean)
      SetValue("imapssl", value)
    End Set
  End Property
  Public Property Sign() As String
    Get
      Return GetValue("sign")
    End Get
    Set(ByVal value As String)
      SetValue("sign", value)
    End Set
  End Property

End Class
