''' <summary>
''' Holds one row of the AutoColors table in memory, tracks edits to it and writes it back with
''' generated SQL. An instance is filled either from a reader that is already on a row, or by ID,
''' which runs a SELECT; LoadInfo copies the columns and then turns on change tracking. After that,
''' each setter that receives a different value sets Changed and raises IsChanged with the column
''' name. Save asks SaveSQL for an INSERT or an UPDATE, runs it through Program.Session, judges
''' success by Session.LastException, and raises ObjectCreated or ObjectSaved.
''' </summary>
Public Class AutoColors


    ''' <summary>
    ''' Stays True until LoadInfo finishes. While it is True, setters store values silently: no
    ''' Changed flag and no IsChanged event. For an object built with id 0, LoadInfo never runs, so
    ''' edits to it are not tracked.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_acrID As Integer
    ''' <summary>
    ''' Each instance starts with a fresh GUID; LoadInfo overwrites it with the stored value.
    ''' </summary>
    Private c_acrGUID As Guid = Guid.NewGuid
    Private c_acrMark As Integer = 0
    Private c_acrCode As String = ""
    Private c_acrTitle As String = ""
    Private c_acrView As String = ""
    Private c_acrMetallic As Boolean = False
    Private c_acrColor As String = ""
    ''' <summary>
    ''' Read from the session login when the object is constructed, so new records default to the
    ''' current user.
    ''' </summary>
    Private c_acrAuthor As String = Program.Session.CurrentLogin.Login

    Public Overrides Function ToString() As String
        ' Code "A1" and Title "Red" give "A1 Red"; adding View "gloss" gives "A1 Red (gloss)".
        Return c_acrCode & " " & c_acrTitle & If(c_acrView <> "", " (" & c_acrView & ")", "")
    End Function

    ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property


    ReadOnly Property ID As Integer
        Get
            Return c_acrID
        End Get
    End Property


    Property GUID As Guid
        Get
            Return c_acrGUID
        End Get
        Set(value As Guid)
            ' An equal value is a no-op. The event fires before the field is assigned, so a
            ' handler that reads the property sees the old value. The event passes the column name
            ' ("acrGUID"), not the property name.
            If c_acrGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acrGUID")
                End If
                c_acrGUID = value
            End If
        End Set
    End Property


    Property Mark As Integer
        Get
            Return c_acrMark
        End Get
        Set(value As Integer)
            If c_acrMark <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acrMark")
                End If
                c_acrMark = value
            End If
        End Set
    End Property


    Property Code As String
        Get
            Return c_acrCode
        End Get
        Set(value As String)
            If c_acrCode <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acrCode")
                End If
                c_acrCode = value
            End If
        End Set
    End Property


    Property Title As String
        Get
            Return c_acrTitle
        End Get
        Set(value As String)
            If c_acrTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acrTitle")
                End If
                c_acrTitle = value
            End If
        End Set
    End Property


    Property View As String
        Get
            Return c_acrView
        End Get
        Set(value As String)
            If c_acrView <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acrView")
                End If
                c_acrView = value
            End If
        End Set
    End Property


    Property Metallic As Boolean
        Get
            Return c_acrMetallic
        End Get
        Set(value As Boolean)
            If c_acrMetallic <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acrMetallic")
                End If
                c_acrMetallic = value
            End If
        End Set
    End Property


    Property Color As String
        Get
            Return c_acrColor
        End Get
        Set(value As String)
            If c_acrColor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acrColor")
                End If
                c_acrColor = value
            End If
        End Set
    End Property


    Property Author As String
        Get
            Return c_acrAuthor
        End Get
        Set(value As String)
            If c_acrAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "acrAuthor")
                End If
                c_acrAuthor = value
            End If
        End Set
    End Property



    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

    ''' <summary>
    ''' Assigns the fields directly rather than through the setters, so loading raises no events. It
    ''' does not reset c_Changed.
    ''' </summary>
    Private Sub LoadInfo(reader As services.SessionReader)
        c_acrID = reader("acrID")
        c_acrGUID = reader("acrGUID")
        c_acrMark = reader("acrMark")
        c_acrCode = reader("acrCode")
        c_acrTitle = reader("acrTitle")
        c_acrView = reader("acrView")
        c_acrMetallic = reader("acrMetallic")
        c_acrColor = reader("acrColor")
        c_acrAuthor = reader("acrAuthor")
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The reader must be positioned on a row that contains every acr* column.
    ''' </summary>
    Public Sub New(reader As services.SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 marks a new, unsaved record. Otherwise the row is fetched; if no row matches, the
    ''' object keeps its defaults with IsNew False and tracking still off.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)

        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [AutoColors] WHERE acrID = " & id, False, connection)
            If reader.Read() Then
                LoadInfo(reader)
            End If
            ' The reader is closed whether or not a row was found.
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the row by the current ID and overwrites unsaved edits. New objects have no row, so
    ''' they are skipped. Changed keeps its previous value.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Return
        Dim reader As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [AutoColors] WHERE acrID = " & c_acrID, False, Nothing)
        If reader.Read() Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Pass hex digits without the leading "#": "FF0000" becomes "#FF0000", which is red.
    ''' </summary>
    Public Shared Function GetColor(html As String) As Drawing.Color
        Return Drawing.ColorTranslator.FromHtml("#" & html)
    End Function

    Public Function GetColor() As Drawing.Color
        ' Returning Nothing from a Color function yields the default Color value (Color.Empty).
        If Color = "" Then
            Return Nothing
        Else
            Return Drawing.ColorTranslator.FromHtml("#" & Color)
        End If
    End Function

    ''' <summary>
    ''' The SQL is built first, while c_IsNew still says whether an INSERT or an UPDATE is needed.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean

        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' The scalar is the new key from SELECT @@IDENTITY. It is stored before the error
            ' check, so it is assigned even when the insert fails.
            c_acrID = Program.Session.ExecuteScalar(sql, False, connection)
            ' Success is judged only by the session's LastException, not by a return value.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        Dim sql As New services.SQL.classSQLCollection

        With sql
            .Add("acrGUID", c_acrGUID, False)
            .Add("acrMark", c_acrMark, False)
            .Add("acrCode", c_acrCode, False)
            .Add("acrTitle", c_acrTitle, False)
            .Add("acrView", c_acrView, False)
            .Add("acrMetallic", c_acrMetallic, False)
            .Add("acrColor", c_acrColor, False)
            .Add("acrAuthor", c_acrAuthor, False)
        End With


        Dim result As String = ""

        If c_IsNew Then
            result = "INSERT INTO [AutoColors]" & sql.InsertData() & " SELECT @@IDENTITY"
        Else
            result = "UPDATE [AutoColors]" & sql.UpdateData() & " WHERE acrID = " & c_acrID
        End If
        Return result
    End Function

End Class
