''' <summary>Складское движение уцененного товара</summary>
Public Class GoodsDamagedIO
  Private c_Loading As Boolean = True
  Private c_Changed As Boolean = False
  ''' <summary>
  ''' IsNew is only set True by the constructors when they get id 0 or Guid.Empty; a successful
  ''' insert in Save clears it.
  ''' </summary>
  Private c_IsNew As Boolean = False

  Private c_gdioID As Integer
  ''' <summary>
  ''' A new record starts with a fresh GUID, the current division, the current login and the current
  ''' time. SaveSQL sends neither Author nor Date, so Save does not write changes to those two.
  ''' </summary>
  Private c_gdioGUID As Guid = Guid.NewGuid
  Private c_gdioLink As Guid = Guid.Empty
  Private c_gdioItem As Integer = 0
  Private c_gdioCount As Double = 0
  Private c_gdioDevision As Integer = Shop.DevisionServices.CurrentDevision.ID
  Private c_gdioAuthor As String = Program.Session.CurrentLogin.Login
  Private c_gdioDate As Date = Now
  Private c_gdioComment As String = ""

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
      Return c_gdioID
    End Get
  End Property
  Public Property GUID() As Guid
    Get
      Return c_gdioGUID
    End Get
    Set(ByVal Value As Guid)
      ' Every setter marks Changed only when the value really differs, and a successful Save
      ' clears it again.
      If c_gdioGUID <> Value Then
        c_gdioGUID = Value
        c_Changed = True
      End If
    End Set
  End Property
  Public Property Link() As Guid
    Get
      Return c_gdioLink
    End Get
    Set(ByVal Value As Guid)
      If c_gdioLink <> Value Then
        c_gdioLink = Value
        c_Changed = True
      End If
    End Set
  End Property
  Public Property Item() As Integer
    Get
      Return c_gdioItem
    End Get
    Set(ByVal Value As Integer)
      If c_gdioItem <> Value Then
        c_gdioItem = Value
        c_Changed = True
      End If
    End Set
  End Property
  Public Property Count() As Double
    Get
      Return c_gdioCount
    End Get
    Set(ByVal Value As Double)
      If c_gdioCount <> Value Then
        c_gdioCount = Value
        c_Changed = True
      End If
    End Set
  End Property
  Public Property Devision() As Integer
    Get
      Return c_gdioDevision
    End Get
    Set(ByVal Value As Integer)
      If c_gdioDevision <> Value Then
        c_gdioDevision = Value
        c_Changed = True
      End If
    End Set
  End Property
  Public Property Author() As String
    Get
      Return c_gdioAuthor
    End Get
    Set(ByVal Value As String)
      If c_gdioAuthor <> Value Then
        c_gdioAuthor = Value
        c_Changed = True
      End If
    End Set
  End Property
  Public Property [Date]() As Date
    Get
      Return c_gdioDate
    End Get
    Set(ByVal Value As Date)
      If c_gdioDate <> Value Then
        c_gdioDate = Value
        c_Changed = True
      End If
    End Set
  End Property
  Public Property Comment() As String
    Get
      Return c_gdioComment
    End Get
    Set(ByVal Value As String)
      If c_gdioComment <> Value Then
        c_gdioComment = Value
        c_Changed = True
      End If
    End Set
  End Property

  ''' <summary>Загрузить информацию</summary>
  Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
    c_gdioID = reader("gdioID")
    c_gdioGUID = reader("gdioGUID")
    ' A database NULL becomes Guid.Empty in memory, and SaveSQL turns Guid.Empty back into NULL,
    ' so an unlinked record round-trips.
    If Not IsDBNull(reader("gdioLink")) Then c_gdioLink = reader("gdioLink") Else c_gdioLink = Guid.Empty
    c_gdioItem = reader("gdioItem")
    c_gdioCount = reader("gdioCount")
    c_gdioDevision = reader("gdioDevision")
    c_gdioAuthor = reader("gdioAuthor")
    c_gdioDate = reader("gdioDate")
    c_gdioComment = reader("gdioComment")
    c_Loading = False
  End Sub

  ''' <summary>Создать</summary>
  Public Sub New(ByVal reader As soldaro.services.SessionReader)
    LoadInfo(reader)
  End Sub
  ''' <summary>Загрузить/Создать</summary>
  Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
    ' For a nonzero id with no matching row, nothing is loaded, ID stays 0 and IsNew stays False,
    ' so a later Save builds an UPDATE for gdioID 0.
    If id = 0 Then
      c_IsNew = True
    Else
      Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [GoodsDamagedIO] WHERE gdioID = " & id, , connection)
      If reader.Read Then LoadInfo(reader)
      reader.Close()
    End If
  End Sub
  Public Sub Reload()
    ' A new record has no row yet, so there is nothing to re-read.
    If IsNew Then Exit Sub
    Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [GoodsDamagedIO] WHERE gdioID = " & c_gdioID)
    If reader.Read Then LoadInfo(reader)
    reader.Close()
  End Sub
  ''' <summary>Загрузить/Создать</summary>
  Public Sub New(ByVal id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
    ' This works like the Integer constructor, but looks the row up by gdioGUID.
    If id = Guid.Empty Then
      c_IsNew = True
    Else
      Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [GoodsDamagedIO] WHERE gdioGUID = '" & id.ToString & "'", , connection)
      If reader.Read Then LoadInfo(reader)
      reader.Close()
    End If
  End Sub

  ''' <summary>Сохранить изменения</summary>
  Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
    ' The statement is built before the branch while IsNew still picks INSERT or UPDATE, so the
    ' two always match.
    Dim sql As String = SaveSQL()
    If c_IsNew Then
      ' For an insert the scalar is the @@IDENTITY that SaveSQL appends, which becomes the new ID.
      c_gdioID = Program.Session.ExecuteScalar(sql, , connection)
      ' Success is judged only by whether the session recorded an exception during the call, not
      ' by a returned value.
      If Program.Session.LastException Is Nothing Then
        c_IsNew = False
        c_Changed = False
        Return True
      Else
        Return False
      End If
    Else
      Program.Session.Execute(sql, , connection)
      If Program.Session.LastException Is Nothing Then
        c_Changed = False
        Return True
      Else
        Return False
      End If
    End If
  End Function
  Public Function SaveSQL() As String
    Dim q As New services.SQL.classSQLCollection
    With q
      .Add("gdioGUID", c_gdioGUID)
      If c_gdioLink = Guid.Empty Then .Add("gdioLink", Nothing) Else .Add("gdioLink", c_gdioLink)
      .Add("gdioItem", c_gdioItem)
      .Add("gdioCount", c_gdioCount)
      .Add("gdioDevision", c_gdioDevision)
      .Add("gdioComment", c_gdioComment)
    End With
    Dim str As String = ""
    If c_IsNew Then
      str = "INSERT INTO [GoodsDamagedIO]" & q.InsertData & " SELECT @@IDENTITY"
    Else
      ' An update keys on gdioID, so GUID changes made through the property are written, not used
      ' to find the row.
      str = "UPDATE [GoodsDamagedIO]" & q.UpdateData & " WHERE gdioID = " & c_gdioID
    End If
    Return str
  End Function

  ''' <summary>
  ''' The dialog edits this same instance in place and returns True only when the user confirmed and
  ''' the save succeeded.
  ''' </summary>
  Public Function Edit() As Boolean
    Dim frm As New frmDamagedGoodsIO
    Return frm.Edit(Me)
  End Function
End Class
