' Holds one row of the ReclamationEntry table as an object with change tracking, loaded from a
' SessionReader or by id and written back with INSERT or UPDATE. Each constructor path clears
' c_Loading once it loads a row or builds a new entry with id 0. After that, property setters mark
' Changed and raise IsChanged on real value changes. Save asks SaveSQL for the command text, runs
' it through Program.Session, judges success by Session.LastException being Nothing, and raises
' ObjectCreated or ObjectSaved. Extra values live in an XML document rooted at data and are read
' and written by element name through GetEx and SetEx.
Imports System.Xml

Public Class ReclamationEntry

  ''' <summary>
  ''' Raised before the backing field is updated, so a handler reading the property still sees the
  ''' old value; prop carries the column name such as "reeCount", not the property name.
  ''' </summary>
  Public Event IsChanged(sender As Object, prop As String)
  Public Event ObjectCreated(sender As Object)
  Public Event ObjectSaved(sender As Object)

  ''' <summary>
  ''' Stays True until LoadInfo runs or a new entry is built with id 0, so setters never set Changed
  ''' or raise IsChanged before the entry is ready.
  ''' </summary>
  Private c_Loading As Boolean = True
  ''' <summary>
  ''' Set by any setter that changes a value after loading; cleared only by a successful Save, since
  ''' Reload and LoadInfo never touch it.
  ''' </summary>
  Private c_Changed As Boolean = False
  ''' <summary>
  ''' True only for an entry built with id 0; Save and SaveSQL use it to choose INSERT over UPDATE,
  ''' and it is cleared once the insert succeeds.
  ''' </summary>
  Private c_IsNew As Boolean = False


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
      Return c_reeID
    End Get
    Set(ByVal value As Integer)
      ' Assigning the current value does nothing, so no event fires and Changed keeps its state;
      ' the other column setters follow the same pattern.
      If c_reeID <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeID")
        End If
        c_reeID = value
      End If
    End Set
  End Property

  Public Property GUID() As System.Guid
    Get
      Return c_reeGUID
    End Get
    Set(ByVal value As System.Guid)
      If c_reeGUID <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeGUID")
        End If
        c_reeGUID = value
      End If
    End Set
  End Property

  Public Property Link() As System.Guid
    Get
      Return c_reeLink
    End Get
    Set(ByVal value As System.Guid)
      If c_reeLink <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeLink")
        End If
        c_reeLink = value
      End If
    End Set
  End Property

  Public Property Reclamation() As Integer
    Get
      Return c_reeReclamation
    End Get
    Set(ByVal value As Integer)
      If c_reeReclamation <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeReclamation")
        End If
        c_reeReclamation = value
      End If
    End Set
  End Property

  Public Property VendorContract() As Integer
    Get
      Return c_reeVendorContract
    End Get
    Set(ByVal value As Integer)
      If c_reeVendorContract <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeVendorContract")
        End If
        c_reeVendorContract = value
      End If
    End Set
  End Property

  Public Property Document() As Integer
    Get
      Return c_reeDocument
    End Get
    Set(ByVal value As Integer)
      If c_reeDocument <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeDocument")
        End If
        c_reeDocument = value
      End If
    End Set
  End Property

  Public Property DocumentDate() As DateTime
    Get
      Return c_reeDocumentDate
    End Get
    Set(ByVal value As DateTime)
      If c_reeDocumentDate <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeDocumentDate")
        End If
        c_reeDocumentDate = value
      End If
    End Set
  End Property

  Public Property DocumentNumber() As String
    Get
      Return c_reeDocumentNumber
    End Get
    Set(ByVal value As String)
      If c_reeDocumentNumber <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeDocumentNumber")
        End If
        c_reeDocumentNumber = value
      End If
    End Set
  End Property

  Public Property Good() As System.Guid
    Get
      Return c_reeGood
    End Get
    Set(ByVal value As System.Guid)
      If c_reeGood <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeGood")
        End If
        c_reeGood = value
      End If
    End Set
  End Property

  Public Property Code() As String
    Get
      Return c_reeCode
    End Get
    Set(ByVal value As String)
      If c_reeCode <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeCode")
        End If
        c_reeCode = value
      End If
    End Set
  End Property

  Public Property Art() As String
    Get
      Return c_reeArt
    End Get
    Set(ByVal value As String)
      If c_reeArt <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeArt")
        End If
        c_reeArt = value
      End If
    End Set
  End Property

  Public Property Name() As String
    Get
      Return c_reeName
    End Get
    Set(ByVal value As String)
      If c_reeName <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeName")
        End If
        c_reeName = value
      End If
    End Set
  End Property

  Public Property Count() As Double
    Get
      Return c_reeCount
    End Get
    Set(ByVal value As Double)
      If c_reeCount <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeCount")
        End If
        c_reeCount = value
      End If
    End Set
  End Property

  Public Property Price() As Double
    Get
      Return c_reePrice
    End Get
    Set(ByVal value As Double)
      If c_reePrice <> value Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reePrice")
        End If
        c_reePrice = value
      End If
    End Set
  End Property

  Public Property Ex() As System.Xml.XmlDocument
    Get
      Return c_reeEx
    End Get
    Set(ByVal value As System.Xml.XmlDocument)
      ' Compares serialized XML rather than object references, so assigning a different
      ' XmlDocument with identical content counts as no change.
      If c_reeEx.InnerXml <> value.InnerXml Then
        If Not c_Loading Then
          c_Changed = True
          RaiseEvent IsChanged(Me, "reeEx")
        End If
        c_reeEx = value
      End If
    End Set
  End Property

  Public Sub SetEx(name As String, value As String)
    ' Creates the child element under the data root on first use, then overwrites its text. For
    ' example, SetEx("a", "1") on "<data />" gives "<data><a>1</a></data>". Changes made here
    ' neither set Changed nor raise IsChanged.
    If c_reeEx("data")(name) Is Nothing Then c_reeEx("data").AppendChild(c_reeEx.CreateElement(name))
    c_reeEx("data")(name).InnerText = value
  End Sub

  Public Function GetEx(name As String, Optional def As String = "") As Object
    ' A missing element returns def, so GetEx("b", "x") on "<data />" yields "x"; a present
    ' element returns its text even when that text is empty.
    If c_reeEx("data")(name) Is Nothing Then Return def
    Return c_reeEx("data")(name).InnerText
  End Function

  Private c_reeID As Integer

  ''' <summary>
  ''' Each new instance starts with a fresh GUID, which LoadInfo replaces with the stored one.
  ''' </summary>
  Private c_reeGUID As System.Guid = Guid.NewGuid()

  Private c_reeLink As System.Guid = New Guid()

  Private c_reeReclamation As Integer

  Private c_reeVendorContract As Integer

  Private c_reeDocument As Integer

  Private c_reeDocumentDate As Date

  Private c_reeDocumentNumber As String = ""

  Private c_reeGood As System.Guid

  Private c_reeCode As String = ""

  Private c_reeArt As String = ""

  Private c_reeName As String = ""

  Private c_reeCount As Double = 0

  Private c_reePrice As Double = 0

  ''' <summary>
  ''' New entries save 20 in reeNalog unless Nalog is set first.
  ''' </summary>
  Private c_reeNalog As Double = 20

  Private c_reeEx As System.Xml.XmlDocument
  ''' <summary>
  ''' Unlike the column setters, this assigns directly without comparing values, checking c_Loading,
  ''' setting Changed or raising IsChanged.
  ''' </summary>
  Public Property Nalog As Double
    Get
      Return c_reeNalog
    End Get
    Set(value As Double)
      c_reeNalog = value
    End Set
  End Property


  ''' <summary>
  ''' Copies columns straight into the backing fields, bypassing the setters, so loading raises no
  ''' events. Only reeLink, reeDocument and reeGood are checked for DBNull, and a null one keeps its
  ''' current value.
  ''' </summary>
  Private Sub LoadInfo(reader As soldaro.services.SessionReader)
    c_reeID = reader.Item("reeID")
    c_reeGUID = reader.Item("reeGUID")
    If Not IsDBNull(reader.Item("reeLink")) Then c_reeLink = reader.Item("reeLink")
    c_reeReclamation = reader.Item("reeReclamation")
    c_reeVendorContract = reader.Item("reeVendorContract")
    If Not IsDBNull(reader.Item("reeDocument")) Then c_reeDocument = reader.Item("reeDocument")
    c_reeDocumentDate = reader.Item("reeDocumentDate")
    c_reeDocumentNumber = reader.Item("reeDocumentNumber")
    If Not IsDBNull(reader.Item("reeGood")) Then c_reeGood = reader.Item("reeGood")
    c_reeCode = reader.Item("reeCode")
    c_reeArt = reader.Item("reeArt")
    c_reeName = reader.Item("reeName")
    c_reeCount = reader.Item("reeCount")
    c_reePrice = reader.Item("reePrice")
    c_reeNalog = reader.Item("reeNalog")
    ' A fresh document is built each time, so Reload replaces the extras rather than merging them;
    ' LoadXml needs reeEx to hold well-formed XML.
    c_reeEx = New XmlDocument()
    c_reeEx.LoadXml(CType(reader.Item("reeEx"), String))

    ' Cleared last, so change tracking starts only after every field holds its loaded value.
    c_Loading = False
  End Sub
  Public Sub New(reader As soldaro.services.SessionReader)

    LoadInfo(reader)
  End Sub

  Public Sub New(ByVal id As Integer, Optional connection As System.Data.SqlClient.SqlConnection = Nothing)

    ' id 0 means a new unsaved entry: it gets an empty data extras document, and tracking turns on
    ' at once.
    If id = 0 Then
      c_IsNew = True
      c_reeEx = New XmlDocument()
      c_reeEx.LoadXml("<data />")
      c_Loading = False
    Else
      Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [ReclamationEntry] WHERE reeID = " & id, False, connection)
      ' If no row matches, LoadInfo is skipped and the fields keep their initial values.
      If reader.Read Then
        LoadInfo(reader)
      End If
      reader.Close()
    End If
  End Sub

  Public Sub Reload()
    ' A new entry has no row yet, so there is nothing to reload.
    If IsNew Then Return
    Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [ReclamationEntry] WHERE reeID = " & c_reeID, False)
    If reader.Read Then
      LoadInfo(reader)
    End If
    reader.Close()
  End Sub

  Public Overloads Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
    Dim cmdText As String = SaveSQL()
    If c_IsNew Then
      ' SaveSQL's INSERT ends with SELECT @@IDENTITY, so the scalar result is the new row's reeID.
      c_reeID = Program.Session.ExecuteScalar(cmdText, False, connection)
      ' On failure IsNew and Changed stay set, so a later Save retries the insert.
      If Program.Session.LastException Is Nothing Then
        c_IsNew = False
        c_Changed = False
        RaiseEvent ObjectCreated(Me)
        Return True
      Else
        Return False
      End If
    Else
      Program.Session.Execute(cmdText, False, connection)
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
    Dim cmd As New soldaro.services.SQL.classSQLCollection

    With cmd
      ' reeID is not in the column list; for updates it appears only in the WHERE clause.
      .Add("reeGUID", c_reeGUID)
      .Add("reeLink", c_reeLink)
      .Add("reeReclamation", c_reeReclamation)
      .Add("reeVendorContract", c_reeVendorContract)
      .Add("reeDocument", c_reeDocument)
      .Add("reeDocumentDate", c_reeDocumentDate)
      .Add("reeDocumentNumber", c_reeDocumentNumber)
      .Add("reeGood", c_reeGood)
      .Add("reeCode", c_reeCode)
      .Add("reeArt", c_reeArt)
      .Add("reeName", c_reeName)
      .Add("reeCount", c_reeCount)
      .Add("reePrice", c_reePrice)
      .Add("reeNalog", c_reeNalog)
      ' Extras are stored as their serialized XML text, which LoadInfo parses back with LoadXml.
      .Add("reeEx", c_reeEx.InnerXml)
    End With

    Dim cmdText As String = ""
    If c_IsNew Then
      cmdText = "INSERT INTO [ReclamationEntry]" & cmd.InsertData() & " SELECT @@IDENTITY"
    Else
      cmdText = "UPDATE [ReclamationEntry]" & cmd.UpdateData & " WHERE reeID = " & c_reeID
    End If
    Return cmdText
  End Function

End Class
