' Wraps one row of the ClientCompareActs table as an editable object that can be loaded, changed,
' saved and moved between states. A constructor takes either an open reader or an ID, where ID 0
' means a new record; both fill defaults first and then hand the row to LoadInfo. Property setters
' record edits in Changed and report them through IsChanged, except while the instance is still
' loading. Save writes the editable columns through SaveSQL, while DoOut, UnOut, MarkReturn and
' UnMarkReturn update their own columns directly and then Reload. The shared BarcodeHandler turns
' a scanned "id/version" code into an instance and opens the return-mark form for it.
Imports soldaro.pos.GlobalBarcode
Imports lordetra.ui

Public Class ClientCompareActs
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
    ''' <summary>
    ''' While True, setters store new values without setting Changed or raising IsChanged; both
    ''' constructors set it, and only the end of LoadInfo clears it.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by any setter that stores a different value outside loading; cleared only by a
    ''' successful Save.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' True only for an instance built with ID 0 until its first successful Save turns it into an
    ''' existing row.
    ''' </summary>
    Private c_IsNew As Boolean
    Private c_actID As Integer
    Public ReadOnly Property ID As Integer
        Get
            Return c_actID
        End Get
    End Property
    Public Property GUID As System.Guid
        Get
            Return c_actGUID
        End Get
        Set(value As System.Guid)
            ' The setters all follow this pattern: equal values are ignored, and IsChanged is
            ' raised with the column name before the field is assigned, so a handler that reads
            ' the property still sees the old value.
            If c_actGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actGUID")
                End If
                c_actGUID = value
            End If
        End Set
    End Property
    Private c_actGUID As System.Guid
    Public Property [Date] As Date
        Get
            Return c_actDate
        End Get
        Set(value As Date)
            If c_actDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actDate")
                End If
                c_actDate = value
            End If
        End Set
    End Property
    Private c_actDate As Date
    Public Property InNumber As String
        Get
            Return c_actInNumber
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them is
            ' not recorded as a change.
            If c_actInNumber <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actInNumber")
                End If
                c_actInNumber = value
            End If
        End Set
    End Property
    Private c_actInNumber As String
    Public Property Client As Integer
        Get
            Return c_actClient
        End Get
        Set(value As Integer)
            If c_actClient <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actClient")
                End If
                c_actClient = value
            End If
        End Set
    End Property
    Private c_actClient As Integer
    Public Property Contract As Integer
        Get
            Return c_actContract
        End Get
        Set(value As Integer)
            If c_actContract <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actContract")
                End If
                c_actContract = value
            End If
        End Set
    End Property
    Private c_actContract As Integer
    Public Property Begin As Date
        Get
            Return c_actBegin
        End Get
        Set(value As Date)
            If c_actBegin <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actBegin")
                End If
                c_actBegin = value
            End If
        End Set
    End Property
    Private c_actBegin As Date
    Public Property Ends As Date
        Get
            Return c_actEnds
        End Get
        Set(value As Date)
            If c_actEnds <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actEnds")
                End If
                c_actEnds = value
            End If
        End Set
    End Property
    Private c_actEnds As Date
    Public Property Comment As String
        Get
            Return c_actComment
        End Get
        Set(value As String)
            If c_actComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actComment")
                End If
                c_actComment = value
            End If
        End Set
    End Property
    Private c_actComment As String
    Public Property Shop As Integer
        Get
            Return c_actShop
        End Get
        Set(value As Integer)
            If c_actShop <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actShop")
                End If
                c_actShop = value
            End If
        End Set
    End Property
    Private c_actShop As Integer
    Public Property Devision As Integer
        Get
            Return c_actDevision
        End Get
        Set(value As Integer)
            If c_actDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actDevision")
                End If
                c_actDevision = value
            End If
        End Set
    End Property
    Private c_actDevision As Integer
    Public Property Author As String
        Get
            Return c_actAuthor
        End Get
        Set(value As String)
            If c_actAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actAuthor")
                End If
                c_actAuthor = value
            End If
        End Set
    End Property
    Private c_actAuthor As String
    Public Property Created As Date
        Get
            Return c_actCreated
        End Get
        Set(value As Date)
            If c_actCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actCreated")
                End If
                c_actCreated = value
            End If
        End Set
    End Property
    Private c_actCreated As Date
    Public Property Ex As System.Xml.XmlDocument
        Get
            Return c_actEx
        End Get
        Set(value As System.Xml.XmlDocument)
            ' The XML documents are compared by their markup text, not by reference, and the
            ' incoming document object replaces the stored one.
            If c_actEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actEx")
                End If
                c_actEx = value
            End If
        End Set
    End Property
    Private c_actEx As System.Xml.XmlDocument
    ''' <summary>
    ''' Works on the children of the root "data" element, creating the child on first use; for
    ''' example SetEx("note", "x") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;note&gt;x&lt;/note&gt;&lt;/data&gt;". It edits the document in place and
    ''' does not touch Changed or raise IsChanged.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If (c_actEx.Item("data").Item(name) Is Nothing) Then _
            c_actEx.Item("data").AppendChild(c_actEx.CreateElement(name))
        c_actEx.Item("data").Item(name).InnerText = value
    End Sub
    ''' <summary>
    ''' Returns def when the root has no child element with that name, otherwise the text of the
    ''' first such child.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As Object
        If (c_actEx.Item("data").Item(name) Is Nothing) Then _
            Return def
        Return c_actEx.Item("data").Item(name).InnerText
    End Function
    Public Property Outed As System.DateTime
        Get
            Return c_actOuted
        End Get
        Set(value As System.DateTime)
            If c_actOuted <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actOuted")
                End If
                c_actOuted = value
            End If
        End Set
    End Property
    Private c_actOuted As System.DateTime
    Public Property Outer As String
        Get
            Return c_actOuter
        End Get
        Set(value As String)
            If c_actOuter <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actOuter")
                End If
                c_actOuter = value
            End If
        End Set
    End Property
    Private c_actOuter As String
    Public Property Completed As Date
        Get
            Return c_actCompleted
        End Get
        Set(value As Date)
            If c_actCompleted <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actCompleted")
                End If
                c_actCompleted = value
            End If
        End Set
    End Property
    Private c_actCompleted As Date
    Public Property Completer As String
        Get
            Return c_actCompleter
        End Get
        Set(value As String)
            If c_actCompleter <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actCompleter")
                End If
                c_actCompleter = value
            End If
        End Set
    End Property
    Private c_actCompleter As String
    Public Property EndBalance As Double
        Get
            Return c_actEndBalance
        End Get
        Set(value As Double)
            If c_actEndBalance <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actEndBalance")
                End If
                c_actEndBalance = value
            End If
        End Set
    End Property
    Private c_actEndBalance As Double
    Public Property BeginBalance As Double
        Get
            Return c_actBeginBalance
        End Get
        Set(value As Double)
            If c_actBeginBalance <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actBeginBalance")
                End If
                c_actBeginBalance = value
            End If
        End Set
    End Property
    Private c_actBeginBalance As Double
    Public Property [In] As Double
        Get
            Return c_actIn
        End Get
        Set(value As Double)
            If c_actIn <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actIn")
                End If
                c_actIn = value
            End If
        End Set
    End Property
    Private c_actIn As Double
    Public Property Out As Double
        Get
            Return c_actOut
        End Get
        Set(value As Double)
            If c_actOut <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actOut")
                End If
                c_actOut = value
            End If
        End Set
    End Property
    Private c_actOut As Double
    Public Property Firm As Integer
        Get
            Return c_actFirm
        End Get
        Set(value As Integer)
            If c_actFirm <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "actFirm")
                End If
                c_actFirm = value
            End If
        End Set
    End Property
    Private c_actFirm As Integer
    ''' <summary>
    ''' The prop argument carries the column name, such as "actDate", not the property name.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    ''' <summary>
    ''' Read from the row and never written by Save; UnOut increments it in the database, and
    ''' BarcodeHandler compares it with the version in a scanned code.
    ''' </summary>
    Public ReadOnly Property Version As Integer
        Get
            Return c_actVersion
        End Get
    End Property
    Private c_actVersion As Integer
    ''' <summary>
    ''' Overwrites every field from the current row, including ID and Version, so it serves both the
    ''' constructors and Reload.
    ''' </summary>
    Private Sub LoadInfo(reader As services.SessionReader)
        c_actID = reader("actID")
        c_actGUID = reader("actGUID")
        c_actClient = reader("actClient")
        ' A NULL contract becomes 0, the same value a new record starts with.
        If Not IsDBNull(reader("actContract")) Then
            c_actContract = reader("actContract")
        Else
            c_actContract = 0
        End If
        c_actDate = reader("actDate")
        c_actInNumber = reader("actInNumber")
        c_actFirm = reader("actFirm")
        c_actVersion = reader("actVersion")
        c_actBegin = reader("actBegin")
        c_actEnds = reader("actEnds")
        c_actComment = reader("actComment")
        c_actShop = reader("actShop")
        c_actDevision = reader("actDevision")
        c_actAuthor = reader("actAuthor")
        c_actCreated = reader("actCreated")
        ' A fresh document is built on every load, so a document obtained earlier from Ex keeps
        ' its old content after Reload.
        c_actEx = New System.Xml.XmlDocument
        c_actEx.LoadXml(reader("actEx"))
        ' NULL columns become the type default through Nothing: Date.MinValue for dates, 0 for the
        ' balances and amounts, and Nothing for the strings. Completed <> Nothing is how
        ' BarcodeHandler tells whether the return was marked.
        If Not IsDBNull(reader("actOuted")) Then
            c_actOuted = reader("actOuted")
        Else
            c_actOuted = Nothing
        End If
        If Not IsDBNull(reader("actOuter")) Then
            c_actOuter = reader("actOuter")
        Else
            c_actOuter = Nothing
        End If
        If Not IsDBNull(reader("actCompleted")) Then
            c_actCompleted = reader("actCompleted")
        Else
            c_actCompleted = Nothing
        End If
        If Not IsDBNull(reader("actCompleter")) Then
            c_actCompleter = reader("actCompleter")
        Else
            c_actCompleter = Nothing
        End If
        If Not IsDBNull(reader("actEndBalance")) Then
            c_actEndBalance = reader("actEndBalance")
        Else
            c_actEndBalance = Nothing
        End If
        If Not IsDBNull(reader("actBeginBalance")) Then
            c_actBeginBalance = reader("actBeginBalance")
        Else
            c_actBeginBalance = Nothing
        End If
        If Not IsDBNull(reader("actIn")) Then
            c_actIn = reader("actIn")
        Else
            c_actIn = Nothing
        End If
        If Not IsDBNull(reader("actOut")) Then
            c_actOut = reader("actOut")
        Else
            c_actOut = Nothing
        End If
        ' Change tracking starts only after a row has been loaded.
        c_Loading = False
    End Sub
    ''' <summary>
    ''' The defaults below are all replaced by LoadInfo, so the reader must already be positioned on
    ''' a row that has every column LoadInfo reads.
    ''' </summary>
    Public Sub New(reader As services.SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_actGUID = System.Guid.NewGuid
        c_actDate = Nothing
        c_actInNumber = ""
        c_actClient = 0
        c_actContract = 0
        c_actBegin = Today
        c_actEnds = Today
        c_actComment = ""
        ' New records take the shop and division from the current division and the author from the
        ' current login.
        c_actShop = DevisionServices.CurrentDevision.Warehouse
        c_actDevision = DevisionServices.CurrentDevision.ID
        c_actAuthor = Program.Session.CurrentLogin.Login
        c_actCreated = Now
        c_actOuted = Nothing
        c_actOuter = Nothing
        c_actCompleted = Nothing
        c_actCompleter = Nothing
        c_actEndBalance = Nothing
        c_actBeginBalance = Nothing
        c_actIn = Nothing
        c_actOut = Nothing
        c_actFirm = 0

        c_actVersion = 0
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' When id is not 0 and no row matches, LoadInfo never runs, so ID stays 0; BarcodeHandler
    ''' relies on that to detect a deleted record.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_actGUID = System.Guid.NewGuid
        c_actDate = Nothing
        c_actInNumber = ""
        c_actClient = 0
        c_actContract = 0
        c_actBegin = Today
        c_actEnds = Today
        c_actComment = ""
        c_actShop = DevisionServices.CurrentDevision.Warehouse
        c_actDevision = DevisionServices.CurrentDevision.ID
        c_actAuthor = Program.Session.CurrentLogin.Login
        c_actCreated = Now
        c_actOuted = Nothing
        c_actOuter = Nothing
        c_actCompleted = Nothing
        c_actCompleter = Nothing
        c_actEndBalance = Nothing
        c_actBeginBalance = Nothing
        c_actIn = Nothing
        c_actOut = Nothing
        c_actFirm = 0
        c_actVersion = 0
        If id = 0 Then
            c_IsNew = True
            ' A new record starts with an empty "<data />" root so that SetEx and GetEx can find
            ' the "data" element.
            c_actEx = New System.Xml.XmlDocument
            c_actEx.LoadXml("<data />")
        Else
            ' The optional connection is passed on to the session, so the read can run on a
            ' connection the caller supplies.
            Dim r As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [ClientCompareActs] WHERE actID = " & id, False, connection)
            If (r.Read) Then LoadInfo(r)
            r.Close()
        End If
    End Sub
    ''' <summary>
    ''' A new record has no row to read yet, so nothing happens; otherwise the row is read again,
    ''' picking up columns changed by the server.
    ''' </summary>
    Public Sub Reload()
        If IsNew Then Return
        Dim r As services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [ClientCompareActs] WHERE actID = " & c_actID, False, Nothing)
        If (r.Read) Then LoadInfo(r)
        r.Close()
    End Sub
    ''' <summary>
    ''' The SQL is built before the branch because SaveSQL chooses INSERT or UPDATE from the same
    ''' IsNew flag. Success is judged only by Session.LastException after the call.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' For a new record the statement ends in a SELECT of the identity value, so the scalar
            ' result becomes the new ID.
            c_actID = Program.Session.ExecuteScalar(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                ' IsNew is cleared only on success, so after a failure the next Save tries the
                ' INSERT again.
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Only the editable columns are written; Author, Created, Version and the out, completion,
    ''' balance and amount columns are left to the database or to the state methods below.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim l As New services.SQL.classSQLCollection
        With l
            .Add("actGUID", c_actGUID, False)
            .Add("actDate", c_actDate, False)
            .Add("actInNumber", c_actInNumber, False)
            .Add("actClient", c_actClient, False)
            .Add("actContract", c_actContract, False)
            .Add("actBegin", c_actBegin, False)
            .Add("actEnds", c_actEnds, False)
            .Add("actComment", c_actComment, False)
            .Add("actFirm", c_actFirm, False)
            .Add("actShop", c_actShop, False)
            .Add("actDevision", c_actDevision, False)
            ' The extra data is stored as the XML markup text of the document.
            .Add("actEx", c_actEx.InnerXml, False)
        End With
        Dim f As String = ""
        If c_IsNew Then
            f = "INSERT INTO [ClientCompareActs]" & l.InsertData() & " SELECT @@IDENTITY"
        Else
            ' Existing rows are addressed by the ID loaded from the database.
            f = "UPDATE [ClientCompareActs]" & l.UpdateData() & " WHERE actID = " & c_actID
        End If
        Return f
    End Function
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)
    ''' <summary>
    ''' Opens the editing form for this same instance, so edits made there show up on this object.
    ''' </summary>
    Public Sub Open()
        Dim f As New frmClientComareAct()
        f.Open(Me)
    End Sub
    ''' <summary>
    ''' Raised only after the state update succeeded and the row was reloaded.
    ''' </summary>
    Public Event OutStateChanged()
    Public Event ReturnStateChanged()
    ''' <summary>
    ''' getdate() and suser_sname() are evaluated by SQL Server, so the time and login stored are
    ''' the server's, not the client's; Reload then copies them into Outed and Outer.
    ''' </summary>
    Public Sub DoOut()
        Dim s As New services.SQL.classSQLCollection
        With s
            .Add("[actOuted]", "getdate()", True)
            .Add("[actOuter]", "suser_sname()", True)
        End With
        Program.Session.Execute("update [dbo].[ClientCompareActs] " & s.UpdateData & " where actID = " & ID, False, Nothing)
        If (Program.Session.LastException Is Nothing) Then
            Reload()
            RaiseEvent OutStateChanged()
        End If
    End Sub
    Public Sub UnOut()
        Dim s As New services.SQL.classSQLCollection
        With s
            .Add("[actOuted]", "null", True)
            .Add("[actOuter]", "null", True)
            ' Bumping the version makes every code printed before this call fail the version check
            ' in BarcodeHandler.
            .Add("[actVersion]", "[actVersion] + 1", True)
        End With
        Program.Session.Execute("update [dbo].[ClientCompareActs] " & s.UpdateData & " where actID = " & ID, False, Nothing)
        If (Program.Session.LastException Is Nothing) Then
            Reload()
            RaiseEvent OutStateChanged()
        End If
    End Sub
    ''' <summary>
    ''' Stamps the completion date and login on the server and reloads, so Completed stops being the
    ''' default date.
    ''' </summary>
    Public Sub MarkReturn()
        Dim s As New services.SQL.classSQLCollection
        With s
            .Add("[actCompleted]", "getdate()", True)
            .Add("[actCompleter]", "suser_sname()", True)
        End With
        Program.Session.Execute("update [dbo].[ClientCompareActs] " & s.UpdateData & " where actID = " & ID, False, Nothing)
        If (Program.Session.LastException Is Nothing) Then
            Reload()
            RaiseEvent ReturnStateChanged()
        End If
    End Sub
    ''' <summary>
    ''' Clears the completion columns but leaves the version alone, so earlier printed codes pass
    ''' the version check again.
    ''' </summary>
    Public Sub UnMarkReturn()
        Dim s As New services.SQL.classSQLCollection
        With s
            .Add("[actCompleted]", "null", True)
            .Add("[actCompleter]", "null", True)
        End With
        Program.Session.Execute("update [dbo].[ClientCompareActs] " & s.UpdateData & " where actID = " & ID, False, Nothing)
        If (Program.Session.LastException Is Nothing) Then
            Reload()
            RaiseEvent ReturnStateChanged()
        End If
    End Sub
    ''' <summary>
    ''' Shared across all instances; it stops a second scan from being handled while one is still
    ''' being processed.
    ''' </summary>
    Private Shared c_working As Boolean = False
    Public Shared Sub BarcodeHandler(bc As BarcodeDataEventArgs)
        ' Scans that arrive while a previous one is in progress are dropped, not queued.
        If c_working Then Exit Sub
        c_working = True
        Try
        ' Only the text after the last ':' is used, or the whole code when there is none; for
        ' "ACT:125/3" this gives "125/3".
        Dim v As String = bc.Barcode.Split(":"c).Last()
        Dim x() As String = v.Split("/"c)
        ' Exactly two parts are required, so "125/3" gives id 125 and version 3, while "125" or
        ' "125/3/1" is ignored and left unhandled.
        If x.Length = 2 Then
            ' Val reads only a leading number, so a non-numeric part gives 0 and the scan is left
            ' for other handlers.
            Dim id As Integer = CInt(Val(x(0)))
            If id > 0 Then
                ' The scan is claimed as soon as the id is positive, even if one of the checks
                ' below then shows an error.
                bc.Handled = True
                Dim vers As Integer = CInt(Val(x(1)))
                ' Loads the row again for each scan; an ID of 0 afterwards means no row matched.
                Dim vc As New ClientCompareActs(id, Nothing)
                If vc.ID = 0 Then
                    UI.Error("Данный акт сверки был удален.", Nothing)
                ElseIf vc.Version <> vers Then
                    UI.Error("Данный акт сверки был аннулирован. Установить отметку о получении подписанного экземпляра по данному бланку не возможно.", Nothing)
                ElseIf vc.Completed <> Nothing Then
                    UI.Error("Данный акт сверки уже отмечен как подписанный.", Nothing)
                Else
                    ' The form is created through Invoke on the primary window so that it runs on
                    ' that window's UI thread instead of the thread that raised the scan.
                    pos.Program.PrimaryWindow.Invoke(New MethodInvoker(Sub()
                                                                           Dim f As New frmClientCompareActReturnMark()
                                                                           f.Open(vc)
                                                                       End Sub))
                End If
            End If
        End If
        Finally
            ' Reset in Finally so that an exception while handling one scan does not block all
            ' later scans.
            c_working = False
        End Try
    End Sub
End Class
