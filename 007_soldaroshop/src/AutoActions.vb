' Holds one pricing rule row of the AutoActions table: its model, complect and year filters, its
' validity dates, a discount mode and sum, and a return mode and sum. Instances come from the id
' constructor, which runs its own query, or from GetActions, which selects every row matching a
' model, complect, year and date and wraps each reader row. LoadInfo fills the fields and then
' clears the loading flag, so later property sets mark the object changed and raise IsChanged.
' Save inserts or updates depending on IsNew and raises Created or Saved. GetDiscount and
' GetReturnSum turn the stored mode and sum into an amount for a given ActionData.
Imports soldaro.services

Public Class AutoActions

    ''' <summary>
    ''' Raised from the property setters once loading is over, with the column name (such as
    ''' "auaTitle") rather than the property name.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    ''' <summary>
    ''' Raised by Save only after a successful insert; Saved is raised only after a successful
    ''' update.
    ''' </summary>
    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)

#Region "Fields"
    ''' <summary>
    ''' Starts True and is cleared only at the end of LoadInfo, so on an object built with id 0 the
    ''' setters store values without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_auaID As Integer
    ''' <summary>
    ''' A fresh GUID per instance; LoadInfo overwrites it and Copy replaces it.
    ''' </summary>
    Private c_auaGUID As Guid = Guid.NewGuid
    Private c_auaTitle As String = ""
    Private c_auaEx As Xml.XmlDocument
    ''' <summary>
    ''' Model, complect and year use 0 for no restriction: Save writes 0 as a database null, and
    ''' GetActions treats null as matching any value.
    ''' </summary>
    Private c_auaModel As Integer = 0
    Private c_auaComplect As Integer = 0
    Private c_auaYear As Integer = 0
    ''' <summary>
    ''' A new rule runs from today to the same day next month; AddMonths clamps the day, so a rule
    ''' created on 31 January ends on the last day of February.
    ''' </summary>
    Private c_auaBegin As Date = Today
    Private c_auaEnd As Date = Today.AddMonths(1)
    ''' <summary>
    ''' Selects how Sum is used in GetDiscount: 0 is a fixed amount, 1 is a percent of the sale
    ''' price, and 2 takes the value from ActionData.GetAction; any other value gives 0.
    ''' </summary>
    Private c_auaMode As Integer = 0
    Private c_auaSum As Double
    ''' <summary>
    ''' Какого типа искать возврат
    ''' </summary>
    Private c_auaRetMode As Integer = 0
    Private c_auaRetSum As Double
    Private c_auaRetContract As Integer
    ''' <summary>
    ''' Taken from the session login at construction; LoadInfo replaces it with the stored author.
    ''' </summary>
    Private c_auaAuthor As String = Program.Session.CurrentLogin.Login
    Private c_auaCreateDate As Date = Now
#End Region

#Region "Functions"

    ''' <summary>
    ''' Turns a loaded object into an unsaved duplicate with ID 0, a new GUID and IsNew set, so the
    ''' next Save takes the INSERT branch and gets a new identity while every other field is kept.
    ''' </summary>
    Public Sub Copy()
        c_IsNew = True
        c_auaID = 0
        c_auaGUID = Guid.NewGuid
    End Sub

#Region "Collections"
    ''' <summary>
    ''' Last result of GetActions, replaced on every call.
    ''' </summary>
    Private Shared c_actions As Collection

    ''' <summary>
    ''' Returns the rules that apply to a model, complect and year on a given date, ordered by title
    ''' and keyed by ID.
    ''' </summary>
    Public Shared Function GetActions(rundate As Date, model As Integer, compl As Integer, year As Integer) As Collection

        Dim col As New Collection
        ' Each column filter matches either null (any) or the exact value, so a rule with only
        ' auaModel set applies to every complect and year of that model. The date goes in as
        ' yyyyMMdd in the invariant culture, an unseparated form SQL Server reads the same under
        ' any language setting, and BETWEEN includes both the first and the last day.
        Dim filters As String() = {
            "(auaModel is null or auaModel = " & model & ")",
            "(auaComplect is null or auaComplect = " & compl & ")",
            "(auaYear is null or auaYear = " & year & ")",
            "'" & rundate.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "' between [auaBegin] and [auaEnd]"
        }
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[AutoActions] " & soldaro.services.mdlSQL.GetFilter(filters) & " order by auaTitle")
        While r.Read
            Dim act As New AutoActions(r)
            ' The Integer ID becomes the string key of the Collection, so a repeated ID would make
            ' Add throw.
            col.Add(act, act.ID)
        End While
        r.Close()

        c_actions = col

        Return col

    End Function
#End Region

#Region "Sums"
    ''' <summary>
    ''' Gives the return amount for this rule on a given ActionData, chosen by ReturnMode: 0 gives
    ''' ReturnSumm as is, 1 gives ReturnSumm percent of the entry's sale price, 2 gives the value
    ''' ActionData holds for this rule's ID, 3 gives the discount amount, and anything else gives 0.
    ''' </summary>
    Public Function GetReturnSum(ad As GoodAutomobile.ActionData) As Double
        If ReturnMode = 0 Then
            Return ReturnSumm
        ElseIf ReturnMode = 1 Then
            ' Rounded to two decimals with halves going away from zero; for example, SalePrice
            ' 1000 and ReturnSumm 2.5 give 25.
            Return Math.Round(ad.Entry.SalePrice * ReturnSumm / 100, 2, MidpointRounding.AwayFromZero)
        ElseIf ReturnMode = 2 Then
            Return ad.GetReturn(Me.ID)
        ElseIf ReturnMode = 3 Then
            ' Mode 3 follows Mode and Sum rather than ReturnSumm, so the return equals whatever
            ' GetDiscount yields for this entry.
            Return GetDiscount(ad)
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Uses the same scheme as GetReturnSum but is driven by Mode and Sum, with ad.GetAction in
    ''' place of ad.GetReturn.
    ''' </summary>
    Public Function GetDiscount(ad As GoodAutomobile.ActionData) As Double
        If Mode = 0 Then
            Return Sum
        ElseIf Mode = 1 Then
            ' For example, SalePrice 2400 and Sum 5 give 120.00.
            Return Math.Round(ad.Entry.SalePrice * Sum / 100, 2, MidpointRounding.AwayFromZero)
        ElseIf Mode = 2 Then
            Return ad.GetAction(Me.ID)
        Else
            Return 0
        End If
    End Function
#End Region

#End Region

#Region "CommonFunctions"

#Region "LoadInfo"
    ''' <summary>
    ''' Gives the title wherever the object is turned into text.
    ''' </summary>
    Public Overrides Function ToString() As String

        Return Title

    End Function

    ''' <summary>
    ''' Expects the reader to be on a row already. Fields are assigned directly, bypassing the
    ''' setters, and clearing c_Loading last turns on change tracking for later property sets.
    ''' Columns other than model, complect and year are converted directly, so a null in them fails
    ''' the conversion, and auaEx must hold well-formed XML or LoadXml throws.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)

        c_auaID = reader.Item("auaID")
        c_auaGUID = reader.Item("auaGUID")
        c_auaTitle = reader.Item("auaTitle")
        c_auaEx = New Xml.XmlDocument()
        c_auaEx.LoadXml(reader.Item("auaEx"))
        ' Null columns become 0, the "any" value that Save writes back as null.
        c_auaModel = IsNull(reader.Item("auaModel"), 0)
        c_auaComplect = IsNull(reader.Item("auaComplect"), 0)
        c_auaYear = IsNull(reader.Item("auaYear"), 0)
        c_auaBegin = reader.Item("auaBegin")
        c_auaEnd = reader.Item("auaEnd")
        c_auaMode = reader.Item("auaMode")
        c_auaSum = reader.Item("auaSum")
        c_auaRetSum = reader.Item("auaRetSum")
        c_auaRetContract = reader.Item("auaRetContract")
        c_auaAuthor = reader.Item("auaAuthor")
        c_auaCreateDate = reader.Item("auaCreateDate")
        c_auaRetMode = reader.Item("auaRetMode")

        c_Loading = False
    End Sub
#End Region

#Region "Constructors"
    ''' <summary>
    ''' With id 0 this builds an unsaved rule with an empty &lt;data /&gt; document, so Ex and Save
    ''' have XML to work with. Otherwise it loads the row; if no row matches, the fields keep their
    ''' defaults, IsNew stays False and change tracking stays off.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_auaEx = New Xml.XmlDocument
            c_auaEx.LoadXml("<data />")
        Else
            ' The optional connection is passed through to the session, as in Save.
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [AutoActions] WHERE auaID = " & id, , connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If

    End Sub

    ''' <summary>
    ''' Used by GetActions; the reader must already be on a row.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
#End Region

#Region "Save"
    ''' <summary>
    ''' Writes every editable column except author and creation date, returns True when the session
    ''' reports no exception, and raises Created or Saved to match.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean

        Dim sqls As New soldaro.services.SQL.classSQLCollection
        With sqls
            .Add("auaGUID", c_auaGUID.ToString)
            .Add("auaTitle", c_auaTitle)
            .Add("auaEx", c_auaEx.InnerXml)
            ' A 0 is stored as null, so the row matches any model, complect or year in GetActions.
            If c_auaModel = 0 Then
                .Add("auaModel", Nothing)
            Else
                .Add("auaModel", c_auaModel)
            End If
            If c_auaComplect = 0 Then
                .Add("auaComplect", Nothing)
            Else
                .Add("auaComplect", c_auaComplect)
            End If
            If c_auaYear = 0 Then
                .Add("auaYear", Nothing)
            Else
                .Add("auaYear", c_auaYear)
            End If

            .Add("auaBegin", c_auaBegin)
            .Add("auaEnd", c_auaEnd)
            .Add("auaMode", c_auaMode)
            .Add("auaSum", c_auaSum)
            .Add("auaRetMode", c_auaRetMode)
            .Add("auaRetSum", c_auaRetSum)
            .Add("auaRetContract", c_auaRetContract)
        End With

        Dim sSQL As String = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY in the same batch returns the new auaID, which becomes this
            ' object's ID.
            sSQL = "INSERT INTO [AutoActions]" & sqls.InsertData & " SELECT @@IDENTITY"
            c_auaID = Program.Session.ExecuteScalar(sSQL, , connection)
            ' Success is judged by the session's LastException; on failure IsNew stays True, so
            ' calling Save again retries the insert.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' The row is found by ID alone, and GUID is rewritten along with the other columns.
            sSQL = "UPDATE [AutoActions]" & sqls.UpdateData & " WHERE auaID = "
            sSQL &= c_auaID
            Program.Session.Execute(sSQL, , connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
#End Region

#Region "Properties"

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
            Return c_auaID
        End Get
    End Property

    ''' <summary>
    ''' Every setter follows the same pattern. An equal value is ignored, and during loading the
    ''' field is set silently. Otherwise Changed is set and IsChanged is raised before the new value
    ''' is stored, so a handler that reads the property still sees the old value.
    ''' </summary>
    Public Property GUID() As Guid
        Get
            Return c_auaGUID
        End Get
        Set(ByVal Value As Guid)
            If c_auaGUID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaGUID")
                End If
                c_auaGUID = Value
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_auaTitle
        End Get
        Set(ByVal Value As String)
            If c_auaTitle <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaTitle")
                End If
                c_auaTitle = Value
            End If
        End Set
    End Property

    Public Property Ex() As Xml.XmlDocument
        Get
            Return c_auaEx
        End Get
        Set(ByVal Value As Xml.XmlDocument)
            ' Compares serialized XML rather than references, so assigning another document with
            ' identical content keeps the old instance; a Nothing value throws here.
            If c_auaEx.InnerXml <> Value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaEx")
                End If
                c_auaEx = Value
            End If
        End Set
    End Property

    Public Property Model() As Integer
        Get
            Return c_auaModel
        End Get
        Set(ByVal Value As Integer)
            If c_auaModel <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaModel")
                End If
                c_auaModel = Value
            End If
        End Set
    End Property

    Public Property Complect() As Integer
        Get
            Return c_auaComplect
        End Get
        Set(ByVal Value As Integer)
            If c_auaComplect <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaComplect")
                End If
                c_auaComplect = Value
            End If
        End Set
    End Property

    Public Property Year() As Integer
        Get
            Return c_auaYear
        End Get
        Set(ByVal Value As Integer)
            If c_auaYear <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaYear")
                End If
                c_auaYear = Value
            End If
        End Set
    End Property

    Public Property Begin() As Date
        Get
            Return c_auaBegin
        End Get
        Set(ByVal Value As Date)
            If c_auaBegin <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaBegin")
                End If
                c_auaBegin = Value
            End If
        End Set
    End Property

    Public Property [End]() As Date
        Get
            Return c_auaEnd
        End Get
        Set(ByVal Value As Date)
            If c_auaEnd <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaEnd")
                End If
                c_auaEnd = Value
            End If
        End Set
    End Property

    Public Property Mode() As Integer
        Get
            Return c_auaMode
        End Get
        Set(ByVal Value As Integer)
            If c_auaMode <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaMode")
                End If
                c_auaMode = Value
            End If
        End Set
    End Property

    Public Property Sum() As Double
        Get
            Return c_auaSum
        End Get
        Set(ByVal Value As Double)
            If c_auaSum <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaSum")
                End If
                c_auaSum = Value
            End If
        End Set
    End Property

    Public Property ReturnMode() As Integer
        Get
            Return c_auaRetMode
        End Get
        Set(ByVal Value As Integer)
            If c_auaRetMode <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaRetMode")
                End If
                c_auaRetMode = Value
            End If
        End Set
    End Property

    Public Property ReturnSumm() As Double
        Get
            Return c_auaRetSum
        End Get
        Set(ByVal Value As Double)
            If c_auaRetSum <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaRetSum")
                End If
                c_auaRetSum = Value
            End If
        End Set
    End Property

    Public Property RetContract() As Integer
        Get
            Return c_auaRetContract
        End Get
        Set(ByVal Value As Integer)
            If c_auaRetContract <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaRetContract")
                End If
                c_auaRetContract = Value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_auaAuthor
        End Get
        Set(ByVal Value As String)
            If c_auaAuthor <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaAuthor")
                End If
                c_auaAuthor = Value
            End If
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return c_auaCreateDate
        End Get
        Set(ByVal Value As Date)
            If c_auaCreateDate <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "auaCreateDate")
                End If
                c_auaCreateDate = Value
            End If
        End Set
    End Property
#End Region

#End Region

End Class
