' Holds one row of the GoodFixed table as an editable object with change tracking. An object is
' filled either from an already positioned reader or by ID, where 0 creates a new blank object
' with an empty data XML; LoadInfo copies every column straight into private fields. Each property
' setter acts only when the value differs: outside loading it sets Changed and raises IsChanged.
' Save gets its statement from SaveSQL, inserting and taking the new identity for new objects or
' updating by gexID otherwise, and judges success by Session.LastException. The Ex document keeps
' extra named values under a data root through SetEx and GetEx.
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Xml
Imports System.Data.SqlClient
Imports soldaro.services
Imports lordetra.plugins
Imports soldaro.services.SQL

Public Class GoodFixed

    Public Event IsChanged(sender As Object, prop As String)

    ''' <summary>
    ''' True while the constructors fill fields, so setters neither mark changes nor raise events;
    ''' LoadInfo and the ID constructor set it back to False.
    ''' </summary>
    Dim c_Loading As Boolean
    Dim c_Changed As Boolean
    ''' <summary>
    ''' Chooses between INSERT and UPDATE in SaveSQL and is cleared only after a successful insert.
    ''' </summary>
    Dim c_IsNew As Boolean
    Dim c_gexID As Integer
    Dim c_gexGUID As Guid
    Dim c_gexScope As Integer
    Dim c_gexArt As String
    Dim c_gexName As String
    Dim c_gexLowPrice As Double
    Dim c_gexSalePrice As Double
    Dim c_gexEx As XmlDocument
    Dim c_gexNalog As Double
    Dim c_gexEd As Integer

    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)


    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed As Boolean
        Get
            Return Me.c_Changed
        End Get
    End Property


    Public ReadOnly Property ID As Integer
        Get
            Return Me.c_gexID
        End Get
    End Property


    ''' <summary>
    ''' Like every setter below, an equal value does nothing. A different value sets Changed and
    ''' raises IsChanged with the column name, unless loading. The event fires before the field is
    ''' assigned, so a handler reading the property still sees the old value.
    ''' </summary>
    Public Property GUID As Guid
        Get
            Return c_gexGUID
        End Get
        Set(value As Guid)
            If Me.c_gexGUID <> value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexGUID")
                End If

                Me.c_gexGUID = value
            End If
        End Set
    End Property

    Public Property Scope As Integer
        Get
            Return c_gexScope
        End Get
        Set(value As Integer)
            If Me.c_gexScope <> value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexScope")
                End If

                Me.c_gexScope = value
            End If
        End Set
    End Property

    Public Property Art As String
        Get
            Return c_gexArt
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them
            ' raises no event.
            If Me.c_gexArt <> value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexArt")
                End If

                Me.c_gexArt = value
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return c_gexName
        End Get
        Set(value As String)
            If Me.c_gexName <> value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexName")
                End If

                Me.c_gexName = value
            End If
        End Set
    End Property

    Public Property LowPrice As Double
        Get
            Return c_gexLowPrice
        End Get
        Set(value As Double)
            If Me.c_gexLowPrice <> value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexLowPrice")
                End If

                Me.c_gexLowPrice = value
            End If
        End Set
    End Property

    Public Property SalePrice As Double
        Get
            Return c_gexSalePrice
        End Get
        Set(value As Double)
            If Me.c_gexSalePrice <> value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexSalePrice")
                End If

                Me.c_gexSalePrice = value
            End If
        End Set
    End Property


    Public Property Ex As XmlDocument
        Get
            Return c_gexEx
        End Get
        Set(value As XmlDocument)
            ' Documents are compared by their InnerXml text, so assigning a different instance
            ' with identical markup is ignored and the old instance is kept.
            If Me.c_gexEx.InnerXml <> value.InnerXml Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexEx")
                End If

                Me.c_gexEx = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Creates the named child under data if absent, then replaces its text. Neither Changed nor
    ''' IsChanged reflects this, yet the next Save writes it, because SaveSQL reads InnerXml.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)

        If c_gexEx.Item("data").Item(name) Is Nothing Then
            c_gexEx.Item("data").AppendChild(c_gexEx.CreateElement(name))
        End If
        c_gexEx.Item("data").Item(name).InnerText = value
    End Sub

    ''' <summary>
    ''' def is returned only when the element is missing; an existing element with empty text yields
    ''' "". For example, GetEx("x", "0") on "&lt;data /&gt;" returns "0".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")

        If c_gexEx.Item("data").Item(name) Is Nothing Then
            Return def
        End If
        Return c_gexEx.Item("data").Item(name).InnerText

    End Function


    Public Property Nalog As Double
        Get
            Return c_gexNalog
        End Get
        Set(value As Double)
            If Me.c_gexNalog <> value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexNalog")
                End If

                Me.c_gexNalog = value
            End If
        End Set
    End Property

    Public Property Ed As Integer
        Get
            Return c_gexEd
        End Get
        Set(value As Integer)
            If Me.c_gexEd <> value Then
                If Not Me.c_Loading Then
                    Me.c_Changed = True
                    RaiseEvent IsChanged(Me, "gexEd")
                End If

                Me.c_gexEd = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Writes fields directly, bypassing the setters, so no events fire and Changed is untouched; a
    ''' database NULL in any column makes its conversion throw.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_gexID = CInt(reader("gexID"))
        c_gexGUID = CType(reader("gexGUID"), Guid)
        c_gexScope = CInt(reader("gexScope"))
        c_gexArt = CStr(reader("gexArt"))
        c_gexName = CStr(reader("gexName"))
        c_gexLowPrice = CDbl(reader("gexLowPrice"))
        c_gexSalePrice = CDbl(reader("gexSalePrice"))
        c_gexEx = New XmlDocument
        c_gexEx.LoadXml(CStr(reader("gexEx")))
        c_gexNalog = CDbl(reader("gexNalog"))
        c_gexEd = CInt(reader("gexEd"))
        Me.c_Loading = False
    End Sub

    ''' <summary>
    ''' Read is not called here, so the reader must already be on a row; it is left open for the
    ''' caller.
    ''' </summary>
    Public Sub New(reader As SessionReader)
        Me.c_Loading = True
        Me.c_Changed = False
        Me.c_IsNew = False
        LoadInfo(reader)

    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        Me.c_Loading = True
        Me.c_Changed = False
        Me.c_IsNew = False
        ' If no row matches the ID, the fields keep their defaults while IsNew stays False.
        If id = 0 Then
            Me.c_IsNew = True
            c_gexEx = New XmlDocument
            c_gexEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [GoodFixed] WHERE gexID = " & CStr(id), , connection)
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
        ' Loading also ends here for the id 0 path, which never reaches LoadInfo.
        Me.c_Loading = False


    End Sub

    ''' <summary>
    ''' New objects return at once. Otherwise the row is re-read by the current ID and every field
    ''' is overwritten, but Changed keeps its earlier value.
    ''' </summary>
    Public Sub Reload()
        If Me.IsNew Then Return
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [GoodFixed] WHERE gexID = " & CStr(Me.c_gexID))
        If reader.Read Then
            LoadInfo(reader)

        End If
        reader.Close()

    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If Me.c_IsNew Then
            ' The insert ends in SELECT @@IDENTITY, so the scalar is the new key; it is stored as
            ' ID before LastException is checked.
            Me.c_gexID = CInt(Session.ExecuteScalar(sql, , connection))
            ' On failure Save returns False and IsNew and Changed keep their values, so a later
            ' Save repeats the same kind of statement.
            If Session.LastException Is Nothing Then
                Me.c_IsNew = False
                Me.c_Changed = False
                RaiseEvent ObjectCreated(Me)

                Return True
            End If
        Else
            Session.Execute(sql, , connection)
            If Session.LastException Is Nothing Then
                Me.c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            End If
        End If

        Return False


    End Function


    ''' <summary>
    ''' Every column except gexID is added; the key either comes back from the insert or is used in
    ''' the update's WHERE clause. An object with ID 7 gives "UPDATE [GoodFixed]… WHERE gexID = 7".
    ''' </summary>
    Public Function SaveSQL() As String

        Dim sqlc As New classSQLCollection

        With sqlc
            .Add("gexGUID", Me.c_gexGUID)
            .Add("gexScope", Me.c_gexScope)
            .Add("gexArt", Me.c_gexArt)
            .Add("gexName", Me.c_gexName)
            .Add("gexLowPrice", Me.c_gexLowPrice)
            .Add("gexSalePrice", Me.c_gexSalePrice)
            .Add("gexEx", Me.c_gexEx.InnerXml)
            .Add("gexNalog", Me.c_gexNalog)
            .Add("gexEd", Me.c_gexEd)

        End With

        Dim sql As String = ""

        If Me.c_IsNew Then
            sql = "INSERT INTO [GoodFixed]" & sqlc.InsertData & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [GoodFixed]" & sqlc.UpdateData & " WHERE gexID = " & CStr(Me.c_gexID)
        End If

        Return sql

    End Function

End Class
