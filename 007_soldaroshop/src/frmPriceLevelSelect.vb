' Shows a dialog listing web price levels and returns the chosen one as a WebPrices record, and
' defines two record classes that map rows of the WebPrices and Konkurses tables. The dialog first
' fills its grid through a callback reader, then shows itself modally, then builds a WebPrices
' from the wedID kept in the current row's Tag. Each record class fills its fields from a
' SessionReader in LoadInfo, and uses IsNew to decide whether SaveSQL emits an INSERT or an
' UPDATE. Save judges success only by whether Program.Session.LastException is Nothing after the
' call. KonkursClass also tracks edits in a Changed flag that its setters raise and a successful
' Save clears.
Imports soldaro.services

Public Class frmPriceLevelSelect

  ''' <summary>
  ''' Kept across calls and replaced only when a tagged row is current, so pressing OK with no
  ''' current row returns the previous selection, or Nothing on the first call.
  ''' </summary>
  Private c_selected As WebPrices = Nothing

  Public Function SelectPrice() As WebPrices

    ' The grid is filled before the modal dialog is shown.
    Call LoadItems()

    ' Any dialog result other than OK returns Nothing and leaves c_selected untouched.
    If ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
      If grdItems.CurrentRow IsNot Nothing AndAlso grdItems.CurrentRow.Tag IsNot Nothing Then
        ' The Tag holds the wedID set in FillItems, and the Int32 constructor queries the table by
        ' that id.
        c_selected = New WebPrices(CInt(grdItems.CurrentRow.Tag))
      End If
      Return c_selected
    Else
      Return Nothing
    End If
  End Function

  Private Sub LoadItems()
    ' The first filter always limits the list to active rows; the second stays empty unless the
    ' right check below fills it.
    Dim fltrs() As String = {"[wedActive] = 1", ""}
    ' The right must equal the exact string "True"; any other value, including a different letter
    ' case, adds the admin filter.
    If soldaro.pos.Rights.GetRight("web_admin") <> "True" Then
      fltrs(1) = "[wedAdmin] = 1"
    End If

    ' Both filter strings go through GetFilter into the WHERE part, rows come back ordered by
    ' title, and the reader is handed to FillItems.
    Call Program.Session.ExecuteReader(String.Format("select * from [dbo].[WebPrices] {0} order by [wedTitle]", GetFilter(fltrs)), AddressOf FillItems, 60)
  End Sub

  Private Sub FillItems(args As Session.ReaderArgs)
    If args.IsOk Then
      ' BeginInit and EndInit bracket the rebuild, and clearing first keeps a second load from
      ' duplicating rows.
      grdItems.BeginInit()
      grdItems.DataRows.Clear()
      Do While args.Read
        Dim nr As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
        ' Only wedID is kept on the row, and SelectPrice later converts it with CInt.
        nr.Tag = args.Values("wedID")
        ' Commits the new row to the grid.
        nr.EndEdit()

      Loop
      grdItems.EndInit()
    End If
  End Sub
End Class

''' <summary>
''' One row of the WebPrices table; IsNew decides between INSERT and UPDATE, and it is set only by
''' an id of 0 or Guid.Empty and cleared by a successful insert.
''' </summary>
Public Class WebPrices
  Private c_IsNew As Boolean = False

  'wedID, wedGUID, wedTitle, wedActive, wedAdmin
  Private c_wedID As Int32
  ''' <summary>
  ''' Starts as a fresh GUID, so a new record gets one without the caller setting it; a lookup that
  ''' finds no row also leaves this fresh value.
  ''' </summary>
  Private c_wedGUID As Guid = Guid.NewGuid
  Private c_wedTitle As String
  Private c_wedActive As Boolean
  Private c_wedAdmin As Boolean

  Public ReadOnly Property IsNew() As Boolean
    Get
      Return c_IsNew
    End Get
  End Property

  Public Property ID() As Int32
    Get
      Return c_wedID
    End Get
    Set(ByVal Value As Int32)
      c_wedID = Value
    End Set
  End Property

  Public Property GUID() As Guid
    Get
      Return c_wedGUID
    End Get
    Set(ByVal Value As Guid)
      c_wedGUID = Value
    End Set
  End Property

  Public Property Title() As String
    Get
      Return c_wedTitle
    End Get
    Set(ByVal Value As String)
      c_wedTitle = Value
    End Set
  End Property

  Public Property Active() As Boolean
    Get
      Return c_wedActive
    End Get
    Set(ByVal Value As Boolean)
      c_wedActive = Value
    End Set
  End Property

  Public Property Admin() As Boolean
    Get
      Return c_wedAdmin
    End Get
    Set(ByVal Value As Boolean)
      c_wedAdmin = Value
    End Set
  End Property

  ''' <summary>
  ''' The reader must already be on a row; columns are read by name, and IsNew is left as it is.
  ''' </summary>
  Private Sub LoadInfo(ByVal reader As SessionReader)
    'wedID, wedGUID, wedTitle, wedActive, wedAdmin
    c_wedID = reader("wedID")
    c_wedGUID = reader("wedGUID")
    c_wedTitle = reader("wedTitle")
    c_wedActive = reader("wedActive")
    c_wedAdmin = reader("wedAdmin")
  End Sub

  Public Sub New(ByVal reader As SessionReader)
    LoadInfo(reader)
  End Sub

  ''' <summary>
  ''' An id of 0 marks a new record; any other id loads through the callback, and if the query fails
  ''' or finds no row the fields keep their defaults, with ID 0 and IsNew False.
  ''' </summary>
  Public Sub New(ByVal id As Int32)
    If id = 0 Then
      c_IsNew = True
    Else
      Call Program.Session.ExecuteReader("SELECT * FROM [WebPrices] WHERE wedID = " & id,
                                         Sub(args As Session.ReaderArgs)
                                           If args.IsOk Then
                                             If args.Reader.Read Then
                                               LoadInfo(args.Reader)
                                             End If
                                           End If
                                         End Sub, 60)
    End If
  End Sub

  ''' <summary>
  ''' Skipped for new records, since there is no stored wedID yet to query by.
  ''' </summary>
  Public Sub Reload()
    If Not IsNew Then
      Program.Session.ExecuteReader("SELECT * FROM [WebPrices] WHERE wedID = " & c_wedID,
                                         Sub(args As Session.ReaderArgs)
                                           If args.IsOk Then
                                             If args.Reader.Read Then
                                               LoadInfo(args.Reader)
                                             End If
                                           End If
                                         End Sub, 60)
    End If
  End Sub

  ''' <summary>
  ''' Comparing a Guid with Nothing tests for Guid.Empty, so Guid.Empty marks a new record and any
  ''' other value is looked up by its text form in quotes.
  ''' </summary>
  Public Sub New(ByVal id As Guid)
    If id = Nothing Then
      c_IsNew = True
    Else
      Call Program.Session.ExecuteReader("SELECT * FROM [WebPrices] WHERE wedGUID = '" & id.ToString & "'",
                                         Sub(args As Session.ReaderArgs)
                                           If args.IsOk Then
                                             If args.Reader.Read Then
                                               LoadInfo(args.Reader)
                                             End If
                                           End If
                                         End Sub, 60)
    End If
  End Sub

  Public Function Save() As Boolean
    Dim sql As String = SaveSQL()
    If c_IsNew Then
      ' Here SaveSQL returns a bare INSERT, so Save appends SELECT @@IDENTITY to make the scalar
      ' the new identity; IsNew is cleared only on success, so a failed insert is retried as an
      ' insert.
      c_wedID = Program.Session.ExecuteScalar(sql & " SELECT @@IDENTITY", False, Nothing)
      If Program.Session.LastException Is Nothing Then
        c_IsNew = False
        Return True
      Else
        Return False
      End If
    Else
      Call Program.Session.Execute(sql, False, Nothing)
      If Program.Session.LastException Is Nothing Then
        Return True
      Else
        Return False
      End If
    End If
  End Function

  ''' <summary>
  ''' wedID is left out of the column list: the database assigns it on insert, and it keys the WHERE
  ''' clause on update.
  ''' </summary>
  Public Function SaveSQL() As String
    Dim cmd As New SQL.classSQLCollection
    'wedID, wedGUID, wedTitle, wedActive, wedAdmin
    With cmd
      .Add("wedGUID", c_wedGUID, False)
      .Add("wedTitle", c_wedTitle, False)
      .Add("wedActive", c_wedActive, False)
      .Add("wedAdmin", c_wedAdmin, False)
    End With
    Dim sql As String = ""
    If c_IsNew Then
      sql = "INSERT INTO [WebPrices]" & cmd.InsertData
    Else
      sql = "UPDATE [WebPrices]" & cmd.UpdateData & " WHERE wedID = " & c_wedID
    End If
    Return sql
  End Function

End Class

'«Конкурс»
Public Class KonkursClass

  ''' <summary>
  ''' c_Loading starts True and LoadInfo sets it False; c_Changed is raised by the setters and
  ''' cleared by a successful Save, and LoadInfo writes fields directly, so loading never marks the
  ''' record changed.
  ''' </summary>
  Private c_Loading As Boolean = True, c_Changed As Boolean = False
  Private c_IsNew As Boolean = False

  'konID, konBegin, konEndDate
  'konType, konEndSum, konBonusPercent 
  'konName, konDescription
  'konBonuses, konActive
  Private c_konID As Int32
  Private c_konBegin As DateTime
  Private c_konEndDate As DateTime
  Private c_konType As Int32
  Private c_konEndSum As Double
  Private c_konBonusPercent As Double
  Private c_konName As String = "", c_konDescription As String = ""
  Private c_konBonuses As Xml.XmlDocument
  Private c_konActive As Boolean
  ''' <summary>
  ''' Starts at -1 for new records and is written as is by SaveSQL.
  ''' </summary>
  Private c_konLocked As Int32 = -1

  ''' <summary>
  ''' These text fields start empty, and SaveSQL stores them as is.
  ''' </summary>
  Private c_konDevisions As String = "", c_konMarkers As String = "", c_konContTypes As String = ""
  Private c_konCategories As String = "", c_konManufacturers As String = ""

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

  Public ReadOnly Property ID() As Int32
    Get
      Return c_konID
    End Get
  End Property

  Public Property Begin() As DateTime
    Get
      Return c_konBegin
    End Get
    Set(ByVal Value As DateTime)
      ' Every setter follows this pattern: Changed is raised only on a real change, so setting
      ' Begin to its current value leaves Changed False.
      If c_konBegin <> Value Then
        c_konBegin = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property EndDate() As DateTime
    Get
      Return c_konEndDate
    End Get
    Set(ByVal Value As DateTime)
      If c_konEndDate <> Value Then
        c_konEndDate = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Type() As Int32
    Get
      Return c_konType
    End Get
    Set(ByVal Value As Int32)
      If c_konType <> Value Then
        c_konType = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property EndSum() As Double
    Get
      Return c_konEndSum
    End Get
    Set(ByVal Value As Double)
      If c_konEndSum <> Value Then
        c_konEndSum = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property BonusPercent() As Double
    Get
      Return c_konBonusPercent
    End Get
    Set(ByVal Value As Double)
      If c_konBonusPercent <> Value Then
        c_konBonusPercent = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Name() As String
    Get
      Return c_konName
    End Get
    Set(ByVal Value As String)
      If c_konName <> Value Then
        c_konName = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Description() As String
    Get
      Return c_konDescription
    End Get
    Set(ByVal Value As String)
      If c_konDescription <> Value Then
        c_konDescription = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Active() As Boolean
    Get
      Return c_konActive
    End Get
    Set(ByVal Value As Boolean)
      If c_konActive <> Value Then
        c_konActive = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Bonuses() As Xml.XmlDocument
    Get
      Return c_konBonuses
    End Get
    Set(ByVal Value As Xml.XmlDocument)
      ' Documents are compared by their serialized markup, so a different object holding the same
      ' XML does not mark the record changed.
      If c_konBonuses.InnerXml <> Value.InnerXml Then
        c_konBonuses = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Locked() As Int32
    Get
      Return c_konLocked
    End Get
    Set(ByVal Value As Int32)
      If c_konLocked <> Value Then
        c_konLocked = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Devisions() As String
    Get
      Return c_konDevisions
    End Get
    Set(ByVal Value As String)
      If c_konDevisions <> Value Then
        c_konDevisions = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Markers() As String
    Get
      Return c_konMarkers
    End Get
    Set(ByVal Value As String)
      If c_konMarkers <> Value Then
        c_konMarkers = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property ContTypes() As String
    Get
      Return c_konContTypes
    End Get
    Set(ByVal Value As String)
      If c_konContTypes <> Value Then
        c_konContTypes = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Categories() As String
    Get
      Return c_konCategories
    End Get
    Set(ByVal Value As String)
      If c_konCategories <> Value Then
        c_konCategories = Value
        c_Changed = True
      End If
    End Set
  End Property

  Public Property Manufacturers() As String
    Get
      Return c_konManufacturers
    End Get
    Set(ByVal Value As String)
      If c_konManufacturers <> Value Then
        c_konManufacturers = Value
        c_Changed = True
      End If
    End Set
  End Property

  ''' <summary>
  ''' Loaded and saved like the other columns, but as an auto-property it has no setter check, so
  ''' assigning it never raises Changed.
  ''' </summary>
  Public Property ShowSums As Boolean

  Private Sub LoadInfo(ByVal reader As SessionReader)
    'konID, konBegin, konEndDate
    'konType, konEndSum, konBonusPercent 
    'konName, konDescription
    'konBonuses, konActive

    c_konID = reader("konID")            'Int32
    c_konBegin = reader("konBegin")     'DateTime
    c_konEndDate = reader("konEndDate")     'DateTime
    c_konType = reader("konType")          'Int32
    c_konEndSum = reader("konEndSum")       'Double
    c_konBonusPercent = reader("konBonusPercent") 'Double
    c_konName = reader("konName")          'String
    c_konDescription = reader("konDescription")          'String
    ' A fresh document is built on each load from the column's XML text; LoadXml throws if that
    ' text is not well-formed.
    c_konBonuses = New Xml.XmlDocument         'Xml.XmlDocument
    c_konBonuses.LoadXml(reader("konBonuses"))
    c_konActive = reader("konActive")        'Boolean
    c_konLocked = reader("konLocked")        'Int32

    c_konDevisions = reader("konDevisions")
    c_konMarkers = reader("konMarkers")
    c_konContTypes = reader("konContTypes")
    c_konCategories = reader("konCategories")
    c_konManufacturers = reader("konManufacturers")

    ShowSums = reader("konShowSums")

    c_Loading = False
  End Sub

  Public Sub New(ByVal reader As SessionReader)
    LoadInfo(reader)
  End Sub

  Public Sub New(ByVal id As Int32, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
    ' New records get an empty root document, so SaveSQL always has markup to serialize.
    If id = 0 Then
      c_IsNew = True
      c_konBonuses = New Xml.XmlDocument
      c_konBonuses.LoadXml("<data />")
    Else
      ' Reads synchronously on the optional connection, and the Finally block closes the reader
      ' even if LoadInfo throws.
      Dim rdr As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Konkurses] WHERE konID = " & id, False, connection)
      Try
        If rdr.Read Then
          LoadInfo(rdr)
        End If
      Finally
        rdr.Close()
      End Try
    End If
  End Sub

  Public Sub Reload()
    If Not IsNew Then
      ' Reload always passes Nothing as the connection, unlike the constructor and Save.
      Dim rdr As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Konkurses] WHERE konID = " & c_konID, False, Nothing)
      Try
        If rdr.Read Then
          LoadInfo(rdr)
        End If
      Finally
        rdr.Close()
      End Try
    End If
  End Sub

  Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
    Dim sql As String = SaveSQL()
    If c_IsNew Then
      ' SaveSQL already appends SELECT @@IDENTITY for inserts, so Save does not add it here,
      ' unlike WebPrices.Save.
      c_konID = Program.Session.ExecuteScalar(sql, False, connection)
      If Program.Session.LastException Is Nothing Then
        c_IsNew = False
        ' Both flags are reset only on success, so a failed save keeps the record new and changed.
        c_Changed = False
        Return True
      Else
        Return False
      End If
    Else
      Call Program.Session.Execute(sql, False, connection)
      If Program.Session.LastException Is Nothing Then
        c_Changed = False
        Return True
      Else
        Return False
      End If
    End If
  End Function

  Public Function SaveSQL() As String
    Dim cmd As New SQL.classSQLCollection
    'konID, konBegin, konEndDate
    'konType, konEndSum, konBonusPercent 
    'konName, konDescription
    'konBonuses, konActive
    With cmd
      .Add("konBegin", c_konBegin, False)
      .Add("konEndDate", c_konEndDate, False)
      .Add("konType", c_konType, False)
      .Add("konEndSum", c_konEndSum, False)
      .Add("konBonusPercent", c_konBonusPercent, False)
      .Add("konName", c_konName, False)
      .Add("konDescription", c_konDescription, False)
      ' Bonuses are stored as XML text, which LoadInfo parses back with LoadXml.
      .Add("konBonuses", c_konBonuses.InnerXml, False)
      .Add("konActive", c_konActive, False)
      .Add("konLocked", c_konLocked, False)

      .Add("konDevisions", c_konDevisions, False)
      .Add("konMarkers", c_konMarkers, False)
      .Add("konContTypes", c_konContTypes, False)
      .Add("konCategories", c_konCategories, False)
      .Add("konManufacturers", c_konManufacturers, False)
      .Add("konShowSums", Me.ShowSums, False)
    End With
    Dim sql As String = ""
    If c_IsNew Then
      ' The identity query is part of the returned SQL, so a caller running only SaveSQL for an
      ' insert also gets the new key back.
      sql = "INSERT INTO [Konkurses]" & cmd.InsertData() & " SELECT @@IDENTITY"
    Else
      sql = "UPDATE [Konkurses]" & cmd.UpdateData & " WHERE konID = " & c_konID
    End If
    Return sql
  End Function

  Public Overrides Function ToString() As String
    ' A new record shows as an empty string, since the name field starts empty.
    Return c_konName
  End Function
End Class
