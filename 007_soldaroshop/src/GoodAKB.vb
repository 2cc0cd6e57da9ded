Imports System.Xml

''' <summary>
''' Battery trade-in: discounts per battery model and, per warehouse, the contract the returned
''' batteries are booked to. Both lists live in the program settings (space "shop").
''' </summary>
Public Class GoodAKB
    Public Class AKBDiscount
        Public Property Title As String = ""
        Public Property Price As Double
        Public Property Discount As Double
        ''' <summary>
        ''' Returning Title lets list controls show a discount by its name.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Title
        End Function
    End Class
    Public Class ContractAssign
        Public Property Warehouse As Integer
        Public Property Contract As Integer
    End Class

    ''' <summary>
    ''' An empty setting yields an empty &lt;data&gt; root. The returned element's children are the
    ''' stored &lt;i&gt; items.
    ''' </summary>
    Private Shared Function Load(name As String) As XmlElement
        Dim x As New XmlDocument
        Dim s = soldaro.pos.Settings.GetValueString(name, "shop")
        x.LoadXml(If(s = "", "<data />", s))
        Return x.DocumentElement
    End Function
    ''' <summary>
    ''' Each array is flat name/value pairs: {"wh", "3", "contract", "17"} becomes &lt;i wh="3"
    ''' contract="17" /&gt;. The whole list replaces the stored one.
    ''' </summary>
    Private Shared Sub Store(name As String, items As IEnumerable(Of String()))
        Dim x As New XmlDocument
        x.LoadXml("<data />")
        For Each a In items
            Dim e = x.CreateElement("i")
            For k = 0 To a.Length - 1 Step 2
                e.SetAttribute(a(k), a(k + 1))
            Next
            x.DocumentElement.AppendChild(e)
        Next
        soldaro.pos.Settings.SetValueString(name, x.InnerXml, "shop")
        ' An exception recorded by the session after the write is thrown to the caller.
        If Program.Session.LastException IsNot Nothing Then Throw Program.Session.LastException
    End Sub
    ''' <summary>
    ''' Numbers are written and parsed with the invariant culture, so 12.5 is stored as "12.5" and
    ''' reads back the same under any regional setting.
    ''' </summary>
    Private Shared ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Public Shared Function GetDiscounts() As List(Of AKBDiscount)
        Return (From e As XmlElement In Load("akbdiscounts").ChildNodes
                Select New AKBDiscount With {.Title = e.GetAttribute("title"), .Price = Double.Parse(e.GetAttribute("price"), Inv), .Discount = Double.Parse(e.GetAttribute("discount"), Inv)}).ToList
    End Function
    Public Shared Sub SaveDiscounts(items As List(Of AKBDiscount))
        Store("akbdiscounts", items.Select(Function(d) {"title", d.Title, "price", d.Price.ToString(Inv), "discount", d.Discount.ToString(Inv)}))
    End Sub
    Public Shared Function GetContracts() As List(Of ContractAssign)
        ' Each <i> item gives one assignment. The wh and contract attributes are converted with
        ' CInt.
        Return (From e As XmlElement In Load("akbcontracts").ChildNodes
                Select New ContractAssign With {.Warehouse = CInt(e.GetAttribute("wh")), .Contract = CInt(e.GetAttribute("contract"))}).ToList
    End Function
    Public Shared Sub SaveContracts(items As List(Of ContractAssign))
        Store("akbcontracts", items.Select(Function(c) {"wh", CStr(c.Warehouse), "contract", CStr(c.Contract)}))
    End Sub
End Class
