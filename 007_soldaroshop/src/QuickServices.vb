Imports System.Data.SqlClient

''' <summary>
''' Express services sold with an order: the service (QuickServices, one per order), its works
''' (QuickServiceEntrys) from the catalogue (QuickServiceWorks), done by the shop's own workers or
''' by a partner (QuickServicePartners) who proves the job with the service's PIN.
''' </summary>
Public Class QuickServices
    ''' <summary>
    ''' Values that Complete writes. CarRun goes to qsCarRun. Worker goes to qsWorker and to every
    ''' work of the service that has no discard date.
    ''' </summary>
    Public Class CompleteArgs
        Public CarRun As Integer
        Public Worker As Integer
    End Class
    ''' <summary>
    ''' WorkAdd and WorkRemove fire only after the database change succeeds, so listeners see the
    ''' list as it is stored. ServiceCompleted fires after Complete has reloaded the row.
    ''' </summary>
    Public Event WorkAdd(we As QuickServiceEntry)
    Public Event WorkRemove(we As QuickServiceEntry)
    Public Event ServiceCompleted(qs As QuickServices)

    ''' <summary>
    ''' True when the object was built with id 0. Save then inserts instead of updating, and it
    ''' clears the flag once the new qsID is known.
    ''' </summary>
    Private c_IsNew As Boolean
    Public Property ID As Integer
    Public Property Order As Integer
    Public Property Devision As Integer
    Public Property Partner As Integer
    Public Property PIN As Integer
    Public Property CarRun As Integer
    Public Property Worker As Integer
    ''' <summary>
    ''' Nothing here is the default Date value, and IsCompleted treats exactly that value as not
    ''' completed.
    ''' </summary>
    Public Property Completed As Date = Nothing
    Public ReadOnly Property Works As New List(Of QuickServiceEntry)
    Public ReadOnly Property IsCompleted As Boolean
        Get
            Return Completed <> Nothing
        End Get
    End Property

    ''' <summary>
    ''' An id of 0 builds an unsaved service without touching the database. Any other id loads the
    ''' row at once, over the given connection if one is passed.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        If id = 0 Then c_IsNew = True : Return
        Me.ID = id
        Reload(connection)
    End Sub

    Public Shared Function GetFromOrder(orderid As Integer) As QuickServices
        ' With top 1, only the first matching row counts, and the function returns Nothing when
        ' the order has no service.
        Dim id = Program.Session.ExecuteScalar("select top 1 qsID from [QuickServices] where qsOrder = " & orderid, False, Nothing)
        If id Is Nothing OrElse IsDBNull(id) Then Return Nothing
        Return New QuickServices(CInt(id), Nothing)
    End Function

    Public Sub Reload(Optional connection As SqlConnection = Nothing)
        ' If no row matches qsID, the properties keep their current values.
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [QuickServices] where qsID = " & ID, False, connection)
        If r Is Nothing Then Return
        If r.Read Then
            Order = r("qsOrder") : Devision = r("qsDevision") : Partner = DatabaseServices.IsNull(r("qsPartner"), 0)
            PIN = DatabaseServices.IsNull(r("qsPIN"), 0) : CarRun = DatabaseServices.IsNull(r("qsCarRun"), 0)
            Worker = DatabaseServices.IsNull(r("qsWorker"), 0) : Completed = DatabaseServices.IsNull(r("qsCompleted"), Nothing)
        End If
        r.Close()
    End Sub

    ''' <summary>
    ''' Writes every field except qsCompleted, which only Complete sets. Returns False when the
    ''' session records an exception or the insert yields no identity.
    ''' </summary>
    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        Dim v As New soldaro.services.SQL.classSQLCollection
        v.Add("qsOrder", Order) : v.Add("qsDevision", Devision) : v.Add("qsPartner", Partner)
        v.Add("qsPIN", PIN) : v.Add("qsCarRun", CarRun) : v.Add("qsWorker", Worker)
        If c_IsNew Then
            ' The select @@identity in the same batch returns the id that the insert generated.
            ' For example, 57 becomes ID, and later saves update that row.
            Dim nid = Program.Session.ExecuteScalar("INSERT INTO [QuickServices] " & v.InsertData() & vbNewLine & "select @@identity", False, connection)
            If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
            ID = CInt(nid) : c_IsNew = False
            Return True
        End If
        Program.Session.Execute("UPDATE [QuickServices] " & v.UpdateData() & " WHERE qsID = " & ID, False, connection)
        Return Program.Session.LastException Is Nothing
    End Function

    Public Sub FillItems()
        ' Clearing first means repeated calls do not duplicate entries. Ordering by qseID keeps
        ' the works in the order they were added, and a failed query leaves the list empty.
        Works.Clear()
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [QuickServiceEntrys] where qseService = " & ID & " order by qseID", False, Nothing)
        If r Is Nothing Then Return
        While r.Read
            Works.Add(New QuickServiceEntry(r))
        End While
        r.Close()
    End Sub

    Public Function HasWork(workid As Integer) As Boolean
        ' Only works without a discard date count, so a discarded entry of the same work does not
        ' block adding that work again.
        Return Works.Any(Function(w) w.Work = workid AndAlso w.Discard = Date.MinValue)
    End Function

    Public Function AddWork(w As QuickServiceWorks, gui As Boolean) As Boolean
        Dim e As New QuickServiceEntry With {.Service = ID, .Work = w.ID}
        ' The entry is stored before it joins Works, so a failed save leaves the list unchanged
        ' and fires no event. The gui argument decides whether the error is shown.
        If Not e.Save() Then
            If gui Then UI.Error(Program.Session.LastException)
            Return False
        End If
        Works.Add(e)
        RaiseEvent WorkAdd(e)
        Return True
    End Function

    Public Function RemoveWork(e As QuickServiceEntry, gui As Boolean) As Boolean
        ' The row is deleted outright rather than given a discard date.
        Program.Session.Execute("delete from [QuickServiceEntrys] where qseID = " & e.ID, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then
            If gui Then UI.Error(Program.Session.LastException)
            Return False
        End If
        ' List removal is by reference, so e must be the same instance that Works holds.
        Works.Remove(e)
        RaiseEvent WorkRemove(e)
        Return True
    End Function

    ''' <summary>Closes the service with the car's run and the worker who did the works.</summary>
    Public Function Complete(a As CompleteArgs) As Boolean
        ' Both updates run as one batch. The header gets the car run, the worker and the server's
        ' current time, and the worker is copied onto every work without a discard date.
        Program.Session.Execute(String.Format("update [QuickServices] set qsCarRun = {0}, qsWorker = {1}, qsCompleted = getdate() where qsID = {2}" & vbNewLine &
                                              "update [QuickServiceEntrys] set qseWorker = {1} where qseService = {2} and qseDiscard is null", a.CarRun, a.Worker, ID), False, Nothing)
        ' Unlike AddWork and RemoveWork, this method always shows the error.
        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException) : Return False
        ' Reloading brings in the qsCompleted time the server set, before ServiceCompleted fires.
        Reload()
        RaiseEvent ServiceCompleted(Me)
        Return True
    End Function

    ''' <summary>Barcode command "QS": opens the order of the scanned service.</summary>
    Public Shared Sub OpenQS(e As GlobalBarcode.BarcodeDataEventArgs)
        ' The scan is claimed even when no order ends up opening.
        e.Handled = True
        ' The id is the text after the last colon, so "QS:125" gives 125. Text that Val cannot
        ' read gives 0, which builds an empty service with Order 0, so nothing opens.
        Dim qs As New QuickServices(CInt(Val(e.Barcode.Split(":"c).Last)), Nothing)
        If qs.Order > 0 Then
            Dim o As New Order(qs.Order, Nothing)
            ' Opens only an order that IsNew reports as already existing.
            If Not o.IsNew Then o.OpenMe()
        End If
    End Sub
End Class

''' <summary>
''' One work inside a service. A Discard value other than Date.MinValue marks the work as discarded.
''' </summary>
Public Class QuickServiceEntry
    Public Property ID As Integer
    Public Property Service As Integer
    Public Property Work As Integer
    Public Property Worker As Integer
    Public Property Discard As Date = Date.MinValue
    Public Property DiscardReason As String = ""

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Reads the current row of an already advanced reader. The caller keeps moving and closing the
    ''' reader.
    ''' </summary>
    Public Sub New(r As SessionReader)
        ID = r("qseID") : Service = r("qseService") : Work = r("qseWork")
        Worker = DatabaseServices.IsNull(r("qseWorker"), 0)
        Discard = DatabaseServices.IsNull(r("qseDiscard"), Date.MinValue)
        DiscardReason = DatabaseServices.IsNull(r("qseDiscardReason"), "")
    End Sub
    ''' <summary>
    ''' Always inserts and writes only the service and the work. The worker is filled in later by
    ''' QuickServices.Complete, and the discard fields are not written here.
    ''' </summary>
    Public Function Save() As Boolean
        Dim nid = Program.Session.ExecuteScalar(String.Format("INSERT INTO [QuickServiceEntrys] (qseService, qseWork) VALUES ({0}, {1})" & vbNewLine & "select @@identity", Service, Work), False, Nothing)
        If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
        ID = CInt(nid)
        Return True
    End Function
End Class

Public Class QuickServiceWorks
    Public Property ID As Integer
    Public Property Title As String
    Public Property Duration As Integer
    ''' <summary>Semicolon-separated parts of order line names the work fits.</summary>
    Public Property Filter As String

    ''' <summary>
    ''' Returns the whole catalogue sorted by title, or an empty list if the query fails. A missing
    ''' duration becomes 0 and a missing filter becomes empty text.
    ''' </summary>
    Public Shared Function GetWorks() As List(Of QuickServiceWorks)
        Dim res As New List(Of QuickServiceWorks)
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [QuickServiceWorks] order by qswTitle", False, Nothing)
        If r Is Nothing Then Return res
        While r.Read
            res.Add(New QuickServiceWorks With {.ID = r("qswID"), .Title = r("qswTitle"), .Duration = DatabaseServices.IsNull(r("qswDuration"), 0), .Filter = DatabaseServices.IsNull(r("qswFilter"), "")})
        End While
        r.Close()
        Return res
    End Function
End Class

Public Class QuickServicePartners
    ''' <summary>
    ''' Same pattern as QuickServices: set only for id 0, it makes Save insert and is cleared after
    ''' the new id arrives.
    ''' </summary>
    Private c_IsNew As Boolean
    Public Property ID As Integer
    Public Property Title As String = ""
    Public Property Name As String = ""
    Public Property OGRN As String = ""
    Public Property Address As String = ""
    Public Property Phone As String = ""
    Public Property Email As String = ""
    Public Property Site As String = ""
    Public Property Active As Boolean = True
    Public Property Contract As Integer

    ''' <summary>
    ''' An id of 0 marks a new partner for Save to insert. Otherwise the row is read at once; if
    ''' none matches, the defaults remain and ID stays 0.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        If id = 0 Then c_IsNew = True : Return
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [QuickServicePartners] where qspID = " & id, False, connection)
        If r Is Nothing Then Return
        If r.Read Then
            Me.ID = r("qspID") : Title = r("qspTitle")
            Name = DatabaseServices.IsNull(r("qspName"), "") : OGRN = DatabaseServices.IsNull(r("qspOGRN"), "")
            Address = DatabaseServices.IsNull(r("qspAddress"), "") : Phone = DatabaseServices.IsNull(r("qspPhone"), "")
            Email = DatabaseServices.IsNull(r("qspEmail"), "") : Site = DatabaseServices.IsNull(r("qspSite"), "")
            ' qspActive is read without a null fallback, unlike the optional text columns around
            ' it.
            Active = r("qspActive") : Contract = DatabaseServices.IsNull(r("qspContract"), 0)
        End If
        r.Close()
    End Sub

    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        Dim v As New soldaro.services.SQL.classSQLCollection
        v.Add("qspTitle", Title) : v.Add("qspName", Name) : v.Add("qspOGRN", OGRN) : v.Add("qspAddress", Address)
        v.Add("qspPhone", Phone) : v.Add("qspEmail", Email) : v.Add("qspSite", Site) : v.Add("qspActive", Active) : v.Add("qspContract", Contract)
        If c_IsNew Then
            Dim nid = Program.Session.ExecuteScalar("INSERT INTO [QuickServicePartners] " & v.InsertData() & vbNewLine & "select @@identity", False, connection)
            If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
            ID = CInt(nid) : c_IsNew = False
            Return True
        End If
        Program.Session.Execute("UPDATE [QuickServicePartners] " & v.UpdateData() & " WHERE qspID = " & ID, False, connection)
        Return Program.Session.LastException Is Nothing
    End Function

    ''' <summary>
    ''' Lists that display objects through ToString show the partner's title.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Title
    End Function
End Class

''' <summary>A worker marked as taking part in the works of an order line.</summary>
Public Class QuickWorksWorkers
    Public Property ID As Integer
    Public Property OrderEntry As Integer
    Public Property Worker As String

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Sets only the id, which is enough for Remove to delete the row.
    ''' </summary>
    Public Sub New(id As Integer)
        Me.ID = id
    End Sub
    Public Function Save() As Boolean
        ' Worker is text, so it passes through GetSQLLikeValue before it goes into the statement.
        ' The new id comes back from @@identity in the same batch.
        Dim nid = Program.Session.ExecuteScalar("INSERT INTO [QuickWorksWorkers] (qwrkOrderEntry, qwrkWorker) VALUES (" & OrderEntry & ", " &
                                                soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(Worker) & ")" & vbNewLine & "select @@identity", False, Nothing)
        If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
        ID = CInt(nid)
        Return True
    End Function
    Public Function Remove() As Boolean
        ' Deletes by ID, so the object must carry an id from Save or from the constructor.
        Program.Session.Execute("delete from [QuickWorksWorkers] where qwrkID = " & ID, False, Nothing)
        Return Program.Session.LastException Is Nothing
    End Function
End Class
