' Holds one row of the DevisionDevices table as an editable object and writes it back to that
' table. An instance is built from a reader already on a row, or from an id, where an empty id
' starts a new record. Property setters record edits only after loading has finished, which is
' signalled by clearing c_Loading. Save inserts a new record or updates the row matched by
' c_devTempID, then raises Created or Saved.
Imports soldaro.services

Public Class DevisionDevice

    ''' <summary>
    ''' Starts True so field assignments made during construction are not counted as edits; LoadInfo
    ''' and the empty-id constructor path set it to False.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Chooses between INSERT and UPDATE in Save; it is set only by the empty-id constructor and
    ''' cleared after a successful insert.
    ''' </summary>
    Private c_IsNew As Boolean = False
    ''' <summary>
    ''' Key of the stored row, kept apart from c_devID so that an edited ID can still find the old
    ''' row in the UPDATE's WHERE clause.
    ''' </summary>
    Private c_devTempID As String = ""
    Private c_devName As String = ""
    Private c_devID As String = ""
    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0, so these integer fields hold 0 until they are
    ''' loaded or set.
    ''' </summary>
    Private c_devDevision As Integer = Nothing
    Private c_devKKM As Integer = Nothing
    Private c_devTicketPrinter As String = ""
    Private c_devCamera As Integer = Nothing
    Private c_devScales As String = ""
    Private c_devPrinter As String = ""
    Private c_devEquaring As String = ""
    Private c_devEquaringName As String = ""
    Private c_devEquaringCont As Integer = Nothing
    Private c_devMonitor As Integer = Nothing

    ''' <summary>
    ''' The prop argument carries the column name, such as "devName", not the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

#Region "Properties"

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

    Public Property ID As String
        Get
            Return c_devID
        End Get
        Set(ByVal Value As String)
            ' The other tracked setters follow the same pattern. An equal value does nothing and
            ' raises no event, and while loading the value is stored silently. The event is raised
            ' before the field is assigned, so a handler reading the property sees the old value.
            ' For example, after loading Name "A", setting "B" sets c_Changed, raises
            ' IsChanged(Me, "devName") while Name still returns "A", and then stores "B".
            If c_devID <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devID")
                End If

                c_devID = Value
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return c_devName
        End Get
        Set(ByVal Value As String)
            If c_devName <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devName")
                End If

                c_devName = Value
            End If
        End Set
    End Property

    Public Property Devision As Integer
        Get
            Return c_devDevision
        End Get
        Set(ByVal Value As Integer)
            If c_devDevision <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devDevision")
                End If

                c_devDevision = Value
            End If
        End Set
    End Property

    Public Property KKM As Integer
        Get
            Return c_devKKM
        End Get
        Set(ByVal Value As Integer)
            If c_devKKM <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devKKM")
                End If

                c_devKKM = Value
            End If
        End Set
    End Property

    Public Property TicketPrinter As String
        Get
            Return c_devTicketPrinter
        End Get
        Set(ByVal Value As String)
            If c_devTicketPrinter <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devTicketPrinter")
                End If

                c_devTicketPrinter = Value
            End If
        End Set
    End Property

    Public Property Camera As Integer
        Get
            Return c_devCamera
        End Get
        Set(ByVal Value As Integer)
            If c_devCamera <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devCamera")
                End If

                c_devCamera = Value
            End If
        End Set
    End Property

    Public Property Scales As String
        Get
            Return c_devScales
        End Get
        Set(ByVal Value As String)
            If c_devScales <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devScales")
                End If

                c_devScales = Value
            End If
        End Set
    End Property

    Public Property Printer As String
        Get
            Return c_devPrinter
        End Get
        Set(ByVal Value As String)
            If c_devPrinter <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devPrinter")
                End If

                c_devPrinter = Value
            End If
        End Set
    End Property

    Public Property Equaring As String
        Get
            Return c_devEquaring
        End Get
        Set(ByVal Value As String)
            If c_devEquaring <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devEquaring")
                End If

                c_devEquaring = Value
            End If
        End Set
    End Property

    Public Property EquaringName As String
        Get
            Return c_devEquaringName
        End Get
        Set(ByVal Value As String)
            If c_devEquaringName <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devEquaringName")
                End If

                c_devEquaringName = Value
            End If
        End Set
    End Property

    Public Property EquaringCont As Integer
        Get
            Return c_devEquaringCont
        End Get
        Set(ByVal Value As Integer)
            If c_devEquaringCont <> Value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "devEquaringCont")
                End If

                c_devEquaringCont = Value
            End If
        End Set
    End Property

    Public Property Monitor As Integer
        Get
            Return c_devMonitor
        End Get
        Set(ByVal Value As Integer)
            ' Unlike the other setters, this stores the value with no comparison, so it does not
            ' set c_Changed or raise IsChanged. A Monitor-only edit leaves Changed False, but Save
            ' still writes the value.
            c_devMonitor = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Copies every column by name from reader.Values into the fields without going through the
    ''' setters. It sets c_devTempID to the loaded id so a later UPDATE targets this row. Clearing
    ''' c_Loading last means later property sets are tracked.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As Session.ReaderArgs)
        c_devID = CType(reader.Values("devID"), String)
        c_devTempID = c_devID
        c_devDevision = CType(reader.Values("devDevision"), Integer)
        c_devKKM = CType(reader.Values("devKKM"), Integer)
        c_devTicketPrinter = CType(reader.Values("devTicketPrinter"), String)
        c_devCamera = CType(reader.Values("devCamera"), Integer)
        c_devName = CType(reader.Values("devName"), String)
        c_devScales = CType(reader.Values("devScales"), String)
        c_devPrinter = CType(reader.Values("devPrinter"), String)
        c_devEquaring = CType(reader.Values("devEquaring"), String)
        c_devEquaringName = CType(reader.Values("devEquaringName"), String)
        c_devEquaringCont = CType(reader.Values("devEquaringCont"), Integer)
        c_devMonitor = CType(reader.Values("devMonitor"), Integer)
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must have already moved the reader onto a row; c_IsNew stays False, so Save will
    ''' update.
    ''' </summary>
    Public Sub New(ByVal reader As Session.ReaderArgs)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As String)
        c_Loading = True
        ' An empty id means a record not yet stored, and tracking starts at once.
        If id = "" Then
            c_IsNew = True
            c_Loading = False
        Else
            ' Set before the query so the key is known even before LoadInfo runs.
            c_devTempID = id
            ' Single quotes in the id are doubled so the value stays inside the string literal.
            ' LoadInfo runs only if the reader returns a row.
            Program.Session.ExecuteReader(String.Format("SELECT * FROM [DevisionDevices] WHERE devID = '{0}'", Replace(id, "'", "''")), Sub(reader As Session.ReaderArgs)
                                                                                                                                                           If reader.Read() Then
                                                                                                                                                               LoadInfo(reader)
                                                                                                                                                           Else
                                                                                                                                                               ' When no row matches, an exception naming the id is
                                                                                                                                                               ' thrown from inside the callback.
                                                                                                                                                               Throw New Exception(String.Format("Сведения об устройстве {0} не обнаружены", id))
                                                                                                                                                           End If
                                                                                                                                                       End Sub, 60)
        End If
    End Sub

    ''' <summary>
    ''' Every column, including devID, is sent on both paths, so the whole row is written whatever
    ''' was edited. The optional connection is passed straight to Session.Execute. The function
    ''' returns True on success and otherwise throws, so it never returns False.
    ''' </summary>
    Public Function Save(Optional ByVal connection As System.Data.SqlClient.SqlConnection = Nothing) As Boolean
        Dim cmd As New SQL.classSQLCollection
        With cmd
            .Add("devID", c_devID, False)
            .Add("devDevision", c_devDevision, False)
            .Add("devKKM", c_devKKM, False)
            .Add("devTicketPrinter", c_devTicketPrinter, False)
            .Add("devCamera", c_devCamera, False)
            .Add("devName", c_devName, False)
            .Add("devScales", c_devScales, False)
            .Add("devPrinter", c_devPrinter, False)
            .Add("devEquaring", c_devEquaring, False)
            .Add("devEquaringName", c_devEquaringName, False)
            .Add("devEquaringCont", c_devEquaringCont, False)
            .Add("devMonitor", c_devMonitor, False)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            ' The INSERT text is the table name followed by whatever InsertData builds from the
            ' collection.
            sql = "INSERT INTO [DevisionDevices]" & cmd.InsertData()
            Program.Session.Execute(sql, False, connection)
            ' Success is judged by Session.LastException being Nothing after Execute, rather than
            ' by a return value.
            If (Program.Session.LastException Is Nothing) Then
                ' Clearing IsNew and syncing the key make the next Save an UPDATE of the row just
                ' inserted.
                c_IsNew = False
                c_devTempID = c_devID
                RaiseEvent Created(Me)
                Return True
            Else
                ' The session's exception is kept as the inner exception.
                Throw New Exception("Ошибка при попытке сохранить изменения в определении рабочего места", Program.Session.LastException)
            End If
        Else
            ' The WHERE clause uses the key the row was loaded or last saved with. For example, if
            ' the row was loaded as "D1" and ID was then set to "D2", this sets devID to 'D2'
            ' where devID = 'D1', renaming the row rather than adding one.
            sql = String.Format("UPDATE [DevisionDevices]{0} WHERE devID = '{1}'", cmd.UpdateData(), Replace(c_devTempID, "'", "''"))
            Program.Session.Execute(sql, False, connection)
            If (Program.Session.LastException Is Nothing) Then
                ' Syncing the key makes later saves target the renamed row, and clearing c_Changed
                ' marks the object as matching the database.
                c_devTempID = c_devID
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Throw New Exception("Ошибка при попытке сохранить изменения в определении рабочего места", Program.Session.LastException)
            End If
        End If
    End Function

End Class
