' Holds one bank document row and its entries, reading and writing the BankDocument table through
' Program.Session. An instance comes from an open reader or from an ID, where ID 0 marks a new
' unsaved document. The first Save inserts the row and takes the new identity as its ID, and later
' Saves update that row. Setters record changes only after loading has finished. Failures show up
' through Session.LastException rather than as exceptions.
Imports soldaro.services.SQL
Imports soldaro.services
Public Class BankDocument
    ''' <summary>
    ''' Stays True until LoadInfo runs, so on a document built with ID 0, or whose ID found no row,
    ''' setters never mark it changed or raise IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_bdcID As Integer
    Private c_bdcGUID As Guid = Guid.NewGuid
    Private c_bdcDate As Date = Today
    Private c_bdcCreated As Date = Now
    Private c_bdcAuthor As String = Program.Session.CurrentLogin.Login
    Private c_bdcRS As Integer = 0
    Private c_bdcType As Integer = 0
    ''' <summary>
    ''' Nothing here is Date's default value, which IsAccepted treats as "not accepted".
    ''' </summary>
    Private c_bdcAccpted As Date = Nothing
    ''' <summary>
    ''' Keyed by each entry's ID and filled only by RefreshItems.
    ''' </summary>
    Private c_items As New Collection

    Public Event IsChanged(sender As Object, prop As String)
    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)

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
    ''' Collection lookup by key, so an unknown id throws instead of returning Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(id As String) As BankDocumentEntry
        Get
            Return c_items(id)
        End Get
    End Property

    Public ReadOnly Property Items As Collection
        Get
            Return c_items
        End Get
    End Property

    Public Property Type As Integer
        Get
            Return c_bdcType
        End Get
        Set(value As Integer)
            ' Equal values are ignored, so reassigning the current value raises no event. The same
            ' pattern is used by every setter below.
            If c_bdcType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bdcType")
                End If
                c_bdcType = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Deletes all stored entries of this document. The local list is emptied only if the delete
    ''' reported no exception. A new document has nothing stored and returns True at once.
    ''' </summary>
    Public Function Clear() As Boolean
        If IsNew Then Return True
        Program.Session.Execute("delete from [dbo].[BankDocumentEntry] where [bioDocument] = " & Me.ID, False, Nothing)
        If Program.Session.LastException Is Nothing Then
            c_items.Clear()
            Return True
        End If
        ' In a Boolean function, Nothing converts to False.
        Return Nothing
    End Function

    ''' <summary>
    ''' Copies one bank statement line into a new stored entry and returns that entry's Save result.
    ''' The entry is not placed in Items here.
    ''' </summary>
    Public Function AddItem(bi As ClientBank.BankItem) As Boolean
        Dim bc As BankDocumentEntry
        ' An entry needs this document's ID, which exists only after the insert, so a new document
        ' is saved first and a failed save aborts with False.
        If IsNew Then
            If Not Save() Then Return Nothing
        End If
        bc = New BankDocumentEntry(0, Nothing)
        With bc
            .Document = Me.ID
            .PayNumber = bi.ID
            .PayDate = bi.PayDate
            .PaySumm = bi.PaySumm
            .PayDescription = bi.PayDescription
            .PayerINN = bi.PayerINN
            .PayerKPP = bi.PayerKPP
            .PayerRS = bi.PayerRS
            .PayerTitle = bi.PayerTitle
            .DestINN = bi.DestinationINN
            .DestRS = bi.DestinationRS
            ' A contract is assigned only when the lookup returns exactly one match. With none or
            ' several, AssignedContract is left as the new entry had it.
            Dim cl = shop.ClientBank.GetContract(bi)
            If Not cl Is Nothing Then
                If cl.Count = 1 Then
                    .AssignedContract = cl.Item(0).ID
                ElseIf cl.Count > 1 Then

                End If
            End If
            Return .Save(Nothing)
        End With
    End Function

    ''' <summary>
    ''' Replaces Items with the stored entries of this document, joined to their contract and client
    ''' rows. A new document has none, so it returns True without a query.
    ''' </summary>
    Public Function RefreshItems() As Boolean
        If c_IsNew Then Return True
        Dim reader = Program.Session.ExecuteReader("select * from [dbo].[BankDocumentEntry] " _
                                                   & " left outer join Contract on contID = bioAssignedContract " _
                                                   & " left outer join Clients on clID = contClient " _
                                                   & " where bioDocument = " & c_bdcID, False, Nothing)
        Dim item As BankDocumentEntry
        c_items.Clear()
        While reader.Read()
            item = New BankDocumentEntry(reader)
            c_items.Add(item, item.ID)
        End While
        reader.Close()
        ' Contract details are loaded in a second pass, after the reader is closed, so the first
        ' result set is finished before any per-entry work starts.
        For Each item In c_items
            item.LoadContractInfo()
        Next
        Return True
    End Function

    Public Property ID As Integer
        Get
            Return c_bdcID
        End Get
        Set(value As Integer)
            If c_bdcID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bdcID")
                End If
                c_bdcID = value
            End If
        End Set
    End Property

    Public Property GUID As Guid
        Get
            Return c_bdcGUID
        End Get
        Set(value As Guid)
            If c_bdcGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bdcGUID")
                End If
                c_bdcGUID = value
            End If
        End Set
    End Property

    Public Property [Date] As Date
        Get
            Return c_bdcDate
        End Get
        Set(value As Date)
            If c_bdcDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bdcDate")
                End If
                c_bdcDate = value
            End If
        End Set
    End Property

    Public Property CreateDate As Date
        Get
            Return c_bdcCreated
        End Get
        Set(value As Date)
            If c_bdcCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bdcCreated")
                End If
                c_bdcCreated = value
            End If
        End Set
    End Property

    Public Property Author As String
        Get
            Return c_bdcAuthor
        End Get
        Set(value As String)
            If c_bdcAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bdcAuthor")
                End If
                c_bdcAuthor = value
            End If
        End Set
    End Property

    Public Property RS As Integer
        Get
            Return c_bdcRS
        End Get
        Set(value As Integer)
            If c_bdcRS <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bdcRS")
                End If
                c_bdcRS = value
            End If
        End Set
    End Property

    Public ReadOnly Property IsAccepted As Boolean
        Get
            ' Compares with Date's default value. Any real date loaded or set makes this True.
            Return c_bdcAccpted <> Nothing
        End Get
    End Property

    Public Property AcceptDate As Date
        Get
            Return c_bdcAccpted
        End Get
        Set(value As Date)
            If c_bdcAccpted <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bdcAccpted")
                End If
                c_bdcAccpted = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fills the fields directly, bypassing the setters, so loading raises no IsChanged events. It
    ''' ends the loading phase last.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_bdcID = CInt(reader("bdcID"))
        c_bdcGUID = reader("bdcGUID")
        c_bdcDate = CDate(reader("bdcDate"))
        c_bdcCreated = CDate(reader("bdcCreated"))
        c_bdcAuthor = CStr(reader("bdcAuthor"))
        c_bdcRS = CInt(reader("bdcRS"))
        c_bdcType = CInt(reader("bdcType"))
        ' A NULL column leaves the default in place, so the document reads as not accepted.
        If Not IsDBNull(reader("bdcAccpted")) Then c_bdcAccpted = reader("bdcAccpted")
        c_Loading = False
    End Sub

    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' With id 0 the instance stays new and no query runs. Otherwise the row is read, and if no row
    ''' matches, all fields keep their defaults.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            Return
        End If
        Dim reader = Program.Session.ExecuteReader("SELECT * FROM [BankDocument] WHERE bdcID = " & id, False, connection)
        If reader.Read() Then LoadInfo(reader)
        reader.Close()
    End Sub

    ''' <summary>
    ''' Writes the six listed columns; CreateDate is not among them. Returns True on success and
    ''' False when the session recorded an exception.
    ''' </summary>
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim classSQL As New classSQLCollection()
        With classSQL
            .Add("bdcGUID", c_bdcGUID, False)
            .Add("bdcDate", c_bdcDate, False)
            .Add("bdcAuthor", c_bdcAuthor, False)
            .Add("bdcRS", c_bdcRS, False)
            .Add("bdcType", c_bdcType, False)
            .Add("bdcAccpted", c_bdcAccpted, False)
        End With
        Dim s As String = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY returns the key generated by the insert. If it returns 57, ID
            ' becomes 57 and the document stops being new, so the next Save runs an UPDATE
            ' instead. The Changed flag is not reset on this path.
            s = "INSERT INTO [BankDocument]" & classSQL.InsertData & " SELECT @@IDENTITY"
            c_bdcID = Program.Session.ExecuteScalar(s, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                RaiseEvent Created(Me)
                Return True
            End If
        Else
            s = "UPDATE [BankDocument]" & classSQL.UpdateData & " WHERE bdcID = "
            s = s & c_bdcID
            Program.Session.Execute(s, False, connection)
            ' Only a successful update clears Changed and raises Saved.
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            End If
        End If
        Return Nothing
    End Function

End Class
