' Represents one row of the FinancePeriod table, with an XML document holding extra named values
' next to the fixed columns. Data enters through LoadInfo, either from a caller's reader or from a
' query by key. It leaves through SaveSQL and Save, which insert a new row or update the one keyed
' by perID through the shared Session. Setters flag a change and raise IsChanged only for real
' differences outside a load. The XML document exists from construction on, and SetEx and GetEx
' expect its root element to be named data.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL

Public Class FinancePeriod
#Region "Declare"
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Private c_perID As Integer
    Private c_perGUID As Guid
    Private c_perYear As Integer
    Private c_perMonth As Integer
    Private c_perBegin As Date
    Private c_perEnd As Date
    Private c_perClosed As Boolean
    ''' <summary>
    ''' Never Nothing after construction: LoadInfo parses the stored column, and the other paths
    ''' start from an empty data element.
    ''' </summary>
    Private c_perEx As XML.XmlDocument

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
            Return c_perID
        End Get
    End Property
    Public Property GUID() As Guid
        Get
            Return c_perGUID
        End Get
        Set(ByVal value As Guid)
            ' A same-value assignment is ignored. A real change outside a load sets Changed and
            ' raises IsChanged with the column name before the field is replaced, and the other
            ' setters repeat this.
            If c_perGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "perGUID")
                End If
                c_perGUID = value
            End If
        End Set
    End Property
    Public Property Year() As Integer
        Get
            Return c_perYear
        End Get
        Set(ByVal value As Integer)
            If c_perYear <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "perYear")
                End If
                c_perYear = value
            End If
        End Set
    End Property
    Public Property Month() As Integer
        Get
            Return c_perMonth
        End Get
        Set(ByVal value As Integer)
            If c_perMonth <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "perMonth")
                End If
                c_perMonth = value
            End If
        End Set
    End Property
    Public Property Begin() As Date
        Get
            Return c_perBegin
        End Get
        Set(ByVal value As Date)
            If c_perBegin <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "perBegin")
                End If
                c_perBegin = value
            End If
        End Set
    End Property
    Public Property [End]() As Date
        Get
            Return c_perEnd
        End Get
        Set(ByVal value As Date)
            If c_perEnd <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "perEnd")
                End If
                c_perEnd = value
            End If
        End Set
    End Property
    Public Property Closed() As Boolean
        Get
            Return c_perClosed
        End Get
        Set(ByVal value As Boolean)
            If c_perClosed <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "perClosed")
                End If
                c_perClosed = value
            End If
        End Set
    End Property
    Public Property Ex() As XML.XmlDocument
        Get
            Return c_perEx
        End Get
        Set(ByVal value As XML.XmlDocument)
            ' Documents are compared by their markup, so assigning a different object with
            ' identical XML is not a change. Both the current document and the new value must be
            ' non-Nothing here.
            If c_perEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "perEx")
                End If
                c_perEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Creates the named child under data on first use, then sets its text; SetEx("note", "x") on
    ''' &lt;data /&gt; yields &lt;data&gt;&lt;note&gt;x&lt;/note&gt;&lt;/data&gt;. It edits the
    ''' document in place and neither sets Changed nor raises IsChanged, though Save writes the
    ''' whole document anyway.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_perEx("data")(name) Is Nothing Then c_perEx("data").AppendChild(c_perEx.CreateElement(name))
        c_perEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Reads a child element's text by name and returns def, empty by default, when the element is
    ''' absent, so reading never adds elements.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
        If c_perEx("data")(name) Is Nothing Then Return def
        Return c_perEx("data")(name).InnerText
    End Function
#End Region
#Region "Public Methods"
#Region "New"
    ''' <summary>
    ''' Fills every field from the reader's current row without the setters and parses perEx into a
    ''' fresh document, so a malformed stored value makes LoadXml throw. It then ends the loading
    ''' state.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_perID = reader("perID")
        c_perGUID = reader("perGUID")
        c_perYear = reader("perYear")
        c_perMonth = reader("perMonth")
        c_perBegin = reader("perBegin")
        c_perEnd = reader("perEnd")
        c_perClosed = reader("perClosed")
        c_perEx = New XML.XmlDocument
        c_perEx.LoadXml(reader("perEx"))
        c_Loading = False
    End Sub
    ''' <summary>
    ''' Unlike the key constructor, this sets no defaults first, so LoadInfo must supply every field
    ''' from a row the caller has already read.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' Key 0 gives an unsaved period with an empty data document. Any other key is queried, on the
    ''' given connection when one is passed.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        If id = 0 Then
            c_IsNew = True
            c_perEx = New XML.XmlDocument
            c_perEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [FinancePeriod] WHERE perID = " & id, False, connection)
            If reader.Read Then
                LoadInfo(reader)
            Else
                c_perEx = New XML.XmlDocument
                c_perEx.LoadXml("<data />")
                c_Loading = False
            End If
            reader.Close()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Overwrites every field from the stored row and clears Changed, which discards unsaved edits;
    ''' a new object has no row and is skipped.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Return
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [FinancePeriod] WHERE perID = " & c_perID, False, Nothing)
        If reader.Read Then
            LoadInfo(reader)
            c_Changed = False
        End If
        reader.Close()
    End Sub
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            c_perID = Session.ExecuteScalar(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Only the listed columns are written. The database assigns perID on insert, and an update
    ''' uses it in the WHERE clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sc As New classSQLCollection
        With sc
            .Add("perGUID", c_perGUID, False)
            .Add("perYear", c_perYear, False)
            .Add("perMonth", c_perMonth, False)
            .Add("perBegin", c_perBegin, False)
            .Add("perEnd", c_perEnd, False)
            .Add("perClosed", c_perClosed, False)
            ' The XML is stored in its column as serialized text, which LoadInfo parses back on
            ' the next load.
            .Add("perEx", c_perEx.InnerXml, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [FinancePeriod]" & sc.InsertData & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [FinancePeriod]" & sc.UpdateData & " WHERE perID = " & c_perID
        End If
        Return sql
    End Function
#End Region
End Class
