' Represents one line of an order as a control. Its fields are filled from a row of
' interf_OrderEntry2, edits are tracked through the property setters, and the line is written back
' to the OrderEntry table. Each constructor either reads a row through LoadInfo and then
' FillDiscounts, or starts an empty entry with an empty "<data />" extra document. Discount lines
' live in a shared list whose sum feeds PayPrice, Sum, NalogSumm and the saved oreDiscount column.
' Save turns the output of SaveSQL into an INSERT or an UPDATE, clears the change flag and raises
' Created or Saved.
Imports System.Data.SqlClient
Imports System.Xml

Public Class OrderEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Walks this entry's discount lines, resolves each one to its OrderDiscounts through
    ''' Parent.GetDiscount, and returns True at the first whose Type equals typeid. Lines the parent
    ''' cannot resolve are skipped, and an empty list returns False. A line zeroed by RemoveDiscount
    ''' is still in the list, so it still counts here. Parent must be set whenever the list is not
    ''' empty.
    ''' </summary>
    Public Function HasDiscount(ByVal typeid As Integer) As Boolean

        For Each d As OrderDiscountsEntrys In Discounts

            Dim od As OrderDiscounts = Parent.GetDiscount(d.Parent)

            If Not od Is Nothing Then

                If od.Type = typeid Then
                    Return True
                End If

            End If

        Next

        Return False

    End Function

#Region " Классы событий "

    ''' <summary>
    ''' Raised by a property setter with the database column name, such as "oreCount", only after
    ''' loading has ended and only when the new value differs from the stored one.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    ''' <summary>
    ''' Raised by Save once a new entry has received its identity ID.
    ''' </summary>
    Public Event Created(ByVal sender As Object)
    ''' <summary>
    ''' Raised by Save after an UPDATE of an existing entry succeeds.
    ''' </summary>
    Public Event Saved(ByVal sender As Object)

#End Region

#Region " Свойства "

    ''' <summary>
    ''' Stays True until LoadInfo finishes or a new entry is first saved. Until then setters only
    ''' store values, without setting Changed or raising IsChanged, and that includes every entry
    ''' built with id 0 before its first save.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by tracked setters, AppendDiscount and RemoveDiscount; cleared only by a successful
    ''' Save.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' True only for entries built with id 0; it makes SaveSQL emit INSERT and stays True until
    ''' Save gets back an identity greater than zero.
    ''' </summary>
    Private c_IsNew As Boolean = False
    ''' <summary>
    ''' Database key of the row. It stays 0 for a new entry until Save stores the identity value,
    ''' and it is used in the WHERE clause of UPDATE and DELETE.
    ''' </summary>
    Private c_oreID As Integer

    '-> oreOrder
    Private c_oreOrder As Integer
    '<- oreOrder

    '-> oreCode
    Private c_oreCode As Integer = 0
    '<- oreCode

    Private c_gooddata As GoodData

    '-> oreArt
    Private c_oreArt As String = ""
    '<- oreArt

    '-> oreName
    Private c_oreName As String = ""
    '<- oreName

    '-> oreCount
    Private c_oreCount As Double = 0
    '<- oreCount

    '-> orePrice
    Private c_orePrice As Double = 0
    '<- orePrice

    '-> oreNaturalLowPrice
    Private c_oreNaturalLowPrice As Double = 0
    '<- oreNaturalLowPrice

    '-> oreSalePrice
    Private c_oreSalePrice As Double = 0
    '<- oreSalePrice

    '-> orePayPrice
    Private c_orePayPrice As Double = 0
    '<- orePayPrice

    '-> oreDiscountedPrice
    Private c_oreDiscountedPrice As Double = 0
    '<- oreDiscountedPrice

    '-> orePayCoeficent
    Private c_orePayCoeficent As Double = 1
    '<- orePayCoeficent

    '-> oreSerial
    Private c_oreSerial As String = ""
    '<- oreSerial

    '-> oreLocked
    Private c_oreLocked As Boolean = False
    '<- oreLocked

    '-> oreLockedBy
    Private c_oreLockedBy As String = Nothing
    '<- oreLockedBy

    '-> oreAdded
    Private c_oreAdded As Date = Now()
    '<- oreAdded

    '-> oreWho
    Private c_oreWho As String = ""
    '<- oreWho

    '-> oreAuthor
    Private c_oreAuthor As String
    '<- oreAuthor

    '-> oreVisible
    Private c_oreVisible As Boolean = True
    '<- oreVisible

    '-> orePrintVisible
    Private c_orePrintVisible As Boolean = True
    '<- orePrintVisible

    '-> oreWHMove
    Private c_oreWHMove As Boolean = True
    '<- oreWHMove

    '-> oreEx
    Private c_oreEx As XmlDocument
    '<- oreEx

    '-> oreComment
    Private c_oreComment As String = ""
    '<- oreComment

    '-> oreNalog
    Private c_oreNalog As Double = 0
    '<- oreNalog

    '-> oreEd
    Private c_oreEd As Integer = 796
    '<- oreEd

    '-> oreDevision
    Private c_oreDevision As Integer = 0
    '<- oreDevision

    '-> oreGUID
    Private c_oreGUID As Guid = Guid.NewGuid()
    '<- oreGUID

    Private c_oreCountryCode As String = ""
    Private c_oreCountryName As String = ""

    Private c_oreCustomDeclaration As String = ""

    '-> oreBonuses
    Private c_oreBonuses As Double = 0
    '<- oreBonuses

    Private c_oreMarkID As Integer

    ''' <summary>
    ''' Written without change tracking and saved as its integer value.
    ''' </summary>
    Private c_oreEntryType As EntryTypes

    ''' <summary>
    ''' These four values come from joined columns (wicCount, wresCount, wteCount, edName), are
    ''' filled only by LoadInfo, are exposed read-only and are never written by SaveSQL.
    ''' </summary>
    Private tmp_End As Double = 0
    Private tmp_Ed As String = ""
    Private tmp_reserve As Double = 0
    Private tmp_transit As Double = 0

    ''' <summary>
    ''' Created empty with the entry and refilled by FillDiscounts; the same list instance is
    ''' returned by Discounts, so outside changes to it affect Discount directly.
    ''' </summary>
    Private c_discounts As Generic.List(Of OrderDiscountsEntrys) = New Generic.List(Of OrderDiscountsEntrys)

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property
    Public ReadOnly Property ID() As Integer
        Get
            Return c_oreID
        End Get
    End Property

    Private WithEvents c_order As Order
    ''' <summary>
    ''' The backing field is declared WithEvents, so assigning an order here also attaches
    ''' c_order_OnItemChanged to that order's OnItemChanged event.
    ''' </summary>
    Public Property Parent() As Order
        Get
            Return c_order
        End Get
        Set(ByVal value As Order)
            c_order = value
        End Set
    End Property

    Public Property Order() As Integer
        Get
            Return c_oreOrder
        End Get
        Set(ByVal value As Integer)
            ' Each tracked setter follows this pattern: an equal value returns without touching
            ' anything, and a different value is stored in every case but sets Changed and raises
            ' IsChanged only once loading has ended.
            If c_oreOrder = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreOrder")
            End If
            c_oreOrder = value
        End Set
    End Property


    Public Property GoodData As GoodData
        Get
            Return c_gooddata
        End Get
        Set(value As GoodData)
            c_gooddata = value
        End Set
    End Property

    Public Property Code() As Integer
        Get
            Return c_oreCode
        End Get
        Set(ByVal value As Integer)
            If c_oreCode = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreCode")
            End If
            c_oreCode = value

        End Set
    End Property

    Public Property Art() As String
        Get
            Return c_oreArt
        End Get
        Set(ByVal value As String)
            If c_oreArt = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreArt")
            End If
            c_oreArt = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return c_oreName
        End Get
        Set(ByVal value As String)
            If c_oreName = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreName")
            End If
            ' The equality check uses the untrimmed value while the stored value is trimmed. With
            ' "A" stored, setting " A " counts as a change, raises IsChanged and then stores "A"
            ' again.
            c_oreName = Trim(value)
        End Set
    End Property

    Public Property Count() As Double
        Get
            Return c_oreCount
        End Get
        Set(ByVal value As Double)
            If c_oreCount = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreCount")
            End If
            c_oreCount = value
        End Set
    End Property

    Public Property Price() As Double
        Get
            Return c_orePrice
        End Get
        Set(ByVal value As Double)
            If c_orePrice = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "orePrice")
            End If
            c_orePrice = value
        End Set
    End Property

    Public Property NaturalLowPrice As Double
        Get
            Return c_oreNaturalLowPrice
        End Get
        Set(value As Double)
            If c_oreNaturalLowPrice = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreNaturalLowPrice")
            End If
            c_oreNaturalLowPrice = value
        End Set
    End Property

    Public Property SalePrice() As Double
        Get
            Return c_oreSalePrice
        End Get
        Set(ByVal value As Double)
            If c_oreSalePrice = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreSalePrice")
            End If
            c_oreSalePrice = value
        End Set
    End Property

    Public Property DiscountedPrice() As Double
        Get
            Return c_oreDiscountedPrice
        End Get
        Set(ByVal value As Double)
            If c_oreDiscountedPrice = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreDiscountedPrice")
            End If
            c_oreDiscountedPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Derived on every read from DiscountedPrice minus the current discount total, e.g. 100 - 15 =
    ''' 85. The orePayPrice column loaded into c_orePayPrice is not read here.
    ''' </summary>
    Public ReadOnly Property PayPrice() As Double
        Get
            Return DiscountedPrice - Discount
        End Get
    End Property

    Public ReadOnly Property Sum() As Double
        Get
            ' Count is rounded to 4 places and PayPrice to 2 before multiplying, then the product
            ' is rounded to 2, all away from zero. For example, Count 3 and PayPrice 33.335 give 3
            ' × 33.34 = 100.02.
            Return Math.Round(Math.Round(Count, 4, MidpointRounding.AwayFromZero) * Math.Round(PayPrice, 2, MidpointRounding.AwayFromZero), 2, MidpointRounding.AwayFromZero)
        End Get
    End Property

    Public ReadOnly Property NalogSumm() As Double
        Get

            If Nalog = 0 Then Return 0

            ' Extracts tax that is already included in Sum at Nalog percent, e.g. Sum 120 and
            ' Nalog 20 give 120 × 20 / 120 = 20.00. A zero rate returns 0 without dividing.
            Return Math.Round(Sum * Nalog / (100 + Nalog), 2, MidpointRounding.AwayFromZero)

        End Get
    End Property

    Public Property PayCoeficent() As Double
        Get
            Return c_orePayCoeficent
        End Get
        Set(ByVal value As Double)
            If c_orePayCoeficent = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "orePayCoeficent")
            End If
            c_orePayCoeficent = value
        End Set
    End Property

    Public Property Serial() As String
        Get
            Return c_oreSerial
        End Get
        Set(ByVal value As String)
            If c_oreSerial = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreSerial")
            End If
            c_oreSerial = value
        End Set
    End Property

    Public Property Locked() As Integer
        Get
            ' The Boolean field is exposed as Integer, so True reads back as -1. Setting 1 while
            ' locked compares 1 with -1, counts as a change and stores True again.
            Return c_oreLocked
        End Get
        Set(ByVal value As Integer)
            If c_oreLocked = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreLocked")
            End If
            c_oreLocked = value
        End Set
    End Property

    Public Property LockedBy() As String
        Get
            Return c_oreLockedBy
        End Get
        Set(ByVal value As String)
            If c_oreLockedBy = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreLockedBy")
            End If
            c_oreLockedBy = value
        End Set
    End Property

    Public Property Added() As Date
        Get
            Return c_oreAdded
        End Get
        Set(ByVal value As Date)
            If c_oreAdded = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreAdded")
            End If
            c_oreAdded = value
        End Set
    End Property

    Public Property Who() As String
        Get
            Return c_oreWho
        End Get
        Set(ByVal value As String)
            If c_oreWho = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreWho")
            End If
            c_oreWho = value
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_oreAuthor
        End Get
        Set(ByVal value As String)
            If c_oreAuthor = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreAuthor")
            End If
            c_oreAuthor = value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return c_oreVisible
        End Get
        Set(ByVal value As Boolean)
            If c_oreVisible = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreVisible")
            End If
            c_oreVisible = value
        End Set
    End Property

    Public Property PrintVisible() As Boolean
        Get
            Return c_orePrintVisible
        End Get
        Set(ByVal value As Boolean)
            If c_orePrintVisible = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "orePrintVisible")
            End If
            c_orePrintVisible = value
        End Set
    End Property

    Public Property WHMove() As Boolean
        Get
            Return c_oreWHMove
        End Get
        Set(ByVal value As Boolean)
            If c_oreWHMove = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreWHMove")
            End If
            c_oreWHMove = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up a child element by name under the root "data" element and returns its text, or def
    ''' when that child is absent. The extra document must already exist with a "data" root.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional def As String = "") As String
        Return If(c_oreEx.Item("data").Item(name) Is Nothing, def, c_oreEx.Item("data").Item(name).InnerText)
    End Function
    ''' <summary>
    ''' Creates the child element under "data" if it is missing, then replaces its text. It sets no
    ''' change flag and raises no event, but SaveSQL writes the whole document's InnerXml, so the
    ''' value is saved with the next Save.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_oreEx.Item("data").Item(name) Is Nothing Then
            c_oreEx.Item("data").AppendChild(c_oreEx.CreateElement(name))
        End If
        c_oreEx.Item("data").Item(name).InnerText = value
    End Sub

    Public Property Ex() As XmlDocument
        Get
            Return c_oreEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Compares serialized markup rather than document references. When the markup is
            ' equal, the old document instance is kept and the passed one is discarded.
            If c_oreEx.InnerXml = value.InnerXml Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreEx")
            End If
            c_oreEx = value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return c_oreComment
        End Get
        Set(ByVal value As String)
            If c_oreComment = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreComment")
            End If
            c_oreComment = value
        End Set
    End Property

    Public Property CountryCode() As String
        Get
            Return c_oreCountryCode
        End Get
        Set(ByVal value As String)
            If c_oreCountryCode = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreCountryCode")
            End If
            c_oreCountryCode = value
        End Set
    End Property

    Public Property CountryName() As String
        Get
            Return c_oreCountryName
        End Get
        Set(ByVal value As String)
            If c_oreCountryName = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreCountryName")
            End If
            c_oreCountryName = value
        End Set
    End Property

    Public Property CustomDeclaration() As String
        Get
            Return c_oreCustomDeclaration
        End Get
        Set(ByVal value As String)
            If c_oreCustomDeclaration = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreCustomDeclaration")
            End If
            c_oreCustomDeclaration = value
        End Set
    End Property

    Public Property Nalog() As Double
        Get
            Return c_oreNalog
        End Get
        Set(ByVal value As Double)
            If c_oreNalog = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreNalog")
            End If
            c_oreNalog = value
        End Set
    End Property

    Public Property Ed() As Integer
        Get
            Return c_oreEd
        End Get
        Set(ByVal value As Integer)
            If c_oreEd = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreEd")
            End If
            c_oreEd = value
        End Set
    End Property


    Public Property Devision() As Integer
        Get
            Return c_oreDevision
        End Get
        Set(ByVal value As Integer)
            If c_oreDevision = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreDevision")
            End If
            c_oreDevision = value
        End Set
    End Property

    Public Property GUID() As Guid
        Get
            Return c_oreGUID
        End Get
        Set(ByVal value As Guid)
            If c_oreGUID = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "oreGUID")
            End If
            c_oreGUID = value
        End Set
    End Property

    Public Property Bonuses() As Double
        Get
            Return c_oreBonuses
        End Get
        Set(ByVal value As Double)
            ' Stores the value rounded down to a whole number, e.g. 12.9 becomes 12 and -0.5
            ' becomes -1, without change tracking.
            c_oreBonuses = Math.Floor(value)
        End Set
    End Property

    Public ReadOnly Property Discount As Double
        Get

            ' Sums every discount line, including lines zeroed by RemoveDiscount, which add 0. For
            ' example, lines of 5 and 10 give 15.
            If c_discounts.Count = 0 Then Return 0

            Dim t As Double = 0

            For Each i As OrderDiscountsEntrys In c_discounts
                t += i.Sum
            Next

            Return t

        End Get
    End Property

    Public Property EntryType() As EntryTypes
        Get
            Return c_oreEntryType
        End Get
        Set(ByVal value As EntryTypes)
            c_oreEntryType = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the joined wicCount value loaded by LoadInfo, 0 when that column was null.
    ''' </summary>
    Public ReadOnly Property TmpDevisionCount() As Double
        Get
            Return tmp_End
        End Get
    End Property

    Public ReadOnly Property EdName() As String
        Get
            Return tmp_Ed
        End Get
    End Property

    Public ReadOnly Property TmpReserved() As Double
        Get
            Return tmp_reserve
        End Get
    End Property

    Public ReadOnly Property TmpTransit() As Double
        Get
            Return tmp_transit
        End Get
    End Property

    Public Property MarkID() As Integer
        Get
            Return c_oreMarkID
        End Get
        Set(ByVal value As Integer)
            c_oreMarkID = value
        End Set
    End Property

    ''' <summary>
    ''' Plain auto-properties without change tracking: BrandID is saved as [oreBrand], while
    ''' BrandName is only read from the manShot column and never saved.
    ''' </summary>
    Public Property BrandID As Integer
    Public Property BrandName As String

    Public ReadOnly Property IsMarked As Boolean
        Get
            ' Delegates to the definition of the entry's goods data, passing both the goods data
            ' and this entry. c_gooddata is set by LoadInfo or by the GoodData setter and must be
            ' present before this is read.
            Return c_gooddata.GetDefinition.IsMarket(c_gooddata, Me)
        End Get
    End Property

#End Region

    Public Function Copy() As OrderEntry

        ' Built with id 0, so the copy is new and still loading: every assignment below only
        ' stores the value, raising no IsChanged and leaving Changed False. Nalog,
        ' NaturalLowPrice, the country fields, the customs declaration, Bonuses, BrandName and the
        ' discount lines are not copied, and Added is the time of this construction.
        Dim retVal As New OrderEntry(0)

        With retVal
            .Art = Art
            .Name = Name
            .Author = Author
            .Code = Code
            ' Shares the same GoodData object with the source; it is not cloned.
            .GoodData = GoodData
            .Comment = Comment
            .Count = Count
            .Devision = Devision
            .DiscountedPrice = DiscountedPrice
            .Ed = Ed
            ' The copy starts with "<data />". If the source markup differs, the copy then holds
            ' its own clone of the source document, so SetEx on one does not affect the other.
            .Ex = DirectCast(Ex.CloneNode(True), XmlDocument)
            ' A fresh GUID keeps the copy distinct from the source when rows are identified by
            ' oreGUID.
            .GUID = Guid.NewGuid()
            .Locked = Locked
            .LockedBy = LockedBy
            .Order = Order
            .PayCoeficent = PayCoeficent
            .Price = Price
            .PrintVisible = PrintVisible
            .SalePrice = SalePrice
            .Serial = Serial
            .Visible = Visible
            .WHMove = WHMove
            .Who = Who
            .EntryType = EntryType
            .BrandID = BrandID
            .MarkID = MarkID
        End With

        Return retVal

    End Function

    ''' <summary>
    ''' Writes the backing fields directly, so no setter logic, change flag or event runs. The
    ''' reader must already be positioned on a row. Count and Price are rounded to 2 places on the
    ''' way in, and loading ends only at the last step.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As Services.Session.ReaderArgs)

        c_oreID = reader.Values("oreID")

        c_oreOrder = reader.Values("oreOrder")
        c_oreCode = reader.Values("oreCode")
        c_oreArt = reader.Values("oreArt")
        c_oreName = reader.Values("oreName")
        c_oreCount = Math.Round(reader.Values("oreCount"), 2, MidpointRounding.AwayFromZero)
        c_orePrice = Math.Round(reader.Values("orePrice"), 2, MidpointRounding.AwayFromZero)

        If Not IsDBNull(reader.Values("oreNaturalLowPrice")) Then
            c_oreNaturalLowPrice = reader.Values("oreNaturalLowPrice")
        Else
            c_oreNaturalLowPrice = 0
        End If

        c_oreSalePrice = reader.Values("oreSalePrice")
        c_orePayPrice = reader.Values("orePayPrice")
        c_oreDiscountedPrice = reader.Values("oreDiscountedPrice")
        c_orePayCoeficent = reader.Values("orePayCoeficent")
        c_oreSerial = reader.Values("oreSerial")

        ' The lock state comes only from whether oreLockedBy is null; the oreLocked column is not
        ' read.
        If Not IsDBNull(reader.Values("oreLockedBy")) Then
            c_oreLocked = True
            c_oreLockedBy = reader.Values("oreLockedBy")
        Else
            c_oreLocked = False
            c_oreLockedBy = Nothing
        End If


        c_oreDevision = reader.Values("oreDevision")

        c_oreAdded = reader.Values("oreAdded")
        c_oreWho = reader.Values("oreWho")
        c_oreAuthor = reader.Values("oreAuthor")
        c_oreVisible = reader.Values("oreVisible")
        c_orePrintVisible = reader.Values("orePrintVisible")
        c_oreWHMove = reader.Values("oreWHMove")
        c_oreEx = New XmlDocument()
        ' The oreEx column must hold well-formed XML, and GetEx and SetEx further expect its root
        ' to be "data".
        c_oreEx.LoadXml(reader.Values("oreEx"))
        c_oreComment = reader.Values("oreComment")
        c_oreNalog = reader.Values("oreNalog")
        c_oreEd = reader.Values("oreEd")
        Me.c_oreGUID = reader.Values("oreGUID")
        c_oreEntryType = reader.Values("oreEntryType")

        ' The joined stock, reserve and transit counts may be null on the row; null becomes 0.
        If Not IsDBNull(reader.Values("wicCount")) Then
            tmp_End = reader.Values("wicCount")
        Else
            tmp_End = 0
        End If

        If Not IsDBNull(reader.Values("wresCount")) Then
            tmp_reserve = reader.Values("wresCount")
        Else
            tmp_reserve = 0
        End If

        If Not IsDBNull(reader.Values("wteCount")) Then
            tmp_transit = reader.Values("wteCount")
        Else
            tmp_transit = 0
        End If

        If Not IsDBNull(reader.Values("edName")) Then
            tmp_Ed = reader.Values("edName")
        Else
            ' When the unit name is null, "???" is shown instead.
            tmp_Ed = "???"
        End If

        c_oreCountryCode = reader.Values("oreCountryCode")
        c_oreCountryName = reader.Values("oreCountryName")
        c_oreCustomDeclaration = reader.Values("oreCustomDeclaration")

        c_oreBonuses = reader.Values("oreBonuses")

        ' The goods data is built from the same reader row, so that row has to carry the goods
        ' columns as well.
        c_gooddata = New GoodData(reader)

        c_oreMarkID = reader.Values("oreMarkID")

        BrandID = reader.Values("oreBrand")
        BrandName = reader.Values("manShot")

        ' From here on, setters mark changes and raise IsChanged.
        c_Loading = False

    End Sub

    ''' <summary>
    ''' Looks up the goods type by c_gooddata.Type as a string key. Only if that type's
    ''' RemoveOrderEntry succeeds is the row deleted by ID, and True comes back only when the delete
    ''' leaves no LastException. Discount rows are not deleted here.
    ''' </summary>
    Public Function RemoveMe() As Boolean
        Dim gt As Good = Program.GoodTypes.Item(CStr(c_gooddata.Type))

        If gt.RemoveOrderEntry(Me) Then
            Program.Session.Execute("delete from dbo.OrderEntry where oreID = " & ID)
            If Program.Session.LastException Is Nothing Then
                Return True
            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' The caller supplies a reader already positioned on a row. Discount lines are not loaded on
    ''' this path, so Discounts starts empty and Discount is 0.
    ''' </summary>
    Public Sub New(ByVal reader As Services.Session.ReaderArgs)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' When no row matches the GUID, LoadInfo never runs: ID stays 0, the extra document stays
    ''' Nothing and loading never ends. FillDiscounts still runs with ID 0, because IsNew is False.
    ''' </summary>
    Public Sub New(ByVal id As System.Guid)

        Program.Session.ExecuteReader(String.Format("SELECT * FROM interf_OrderEntry2 WHERE oreGUID = '{0}'", id.ToString),
                                      Sub(sqlReader As Services.Session.ReaderArgs)
                                          If sqlReader.Read Then
                                              LoadInfo(sqlReader)
                                          End If
                                      End Sub, 60)

        FillDiscounts()

    End Sub

    ''' <summary>
    ''' An id of 0 gives a new, unsaved entry with an empty "&lt;data /&gt;" extra document. Any
    ''' other id loads that row and its discount lines, with the same no-row behaviour as the GUID
    ''' constructor.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = 0, Optional connection As SqlConnection = Nothing)

        If id = 0 Then
            c_IsNew = True
            c_oreEx = New XmlDocument()
            c_oreEx.LoadXml("<data />")
        Else
            Program.Session.ExecuteReader(String.Format("SELECT * FROM interf_OrderEntry2 WHERE oreID = {0}", id),
                                         Sub(sqlReader As Services.Session.ReaderArgs)
                                             If sqlReader.Read Then
                                                 LoadInfo(sqlReader)
                                             End If
                                         End Sub, 60)

            FillDiscounts()
        End If

    End Sub

    ''' <summary>
    ''' Does nothing for new entries. Otherwise it clears the list before reloading, so repeated
    ''' calls do not duplicate lines, then closes the reader after reading every matching row.
    ''' </summary>
    Private Sub FillDiscounts()

        If IsNew Then Return

        c_discounts.Clear()

        Dim reader As Services.SessionReader = Program.Session.ExecuteReader(
            String.Format("select * from [dbo].[OrderDiscountsEntrys] where [odeEntry] = {0}", ID))

        While reader.Read

            c_discounts.Add(New OrderDiscountsEntrys(reader))

        End While

        reader.Close()

    End Sub

    ''' <summary>
    ''' Merges by discount ID: an existing line for the same parent has sum added to it (e.g. 5 + 3
    ''' = 8), otherwise a new line is created with Entry set to the current ID, which is 0 for an
    ''' unsaved entry. Changed is set but IsChanged is not raised. SaveSQL writes only the total in
    ''' oreDiscount, not the lines themselves.
    ''' </summary>
    Public Function AppendDiscount(ByVal parent As OrderDiscounts, ByVal sum As Double) As OrderDiscountsEntrys

        Dim r As OrderDiscountsEntrys = Nothing
        For Each i As OrderDiscountsEntrys In c_discounts
            If i.Parent = parent.ID Then
                r = i
                Exit For
            End If
        Next

        c_Changed = True
        If r Is Nothing Then
            r = New OrderDiscountsEntrys(0) With {
                        .Parent = parent.ID,
                        .Entry = ID,
                        .Sum = sum
                }
            c_discounts.Add(r)
        Else
            r.Sum += sum
        End If

        Return r
    End Function

    Public ReadOnly Property Discounts() As Generic.List(Of OrderDiscountsEntrys)
        Get
            Return c_discounts
        End Get
    End Property


    ''' <summary>
    ''' Zeroes every line for that discount but keeps it in the list, so Discount drops while
    ''' HasDiscount still finds the type. It returns True whether or not any line matched.
    ''' </summary>
    Public Function RemoveDiscount(ByVal parent As OrderDiscounts) As Boolean

        For Each d As OrderDiscountsEntrys In c_discounts
            If d.Parent = parent.ID Then
                d.Sum = 0
                c_Changed = True
            End If
        Next

        Return True

    End Function

    Private ReadOnly Property EntrySQLID As String
        Get
            Return "@entry_" & Me.GUID.ToString.Replace("-", "_").ToLower()
        End Get
    End Property

    ''' <summary>
    ''' Reads Discount once so that orePayPrice and oreDiscount use the same total. orePayPrice is
    ''' computed the same way PayPrice is and then rounded to 2 places. oreAdded and oreAuthor are
    ''' not written, so their database values are left as they are.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim disc As Double = Discount

        Dim sql As New Services.SQL.classSQLCollection()

        With sql
            .Add("oreOrder", c_oreOrder)
            .Add("oreCode", c_oreCode)
            .Add("oreArt", c_oreArt)
            .Add("oreName", c_oreName)
            .Add("oreCount", Math.Round(c_oreCount, 2, MidpointRounding.AwayFromZero))
            .Add("orePrice", Math.Round(c_orePrice, 2, MidpointRounding.AwayFromZero))
            .Add("oreNaturalLowPrice", c_oreNaturalLowPrice)
            .Add("oreSalePrice", Math.Round(c_oreSalePrice, 2, MidpointRounding.AwayFromZero))
            .Add("orePayPrice", Math.Round(c_oreDiscountedPrice - disc, 2, MidpointRounding.AwayFromZero))
            .Add("oreDiscountedPrice", Math.Round(c_oreDiscountedPrice, 2, MidpointRounding.AwayFromZero))

            .Add("orePayCoeficent", c_orePayCoeficent)
            .Add("oreSerial", c_oreSerial)
            .Add("oreLocked", c_oreLocked)
            .Add("oreLockedBy", c_oreLockedBy)
            .Add("oreDevision", c_oreDevision)
            .Add("oreWho", c_oreWho)
            .Add("oreVisible", c_oreVisible)
            .Add("orePrintVisible", c_orePrintVisible)
            .Add("oreWHMove", c_oreWHMove)
            .Add("oreEx", c_oreEx.InnerXml)
            .Add("oreComment", c_oreComment)
            .Add("oreNalog", c_oreNalog)
            .Add("oreEd", c_oreEd)
            .Add("oreGUID", Me.c_oreGUID)
            .Add("oreEntryType", CInt(c_oreEntryType))
            .Add("oreCountryCode", c_oreCountryCode)
            .Add("oreCountryName", c_oreCountryName)
            .Add("oreCustomDeclaration", c_oreCustomDeclaration)
            .Add("oreDiscount", disc)
            .Add("oreBonuses", Me.c_oreBonuses)

            .Add("oreMarkID", c_oreMarkID)
            .Add("[oreBrand]", BrandID)

        End With

        SaveSQL = ""

        ' c_IsNew alone picks the statement; an UPDATE targets the current c_oreID.
        If c_IsNew Then
            SaveSQL = "INSERT INTO [OrderEntry] " & sql.InsertData()
        Else
            SaveSQL = "UPDATE [OrderEntry] " & sql.UpdateData() & " WHERE oreID = " & c_oreID
        End If

    End Function

    ''' <summary>
    ''' For a new entry, the identity query is appended and its scalar result becomes the ID.
    ''' Success needs no LastException and an ID above 0, and it then clears the flags, ends loading
    ''' and raises Created. For an existing entry, success clears Changed and raises Saved. On
    ''' failure it returns False with the flags unchanged. The connection is passed through to the
    ''' session call.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            sql &= vbNewLine + "select @@identity"
            c_oreID = Program.Session.ExecuteScalar(sql, , connection)
            If Program.Session.LastException Is Nothing And c_oreID > 0 Then
                c_IsNew = False
                c_Changed = False
                c_Loading = False
                RaiseEvent Created(Me)
                Return True
            End If
        Else
            Program.Session.Execute(sql, , connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            End If
        End If

        Return False
    End Function

    Private Sub c_order_OnItemChanged(oe As OrderEntry) Handles c_order.OnItemChanged
        If Not oe Is Me Then

        End If
    End Sub

    ''' <summary>
    ''' Each value has two names, etGood and Goods for 0 and etWork and Service for 1, so both names
    ''' of a pair compare equal and save as the same integer.
    ''' </summary>
    Public Enum EntryTypes
        etGood = 0
        etWork = 1
        Goods = 0
        Service = 1
    End Enum

End Class
