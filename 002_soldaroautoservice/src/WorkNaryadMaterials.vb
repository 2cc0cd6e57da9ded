Imports System.Xml
Imports soldaro.services.SQL

''' <summary>
''' One material line of a work ([WorkNaryadMaterials]).
''' </summary>
Public Class WorkNaryadMaterials
    Public ReadOnly Property ID As Integer
    Public Property GUID As Guid = Guid.NewGuid
    Public Property Work As Integer
    Public Property Type As Integer
    Public Property Code As Integer
    Public Property Art As String = ""
    Public Property Name As String = ""
    Public Property Count As Double
    Public Property Price As Double
    Public Property SalePrice As Double
    Public Property DiscountedPrice As Double
    Public Property PayPrice As Double
    Public Property Ed As Integer = 796
    Public Property Nalog As Double
    Public Property Bonuses As Double
    Public Property Devision As Integer
    Public Property Client As Boolean
    Public ReadOnly Property Outputed As Date
    Public ReadOnly Property Ex As New XmlDocument

    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Id 0 gives a new material whose Ex is an empty "data" root. An id with no row also leaves ID
    ''' at 0.
    ''' </summary>
    Public Sub New(Optional id As Integer = 0, Optional connection As SqlClient.SqlConnection = Nothing)
        Ex.LoadXml("<data />")
        If id <> 0 Then Load(id)
    End Sub

    Private Sub Load(id As Integer)
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkNaryadMaterials] where [wnmID] = @p0", id)
        If r.Read Then LoadInfo(r)
        r.Close()
    End Sub

    Private Sub LoadInfo(r As SessionReader)
        ' Every column must be non-null except wnmOutputed, which D turns into Nothing. wnmEx must
        ' be XML.
        _ID = r("wnmID") : GUID = r("wnmGUID") : Work = r("wnmWork") : Type = r("wnmType") : Code = r("wnmCode")
        Art = r("wnmArt") : Name = r("wnmName") : Count = r("wnmCount") : Price = r("wnmPrice")
        SalePrice = r("wnmSalePrice") : DiscountedPrice = r("wnmDiscountedPrice") : PayPrice = r("wnmPayPrice")
        Ed = r("wnmEd") : Nalog = r("wnmNalog") : Bonuses = r("wnmBonuses") : Devision = r("wnmDevision")
        Client = r("wnmClient") : _Outputed = WorkNaryadEntry.D(r("wnmOutputed"))
        Ex.LoadXml(r("wnmEx"))
    End Sub

    Public ReadOnly Property IsOutputed As Boolean
        Get
            ' True once wnmOutputed holds a date.
            Return Outputed <> Nothing
        End Get
    End Property

    Public ReadOnly Property Sum As Double
        Get
            ' Rounds the pay total to kopecks, with halves away from zero; PayPrice 12.5 with
            ' Count 3 gives 37.5.
            Return Math.Round(PayPrice * Count, 2, MidpointRounding.AwayFromZero)
        End Get
    End Property

    Public Function GetDefinition() As MaterialType
        ' Material types are keyed by their ID as text, so Type 0 looks up "0".
        Return MaterialType.MaterialBrowsers(CStr(Type))
    End Function

    Public Function Edit() As Boolean
        ' Edit is tried only when the type allows editing; otherwise it returns False without
        ' opening anything.
        Return GetDefinition().CanEdit AndAlso GetDefinition().Edit(Me)
    End Function

    Public Function SaveSQL() As String
        Dim col As New classSQLCollection
        With col
            .Add("wnmGUID", GUID) : .Add("wnmWork", Work) : .Add("wnmType", Type) : .Add("wnmCode", Code)
            .Add("wnmArt", Art) : .Add("wnmName", Name) : .Add("wnmCount", Count) : .Add("wnmPrice", Price)
            .Add("wnmSalePrice", SalePrice) : .Add("wnmDiscountedPrice", DiscountedPrice) : .Add("wnmPayPrice", PayPrice)
            .Add("wnmEd", Ed) : .Add("wnmNalog", Nalog) : .Add("wnmBonuses", Bonuses) : .Add("wnmDevision", Devision)
            .Add("wnmClient", Client) : .Add("wnmEx", Ex.InnerXml)
        End With
        If ID = 0 Then Return "insert into [dbo].[WorkNaryadMaterials]" & col.InsertData() & " select @@IDENTITY"
        Return "update [dbo].[WorkNaryadMaterials]" & col.UpdateData() & " where [wnmID] = " & ID
    End Function

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        If ID = 0 Then
            ' LastException is checked before the conversion, so a failed insert keeps ID at 0 and
            ' the next Save inserts again.
            Dim id = PublicData.Session.ExecuteScalar(SaveSQL(), , connection)
            If PublicData.Session.LastException IsNot Nothing Then Return False
            _ID = CInt(id)
        Else
            PublicData.Session.Execute(SaveSQL(), , connection)
        End If
        Return PublicData.Session.LastException Is Nothing
    End Function

    Public Sub Reload()
        If ID <> 0 Then Load(ID)
    End Sub
End Class
