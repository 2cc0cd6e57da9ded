' Maps one row of the BrandingDocumentTemplate table to an object. The constructors either mark
' the object new or fill its fields through LoadInfo, from a query or from a reader the caller
' supplies. The properties expose those fields, and Save writes them back using the statement
' built by SaveSQL. Save inserts or updates depending only on c_IsNew. That flag is set when the
' constructor receives a zero ID or an empty Guid, and it is cleared after a successful insert.
' Edit hands the object to the frmBrandingTemplate form and returns that form's result.
Imports System.Data.SqlClient
Imports GemBox.Spreadsheet
Imports DevExpress.Utils
Imports soldaro.services
Imports soldaro.services.SQL

Public Class BrandingDocumentTemplate
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_btmID As Integer
    ''' <summary>
    ''' A fresh Guid is generated for each instance, so a new row gets its own key; LoadInfo
    ''' overwrites it for rows read from the table.
    ''' </summary>
    Private c_btmGUID As Guid = Guid.NewGuid
    Private c_btnTitle As String = ""
    Private c_btmBrand As Integer = 0
    Private c_btmDocument As Integer = 0
    Private c_btmTemplate As String = ""
    ''' <summary>
    ''' Both dates default to the day the object is constructed, and LoadInfo replaces them with the
    ''' stored values.
    ''' </summary>
    Private c_btmBegins As Date = Today
    Private c_btmEnds As Date = Today
    Private c_btmAllowDefault As Boolean = False
    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property
    Public ReadOnly Property ID() As Integer
        Get
            Return c_btmID
        End Get
    End Property
    Public Property GUID() As Guid
        Get
            Return c_btmGUID
        End Get
        Set(ByVal value As Guid)
            If (c_btmGUID <> value) Then
                c_btmGUID = value
            End If
        End Set
    End Property
    Public Property Brand() As Integer
        Get
            Return c_btmBrand
        End Get
        Set(ByVal value As Integer)
            If (c_btmBrand <> value) Then
                c_btmBrand = value
            End If
        End Set
    End Property
    Public Property Document() As Integer
        Get
            Return c_btmDocument
        End Get
        Set(ByVal value As Integer)
            If (c_btmDocument <> value) Then
                c_btmDocument = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The form receives a reference to this instance rather than a copy, and the method returns
    ''' whatever frmBrandingTemplate.Edit returns.
    ''' </summary>
    Friend Function Edit() As Boolean
        Dim form As New frmBrandingTemplate()
        Edit = form.Edit(Me)
    End Function
    Public Property Template() As String
        Get
            Return c_btmTemplate
        End Get
        Set(ByVal value As String)
            If (c_btmTemplate <> value) Then
                c_btmTemplate = value
            End If
        End Set
    End Property
    Public Property Title() As String
        Get
            Return c_btnTitle
        End Get
        Set(ByVal value As String)
            If (c_btnTitle <> value) Then
                c_btnTitle = value
            End If
        End Set
    End Property
    Public Property Begins() As Date
        Get
            Return c_btmBegins
        End Get
        Set(ByVal value As Date)
            If (c_btmBegins <> value) Then
                c_btmBegins = value
            End If
        End Set
    End Property
    Public Property Ends() As Date
        Get
            Return c_btmEnds
        End Get
        Set(ByVal value As Date)
            If (c_btmEnds <> value) Then
                c_btmEnds = value
            End If
        End Set
    End Property
    Public Property AllowDefault() As Boolean
        Get
            Return c_btmAllowDefault
        End Get
        Set(ByVal value As Boolean)
            If (c_btmAllowDefault <> value) Then
                c_btmAllowDefault = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Copies columns by name from the current row, so the reader must already be positioned on a
    ''' row; the title comes from the btnTitle column, and c_Loading is cleared once all fields are
    ''' set.
    ''' </summary>
    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        c_btmID = reader("btmID")
        c_btmGUID = reader("btmGUID")
        c_btnTitle = reader("btnTitle")
        c_btmBrand = reader("btmBrand")
        c_btmDocument = reader("btmDocument")
        c_btmTemplate = reader("btmTemplate")
        c_btmBegins = reader("btmBegins")
        c_btmEnds = reader("btmEnds")
        c_btmAllowDefault = reader("btmAllowDefault")
        c_Loading = False
    End Sub
    ''' <summary>
    ''' The reader must already be advanced to a row, and it is not closed here, so closing it stays
    ''' with the caller.
    ''' </summary>
    Public Sub New(reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        ' An ID of 0 means a new record, so no query runs and fields keep their defaults. If a
        ' non-zero ID matches no row, fields also keep their defaults, but IsNew stays False and
        ' c_btmID stays 0, so a later Save builds an UPDATE with btmID = 0.
        If (id = 0) Then
            c_IsNew = True
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [BrandingDocumentTemplate] WHERE btmID = " & id, False, connection)
            If (reader.Read) Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    Public Sub Reload()
        ' A new object has no row to re-read. Otherwise the stored ID is queried again on the
        ' default connection, because Nothing is passed.
        If (IsNew) Then Exit Sub
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [BrandingDocumentTemplate] WHERE btmID = " & c_btmID, False, Nothing)
        If (reader.Read) Then LoadInfo(reader)
        reader.Close()
    End Sub
    Public Sub New(id As Guid, Optional connection As SqlClient.SqlConnection = Nothing)
        ' Comparing a Guid to Nothing tests for Guid.Empty, which marks a new record; the instance
        ' then keeps its own generated GUID rather than the one passed in.
        If (id = Nothing) Then
            c_IsNew = True
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [BrandingDocumentTemplate] WHERE btmGUID = '" & id.ToString & "'", False, connection)
            If (reader.Read) Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        ' The insert statement ends in SELECT @@IDENTITY, so ExecuteScalar returns the new key,
        ' which becomes the ID; success is judged only by Session.LastException being Nothing
        ' afterwards.
        If (c_IsNew) Then
            c_btmID = Session.ExecuteScalar(sql, False, connection)
            If (Session.LastException Is Nothing) Then
                c_IsNew = False
                c_Changed = False
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sql, False, connection)
            If (Session.LastException Is Nothing) Then
                c_Changed = False
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Public Function SaveSQL() As String
        Dim _SQL As New SQL.classSQLCollection
        With _SQL
            .Add("btmGUID", c_btmGUID, False)
            .Add("btmBrand", c_btmBrand, False)
            .Add("btnTitle", c_btnTitle, False)
            .Add("btmDocument", c_btmDocument, False)
            .Add("btmTemplate", c_btmTemplate, False)
            .Add("btmBegins", c_btmBegins, False)
            .Add("btmEnds", c_btmEnds, False)
            .Add("btmAllowDefault", c_btmAllowDefault, False)
        End With
        SaveSQL = ""
        ' btmID is never in the value list and only appears in the WHERE clause; for example, with
        ' ID 42 the update ends with WHERE btmID = 42.
        If (c_IsNew) Then SaveSQL = "INSERT INTO [BrandingDocumentTemplate]" & _SQL.InsertData & " SELECT @@IDENTITY" Else SaveSQL = "UPDATE [BrandingDocumentTemplate]" & _SQL.UpdateData & " WHERE btmID = " & c_btmID
    End Function
End Class
