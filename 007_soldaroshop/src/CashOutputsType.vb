' Loads, edits and saves one row of the CashOutputsType table. An object is built either from an
' open SessionReader or from an id, and the id constructor queries the row itself unless the id is
' 0, which marks a new record. Property setters set the Changed flag and raise IsChanged only
' after LoadInfo has cleared c_Loading, so values copied in from the database never count as
' edits. Save sends every field back as an INSERT or UPDATE, judges success by
' Program.Session.LastException, and then raises Created or Saved.
Imports soldaro.services, System.Data.SqlClient
Public Class CashOutputsType
    ''' <summary>
    ''' Stays True until LoadInfo finishes. An object made with id 0, or whose id matches no row,
    ''' never runs LoadInfo, so its setters change values without setting Changed or raising
    ''' IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    ''' <summary>
    ''' Lets the object show its title wherever it is converted to text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.Title
    End Function



    ''' <summary>
    ''' Holds 0 until a row is loaded or an insert returns the new identity.
    ''' </summary>
    Private c_outtID As Integer
    Private c_outtTitle As String = ""
    Private c_outtIO As Integer = 0
    Private c_outtVisible As Boolean = True
    Private c_outtExternal As Boolean = False
    Private c_outtReal As Boolean = True
    Private c_outtComment As Boolean = False
    Private c_outtGroup As Integer = 0
    ''' <summary>
    ''' -1 stands for a NULL outtPointType column; LoadInfo and Save convert between the two.
    ''' </summary>
    Private c_outtPointType As Integer = 0
    Private c_outtHandler As Integer = 0

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return Me.c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed() As Boolean
        Get
            Return Me.c_Changed
        End Get
    End Property
    Public ReadOnly Property ID() As Integer
        Get
            Return Me.c_outtID
        End Get
    End Property
    Public Property Title() As String
        Get
            Return Me.c_outtTitle
        End Get
        Set(ByVal Value As String)
            ' Assigning an equal value does nothing, so re-setting the same title neither sets
            ' Changed nor raises an event.
            If (Me.c_outtTitle <> Value) Then
                If (Not c_Loading) Then
                    ' The flag is set and the event raised before the field is written, so a
                    ' handler of IsChanged still reads the old value through the property.
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtTitle")
                End If
                Me.c_outtTitle = Value
            End If
        End Set
    End Property
    Public Property IO() As Integer
        Get
            Return Me.c_outtIO
        End Get
        Set(ByVal Value As Integer)
            If (Me.c_outtIO <> Value) Then
                If (Not c_Loading) Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtIO")
                End If
                Me.c_outtIO = Value
            End If
        End Set
    End Property
    Public Property Visible() As Boolean
        Get
            Return Me.c_outtVisible
        End Get
        Set(ByVal Value As Boolean)
            If (Me.c_outtVisible <> Value) Then
                If (Not c_Loading) Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtVisible")
                End If
                Me.c_outtVisible = Value
            End If
        End Set
    End Property
    Public Property External() As Boolean
        Get
            Return Me.c_outtExternal
        End Get
        Set(ByVal Value As Boolean)
            If (Me.c_outtExternal <> Value) Then
                If (Not c_Loading) Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtExternal")
                End If
                Me.c_outtExternal = Value
            End If
        End Set
    End Property
    Public Property Real() As Boolean
        Get
            Return Me.c_outtReal
        End Get
        Set(ByVal Value As Boolean)
            If (Me.c_outtReal <> Value) Then
                If (Not c_Loading) Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtReal")
                End If
                Me.c_outtReal = Value
            End If
        End Set
    End Property
    Public Property Comment() As Boolean
        Get
            Return Me.c_outtComment
        End Get
        Set(ByVal Value As Boolean)
            If (Me.c_outtComment <> Value) Then
                If (Not c_Loading) Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtComment")
                End If
                Me.c_outtComment = Value
            End If
        End Set
    End Property
    Public Property Group() As Integer
        Get
            Return Me.c_outtGroup
        End Get
        Set(ByVal Value As Integer)
            If (Me.c_outtGroup <> Value) Then
                If (Not c_Loading) Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtGroup")
                End If
                Me.c_outtGroup = Value
            End If
        End Set
    End Property
    Public Property PointType() As Integer
        Get
            Return Me.c_outtPointType
        End Get
        Set(ByVal Value As Integer)
            If (Me.c_outtPointType <> Value) Then
                If (Not c_Loading) Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtPointType")
                End If
                Me.c_outtPointType = Value
            End If
        End Set
    End Property
    Public Property Handler() As Integer
        Get
            Return Me.c_outtHandler
        End Get
        Set(ByVal Value As Integer)
            If (Me.c_outtHandler <> Value) Then
                If (Not c_Loading) Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "outtHandler")
                End If
                Me.c_outtHandler = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Writes the private fields directly and not through the setters, so loading never sets
    ''' Changed. Every column except outtPointType is converted without a DBNull check.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        Me.c_outtID = reader("outtID")
        Me.c_outtTitle = reader("outtTitle")
        Me.c_outtIO = reader("outtIO")
        Me.c_outtVisible = reader("outtVisible")
        Me.c_outtExternal = reader("outtExternal")
        Me.c_outtReal = reader("outtReal")
        Me.c_outtComment = reader("outtComment")
        Me.c_outtGroup = reader("outtGroup")
        Me.c_outtHandler = reader("outtHandler")
        If (Not IsDBNull(reader("outtPointType"))) Then
            Me.c_outtPointType = reader("outtPointType")
        Else
            Me.c_outtPointType = -1
        End If
        ' Only after this do setter calls count as user edits.
        Me.c_Loading = False
    End Sub
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' With id 0 nothing is read and the object starts as new. With any other id the row is
    ''' selected on the optional connection, and a reader with no row leaves every field at its
    ''' default.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        If (id = 0) Then
            Me.c_IsNew = True
        Else
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [CashOutputsType] WHERE outtID = " & id, False, connection)
            If (reader.Read) Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Sends every field, not only the edited ones, so an UPDATE rewrites the whole row. It returns
    ''' False when the session records an exception, leaving IsNew and Changed as they were so the
    ''' call can be repeated.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sqls As New SQL.classSQLCollection
        With sqls
            .Add("outtTitle", Me.c_outtTitle)
            .Add("outtIO", Me.c_outtIO)
            .Add("outtVisible", Me.c_outtVisible)
            .Add("outtExternal", Me.c_outtExternal)
            .Add("outtReal", Me.c_outtReal)
            .Add("outtComment", Me.c_outtComment)
            .Add("outtGroup", Me.c_outtGroup)
            .Add("outtHandler", Me.c_outtHandler)
            ' Reverses the NULL-to--1 mapping in LoadInfo, passing Nothing for outtPointType when
            ' the value is -1.
            If (Me.c_outtPointType <> -1) Then
                .Add("outtPointType", Me.c_outtPointType)
            Else
                .Add("outtPointType", Nothing)
            End If
        End With
        Dim s As String = ""

        If (Me.c_IsNew) Then
            ' The trailing SELECT makes ExecuteScalar return the identity of the inserted row,
            ' which becomes this object's ID.
            s = "INSERT INTO [CashOutputsType]" & sqls.InsertData & " SELECT @@IDENTITY"
            Me.c_outtID = Program.Session.ExecuteScalar(s, , connection)
            ' Only after a clean insert does the object stop being new, so the next Save issues an
            ' UPDATE.
            If (Program.Session.LastException Is Nothing) Then
                Me.c_IsNew = False
                Me.c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' The row is matched by the ID read at load time or returned by an earlier insert.
            s = "UPDATE [CashOutputsType]" & sqls.UpdateData & " WHERE outtID = "
            s &= Me.c_outtID
            Program.Session.Execute(s, , connection)
            If (Program.Session.LastException Is Nothing) Then
                Me.c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function
End Class
