Imports System.Xml
Imports soldaro.services.SQL

''' <summary>
''' One work line of a work order ([WorkNaryadEntry]) with its materials.
''' </summary>
Public Class WorkNaryadEntry
    ''' <summary>
    ''' Stored as its integer value in wneLock and read back through the same column.
    ''' </summary>
    Public Enum LockLevel
        none = 0
        discardable = 1
        locked = 2
    End Enum

    ''' <summary>Values of workMaterialNeed / wneMaterialsMode.</summary>
    Public Enum MaterialModes
        disallow = 0
        allow = 1
        mustbe = 2
    End Enum

    Public ReadOnly Property ID As Integer
    Public Property GUID As Guid = Guid.NewGuid
    Public Property Naryad As Integer
    Public Property Etap As Integer
    Public Property Type As Integer
    Public Property WorkID As Integer
    Public Property Code As String = ""
    Public Property Name As String = ""
    Public Property Count As Double = 1
    Public Property Time As Double
    Public Property FixedPrice As Double
    Public Property Discount As Double
    Public Property Bonuses As Double
    Public Property Ed As Integer = 10000
    Public Property Nalog As Double
    Public Property IsExtended As Boolean
    Public Property Lock As LockLevel = LockLevel.none
    Public Property MaterialsMode As MaterialModes = MaterialModes.allow
    Public ReadOnly Property Begin As Date
    Public ReadOnly Property Ends As Date
    Public ReadOnly Property Discarded As Date
    Public ReadOnly Property Ex As New XmlDocument
    Public Property Parent As WorkNaryad
    Public ReadOnly Property Materials As New List(Of WorkNaryadMaterials)

    ''' <summary>
    ''' The reader must already be positioned on a row. Ex is loaded from wneEx instead of starting
    ''' as an empty document.
    ''' </summary>
    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Id 0 gives a new entry whose Ex is an empty "data" root, so GetEx and SetEx work at once. An
    ''' id with no row also leaves the entry new, with ID 0.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        Ex.LoadXml("<data />")
        If id <> 0 Then Load(id)
    End Sub

    Private Sub Load(id As Integer)
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkNaryadEntry] where [wneID] = @p0", id)
        If r.Read Then LoadInfo(r)
        r.Close()
    End Sub

    ''' <summary>
    ''' A DBNull becomes Nothing (the default Date), which is what IsDiscarded and the other
    ''' "&lt;&gt; Nothing" checks test for.
    ''' </summary>
    Friend Shared Function D(v As Object) As Date
        Return If(IsDBNull(v), Nothing, CDate(v))
    End Function

    ''' <summary>
    ''' Every column is read as non-null except the three dates. wneEx must be XML with a "data"
    ''' root, because GetEx and SetEx look under that element.
    ''' </summary>
    Private Sub LoadInfo(r As SessionReader)
        _ID = r("wneID") : GUID = r("wneGUID") : Naryad = r("wneNaryad") : Etap = r("wneEtap")
        Type = r("wneType") : WorkID = r("wneWorkID") : Code = r("wneCode") : Name = r("wneName")
        Count = r("wneCount") : Time = r("wneTime") : FixedPrice = r("wneFixedPrice")
        Discount = r("wneDiscount") : Bonuses = r("wneBonuses") : Ed = r("wneEd") : Nalog = r("wneNalog")
        IsExtended = r("wneIsExtended") : Lock = r("wneLock") : MaterialsMode = r("wneMaterialsMode")
        _Begin = D(r("wneBegin")) : _Ends = D(r("wneEnds")) : _Discarded = D(r("wneDiscarded"))
        Ex.LoadXml(r("wneEx"))
    End Sub

    Public ReadOnly Property IsNew As Boolean
        Get
            Return _ID = 0
        End Get
    End Property

    Public ReadOnly Property IsDiscarded As Boolean
        Get
            Return Discarded <> Nothing
        End Get
    End Property

    ''' <summary>Work sum after the per-unit discount; time-normed works multiply the hour price by the time.</summary>
    Public ReadOnly Property Sum As Double
        Get
            If IsDiscarded Then Return 0
            ' Example: FixedPrice 1500, Time 2, Discount 100, Count 1 gives (3000 - 100) * 1 =
            ' 2900. With Time 0 the price counts once. The discount is per unit, so it is
            ' multiplied by Count too.
            Return Math.Round((FixedPrice * If(Time > 0, Time, 1) - Discount) * Count, 2, MidpointRounding.AwayFromZero)
        End Get
    End Property

    Public ReadOnly Property MaterialCount As Integer
        Get
            Return Materials.Count
        End Get
    End Property

    ''' <summary>Sum of the materials the client pays for.</summary>
    Public ReadOnly Property MaterialSumm As Double
        Get
            ' Materials with Client set are excluded, since the client pays nothing for them.
            Return Materials.Where(Function(m) Not m.Client).Sum(Function(m) m.Sum)
        End Get
    End Property

    Public Function GetBonuses() As Integer
        ' CInt rounds half to even, so Bonuses 1.5 with Count 3 gives 4.5, which becomes 4.
        Return CInt(Bonuses * Count)
    End Function

    Public Function GetDefinition() As WorkType
        Return WorkType.WorkTypes(CStr(Type))
    End Function

    Public Function GetEx(name As String, Optional def As String = "") As Object
        ' Reads a child of the "data" root; a missing element gives def instead of an error.
        Return If(Ex("data")(name) Is Nothing, def, Ex("data")(name).InnerText)
    End Function

    Public Sub SetEx(name As String, value As String)
        ' The element is created on first use, so later calls just overwrite its text.
        If Ex("data")(name) Is Nothing Then Ex("data").AppendChild(Ex.CreateElement(name))
        Ex("data")(name).InnerText = value
    End Sub

    ''' <summary>Takes the tax rate for works of the firm of the division doing the order.</summary>
    Public Sub RefreshNalog()
        ' The order's WorkAt division is used, or the current division when the entry has no
        ' Parent. The rate is taken as of now for code 2000.
        Dim dev = If(Parent IsNot Nothing, Parent.WorkAt, DevisionServices.CurrentDevision.ID)
        Nalog = New Organisation(New soldaro.shop.Devision(dev).Firm, Nothing).GetNalogByDate(Now, 2000)
    End Sub

    Public Function SaveSQL() As String
        Dim col As New classSQLCollection
        With col
            .Add("wneGUID", GUID) : .Add("wneNaryad", Naryad) : .Add("wneEtap", Etap) : .Add("wneType", Type)
            .Add("wneWorkID", WorkID) : .Add("wneCode", Code) : .Add("wneName", Name) : .Add("wneCount", Count)
            .Add("wneTime", Time) : .Add("wneFixedPrice", FixedPrice) : .Add("wneDiscount", Discount)
            .Add("wneBonuses", Bonuses) : .Add("wneEd", Ed) : .Add("wneNalog", Nalog)
            .Add("wneIsExtended", IsExtended) : .Add("wneLock", CInt(Lock)) : .Add("wneMaterialsMode", CInt(MaterialsMode))
            .Add("wneEx", Ex.InnerXml)
        End With
        If IsNew Then Return "insert into [dbo].[WorkNaryadEntry]" & col.InsertData() & " select @@IDENTITY"
        Return "update [dbo].[WorkNaryadEntry]" & col.UpdateData() & " where [wneID] = " & ID
    End Function

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        If IsNew Then
            ' LastException is checked before the conversion, so a failed insert leaves ID at 0
            ' and IsNew true.
            Dim id = PublicData.Session.ExecuteScalar(SaveSQL(), , connection)
            If PublicData.Session.LastException IsNot Nothing Then Return False
            _ID = CInt(id)
        Else
            PublicData.Session.Execute(SaveSQL(), , connection)
        End If
        Return PublicData.Session.LastException Is Nothing
    End Function

    Public Sub Reload()
        If Not IsNew Then Load(ID)
    End Sub

    ''' <summary>
    ''' A new entry returns True with Materials untouched. The list is cleared only after the query
    ''' succeeds, so a failed query keeps the old lines.
    ''' </summary>
    Public Function FillMaterials() As Boolean
        If IsNew Then Return True
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkNaryadMaterials] where [wnmWork] = @p0 order by [wnmID]", ID)
        If PublicData.Session.LastException IsNot Nothing Then Return False
        Materials.Clear()
        While r.Read
            Materials.Add(New WorkNaryadMaterials(r))
        End While
        r.Close()
        Return True
    End Function

    Public Function AddMaterial(m As WorkNaryadMaterials) As Boolean
        ' The material takes this entry's ID, so the entry must be saved first or the material
        ' gets Work 0. The list grows only when the save succeeds.
        m.Work = ID
        If Not m.Save() Then Return False
        Materials.Add(m)
        Return True
    End Function

    Public Function ChangeMataerial(m As WorkNaryadMaterials) As Boolean
        Return m.Save()
    End Function

    ''' <summary>Deletes the material and the ware reserve made for it.</summary>
    Public Function RemoveMaterial(m As WorkNaryadMaterials) As Boolean
        ' Both deletes run in one batch, and the in-memory list changes only when the batch
        ' succeeds.
        Dim q As New QueryBatch
        q.Add("delete from [dbo].[WorkNaryadMaterials] where [wnmID] = @p0", m.ID)
        q.Add("delete from [dbo].[WareReserve] where [wresDirectLink] = @p0", m.GUID)
        If Not PublicData.Session.QueryCollection(q) Then Return False
        Materials.Remove(m)
        Return True
    End Function

    Private Function SetState(sql As String, ParamArray values As Object()) As Boolean
        ' The ID is appended as the last parameter. With one value (the reason at @p0) it becomes
        ' @p1; with none it is @p0. Reload then picks up the values the server set, such as
        ' getdate().
        PublicData.Session.QueryExecute(sql & $" where [wneID] = @p{values.Length}", values.Concat({CObj(ID)}).ToArray)
        If PublicData.Session.LastException IsNot Nothing Then Return False
        Reload()
        Return True
    End Function

    Public Function DiscardWork(reason As String) As Boolean
        Return SetState("update [dbo].[WorkNaryadEntry] set [wneDiscarded] = getdate(), [wneDiscarder] = suser_sname(), [wneDiscardReason] = @p0", reason)
    End Function

    Public Function UnDiscardWork() As Boolean
        Return SetState("update [dbo].[WorkNaryadEntry] set [wneDiscarded] = null, [wneDiscarder] = null, [wneDiscardReason] = null")
    End Function

    Public Function WorkEnds() As Boolean
        Return SetState("update [dbo].[WorkNaryadEntry] set [wneEnds] = getdate()")
    End Function
End Class
