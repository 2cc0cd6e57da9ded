' Wraps one row of the CarFuel table: the cafID, cafGUID and cafTitle columns plus cafEx, an XML
' document whose root element is data with named child elements. Instances are built from a reader
' row, from an id (id 0 gives a new, unsaved record) or through the shared cached list from
' GetFuels. The property setters set Changed and raise IsChanged only after LoadInfo has cleared
' the loading flag. Save takes its statement from SaveSQL and then runs an insert or an update. It
' judges success by Program.Session.LastException and raises ObjectCreated or ObjectSaved.
Imports DevExpress.XtraEditors.Controls
Imports System.Collections.Generic
Imports System.Drawing
Imports soldaro.services

Imports soldaro.services.SQL
Imports Xceed.Grid
Imports GemBox.Spreadsheet
Imports System.Drawing.Printing
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports soldaro.pos.Device
Imports soldaro.smartcards
Imports DevExpress.UI
Imports soldaro.device.client
Imports soldaro.images.client
Imports System.Xml

Imports lordetra.kladrapi
Imports DevExpress.XtraBars
Imports DevExpress.XtraWizard
Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports soldaro.exceed

Partial Public Class CarFuel
    ''' <summary>
    ''' Stays True until LoadInfo finishes, so the field assignments made while a row is loaded are
    ''' never reported as changes.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_cafID As Integer
    Private c_cafGUID As Guid
    Private c_cafTitle As String
    Private c_cafEx As Xml.XmlDocument

    ''' <summary>
    ''' prop carries the column name, not the property name. For example, setting Title raises
    ''' "cafTitle".
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)


    ''' <summary>
    ''' The table is read until one read succeeds. Later calls return the same list instance without
    ''' rereading it.
    ''' </summary>
    Public Shared Function GetFuels() As List(Of CarFuel)
        If c_fuelcache Is Nothing Then
            c_fuelcache = New List(Of CarFuel)
            Program.Session.ExecuteReader(
                "select * From [dbo].[CarFuel]",
                Sub(args)
                    Do While args.Read()
                        c_fuelcache.Add(New CarFuel(args.Reader))
                    Loop
                End Sub, 60)
            ' On failure the cache is cleared so the next call queries again. This caller still
            ' receives whatever rows were read before the error, which may be none.
            If Program.Session.LastException IsNot Nothing Then
                Dim failed As List(Of CarFuel) = c_fuelcache
                c_fuelcache = Nothing
                Return failed
            End If
        End If

        Return c_fuelcache
    End Function

    Private Shared c_fuelcache As List(Of CarFuel) = Nothing

#Region " Представление в строку "
    Public Overrides Function ToString() As String
        Return Title
    End Function
#End Region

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
            Return c_cafID
        End Get
        Set(ByVal value As Integer)
            ' Assigning the value already held returns early, so it neither marks the object
            ' changed nor raises IsChanged.
            If c_cafID = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cafID")
            End If
            c_cafID = value
        End Set
    End Property

    Public Property GUID() As Guid
        Get
            Return c_cafGUID
        End Get
        Set(ByVal value As Guid)
            If c_cafGUID = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cafGUID")
            End If
            c_cafGUID = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_cafTitle
        End Get
        Set(ByVal value As String)
            If c_cafTitle = value Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cafTitle")
            End If
            c_cafTitle = value
        End Set
    End Property

    Public Property Ex() As Xml.XmlDocument
        Get
            Return c_cafEx
        End Get
        Set(ByVal value As Xml.XmlDocument)
            ' Compares the documents by their InnerXml text. A different document instance with
            ' identical markup counts as unchanged and is not stored.
            If c_cafEx.InnerXml = value.InnerXml Then Return
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "cafEx")
            End If
            c_cafEx = value
        End Set
    End Property

    ''' <summary>
    ''' Creates the named element under the data root if it is missing, then sets its text. For
    ''' example, SetEx("code", "A1") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;code&gt;A1&lt;/code&gt;&lt;/data&gt;". It writes straight into the
    ''' document, so Changed is not set.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_cafEx("data")(name) Is Nothing Then
            c_cafEx("data").AppendChild(c_cafEx.CreateElement(name))
        End If
        c_cafEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def only when the element is absent. An element that is present but empty returns an
    ''' empty string.
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "") As Object
        If c_cafEx("data")(name) Is Nothing Then
            Return def
        End If
        Return c_cafEx("data")(name).InnerText
    End Function

    ''' <summary>
    ''' Clearing c_Loading last keeps the assignments above from raising IsChanged.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_cafID = reader("cafID")
        c_cafGUID = reader("cafGUID")
        c_cafTitle = reader("cafTitle")
        c_cafEx = New Xml.XmlDocument()
        c_cafEx.LoadXml(reader("cafEx"))
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        ' Id 0 means a record not yet in the table; its extra data starts as an empty data root.
        ' c_Loading is not cleared on this path, so setters on a new record store values without
        ' marking Changed or raising IsChanged.
        If id = 0 Then
            c_IsNew = True
            c_cafEx = New Xml.XmlDocument()
            c_cafEx.LoadXml("<data />")
            Return
        End If

        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [CarFuel] WHERE cafID = " & id, False, connection)
        ' If no row matches, LoadInfo is skipped and the fields keep their defaults.
        If reader.Read() Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Sub Reload()
        ' A new record has no row to reload from.
        If IsNew Then Return
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [CarFuel] WHERE cafID = " & c_cafID, False, Nothing)
        If reader.Read() Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()

        If c_IsNew Then
            ' The insert statement ends with SELECT @@IDENTITY, so the scalar result is the new
            ' row's identity, and it becomes cafID.
            c_cafID = Program.Session.ExecuteScalar(sql, False, connection)

            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            End If

        Else
            Program.Session.Execute(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            End If
        End If

        ' Reached when the session recorded an exception. The IsNew and Changed flags are left as
        ' they were, and no event is raised.
        Return False
    End Function

    ''' <summary>
    ''' cafID is not among the written columns. For an update it only selects the row in the WHERE
    ''' clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim s As New SQL.classSQLCollection()
        With s
            .Add("cafGUID", c_cafGUID, False)
            .Add("cafTitle", c_cafTitle, False)
            .Add("cafEx", c_cafEx.InnerXml, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            sql = "INSERT INTO [CarFuel]" & s.InsertData() & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [CarFuel]" & s.UpdateData() & " WHERE cafID = " & c_cafID
        End If

        Return sql
    End Function

End Class
