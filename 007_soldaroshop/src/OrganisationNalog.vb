' Maps one OrganisationNalog row, keyed by a database-generated integer, to an object with change
' tracking. Instances come from a reader on a row or from an ID lookup, and ID 0 means a new
' record. LoadInfo ends the loading phase, so later setter calls set Changed and raise IsChanged
' with the column name. On load, a NULL nalGoodType becomes -1 and a NULL nalNalog becomes 0.0. On
' save only the -1 is turned back into Nothing. Save either inserts the row and reads back the
' generated key, or updates the row by nalID.
Imports soldaro.services
Imports soldaro.services.SQL

Public Class OrganisationNalog

#Region " Raise Events "

   Public Event IsChanged(sender As Object, prop As String)
   Public Event Created(sender As Object)
   Public Event Saved(sender As Object)

#End Region

#Region " Class Variables "

   ''' <summary>
   ''' Cleared only by LoadInfo. Instances created with id 0, or whose lookup found no row, keep it
   ''' True, so setters on them never set Changed.
   ''' </summary>
   Private c_Loading As Boolean = True
   Private c_Changed As Boolean = False
   Private c_IsNew As Boolean = False

   ''' <summary>
   ''' Set only from a loaded row or from the identity returned by an insert, because ID has no
   ''' setter.
   ''' </summary>
   Private c_nalID As Integer
   Private c_nalFirm As Integer
   Private c_nalBegin As Date
   Private c_nalEnd As Date
   Private c_nalNalog As Double
   Private c_nalCreated As Date
   Private c_nalAuthor As String
   ''' <summary>
   ''' -1 means no goods type. It is the default for new instances and the value a NULL column loads
   ''' as.
   ''' </summary>
   Private c_nalGoodType As Integer = -1

#End Region

#Region " Public "

#Region " Property Get "

   Public ReadOnly Property IsNew() As Boolean
      Get
         IsNew = c_IsNew
      End Get
   End Property
   Public ReadOnly Property Changed() As Boolean
      Get
         Changed = c_Changed
      End Get
   End Property
   ''' <summary>Идентификатор</summary>
   Public ReadOnly Property ID() As Integer
      Get
         ID = c_nalID
      End Get
   End Property
   ''' <summary>Организация</summary>
   Public Property Firm() As Integer
      Get
         Firm = c_nalFirm
      End Get
      Set(ByVal Value As Integer)
         ' Like the other setters, it stores every differing value but flags and announces it only
         ' after loading has finished.
         If c_nalFirm <> Value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "nalFirm")
            End If
            c_nalFirm = Value
         End If
      End Set
   End Property
   ''' <summary>Дата начала действия</summary>
   Public Property Begin() As Date
      Get
         Begin = c_nalBegin
      End Get
      Set(ByVal Value As Date)
         If c_nalBegin <> Value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "nalBegin")
            End If
            c_nalBegin = Value
         End If
      End Set
   End Property
   ''' <summary>Дата окончания действия</summary>
   Public Property [End]() As Date
      Get
         [End] = c_nalEnd
      End Get
      Set(ByVal Value As Date)
         If c_nalEnd <> Value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "nalEnd")
            End If
            c_nalEnd = Value
         End If
      End Set
   End Property
   ''' <summary>Процент</summary>
   Public Property Nalog() As Double
      Get
         Nalog = c_nalNalog
      End Get
      Set(ByVal Value As Double)
         If c_nalNalog <> Value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "nalNalog")
            End If
            c_nalNalog = Value
         End If
      End Set
   End Property
   ''' <summary>Дата внесения процента</summary>
   Public Property CreateDate() As Date
      Get
         CreateDate = c_nalCreated
      End Get
      Set(ByVal Value As Date)
         If c_nalCreated <> Value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "nalCreated")
            End If
            c_nalCreated = Value
         End If
      End Set
   End Property
   ''' <summary>Автор записи</summary>
   Public Property Author() As String
      Get
         Author = c_nalAuthor
      End Get
      Set(ByVal Value As String)
         If c_nalAuthor <> Value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "nalAuthor")
            End If
            c_nalAuthor = Value
         End If
      End Set
   End Property
   Public Property GoodType() As Integer
      Get
         GoodType = c_nalGoodType
      End Get
      Set(ByVal Value As Integer)
         If c_nalGoodType <> Value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "nalGoodType")
            End If
            c_nalGoodType = Value
         End If
      End Set
   End Property

#End Region

#End Region

#Region " Methods "

   ''' <summary>
   ''' Expects the reader to be on a row. It assigns the fields directly, so no IsChanged events
   ''' fire while loading.
   ''' </summary>
   Private Sub LoadInfo(reader As SessionReader)

      c_nalID = reader("nalID")
      c_nalFirm = reader("nalFirm")
      c_nalBegin = reader("nalBegin")
      c_nalEnd = reader("nalEnd")
      ' nalGoodType and nalNalog are checked for NULL before they are assigned. The remaining
      ' columns are assigned without such a check.
      If Not IsDBNull(reader("nalGoodType")) Then
         c_nalGoodType = reader("nalGoodType")
      Else
         c_nalGoodType = -1
      End If

      If Not IsDBNull(reader("nalNalog")) Then
         c_nalNalog = reader("nalNalog")
      Else
         c_nalNalog = 0.0
      End If
      ' Created date and author are loaded here, but Save writes neither column.
      c_nalCreated = reader("nalCreated")
      c_nalAuthor = reader("nalAuthor")

      c_Loading = False

   End Sub
   Public Sub New(reader As SessionReader)

      LoadInfo(reader)

   End Sub
   ''' <summary>
   ''' An id of 0 marks the instance as new. Any other value is looked up, and the integer is
   ''' appended directly to the query text.
   ''' </summary>
   Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)

      If id = 0 Then
         c_IsNew = True
      Else
         Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [OrganisationNalog] WHERE nalID = " & id, , connection)
         ' If no row matches, LoadInfo is skipped. The instance is then not new, keeps its default
         ' field values and stays in loading mode.
         If reader.Read Then
            LoadInfo(reader)
         End If
         reader.Close()
      End If

   End Sub
   Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean

      Dim SQL As New classSQLCollection
      Dim sSQL As String
      With SQL
         .Add("nalFirm", c_nalFirm)
         .Add("nalBegin", c_nalBegin)
         .Add("nalEnd", c_nalEnd)
         .Add("nalNalog", c_nalNalog)
         ' The -1 sentinel becomes Nothing on write. GoodType -1 is added as Nothing, while
         ' GoodType 3 is added as 3.
         If c_nalGoodType = -1 Then
            .Add("nalGoodType", Nothing)
         Else
            .Add("nalGoodType", c_nalGoodType)
         End If
      End With
      sSQL = ""
      If c_IsNew Then
         ' SELECT @@IDENTITY is appended to the same batch, so ExecuteScalar returns the identity
         ' produced by the insert, which becomes the new ID.
         sSQL = "INSERT INTO [OrganisationNalog]" & SQL.InsertData() & " SELECT @@IDENTITY"
         c_nalID = CInt(Program.Session.ExecuteScalar(sSQL, , connection))
         c_IsNew = False
         RaiseEvent Created(Me)
         ' Both branches return True whatever happened to the row count. The update's Execute
         ' result is never read.
         Return True
      Else
         sSQL = "UPDATE [OrganisationNalog]" & SQL.UpdateData & " WHERE nalID = "
         sSQL &= CStr(c_nalID)
         Program.Session.Execute(sSQL, , connection)
         ' Changed is cleared only on this update path.
         c_Changed = False
         RaiseEvent Saved(Me)
         Return True
      End If

   End Function

#End Region

End Class
