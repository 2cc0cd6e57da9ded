''' <summary>
''' Holds one row of the WareCheckCounts table and writes it back. An instance is filled either from
''' a reader already on a row or by a query by id, and id 0 starts a new, unsaved record. Once
''' loading ends, setters mark the object changed and raise IsChanged. Save then runs INSERT for new
''' records or UPDATE by wccID for the rest, raising Created or Saved on success.
''' </summary>
Public Class WareCheckCounts
 Public Event IsChanged(sender As Object, prop As String)
 Public Event Created(sender As Object)
 Public Event Saved(sender As Object)

 ''' <summary>
 ''' LoadInfo clears this, and so does a new record made with id 0. A record with an id that has no
 ''' row stays in loading mode and its setters never set Changed or raise IsChanged.
 ''' </summary>
 Private c_Loading As Boolean = True
 Private c_Changed As Boolean = False
 Private c_IsNew As Boolean = False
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

 Private c_wccID As Integer
 Public ReadOnly Property ID As Integer
  Get
   Return c_wccID
  End Get
 End Property

 Private c_wccEntry As Integer
 Public Property Entry As Integer
  Get
   Return c_wccEntry
  End Get
  Set(ByVal value As Integer)
   if c_wccEntry <> value
     ' IsChanged fires before the field is assigned, so a handler reading the property still sees
     ' the old value; the prop argument is the column name, not the property name.
     If Not C_Loading
       c_Changed = True
       RaiseEvent IsChanged(Me, "wccEntry")
     End If
     c_wccEntry = value
   End If
  End Set
 End Property
 Private c_wccCount As Double
 Public Property Count As Double
  Get
   Return c_wccCount
  End Get
  Set(value As Double)
   If c_wccCount <> value
     If Not C_Loading
       c_Changed = True
       RaiseEvent IsChanged(Me, "wccCount")
     End If
     c_wccCount = value
   End If
  End Set
 End Property
 Private c_wccAuthor As String
 Public Property Author As String
  Get
    Return c_wccAuthor
  End Get
  Set(ByVal value As String)
    ' VB string comparison treats Nothing and an empty string as equal, so changing one to the
    ' other is neither stored nor reported.
    If c_wccAuthor <> value
      If Not C_Loading
        c_Changed = True
        RaiseEvent IsChanged(Me, "wccAuthor")
      End If
      c_wccAuthor = value
    End If
  End Set
 End Property
 Private c_wccDate As Date
 Public Property [Date] As Date
  Get
    Return c_wccDate
  End Get
  Set(ByVal value As Date)
    if c_wccDate <> value
      If Not C_Loading
        c_Changed = True
        RaiseEvent IsChanged(Me, "wccDate")
      End If
      c_wccDate = value
    End If
  End Set
 End Property

 ''' <summary>
 ''' The reader must already be on a row; fields are assigned directly, so no change events fire
 ''' here.
 ''' </summary>
 Private Sub LoadInfo(reader As soldaro.services.SessionReader)
  c_wccID = reader("wccID")
  c_wccEntry = reader("wccEntry")
  c_wccCount = reader("wccCount")
  c_wccAuthor = reader("wccAuthor")
  c_wccDate = reader("wccDate")

  c_Loading = False
 End Sub

 Public Sub New(reader As soldaro.services.SessionReader)
  LoadInfo(reader)
 End Sub
 Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
  If (id = 0)
    c_IsNew = True
    c_Loading = False
    Return
  End If

  ' Only the first row read is used; if none matches, every field keeps its default and ID stays
  ' 0.
  Dim Reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [WareCheckCounts] WHERE wccID = " & id, False, connection)
  If Reader.Read
    LoadInfo(Reader)
  End If
  Reader.Close
 End Sub

 Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
  ' ID is not among the saved columns; it only picks the row in the UPDATE.
  Dim SQLSaving As New services.SQL.classSQLCollection
  With SQLSaving
    .Add("wccEntry", c_wccEntry, False)
    .Add("wccCount", c_wccCount, False)
    .Add("wccAuthor", c_wccAuthor, False)
    .Add("wccDate", c_wccDate, False)
  End With

  Dim Command As String = ""
  If c_IsNew Then
   Command = "INSERT INTO [WareCheckCounts]" & SQLSaving.InsertData() & " SELECT @@IDENTITY"
   ' The scalar from SELECT @@IDENTITY becomes ID; a result of 0 counts as failure and leaves
   ' IsNew set, so a later Save tries INSERT again.
   c_wccID = Program.Session.ExecuteScalar(Command, False, connection)
   If c_wccID = 0 Then Return False
   c_IsNew = False
   RaiseEvent Created(Me)
   Return True
  End If

  Command = "UPDATE [WareCheckCounts]" & SQLSaving.UpdateData() & " WHERE wccID = "
  Command = Command & c_wccID
  Program.Session.Execute(Command, False, connection)
  ' Whether the update succeeded is judged only by whether the session recorded an exception.
  If Program.Session.LastException IsNot Nothing Then Return False
  c_Changed = False
  RaiseEvent Saved(Me)
  Return True
 End Function
End Class
