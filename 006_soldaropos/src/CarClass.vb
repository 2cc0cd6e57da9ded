' Wraps one row of the CarClass table as an editable object holding a title, a filter string and
' an XML document of extra named values. Objects come from GetClasses, from a reader positioned on
' a row, or from the ID constructor, where -1 means a record not yet stored. While a constructor
' fills the fields, c_Loading is True so no change events fire; after that, the property setters
' mark the object changed and raise IsChanged. Save builds its statement through SaveSQL, choosing
' INSERT or UPDATE by IsNew, and judges success by Session.LastException.
Imports soldaro.services

Public Class CarClass
    ''' <summary>
    ''' True only while a constructor fills the fields; during that time the setters store values
    ''' without flagging a change or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    ''' <summary>
    ''' Set by the ID constructor when given -1 and cleared after a successful insert; it decides
    ''' between INSERT and UPDATE in both Save and SaveSQL.
    ''' </summary>
    Private c_IsNew As Boolean

    Private c_cclID As Integer
    ''' <summary>
    ''' Every instance starts with a fresh GUID, so a new record has one unless the caller sets it;
    ''' loading from a row overwrites it.
    ''' </summary>
    Private c_cclGUID As Guid = Guid.NewGuid
    Private c_cclTitle As String = ""
    Private c_cclFilter As String = ""
    Private c_cclEx As Xml.XmlDocument

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)

    Public Overrides Function ToString() As String
        Return Me.Title
    End Function

    ''' <summary>
    ''' Returns all rows in cclID order, in a Collection keyed by each object's ID, so callers can
    ''' both iterate in order and look a class up by its ID.
    ''' </summary>
    Public Shared Function GetClasses() As Collection
        Dim classes As New Collection
        Dim reader As SessionReader = Session.ExecuteReader("select * from [dbo].[CarClass] order by [cclID]", False, Nothing)
        Dim cardClass As CarClass
        While reader.Read()
            cardClass = New CarClass(reader)
            classes.Add(cardClass, cardClass.ID)
        End While
        reader.Close()
        Return classes
    End Function

    ''' <summary>
    ''' Shows the edit dialog modally; True means the user confirmed and the dialog's save
    ''' succeeded.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim form As New frmCarClass
        Return form.Edit(Me)
    End Function

#Region " Properties "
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

    Public Property ID() As Integer
        Get
            Return c_cclID
        End Get
        Set(ByVal Value As Integer)
            ' Every setter follows this pattern: an equal value is ignored, and the argument
            ' passed with IsChanged is the column name rather than the property name.
            If c_cclID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cclID")
                End If
                c_cclID = Value
            End If
        End Set
    End Property

    Public Property GUID() As Guid
        Get
            Return c_cclGUID
        End Get
        Set(ByVal Value As Guid)
            If c_cclGUID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cclGUID")
                End If
                c_cclGUID = Value
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_cclTitle
        End Get
        Set(ByVal Value As String)
            If c_cclTitle <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cclTitle")
                End If
                c_cclTitle = Value
            End If
        End Set
    End Property

    Public Property Filter() As String
        Get
            Return c_cclFilter
        End Get
        Set(ByVal Value As String)
            If c_cclFilter <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cclFilter")
                End If
                c_cclFilter = Value
            End If
        End Set
    End Property

    Public Property Ex() As Xml.XmlDocument
        Get
            Return c_cclEx
        End Get
        Set(ByVal Value As Xml.XmlDocument)
            ' Compares serialized XML rather than references, so assigning a different document
            ' with identical content keeps the current one and flags nothing.
            If c_cclEx.InnerXml <> Value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "cclEx")
                End If
                c_cclEx = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the named child of the root data element if needed, then overwrites its text; the
    ''' document is edited in place, so this skips the Ex setter and raises no IsChanged.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_cclEx("data")(name) Is Nothing Then
            c_cclEx("data").AppendChild(c_cclEx.CreateElement(name))
        End If
        c_cclEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' For example, on a fresh &lt;data /&gt; document GetEx("x", "0") finds no child named x and
    ''' returns "0".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
        If c_cclEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_cclEx("data")(name).InnerText
        End If
    End Function
#End Region

#Region " Constructors "
    ' Load record information from SessionReader
    Private Sub LoadInfo(ByVal reader As SessionReader)
        ' Writes the backing fields directly, bypassing the setters, so loading never raises
        ' IsChanged; a null cclEx becomes an empty <data /> document, giving SetEx and GetEx a
        ' root to work with.
        c_cclID = reader("cclID")
        c_cclGUID = reader("cclGUID")
        c_cclTitle = reader("cclTitle")
        c_cclFilter = reader("cclFilter")
        If Not IsDBNull(reader("cclEx")) Then
            c_cclEx = New Xml.XmlDocument
            c_cclEx.LoadXml(reader("cclEx"))
        Else
            c_cclEx = New Xml.XmlDocument
            c_cclEx.LoadXml("<data />")
        End If
        ' Because the flags are cleared here, the object reads as unchanged after Reload as well
        ' as after construction.
        c_Changed = False
        c_Loading = False
    End Sub
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False

        LoadInfo(reader)
    End Sub

    ' Load record from database
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False

        ' -1 marks a new record: it only gets an empty extras document, and nothing is read from
        ' the database.
        If id = -1 Then
            ' New record
            c_IsNew = True
            c_cclEx = New Xml.XmlDocument
            c_cclEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader
            reader = Session.ExecuteReader("SELECT * FROM [CarClass] WHERE cclID = " & id, False, connection)
            ' When no row matches, the fields keep their initial values and IsNew stays False.
            If reader.Read() Then LoadInfo(reader)
            reader.Close()
        End If
        ' Repeated here because LoadInfo, which also clears it, is skipped for new records and for
        ' missing rows.
        c_Loading = False
    End Sub

    ' Reload
    Public Sub Reload()
        If IsNew Then Return
        Dim reader As SessionReader
        reader = Session.ExecuteReader("SELECT * FROM [CarClass] WHERE cclID = " & c_cclID, False, Nothing)
        If reader.Read() Then LoadInfo(reader)
        reader.Close()
    End Sub
#End Region

#Region " Save "
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim strSQL As String = SaveSQL()

        If c_IsNew Then
            ' Insert new record
            c_cclID = Session.ExecuteScalar(strSQL, False, connection)

            ' On failure, IsNew and Changed are left as they were, so the same object can be saved
            ' again.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' Update record in database
            Session.Execute(strSQL, False, connection)

            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        Dim sqlData As New SQL.classSQLCollection
        With sqlData
            ' cclID is not among the written columns: it comes from the database on insert and
            ' appears only in the WHERE clause on update.
            .Add("cclGUID", c_cclGUID, False)
            .Add("cclTitle", c_cclTitle, False)
            .Add("cclFilter", c_cclFilter, False)
            .Add("cclEx", c_cclEx.InnerXml, False)
        End With

        Dim strSQL As String = ""
        If c_IsNew Then
            ' Insert new record
            strSQL = "INSERT INTO [CarClass]" & sqlData.InsertData() & " SELECT @@IDENTITY"
        Else
            ' Update record in database
            strSQL = "UPDATE [CarClass]" & sqlData.UpdateData() & " WHERE cclID = " & c_cclID
        End If
        Return strSQL
    End Function
#End Region

End Class
