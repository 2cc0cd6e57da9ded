Imports System.Xml
Imports System.Data.SqlClient
Imports System.Collections.Specialized

''' <summary>
''' One cash-desk operation (CashOutputs row, out* columns). Type selects its CashExType; posting
''' (Accept) lets the OnAccept handlers queue their statements and runs them with the posting mark.
''' </summary>
Public Class CashOutputs
    ''' <summary>
    ''' Carries one posting or unposting to every handler. Handlers add SQL statements to sqls,
    ''' record failures in exceptions, or set cancel. SetAccepted runs the collected statements only
    ''' when no handler cancelled or reported an exception.
    ''' </summary>
    Public Class AcceptArgs
        Public operation As CashOutputs
        Public sqls As New StringCollection
        Public exceptions As New List(Of Exception)
        Public cancel As Boolean
    End Class
    ''' <summary>
    ''' OnAccept and OnUnAccept are Shared, so a handler attached once sees every operation's
    ''' posting. AcceptChanged is per instance and is raised only after the statements ran and the
    ''' row was read back.
    ''' </summary>
    Public Shared Event OnAccept(e As AcceptArgs)
    Public Shared Event OnUnAccept(e As AcceptArgs)
    Public Event AcceptChanged()

    ''' <summary>
    ''' True until the row has been inserted or loaded. It chooses INSERT or UPDATE in SaveSQL, and
    ''' while it is True Reload reads nothing.
    ''' </summary>
    Private c_IsNew As Boolean
    Public Property ID As Integer
    Public Property GUID As Guid = Guid.NewGuid()
    Public Property Type As Integer
    Public Property Summ As Double
    Public Property Comment As String = ""
    Public Property Contract As Integer
    ''' <summary>
    ''' These defaults come from the current division and device when the object is built. Loading a
    ''' row overwrites them.
    ''' </summary>
    Public Property Devision As Integer = DevisionServices.CurrentDevision.ID
    Public Property CreateDate As Date = Now
    ''' <summary>
    ''' Nothing (Date.MinValue) means not posted, and IsCompleted compares against it. SaveSQL never
    ''' writes outApply; only the statements of SetAccepted set or clear it.
    ''' </summary>
    Public Property Apply As Date = Nothing
    Public Property Link As Guid = Guid.Empty
    Public Property Locked As Boolean
    Public Property KKM As Integer = DevisionServices.CurrentDevice.KKM
    Public Property DDS As Integer
    ''' <summary>
    ''' Extra named values live as child elements of a &lt;data&gt; root. Every constructor loads
    ''' "&lt;data /&gt;" first so that SetEx and GetEx always find the root.
    ''' </summary>
    Public Property Ex As New XmlDocument

    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property IsCompleted As Boolean
        Get
            Return Apply <> Nothing
        End Get
    End Property
    ''' <summary>An operation sent to the fiscal register is locked against change.</summary>
    Public ReadOnly Property IsFiscalised As Boolean
        Get
            Return Locked
        End Get
    End Property

    Public Sub New()
        Me.New(0, Nothing)
    End Sub
    ''' <summary>
    ''' A nonzero id reads the row at once. If no row matches, c_IsNew stays False, ID keeps the
    ''' given value and the other fields keep their defaults.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        Ex.LoadXml("<data />")
        If id = 0 Then
            c_IsNew = True
        Else
            Me.ID = id
            Reload(connection)
        End If
    End Sub
    Public Sub New(reader As SessionReader)
        Ex.LoadXml("<data />")
        LoadInfo(reader)
    End Sub

    Public Sub Reload(Optional connection As SqlConnection = Nothing)
        If c_IsNew Then Return
        ' The row is read by outID through the optional connection. A Nothing reader means the
        ' query failed, and the fields stay as they were.
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [CashOutputs] where outID = " & ID, False, connection)
        If r Is Nothing Then Return
        If r.Read Then LoadInfo(r)
        r.Close()
    End Sub

    Private Sub LoadInfo(r As SessionReader)
        ' n gives the default when a column is DBNull. outID, outGUID and outType are read
        ' directly, so those columns must hold values.
        Dim n = Function(c As String, d As Object) If(IsDBNull(r(c)), d, r(c))
        ID = r("outID")
        GUID = r("outGUID")
        Type = r("outType")
        Summ = n("outSumm", 0)
        Comment = n("outComment", "")
        Contract = n("outContract", 0)
        Devision = n("outDevision", 0)
        CreateDate = n("outCreated", Now)
        Apply = n("outApply", Nothing)
        Link = n("outLink", Guid.Empty)
        Locked = n("outLocked", False)
        KKM = n("outKKM", 0)
        DDS = n("outDDS", 0)
        ' A null outEx gives an empty <data> document, so Ex never loses its root after a load.
        Ex.LoadXml(n("outEx", "<data />"))
        c_IsNew = False
    End Sub

    ''' <summary>
    ''' Creates the element on first use, so each name appears once under &lt;data&gt; and a later
    ''' SetEx overwrites its text.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If Ex("data")(name) Is Nothing Then Ex("data").AppendChild(Ex.CreateElement(name))
        Ex("data")(name).InnerText = value
    End Sub
    Public Function GetEx(name As String, Optional def As String = "") As String
        If Ex("data")(name) Is Nothing Then Return def
        Return Ex("data")(name).InnerText
    End Function

    ''' <summary>
    ''' The statement is built from current field values. Summ is rounded to two decimals with
    ''' Math.Round, so 99.999 is stored as 100. outApply is left out on purpose, so saving never
    ''' changes the posting mark.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim v As New soldaro.services.SQL.classSQLCollection
        With v
            .Add("outGUID", GUID)
            .Add("outType", Type)
            .Add("outSumm", Math.Round(Summ, 2))
            .Add("outComment", Comment)
            .Add("outContract", Contract)
            .Add("outDevision", Devision)
            .Add("outCreated", CreateDate)
            ' An unset Link is written as Nothing rather than as the Guid value. CObj makes both
            ' branches Object.
            .Add("outLink", If(Link = Guid.Empty, Nothing, CObj(Link)))
            .Add("outLocked", Locked)
            .Add("outKKM", KKM)
            .Add("outDDS", DDS)
            .Add("outEx", Ex.InnerXml)
        End With
        If c_IsNew Then Return "INSERT INTO [CashOutputs] " & v.InsertData()
        Return "UPDATE [CashOutputs] " & v.UpdateData() & " WHERE outID = " & ID
    End Function

    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        If c_IsNew Then
            ' The insert and "select @@identity" run as one batch, so the scalar returned is the
            ' outID of the new row.
            Dim nid = Program.Session.ExecuteScalar(SaveSQL() & vbNewLine & "select @@identity", False, connection)
            ' On failure c_IsNew stays True, so a later Save tries the INSERT again.
            If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
            ID = CInt(nid)
            c_IsNew = False
            Return True
        End If
        Program.Session.Execute(SaveSQL(), False, connection)
        Return Program.Session.LastException Is Nothing
    End Function

    Public Function Accept() As Boolean
        Return SetAccepted(True)
    End Function
    Public Function UnAccept() As Boolean
        Return SetAccepted(False)
    End Function

    ''' <summary>
    ''' An unsaved operation is saved first so handlers get a real ID and GUID. Reload then takes
    ''' the posting state from the database, and a request for the state it already has returns True
    ''' without raising any event.
    ''' </summary>
    Private Function SetAccepted(value As Boolean) As Boolean
        If c_IsNew AndAlso Not Save() Then UI.Error(Program.Session.LastException) : Return False
        Reload()
        If IsCompleted = value Then Return True
        Dim e As New AcceptArgs With {.operation = Me}
        If value Then RaiseEvent OnAccept(e) Else RaiseEvent OnUnAccept(e)
        If e.cancel OrElse e.exceptions.Count > 0 Then
            frmCompleteErrors.ShowErrors(e.exceptions)
            Return False
        End If
        ' The class's own statements are appended after the handlers'. Posting sets outApply and
        ' outApplyer on the server. Unposting first deletes the MoneyIO and MoneyIOInternal rows
        ' linked by this GUID, then clears the mark.
        If value Then
            e.sqls.Add("update [CashOutputs] set outApply = getdate(), outApplyer = suser_sname() where outID = " & ID)
        Else
            e.sqls.Add("delete from [MoneyIO] where pioLink = '" & GUID.ToString & "'")
            e.sqls.Add("delete from [MoneyIOInternal] where iioLink = '" & GUID.ToString & "'")
            e.sqls.Add("update [CashOutputs] set outApply = null, outApplyer = null where outID = " & ID)
        End If
        If Not Program.Session.ExecuteCollection(e.sqls) Then
            UI.Error(Program.Session.LastException)
            Return False
        End If
        ' Read back so that Apply holds the server's getdate() value before listeners of
        ' AcceptChanged look at IsCompleted.
        Reload()
        RaiseEvent AcceptChanged()
        Return True
    End Function
End Class
