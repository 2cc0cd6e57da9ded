' Represents one row of the Brandings table as an editable object: it loads columns through a
' SessionReader, tracks edits in its property setters, and writes itself back through
' Program.Session with SQL built by SaveSQL. Change tracking switches on only once LoadInfo has
' run, so a record built for id 0 reports no changes and raises no IsChanged events. Save decides
' success from Session.LastException and then raises ObjectCreated or ObjectSaved. A shared helper
' picks a document template for a brand, date and document type, falling back to a caller-supplied
' default and asking the user through a form when more than one candidate remains.
Imports soldaro.vm
Imports soldaro.services.SQL
Public Class Brandings
    ''' <summary>
    ''' Starts True and is cleared only at the end of LoadInfo, so setters stay silent while fields
    ''' are filled from the database and for any object that never loaded a row.
    ''' </summary>
    Dim c_Loading As Boolean = True
    Dim c_Changed As Boolean = False
    Dim c_IsNew As Boolean = False
    ''' <summary>
    ''' Stays 0 for a new record until Save stores the identity returned by the INSERT.
    ''' </summary>
    Dim c_bndID As Integer
    Dim c_bndGUID As Guid = Guid.NewGuid()
    Dim c_bndName As String = ""
    Dim c_bndTitle As String = ""
    Dim c_bndMemo As String = ""
    Dim c_bndLogo As String = ""
    Dim c_bndWeb As String = ""
    Dim c_bndPhone As String = ""
    Dim c_bndEmail As String = ""
    Dim c_bndAddress As String = ""
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)
    ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property
    ReadOnly Property ID As Integer
        Get
            Return c_bndID
        End Get
    End Property
    Property GUID As Guid
        Get
            Return c_bndGUID
        End Get
        Set(value As Guid)
            ' Every setter follows this pattern: an equal value is ignored, and IsChanged is
            ' raised before the field is assigned, so a handler that reads the property still sees
            ' the old value. The string passed is the column name, not the property name.
            If c_bndGUID = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndGUID")
            End If
            c_bndGUID = value
        End Set
    End Property
    Property Name As String
        Get
            Return c_bndName
        End Get
        Set(value As String)
            If c_bndName = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndName")
            End If
            c_bndName = value
        End Set
    End Property
    Property Title As String
        Get
            Return c_bndTitle
        End Get
        Set(value As String)
            If c_bndTitle = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndTitle")
            End If
            c_bndTitle = value
        End Set
    End Property
    Property Memo As String
        Get
            Return c_bndMemo
        End Get
        Set(value As String)
            If c_bndMemo = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndMemo")
            End If
            c_bndMemo = value
        End Set
    End Property
    Property Logo As String
        Get
            Return c_bndLogo
        End Get
        Set(value As String)
            If c_bndLogo = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndLogo")
            End If
            c_bndLogo = value
        End Set
    End Property
    Property Web As String
        Get
            Return c_bndWeb
        End Get
        Set(value As String)
            If c_bndWeb = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndWeb")
            End If
            c_bndWeb = value
        End Set
    End Property
    Property Phone As String
        Get
            Return c_bndPhone
        End Get
        Set(value As String)
            If c_bndPhone = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndPhone")
            End If
            c_bndPhone = value
        End Set
    End Property
    Property Email As String
        Get
            Return c_bndEmail
        End Get
        Set(value As String)
            If c_bndEmail = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndEmail")
            End If
            c_bndEmail = value
        End Set
    End Property
    Property Address As String
        Get
            Return c_bndAddress
        End Get
        Set(value As String)
            If c_bndAddress = value Then Return
            If c_Loading = False Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "bndAddress")
            End If
            c_bndAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every column into the fields directly rather than through the properties, which keeps
    ''' these assignments from counting as edits, and then enables change tracking.
    ''' </summary>
    Private Sub LoadInfo(reader As soldaro.services.SessionReader)
        c_bndID = CType(reader("bndID"), Integer)
        ' Assigned without a conversion, unlike the other columns, so the column value must
        ' already be a Guid.
        c_bndGUID = reader("bndGUID")
        c_bndName = CType(reader("bndName"), String)
        c_bndTitle = CType(reader("bndTitle"), String)
        c_bndMemo = CType(reader("bndMemo"), String)
        c_bndLogo = CType(reader("bndLogo"), String)
        c_bndWeb = CType(reader("bndWeb"), String)
        c_bndPhone = CType(reader("bndPhone"), String)
        c_bndEmail = CType(reader("bndEmail"), String)
        c_bndAddress = CType(reader("bndAddress"), String)
        c_Loading = False
    End Sub
    Public Sub New(reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' An id of 0 marks a brand-new record that keeps its default field values and a fresh GUID;
    ''' any other id is loaded from the table, optionally over a caller's connection.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Brandings] WHERE bndID = " & id, , connection)
            ' If no row matches, nothing is loaded, IsNew stays False and change tracking stays
            ' off, so a later Save would issue an UPDATE for that id.
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
    End Sub
    Public Sub Reload()
        ' A new record has no row yet, so there is nothing to re-read.
        If IsNew Then Return
        Dim reader As soldaro.services.SessionReader
        reader = Program.Session.ExecuteReader("SELECT * FROM [Brandings] WHERE bndID = " & c_bndID)
        ' Re-reading replaces every field and clears the loading flag, but c_Changed keeps its
        ' previous value.
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub
    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' For an insert the scalar result is the identity selected after the INSERT in
            ' SaveSQL, which becomes this object's ID.
            c_bndID = Program.Session.ExecuteScalar(sql, , connection)
            ' Success is judged only by the session's last exception being empty; IsNew and
            ' Changed are cleared only on success, so a failed save can be retried unchanged.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Program.Session.Execute(sql, , connection)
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
    ''' Lists the nine editable columns, and leaves out bndID because the table assigns it. The same
    ''' column set feeds both the INSERT and the UPDATE forms.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim dataset As New soldaro.services.SQL.classSQLCollection
        With dataset
            .Add("bndGUID", c_bndGUID)
            .Add("bndName", c_bndName)
            .Add("bndTitle", c_bndTitle)
            .Add("bndMemo", c_bndMemo)
            .Add("bndLogo", c_bndLogo)
            .Add("bndWeb", c_bndWeb)
            .Add("bndPhone", c_bndPhone)
            .Add("bndEmail", c_bndEmail)
            .Add("bndAddress", c_bndAddress)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            ' Appending SELECT @@IDENTITY makes the statement return the new key, which Save reads
            ' with ExecuteScalar.
            sql = "INSERT INTO [Brandings]" & dataset.InsertData & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [Brandings]" & dataset.UpdateData & " WHERE bndID = " & c_bndID
        End If
        SaveSQL = sql
    End Function
    ''' <summary>
    ''' Hands this object to the editing form and returns that form's result.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim form As New frmBranding
        Edit = form.Edit(Me)
    End Function
    ''' <summary>
    ''' Lets the user choose a branding from a list form and returns the choice.
    ''' </summary>
    Public Shared Function SelectBranding() As Brandings
        Dim form As New frmBrandings
        SelectBranding = form.SelectBranding()
    End Function

    Public Shared Function GetDocumentTemplate(brandid As Integer, docdate As Date, typeid As Integer, defaulttemplate As String) As String
        Dim templates As New List(Of BrandingDocumentTemplate)
        Dim needdefault As Boolean = False
        ' Matches templates for this brand or for brand 0, whose date range contains docdate and
        ' whose document type equals typeid. The date is written with the short-date format of the
        ' current culture.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader(String.Format("select * from [dbo].[BrandingDocumentTemplate] where ([btmBrand] = {0} or [btmBrand] = 0) and '{1:d}' between [btmBegins] and [btmEnds] and [btmDocument] = {2} order by [btnTitle]", brandid, docdate, typeid))
        While reader.Read
            Dim obj As New BrandingDocumentTemplate(reader)
            ' One template with AllowDefault set to False is enough to suppress the built-in
            ' default entry for the whole list.
            If obj.AllowDefault = False Then needdefault = True
            templates.Add(obj)
        End While
        reader.Close()
        ' For example, with no matching rows only this default is present, so the next line
        ' returns defaulttemplate without showing a form; with two allowing rows the list holds
        ' three entries and the user must choose.
        If needdefault = False Then templates.Add(New BrandingDocumentTemplate(0) With {.Title = "По умолчанию", .Template = defaulttemplate})
        ' A single candidate, whether a stored template or the default, is returned without asking
        ' the user.
        If templates.Count = 1 Then Return templates(0).Template
        Dim form As New frmBrandingSelectTemplates
        Dim res As BrandingDocumentTemplate = form.SelectTemplate(templates)
        ' An empty string means the user made no choice.
        If res Is Nothing Then Return ""
        Return res.Template
    End Function
End Class
