' Loads, edits and saves one row of the ReportDay table, and offers two shared checks for whether
' a report exists for a devid and day. A record is built from a SessionReader, an integer redID or
' a redGUID; id 0 or an empty Guid gives a new record with an empty <data /> document. Property
' setters raise the Changed flag only when the value really differs. Save runs the statement from
' SaveSQL, inserting when IsNew and updating otherwise, and clears the flags only if
' Session.LastException stays Nothing. The Ex XML document holds free-form named values that GetEx
' and SetEx read and write.
Imports soldaro.services

Public Class ReportDay
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    '
    Private c_redID As Integer
    Private c_redGUID As Guid = Guid.NewGuid
    Private c_redDay As Date = Today
    Private c_redDevision As Integer = 0
    Private c_redCreated As Date = Now
    ''' <summary>
    ''' Evaluated at every construction, so a new record is stamped with the current login; LoadInfo
    ''' later overwrites it for loaded records.
    ''' </summary>
    Private c_redAuthor As String = Session.CurrentLogin.Login
    ''' <summary>
    ''' Stays Nothing until LoadInfo or a new-record constructor creates it; GetEx, SetEx, the Ex
    ''' setter and SaveSQL all dereference it.
    ''' </summary>
    Private c_redEx As Xml.XmlDocument
    '
    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property
    '
    Public ReadOnly Property ID As Integer
        Get
            Return c_redID
        End Get
    End Property
    Public Property GUID As Guid
        Get
            Return c_redGUID
        End Get
        Set(value As Guid)
            If c_redGUID <> value Then
                c_redGUID = value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property Day As Date
        Get
            Return c_redDay
        End Get
        Set(value As Date)
            If c_redDay <> value Then
                c_redDay = value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property Devision As Integer
        Get
            Return c_redDevision
        End Get
        Set(value As Integer)
            If c_redDevision <> value Then
                c_redDevision = value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property Created As Date
        Get
            Return c_redCreated
        End Get
        Set(value As Date)
            If c_redCreated <> value Then
                c_redCreated = value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property Author As String
        Get
            Return c_redAuthor
        End Get
        Set(value As String)
            If c_redAuthor <> value Then
                c_redAuthor = value
                c_Changed = True
            End If
        End Set
    End Property
    Public Property Ex As Xml.XmlDocument
        Get
            Return c_redEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Documents are compared by their serialized XML text, so assigning a different object
            ' with identical content leaves Changed false.
            If c_redEx.InnerXml <> value.InnerXml Then
                c_redEx = value
                c_Changed = True
            End If
        End Set
    End Property
    '
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        ' Named values live as child elements of the root data element; the first SetEx for a name
        ' creates the element and later calls overwrite its text, e.g. SetEx("cash", "10") yields
        ' <data><cash>10</cash></data>.
        If c_redEx("data")(name) Is Nothing Then c_redEx("data").AppendChild(c_redEx.CreateElement(name))
        c_redEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def only when the element is absent, so a name set to an empty string still returns
    ''' the empty string rather than def.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
        If c_redEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_redEx("data")(name).InnerText
        End If
    End Function
    '
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_redID = reader("redID")
        c_redGUID = reader("redGUID")
        c_redDay = reader("redDay")
        c_redDevision = reader("redDevision")
        c_redCreated = reader("redCreated")
        c_redAuthor = reader("redAuthor")
        c_redEx = New Xml.XmlDocument
        c_redEx.LoadXml(reader("redEx"))
        c_Loading = False
    End Sub
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(ByVal id As Integer, Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing)
        ' An id of 0 means a new unsaved record whose other fields keep their initializer values:
        ' today's date, the current time, the current login and a fresh Guid.
        If id = 0 Then
            c_IsNew = True
            c_redEx = New Xml.XmlDocument
            c_redEx.LoadXml("<data />")
        Else
            Dim reader = Session.ExecuteReader("SELECT * FROM [ReportDay] WHERE redID = " & id, False, connection)
            ' If no row matches, LoadInfo is skipped and the fields keep their initializer values
            ' while IsNew stays False.
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    Public Sub Reload()
        ' A new record has no database row yet, so there is nothing to re-read; for saved records
        ' this overwrites unsaved edits but leaves Changed as it was.
        If IsNew Then Exit Sub
        Dim reader = Session.ExecuteReader("SELECT * FROM [ReportDay] WHERE redID = " & c_redID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub
    Public Sub New(ByVal id As Guid, Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing)
        ' Comparing a Guid with Nothing tests for Guid.Empty, which plays the same role here as id
        ' 0 in the integer constructor.
        If id = Nothing Then
            c_IsNew = True
            c_redEx = New Xml.XmlDocument
            c_redEx.LoadXml("<data />")
        Else
            Dim reader = Session.ExecuteReader("SELECT * FROM [ReportDay] WHERE redGUID = '" & id.ToString & "'", False, connection)
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    Public Function Save(Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing) As Boolean
        Dim l_SQL As String = SaveSQL()

        If c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar result is the identity value
            ' the database assigned, kept as the new ID.
            c_redID = Session.ExecuteScalar(l_SQL, False, connection)
            ' Success is judged only by Session.LastException, not by the returned value.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(l_SQL, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Only redGUID, redDay, redDevision and redEx are written, so changes to Created or Author set
    ''' Changed but are not stored by Save.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim l_SQL As New SQL.classSQLCollection

        With l_SQL
            .Add("redGUID", c_redGUID, False)
            .Add("redDay", c_redDay, False)
            .Add("redDevision", c_redDevision, False)
            .Add("redEx", c_redEx.InnerXml, False)
        End With

        Dim l_ret As String = ""

        If c_IsNew Then
            l_ret = "INSERT INTO [ReportDay]" & l_SQL.InsertData & " SELECT @@IDENTITY"
        Else
            ' The UPDATE targets the row by the redID obtained when the record was loaded or
            ' inserted.
            l_ret = "UPDATE [ReportDay]" & l_SQL.UpdateData & " WHERE redID = " & c_redID
        End If

        Return l_ret
    End Function
    '
    Public Shared Function IsReported(ByVal devid As Integer, ByVal day As Date) As Boolean
        ' The day is sent as text in the unseparated yyyyMMdd form, which the server parses
        ' regardless of its date format setting.
        Return Session.ExecuteScalar(String.Format("select count(*) from ReportDay rd where rd.redDevision = {0} and rd.redDay = '{1}'", devid, day.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)), False, Nothing) > 0
    End Function
    ''' <summary>
    ''' Compares against the server's current date via getdate(), so the server clock, not the
    ''' client's, decides which day counts as today.
    ''' </summary>
    Public Shared Function IsReported(ByVal devid As Integer) As Boolean
        Return Session.ExecuteScalar(String.Format("select count(*) from ReportDay rd where rd.redDevision = {0} and rd.redDay = cast(getdate() as date)", devid), False, Nothing) > 0
    End Function
End Class
