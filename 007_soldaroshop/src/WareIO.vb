' Represents one row of the WareIO table as an editable object. A constructor either loads the row
' through a SessionReader or marks the object new when the id is 0, and LoadInfo copies every
' column into the private fields and then ends the loading phase. Property setters write a field
' only when the value differs and, once loading is over, set Changed and raise IsChanged with the
' column name. Save builds its statement with SaveSQL, INSERT for new objects and UPDATE
' otherwise, runs it through Session and checks Session.LastException to decide success and which
' event to raise.
Imports System.Data.SqlClient
Imports soldaro.pos
Imports soldaro.services


Public Class WareIO


    ''' <summary>
    ''' True until LoadInfo finishes; while set, setters change fields without marking Changed or
    ''' raising IsChanged. The id 0 constructor never calls LoadInfo, so it stays True there.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Set only by the id 0 constructor and cleared by a successful Save; SaveSQL uses it to choose
    ''' INSERT or UPDATE.
    ''' </summary>
    Private c_IsNew As Boolean = False

#Region "New public events"

    ''' <summary>
    ''' The prop argument is the column name, such as wioPrice, not the property name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)

    Public Event ObjectCreated(ByVal sender As Object)

    Public Event ObjectSaved(ByVal sender As Object)
#End Region

#Region "New public properties"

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

#End Region

#Region "Properties"

    Private c_wioID As Int32
    ''' <summary>
    ''' Field initializers run before any constructor body, so these defaults only survive for new
    ''' objects or when no row is read; Link starts as a fresh Guid and Author as the current
    ''' session login.
    ''' </summary>
    Private c_wioLink As Guid = Guid.NewGuid()
    Private c_wioDirectLink As Guid = Guid.Empty
    Private c_wioDate As Date = Now
    Private c_wioGood As Int32 = 0
    Private c_wioCount As Double = 0.0
    Private c_wioPrice As Double = 0.0
    Private c_wioSumm As Double = 0.0
    Private c_wioAuthor As String = Session.CurrentLogin.Login
    Private c_wioDevision As Int32 = 0
    Private c_wioActive As Boolean = True
    Private c_wioLock As Boolean = False
    Private c_wioComment As String = ""

    Public ReadOnly Property ID As Int32
        Get
            Return c_wioID
        End Get
    End Property

    Public Property Link As Guid
        Get
            Return c_wioLink
        End Get
        Set(ByVal value As Guid)
            ' Same pattern in every setter below: an equal value is ignored, while a different
            ' one, outside loading, marks the object changed and raises IsChanged before the field
            ' is assigned, so handlers still read the old value.
            If c_wioLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioLink")
                End If
                c_wioLink = value
            End If
        End Set
    End Property

    Public Property DirectLink As Guid
        Get
            Return c_wioDirectLink
        End Get
        Set(ByVal value As Guid)
            If c_wioDirectLink <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioDirectLink")
                End If
                c_wioDirectLink = value
            End If
        End Set
    End Property

    Public Property [Date] As Date
        Get
            Return c_wioDate
        End Get
        Set(ByVal value As Date)
            If c_wioDate <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioDate")
                End If
                c_wioDate = value
            End If
        End Set
    End Property

    Public Property Good As Int32
        Get
            Return c_wioGood
        End Get
        Set(ByVal value As Int32)
            If c_wioGood <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioGood")
                End If
                c_wioGood = value
            End If
        End Set
    End Property

    Public Property Count As Double
        Get
            Return c_wioCount
        End Get
        Set(ByVal value As Double)
            If c_wioCount <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioCount")
                End If
                c_wioCount = value
            End If
        End Set
    End Property

    Public Property Price As Double
        Get
            Return c_wioPrice
        End Get
        Set(ByVal value As Double)
            If c_wioPrice <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioPrice")
                End If
                c_wioPrice = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Computed on each read and never saved; for Price 2.5 and Count 4 it returns 10.0.
    ''' </summary>
    Public ReadOnly Property Summ As Double
        Get
            Return c_wioPrice * c_wioCount
        End Get
    End Property

    Public Property Author As String
        Get
            Return c_wioAuthor
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them is
            ' not reported as a change.
            If c_wioAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioAuthor")
                End If
                c_wioAuthor = value
            End If
        End Set
    End Property

    Public Property Devision As Int32
        Get
            Return c_wioDevision
        End Get
        Set(ByVal value As Int32)
            If c_wioDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioDevision")
                End If
                c_wioDevision = value
            End If
        End Set
    End Property

    Public Property Active As Boolean
        Get
            Return c_wioActive
        End Get
        Set(ByVal value As Boolean)
            If c_wioActive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioActive")
                End If
                c_wioActive = value
            End If
        End Set
    End Property

    Public Property Lock As Boolean
        Get
            Return c_wioLock
        End Get
        Set(ByVal value As Boolean)
            If c_wioLock <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioLock")
                End If
                c_wioLock = value
            End If
        End Set
    End Property

    Public Property Comment As String
        Get
            Return c_wioComment
        End Get
        Set(ByVal value As String)
            If c_wioComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wioComment")
                End If
                c_wioComment = value
            End If
        End Set
    End Property
#End Region

#Region "New funtions"

    Private Sub LoadInfo(ByVal reader As SessionReader)
        ' Columns are read by name with direct casts, so a DBNull in any column other than
        ' wioDirectLink cannot be cast; wioDirectLink alone maps DBNull to Guid.Empty.
        c_wioID = reader("wioID")
        c_wioLink = CType(reader("wioLink"), Guid)
        If Not IsDBNull(reader("wioDirectLink")) Then
            c_wioDirectLink = CType(reader("wioDirectLink"), Guid)
        Else
            c_wioDirectLink = Guid.Empty
        End If
        c_wioDate = CType(reader("wioDate"), Date)
        c_wioGood = CType(reader("wioGood"), Integer)
        c_wioCount = CType(reader("wioCount"), Double)
        c_wioPrice = CType(reader("wioPrice"), Double)
        c_wioAuthor = CType(reader("wioAuthor"), String)
        c_wioDevision = CType(reader("wioDevision"), Integer)
        c_wioActive = CType(reader("wioActive"), Boolean)
        c_wioLock = CType(reader("wioLock"), Boolean)
        c_wioComment = CType(reader("wioComment"), String)
        ' Cleared last so the field writes above are not counted as changes.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Expects the reader already positioned on a row; Read is not called here.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(ByVal id As Int32, Optional ByVal connection As SqlConnection = Nothing)
        ' An id of 0 means a new, unsaved record, and nothing is queried.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim rd As SessionReader = Session.ExecuteReader("SELECT * FROM [WareIO] WHERE wioID = " & id, False, connection)
            ' If no row matches, the fields keep their defaults, IsNew stays False and loading
            ' never ends.
            If rd.Read Then LoadInfo(rd)
            rd.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new object has no row yet, so there is nothing to reread.
        If IsNew Then Exit Sub
        ' Always uses the default connection (Nothing), not one given to the constructor; LoadInfo
        ' then overwrites every field, discarding unsaved edits, but leaves Changed as it was.
        Dim rd As SessionReader = Session.ExecuteReader("SELECT * FROM [WareIO] WHERE wioID = " & c_wioID, False, Nothing)
        If rd.Read Then LoadInfo(rd)
        rd.Close()
    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim cmd As String
        ' Built before the branch, while c_IsNew still selects INSERT or UPDATE.
        cmd = SaveSQL()
        If c_IsNew Then
            ' The INSERT ends with SELECT @@IDENTITY, so the scalar is the identity value of the
            ' new row.
            c_wioID = Session.ExecuteScalar(cmd, False, connection)
            ' Success is judged only by Session.LastException being Nothing after the call; on
            ' failure no path returns, so the function yields False and the object stays new or
            ' changed.
            If (Session.LastException Is Nothing) Then
                ' From here on, SaveSQL builds an UPDATE for the new wioID.
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            End If
        Else
            Call Session.Execute(cmd, False, connection)
            If (Session.LastException Is Nothing) Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        ' Only these ten columns are written; wioID, wioAuthor and Summ are not.
        Dim st As New SQL.classSQLCollection()
        With st
            .Add("wioLink", c_wioLink, False)
            .Add("wioDirectLink", c_wioDirectLink, False)
            .Add("wioDate", c_wioDate, False)
            .Add("wioGood", c_wioGood, False)
            .Add("wioCount", c_wioCount, False)
            .Add("wioPrice", c_wioPrice, False)
            .Add("wioDevision", c_wioDevision, False)
            .Add("wioActive", c_wioActive, False)
            .Add("wioLock", c_wioLock, False)
            .Add("wioComment", c_wioComment, False)
        End With
        Dim out As String = ""
        If c_IsNew Then
            ' For example, a new object yields INSERT INTO [WareIO], the collection's insert text
            ' and SELECT @@IDENTITY, while a saved one with ID 15 yields UPDATE [WareIO], the
            ' update text and WHERE wioID = 15.
            out = "INSERT INTO [WareIO]" & st.InsertData() & " SELECT @@IDENTITY"
        Else
            out = "UPDATE [WareIO]" & st.UpdateData() & " WHERE wioID = " & c_wioID
        End If
        Return out
    End Function

#End Region

End Class
