' Maps one row of the OrganisationBanks table to an object whose text ID is set by the caller and
' is not generated by the database. An instance is filled either from a reader already on a row or
' by looking up an ID, and an empty ID marks it as new. Property setters track edits through a
' shared loading flag, the changed flag and the IsChanged event. Save then either inserts all
' columns including bnkID, or updates every other column for the row with that ID, and raises
' Created or Saved.
Imports soldaro.services
Imports soldaro.services.SQL

Public Class OrganisationBank


#Region " Raise Events "

   ''' <summary>
   ''' The prop argument carries the database column name, for example "bnkTown", not the property
   ''' name.
   ''' </summary>
   Public Event IsChanged(sender As Object, prop As String)
   Public Event Created(sender As Object)
   Public Event Saved(sender As Object)

#End Region

#Region " Class Variables "

   ''' <summary>
   ''' Starts True and is cleared only at the end of LoadInfo. An instance created with an empty ID,
   ''' or whose lookup found no row, keeps it True, so its setters store values without setting
   ''' Changed or raising IsChanged.
   ''' </summary>
   Private c_Loading As Boolean = True
   Private c_Changed As Boolean = False
   Private c_IsNew As Boolean = False

   ''' <summary>
   ''' Starts as Nothing, and VB string comparison treats Nothing like "". Setting ID to "" on a
   ''' fresh instance therefore counts as no change.
   ''' </summary>
   Private c_bnkID As String
   Private c_bnkName As String = ""
   Private c_bnkShot As String = ""
   Private c_bnkKS As String = ""
   Private c_bnkTown As String = ""
   Private c_bnkTelephone As String = ""
   Private c_bnkAddress As String = ""
   Private c_bnkOKPO As String = ""
   Private c_bnkRegNumber As String = ""
   ''' <summary>
   ''' Instances not loaded from a row default to today's date.
   ''' </summary>
   Private c_bnkRegDate As Date = Today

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
   ''' <summary>Идентификатор банка</summary>
   Public Property ID() As String
      Get
         ID = c_bnkID
      End Get
      Set(value As String)
         ' Every setter follows this pattern. An equal value is ignored. A different value is
         ' always stored, but it is flagged and announced only once loading has finished.
         If c_bnkID <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkID")
            End If
            c_bnkID = value
         End If
      End Set
   End Property
   ''' <summary>Наименование</summary>
   Public Property Name() As String
      Get
         Name = c_bnkName
      End Get
      Set(value As String)
         If c_bnkName <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkName")
            End If
            c_bnkName = value
         End If
      End Set
   End Property
   ''' <summary>Сокращеный вариант наименования</summary>
   Public Property Shot() As String
      Get
         Shot = c_bnkShot
      End Get
      Set(value As String)
         If c_bnkShot <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkShot")
            End If
            c_bnkShot = value
         End If
      End Set
   End Property
   ''' <summary>Расчетный счет</summary>
   Public Property KS() As String
      Get
         KS = c_bnkKS
      End Get
      Set(value As String)
         If c_bnkKS <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkKS")
            End If
            c_bnkKS = value
         End If
      End Set
   End Property
   ''' <summary>Город</summary>
   Public Property Town() As String
      Get
         Town = c_bnkTown
      End Get
      Set(value As String)
         If c_bnkTown <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkTown")
            End If
            c_bnkTown = value
         End If
      End Set
   End Property
   ''' <summary>Номер телефона</summary>
   Public Property Telephone() As String
      Get
         Telephone = c_bnkTelephone
      End Get
      Set(value As String)
         If c_bnkTelephone <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkTelephone")
            End If
            c_bnkTelephone = value
         End If
      End Set
   End Property
   ''' <summary>Адрес банка</summary>
   Public Property Address() As String
      Get
         Address = c_bnkAddress
      End Get
      Set(value As String)
         If c_bnkAddress <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkAddress")
            End If
            c_bnkAddress = value
         End If
      End Set
   End Property
   ''' <summary>Код ОКПО</summary>
   Public Property OKPO() As String
      Get
         OKPO = c_bnkOKPO
      End Get
      Set(value As String)
         If c_bnkOKPO <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkOKPO")
            End If
            c_bnkOKPO = value
         End If
      End Set
   End Property
   ''' <summary>Номер регистрации</summary>
   Public Property RegNumber() As String
      Get
         RegNumber = c_bnkRegNumber
      End Get
      Set(value As String)
         If c_bnkRegNumber <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkRegNumber")
            End If
            c_bnkRegNumber = value
         End If
      End Set
   End Property
   ''' <summary>Дата регистрации</summary>
   Public Property RegDate() As Date
      Get
         RegDate = c_bnkRegDate
      End Get
      Set(value As Date)
         If c_bnkRegDate <> value Then
            If Not c_Loading Then
               c_Changed = True
               RaiseEvent IsChanged(Me, "bnkRegDate")
            End If
            c_bnkRegDate = value
         End If
      End Set
   End Property

#End Region

#End Region

#Region " Methods "

   ''' <summary>
   ''' Expects the reader to be positioned on a row. It writes the fields directly instead of
   ''' through the setters, so no events fire during the load. Clearing c_Loading last turns on
   ''' change tracking for later setter calls.
   ''' </summary>
   Private Sub LoadInfo(reader As SessionReader)

      c_bnkID = reader("bnkID")
      c_bnkName = reader("bnkName")
      c_bnkShot = reader("bnkShot")
      c_bnkKS = reader("bnkKS")
      c_bnkTown = reader("bnkTown")
      c_bnkTelephone = reader("bnkTelephone")
      c_bnkAddress = reader("bnkAddress")
      c_bnkOKPO = reader("bnkOKPO")
      c_bnkRegNumber = reader("bnkRegNumber")
      c_bnkRegDate = reader("bnkRegDate")

      c_Loading = False

   End Sub
   ''' <summary>
   ''' This constructor does not call Read, so the caller must already have advanced the reader to
   ''' the row it wants.
   ''' </summary>
   Public Sub New(reader As SessionReader)

      LoadInfo(reader)

   End Sub
   ''' <summary>
   ''' An empty id marks the instance as new, and nothing is read. Any other id is looked up in the
   ''' table.
   ''' </summary>
   Public Sub New(id As String, Optional connection As SqlClient.SqlConnection = Nothing)

      If id = "" Then
         c_IsNew = True
      Else
         ' Doubling single quotes keeps the id inside the SQL string literal, so O'Neil is sent as
         ' 'O''Neil'.
         Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [OrganisationBanks] WHERE bnkID = '" & Replace(id, "'", "''") & "'", , connection)
         ' If no row matches, LoadInfo is skipped. The instance is then not new, keeps its default
         ' field values and stays in loading mode.
         If reader.Read Then
            LoadInfo(reader)
         End If
         reader.Close()
      End If

   End Sub
   ''' <summary>
   ''' The connection argument is passed unchanged to the session call. The column values are
   ''' gathered once and shared by both the insert and the update paths.
   ''' </summary>
   Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean

      Dim SQL As New classSQLCollection
      Dim sSQL As String
      With SQL
         .Add("bnkName", c_bnkName)
         .Add("bnkShot", c_bnkShot)
         .Add("bnkKS", c_bnkKS)
         .Add("bnkTown", c_bnkTown)
         .Add("bnkTelephone", c_bnkTelephone)
         .Add("bnkAddress", c_bnkAddress)
         .Add("bnkOKPO", c_bnkOKPO)
         .Add("bnkRegNumber", c_bnkRegNumber)
         .Add("bnkRegDate", c_bnkRegDate)
      End With
      sSQL = ""
      If c_IsNew Then
         ' New records take their key from ID, so the caller must set ID before the first Save.
         SQL.Add("bnkID", c_bnkID)
         sSQL = "INSERT INTO [OrganisationBanks]" & SQL.InsertData()
         Dim inserted As Int32 = Program.Session.Execute(sSQL, , connection)
         If inserted = 0 Then Return False
         c_IsNew = False
         RaiseEvent Created(Me)
         ' Success is reported by converting the ID text to a number. An ID of "15" returns True
         ' and an ID of "0" returns False.
         Return CDbl(c_bnkID) > 0
      Else
         ' bnkID is left out of the SET list and only selects the row in WHERE, so renaming a
         ' record's ID through Save is not possible.
         sSQL = "UPDATE [OrganisationBanks]" & SQL.UpdateData & " WHERE bnkID = '"
         sSQL &= Replace(c_bnkID, "'", "''") & "'"
         Dim result As Int32 = Program.Session.Execute(sSQL, , connection)
         ' The changed flag is cleared and Saved is raised even when no row matched.
         c_Changed = False
         RaiseEvent Saved(Me)
         ' The Int32 row count becomes the Boolean result. Any nonzero count gives True, and 0
         ' gives False.
         Return result
      End If

   End Function

#End Region

End Class
