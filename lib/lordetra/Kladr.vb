Imports System.Xml

Namespace lordetra.kladrapi

    ''' <summary>
    ''' Closes the generic FIAS base over this library's own address type.
    ''' </summary>
    Public Class FiasAddress
        Inherits taa.kladrapi.FiasAddressBase(Of FiasAddress)
    End Class

    ''' <summary>
    ''' The FIAS lookup, bound to FiasAddress as its result type.
    ''' </summary>
    Public Class GetAddressFias
        Inherits taa.kladrapi.GetAddressFiasBase(Of FiasAddress)
    End Class

    ''' <summary>An address stored before the FIAS format (element without version="2").</summary>
    Public Class AddressData
        Private ReadOnly c_text As String

        Public Sub New(node As XmlElement)
            ' Joins the non-empty attribute values except version with ", ", in document order.
            c_text = String.Join(", ", node.Attributes.Cast(Of XmlAttribute).Where(Function(a) a.Name <> "version" AndAlso a.Value <> "").Select(Function(a) a.Value))
            ' An element with no such attributes falls back to its inner text.
            If c_text = "" Then c_text = node.InnerText
        End Sub

        Public Overrides Function ToString() As String
            Return c_text
        End Function
    End Class

End Namespace
