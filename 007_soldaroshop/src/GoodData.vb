Imports System.Xml

''' <summary>
''' One good of the Goods catalogue (tv* columns), read by code or from a row that joins Goods.
''' Type selects its Good type in Program.GoodTypes.
''' </summary>
Public Class GoodData
    Public Property Code As Integer
    Public Property Art As String = ""
    Public Property Name As String = ""
    Public Property Type As Integer
    Public Property Ed As Integer
    Public Property SalePrice As Double
    Public Property LowPrice As Double
    Public Property Weight As Double
    Public Property Width As Double
    Public Property Height As Double
    Public Property Depth As Double
    Public Property IsLarge As Boolean
    Public Property IsGlass As Boolean
    Public Property GoodClass As Guid
    Public Property BonusMode As Integer
    Public Property BonusValue As Double
    ''' <summary>The good's own VAT rate; -1 when it has none and the type's rate applies.</summary>
    Public Property NalogOverride As Double = -1
    Public Property CountryCode As String = ""
    Public Property CountryName As String = ""
    Public Property CustomDeclaration As String = ""
    Public Property Ex As New XmlDocument
    ''' <summary>
    ''' Read from tvIsMarked and exposed only through GetIsMarked. Save does not write it.
    ''' </summary>
    Private c_marked As Boolean

    ''' <summary>
    ''' Reads the row by code. When no row matches, only Code is set and the rest keep their
    ''' defaults.
    ''' </summary>
    Public Sub New(code As Integer)
        Me.Code = code
        Ex.LoadXml("<data />")
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [Goods] where tvCode = " & code, False, Nothing)
        If r Is Nothing Then Return
        If r.Read Then LoadInfo(r)
        r.Close()
    End Sub
    Public Sub New(reader As Session.ReaderArgs)
        Ex.LoadXml("<data />")
        LoadInfo(reader.Values)
    End Sub
    Public Sub New(reader As SessionReader)
        Ex.LoadXml("<data />")
        LoadInfo(reader)
    End Sub

    Private Sub LoadInfo(r As SessionReader)
        ' Only non-null columns are copied, into a case-insensitive map, so a row that joins just
        ' some Goods columns loads what it has. Each missing or null column keeps the property's
        ' current value, except tvNalog (back to -1) and tvIsMarked (back to False).
        Dim cols As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For i = 0 To r.FieldCount - 1
            If Not IsDBNull(r.GetValue(i)) Then cols(r.GetName(i)) = r.GetValue(i)
        Next
        Dim v = Function(n As String, def As Object) If(cols.ContainsKey(n), cols(n), def)
        Code = v("tvCode", Code)
        Art = v("tvArt", Art)
        Name = v("tvName", Name)
        Type = v("tvGoodType", Type)
        Ed = v("tvEd", Ed)
        SalePrice = v("tvSalePrice", SalePrice)
        LowPrice = v("tvLowPrice", LowPrice)
        Weight = v("tvWeight", Weight)
        Width = v("tvWidth", Width)
        Height = v("tvHeight", Height)
        Depth = v("tvDepth", Depth)
        IsLarge = v("tvIsLarge", IsLarge)
        IsGlass = v("tvIsGlass", IsGlass)
        GoodClass = v("tvClass", GoodClass)
        BonusMode = v("tvBonusMode", BonusMode)
        BonusValue = v("tvBonusValue", BonusValue)
        NalogOverride = v("tvNalog", -1)
        CountryCode = v("tvCountryCode", CountryCode)
        CountryName = v("tvCountryName", CountryName)
        CustomDeclaration = v("tvCustomDeclaration", CustomDeclaration)
        c_marked = v("tvIsMarked", False)
        ' Ex is replaced only when the row carries tvEx, so without it the "<data />" loaded by
        ' the constructor stays.
        If cols.ContainsKey("tvEx") Then Ex.LoadXml(cols("tvEx"))
    End Sub

    ''' <summary>Service goods with codes from 500000 up stand for works, payments and the like.</summary>
    Public ReadOnly Property IsSystem As Boolean
        Get
            Return Code >= 500000
        End Get
    End Property
    Public ReadOnly Property VolumeM3 As Double
        Get
            ' The divisor 10^9 turns cubic millimetres into cubic metres, rounded to four places:
            ' 500 × 400 × 300 = 60,000,000, divided by 10^9 gives 0.06.
            Return Math.Round(Width * Height * Depth / 1000000000.0, 4)
        End Get
    End Property
    Public ReadOnly Property EntryType As OrderEntry.EntryTypes
        Get
            ' A good whose type has no definition is treated as a plain good.
            Dim g = GetDefinition()
            If g Is Nothing Then Return OrderEntry.EntryTypes.etGood
            Return g.EntryType
        End Get
    End Property

    Public Function GetDefinition() As Good
        ' Program.GoodTypes is keyed by the type number as text.
        If Program.GoodTypes.Contains(CStr(Type)) Then Return Program.GoodTypes(CStr(Type))
        Return Nothing
    End Function

    Public Function GetIsMarked() As Boolean
        Return c_marked
    End Function

    ''' <summary>Writes the sizes and handling flags back to Goods.</summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' Only the weight, the three sizes and the two handling flags are written. Name, prices
        ' and the other fields are never saved here.
        Dim s As New soldaro.services.SQL.classSQLCollection
        s.Add("tvWeight", Weight)
        s.Add("tvWidth", Width)
        s.Add("tvHeight", Height)
        s.Add("tvDepth", Depth)
        s.Add("tvIsLarge", IsLarge)
        s.Add("tvIsGlass", IsGlass)
        Program.Session.Execute("update [Goods] " & s.UpdateData() & " where tvCode = " & Code, False, connection)
        Return Program.Session.LastException Is Nothing
    End Function
End Class
