' Represents one row of the Devision table as an editable object that loads itself from a session
' reader or by ID, tracks edits and writes itself back through Program.Session. Each property
' setter compares the incoming value with the stored field. Once loading has finished, a real
' change sets the changed flag and raises IsChanged with the column name. Free-form extra settings
' live in an XML document rooted at a "data" element; GetEx and SetEx read and write it, and Save
' stores it as InnerXml. Save chooses INSERT or UPDATE from the new flag, then clears the changed
' flag and raises Created or Saved.
Imports System.Xml
Imports soldaro.services.SQL

Public Class Devision
    ''' <summary>
    ''' Starts True so that field assignments during construction never count as edits. If the ID
    ''' constructor finds no row, LoadInfo never runs and the flag stays True, so later setter calls
    ''' change values silently.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Dim c_otdID As Integer
    ''' <summary>
    ''' Every instance gets a fresh GUID; LoadInfo replaces it with the stored one, so only objects
    ''' created with ID 0 keep the generated value.
    ''' </summary>
    Dim c_otdGUID As Guid = Guid.NewGuid
    Dim c_otdWarehouse As Integer
    Dim c_otdName As String
    Dim c_otdPrefix As String
    Dim c_otdHasCash As Boolean
    Dim c_otdColor As Integer
    Dim c_otdSaleContract As Integer
    Dim c_otdType As Integer
    ''' <summary>
    ''' Stays Nothing until a constructor or LoadInfo assigns a document. GetEx, SetEx and the Ex
    ''' setter all dereference it, and they expect its root element to be named "data".
    ''' </summary>
    Dim c_otdEx As XmlDocument
    Dim c_otdMainWorker As Integer = 0
    Dim c_otdEquaring As Integer = 0
    Dim c_otdTransparentEnds As Integer = 1
    Dim c_otdOverrideEnds As Integer = 0
    Event IsChanged(sender As Object, prop As String)
    Event Created(sender As Object)
    Event Saved(sender As Object)
    Public Overrides Function ToString() As String
        Return Me.Name
    End Function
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
    Public ReadOnly Property ID As Integer
        Get
            Return c_otdID
        End Get
    End Property
    Public Property GUID As Guid
        Get
            Return Me.c_otdGUID
        End Get
        Set(value As Guid)
            ' All setters follow this pattern. Setting Warehouse from 3 to 3 does nothing. Setting
            ' it from 3 to 5 after loading sets c_Changed and raises IsChanged(Me,
            ' "otdWarehouse"). The event fires before the assignment, so a handler that reads the
            ' property still sees 3.
            If Me.c_otdGUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdGUID")
                End If
                Me.c_otdGUID = value
            End If
        End Set
    End Property
    Public Property Warehouse As Integer
        Get
            Return Me.c_otdWarehouse
        End Get
        Set(value As Integer)
            If Me.c_otdWarehouse <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdWarehouse")
                End If
                Me.c_otdWarehouse = value
            End If
        End Set
    End Property
    Public Property Name As String
        Get
            Return Me.c_otdName
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so changing Name between those
            ' two values is not recorded as a change.
            If Me.c_otdName <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdName")
                End If
                Me.c_otdName = value
            End If
        End Set
    End Property
    Public Property Prefix As String
        Get
            Return Me.c_otdPrefix
        End Get
        Set(value As String)
            If Me.c_otdPrefix <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdPrefix")
                End If
                Me.c_otdPrefix = value
            End If
        End Set
    End Property
    Public Property HasCash As Boolean
        Get
            Return Me.c_otdHasCash
        End Get
        Set(value As Boolean)
            If Me.c_otdHasCash <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdHasCash")
                End If
                Me.c_otdHasCash = value
            End If
        End Set
    End Property
    Public Property Color As Integer
        Get
            Return Me.c_otdColor
        End Get
        Set(value As Integer)
            If Me.c_otdColor <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdColor")
                End If
                Me.c_otdColor = value
            End If
        End Set
    End Property
    Public Property SaleContract As Integer
        Get
            Return Me.c_otdSaleContract
        End Get
        Set(value As Integer)
            If Me.c_otdSaleContract <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdSaleContract")
                End If
                Me.c_otdSaleContract = value
            End If
        End Set
    End Property
    Public Property Type As Integer
        Get
            Return Me.c_otdType
        End Get
        Set(value As Integer)
            If Me.c_otdType <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdType")
                End If
                Me.c_otdType = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Creates the child element on first use, then overwrites its text. The document is edited in
    ''' place, so this neither sets c_Changed nor raises IsChanged.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If Me.c_otdEx("data")(name) Is Nothing Then Me.c_otdEx("data").AppendChild(Me.c_otdEx.CreateElement(name))
        Me.c_otdEx("data")(name).InnerText = value
    End Sub
    ''' <summary>
    ''' def is returned only when the element is absent; an element that exists but is empty yields
    ''' "".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As String
        If Me.c_otdEx("data")(name) Is Nothing Then
            Return def
        Else
            Return Me.c_otdEx("data")(name).InnerText
        End If
    End Function
    Public Property Ex As XmlDocument
        Get
            Return Me.c_otdEx
        End Get
        Set(value As XmlDocument)
            ' Documents are compared by serialized markup, so assigning a different document with
            ' identical XML keeps the old object and reports no change.
            If Me.c_otdEx.InnerXml <> value.InnerXml Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdEx")
                End If
                Me.c_otdEx = value
            End If
        End Set
    End Property
    Public Property MainWorker As Integer
        Get
            Return Me.c_otdMainWorker
        End Get
        Set(value As Integer)
            If Me.c_otdMainWorker <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdMainWorker")
                End If
                Me.c_otdMainWorker = value
            End If
        End Set
    End Property
    Public Property Equaring As Integer
        Get
            Return Me.c_otdEquaring
        End Get
        Set(value As Integer)
            If Me.c_otdEquaring <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "otdEquaring")
                End If
                Me.c_otdEquaring = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The reader is late-bound; each column value is converted implicitly on assignment. Fields
    ''' are written directly, bypassing the setters, so no events fire. otdEx must contain
    ''' well-formed XML or LoadXml throws. Change tracking only begins when c_Loading is cleared on
    ''' the last line.
    ''' </summary>
    Private Sub LoadInfo(reader)
        c_otdID = reader("otdID")
        c_otdGUID = reader("otdGUID")
        c_otdWarehouse = reader("otdWarehouse")
        c_otdName = reader("otdName")
        c_otdPrefix = reader("otdPrefix")
        c_otdHasCash = reader("otdHasCash")
        c_otdColor = reader("otdColor")
        c_otdSaleContract = reader("otdSaleContract")
        c_otdType = reader("otdType")
        c_otdMainWorker = reader("otdMainWorker")
        c_otdEquaring = reader("otdEquaring")
        c_otdEx = New XmlDocument()
        c_otdEx.LoadXml(reader("otdEx"))
        c_Loading = False
    End Sub
    ''' <summary>
    ''' Both reader constructors delegate to LoadInfo, so the object is ready and tracking changes
    ''' as soon as construction returns.
    ''' </summary>
    Sub New(reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    Sub New(reader As soldaro.services.Session.ReaderArgs)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' An ID of 0 produces an unsaved object with an empty "&lt;data /&gt;" extension document and
    ''' change tracking already on. Any other ID loads the matching row.
    ''' </summary>
    Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            Me.c_IsNew = True
            Me.c_otdEx = New XmlDocument()
            Me.c_otdEx.LoadXml("<data />")
            c_Loading = False
        Else
            ' The empty document is prepared first, so Ex is usable even if no row matches;
            ' LoadInfo replaces it when a row is read.
            Me.c_otdEx = New XmlDocument()
            Me.c_otdEx.LoadXml("<data />")
            ' The integer ID is concatenated into the query. The callback reads only the first
            ' returned row.
            Program.Session.ExecuteReader("SELECT * FROM [Devision] WHERE otdID = " & id,
                Sub(sqlReader As soldaro.services.Session.ReaderArgs)
                    If sqlReader.Read Then Me.LoadInfo(sqlReader)
                End Sub, 60)
        End If
    End Sub
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        ' The collection holds every persisted column except otdID, which the database supplies on
        ' insert and which is used as the key on update.
        Dim sqlSet = New classSQLCollection
        With sqlSet
            .Add("otdGUID", Me.c_otdGUID.ToString, False)
            .Add("otdWarehouse", Me.c_otdWarehouse, False)
            .Add("otdName", Me.c_otdName, False)
            .Add("otdPrefix", Me.c_otdPrefix, False)
            .Add("otdHasCash", Me.c_otdHasCash, False)
            .Add("otdColor", Me.c_otdColor, False)
            .Add("otdSaleContract", Me.c_otdSaleContract, False)
            .Add("otdType", Me.c_otdType, False)
            .Add("otdEx", Me.c_otdEx.InnerXml, False)
            .Add("otdMainWorker", Me.c_otdMainWorker, False)
            .Add("otdEquaring", Me.c_otdEquaring, False)
        End With
        Dim sql As String = ""
        If Me.c_IsNew Then
            ' SELECT @@IDENTITY is appended so that the same call returns the key generated by the
            ' insert.
            sql = "INSERT INTO [Devision]" & sqlSet.InsertData() & " SELECT @@IDENTITY"
            Me.c_otdID = Program.Session.ExecuteScalar(sql, False, connection)
            ' A zero key means the insert produced no identity. The method then returns False, the
            ' object stays new and the changed flag is kept.
            If Me.c_otdID = 0 Then Return False
            Me.c_IsNew = False
            Me.c_Changed = False
            RaiseEvent Created(Me)
            Return True
        Else
            ' Rows are updated by the stored ID. The method returns True without examining what
            ' Execute reports, then clears the changed flag and raises Saved.
            sql = "UPDATE [Devision]" & sqlSet.UpdateData() & " WHERE otdID = "
            sql = sql & Me.c_otdID
            Program.Session.Execute(sql, False, connection)
            Me.c_Changed = False
            RaiseEvent Saved(Me)
            Return True
        End If
    End Function

End Class
