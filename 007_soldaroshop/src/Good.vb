''' <summary>
''' Abstract base for a kind of goods that order entries point to: subclasses supply ID, Name and
''' the name-edit policy, and may override the rest. Most default members permit an action by
''' returning True, opt out by returning False, 0 or Nothing, or do nothing, so a subclass overrides
''' only what differs. GetRenderHeight and Render work as a pair for the grid: both add the entry's
''' own name above the good's name only when it is non-empty and differs after trimming. Extension
''' keeps per-instance user data as child elements of an XML "data" root.
''' </summary>
Public MustInherit Class Good
    Public MustOverride ReadOnly Property ID As Integer

    Public MustOverride ReadOnly Property Name As String
    Public MustOverride ReadOnly Property NameEditMode As NameEditModes
    Public MustOverride Function AllowEditName(ore As OrderEntry) As Boolean


    Public Enum NameEditModes
        none
        internal
        external
        ''' <summary>
        ''' nemNone is an alias with the same underlying value as none, so the two compare equal.
        ''' </summary>
        nemNone = none
    End Enum

    Public Event Changed(s As Good, prop As String)

    Public Overridable ReadOnly Property CanBrowse As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overridable ReadOnly Property EntryType As EntryTypes
        Get
            Return EntryTypes.etGood
        End Get
    End Property
    Public Enum EntryTypes
        etGood
        etWork
        etAuto
    End Enum

    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

    Public Overridable ReadOnly Property EditInCompletedOrder As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property ShowCode As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property ShowArticul As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property AllowUsePriceName As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Function EditEntry(oe As OrderEntry) As Boolean
        Return True
    End Function

    Public Overridable Sub AttachToForm(f As Form)

    End Sub

    Public Overridable Sub RefreshLinked(this As OrderEntry, changed As OrderEntry)

    End Sub

    Public Overridable Sub RefreshByRemoved(this As OrderEntry, removed As OrderEntry)

    End Sub

    Public Overridable Sub RefreshChanged(changed As OrderEntry)

    End Sub

    Public Overridable Function RemoveOrderEntry(oe As OrderEntry) As Boolean
        Return True
    End Function

    Public Overridable Function CanAddToo(d As Order) As Boolean
        Return True
    End Function

    Public Overridable ReadOnly Property UseContractDiscounts As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Function FillReports(d As HtmlDocument) As List(Of Object)
        ' Returns Nothing rather than an empty list, so callers must check for Nothing.
        Return Nothing
    End Function

    Public Class AddToDocumentEventArgs
        Public Sub New()

        End Sub
        Public ReadOnly Property Document As HtmlDocument
        Public Property Cancel As Boolean = False
    End Class

    Public Delegate Sub AddToDocumentEventHandler(e As AddToDocumentEventArgs)
    Public Event AddToDocument As AddToDocumentEventHandler

    Public Delegate Sub BeginEditEventHandler()
    Public Event BeginEdit As BeginEditEventHandler

    Public Delegate Sub EndEditEventHandler()
    Public Event EndEdit As EndEditEventHandler

    Public Overridable Function Uncomplete(order As Order, contract As Contract, client As Client) As Boolean
        Return True
    End Function

    Public Overridable Function FilterMoneyMove(ByRef order As Order, ore As OrderEntry, contract As Contract, client As Client) As Double
        ' The default amount is PayPrice × Count rounded to 2 decimals with midpoints away from
        ' zero. For example, 10.125 × 1 gives 10.13, where banker's rounding would give 10.12.
        Return Math.Round(ore.PayPrice * ore.Count, 2, MidpointRounding.AwayFromZero)
    End Function

    Public Overridable Sub FilterWarehouseMove(ByRef moving As OrderType.WareMoving, ByRef order As Order, ore As OrderEntry, contract As Contract)

    End Sub

    Public Overridable Function GetNalog(ord As Order, goodtype As Integer, code As Integer) As Double
        ' The order ID, good type and code are written into the query text, and the scalar result
        ' is converted to Double.
        Return CDbl(Session.ExecuteScalar(String.Format("select dbo.[shop_getnalogbuo2]({0}, {1}, {2})", ord.ID, goodtype, code), False, Nothing))
    End Function

    Public Overridable Function GetNalog(firm As Integer, [date] As DateTime, goodtype As Integer, code As Integer) As Double
        ' The date is quoted as ToShortDateString, so its text follows the current culture's short
        ' date format.
        Return CDbl(Session.ExecuteScalar("select dbo.shop_getnalog(" & firm & ", '" & [date].ToShortDateString & "', " & goodtype & ", " & code & ")", False, Nothing))
    End Function

    ' Расширение для пользовательских данных
    Public ReadOnly Property Extenstion As GoodExtension
        Get
            Return c_att
        End Get
    End Property
    ''' <summary>
    ''' Each Good instance gets its own extension, which starts as an empty "data" root.
    ''' </summary>
    Private c_att As New GoodExtension()
    Public Class GoodExtension
        Public Sub New(xml As String)
            ' The XML must have a root element named "data", because SetValue and GetValue look
            ' everything up under Item("data").
            c_xml.LoadXml(xml)
        End Sub
        Public Sub New()
            c_xml.LoadXml("<data />")
        End Sub
        Public ReadOnly Property RAW As Xml.XmlDocument
            Get
                Return c_xml
            End Get
        End Property
        Private c_xml As New Xml.XmlDocument
        Public Sub SetValue(name As String, value As String)
            ' The element is created on the first set, and later sets overwrite its text. The name
            ' must be a valid XML element name, or CreateElement throws.
            If c_xml.Item("data").Item(name) Is Nothing Then c_xml.Item("data").AppendChild(c_xml.CreateElement(name))
            c_xml.Item("data").Item(name).InnerText = value
        End Sub
        Public Function GetValue(name As String, defaultvalue As String) As String
            ' Only a missing element yields the default; an element that exists but is empty
            ' returns "".
            If c_xml.Item("data").Item(name) Is Nothing Then
                Return defaultvalue
            Else
                Return c_xml.Item("data").Item(name).InnerText
            End If
        End Function
    End Class


    Private c_id As Integer = 0

    ' Высота строки в гриде
    Public Overridable Function GetRenderHeight(ew As Integer, g As Graphics, oe As OrderEntry, deffont As Font) As Integer
        ' The top part is 1 pixel plus the height of the good's name wrapped to the cell width
        ' less 2.
        Dim hTop As Integer = 1 + GetStringHeight(oe.GoodData.Name, g, deffont, ew - 2)
        ' This is the same condition Render uses, negated, so the height matches what gets drawn.
        ' For example, an entry name "Bolt " against a good named "Bolt" trims to equal text and
        ' gives a single line.
        If oe.Name = "" Or oe.Name.Trim = oe.GoodData.Name.Trim() Then
            Return hTop
        Else
            ' The second block, the entry's own name, adds its wrapped height plus 2 pixels.
            Dim hBottom As Integer = GetStringHeight(oe.Name, g, deffont, ew - 2) + 2
            Return hBottom + hTop
        End If
    End Function

    ' Ячейка грида
    Public Overridable Sub Render(c As Xceed.Grid.Cell, g As Graphics, oe As OrderEntry)
        ' fsh is the vertical offset where text is drawn; it starts at 3 pixels and moves down
        ' after the entry's own name.
        Dim fsh As Integer = 3
        Dim fshBrush As Boolean = False
        ' White text is chosen only when visual styles are off, the cell is not current and its
        ' row is selected. Otherwise blue and black are used.
        If Not Application.RenderWithVisualStyles And Not c.IsCurrent And DirectCast(c.ParentRow, Xceed.Grid.Row).IsSelected Then
            fshBrush = True
        End If
        If oe.Name <> "" And oe.Name.Trim <> oe.GoodData.Name.Trim() Then
            ' если есть индивидуальное наименование, то его рисуем
            Dim sf As SizeF
            sf = g.MeasureString(oe.Name, c.Font, c.Bounds.Width - 2)
            g.DrawString(oe.Name, c.Font, If(fshBrush, Brushes.White, Brushes.Blue), New RectangleF(2, fsh, c.Bounds.Width - 2, c.Bounds.Height))
            ' The offset advances by the measured height plus 1. For example, a height of 15.4
            ' gives 3 + 16.4 = 19.4, which CInt rounds to 19.
            fsh = CInt(fsh + (1 + sf.Height))
        End If
        g.DrawString(oe.GoodData.Name, c.Font, If(fshBrush, Brushes.White, Brushes.Black), New RectangleF(1, fsh, c.Bounds.Width - 2, c.Bounds.Height))
    End Sub

    Public Overridable ReadOnly Property CanEditCount As Boolean
        Get
            Return True
        End Get
    End Property

    ' возврат товара - создать новый документ
    Public Overridable Function CreateReturn(src As WareDocument, wde As WareDocumentsEntry, count As Double, returnorder As Order) As Boolean
        Return False
    End Function
    ' вернуть товар в существующий документ
    Public Overridable Function CreateReturn(src As WareDocument, wde As WareDocumentsEntry, count As Double, returdoc As WareDocument) As Boolean
        Return False
    End Function

    ' скидка по отсрочке по договору
    Public Overridable Function GetContractDiscountByOtsrochka(cont As Contract, otsrochka As Integer) As Double
        Return 0
    End Function

    ' разбор нового чека
    Public Overridable Sub ParceNewWarecheckEntry(we As WareCheckEntry, wc As WareCheck)

    End Sub

    Public Overridable Function IsMarket(good As GoodData, Optional e As OrderEntry = Nothing) As Boolean
        ' Both overloads ignore the entry argument and return only the good data's marked flag.
        Return good.GetIsMarked
    End Function

    Public Overridable Function IsMarket(good As GoodData, Optional e As WareDocumentsEntry = Nothing) As Boolean
        Return good.GetIsMarked
    End Function

End Class
