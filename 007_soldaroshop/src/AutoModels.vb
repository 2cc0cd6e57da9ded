' Provides a modal dialog for creating or editing a car model that belongs to a mark, plus the
' AutoModels record that loads and saves one row of the AutoModels table. The caller enters
' through CretaeModel (new model under a given mark and VIN prefix) or AutoModels.Edit/EditModel
' (existing model). Either path fills the form and offers existing titles for that mark. The OK
' handler validates, copies the fields into the held AutoModels instance and calls Save, which
' inserts or updates depending on IsNew.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL
Imports lordetra.ui

Public Class frmAddModel
    Private c_mark As AutoMarks
    Private c_prefix As String = ""
    ''' <summary>
    ''' Starts as a new record (id 0 sets IsNew), so the CretaeModel path ends in an INSERT;
    ''' EditModel replaces it with the caller's object, which the form then changes in place.
    ''' </summary>
    Private c_model As New AutoModels(0)

    ''' <summary>
    ''' c_mark must already be set, because the label and the titles query both read it.
    ''' </summary>
    Private Sub LoadInfo()
        ' The VIN prefix seeds both the VIN and code boxes so the user only types the rest.
        txtVin.Text = c_prefix
        lblMark.Text = c_mark.Title
        txtCode.Text = c_prefix
        BuildModelsHistory()
    End Sub

    Private Sub BuildModelsHistory()
        ' Fills the combo with each distinct title already used for this mark, sorted, so the user
        ' can reuse a spelling or type a new one.
        Dim reader = Session.ExecuteReader("select distinct [amdTitle] from [AutoModels] where [amdMark] = " & c_mark.ID & " order by [amdTitle]", False, Nothing)
        Do While reader.Read()
            cmbModel.Items.Add(reader("amdTitle"))
        Loop
        reader.Close()
    End Sub

    Public Function EditModel(ByVal model As AutoModels) As Boolean
        c_model = model
        ' The mark is rebuilt from the model's stored mark ID before BuildModelsHistory, which
        ' filters on c_mark.ID.
        c_mark = New AutoMarks(c_model.Mark, Nothing)
        BuildModelsHistory()

        With c_model
            txtCode.Text = .Number
            txtVin.Text = .VINData
            cmbModel.Text = .Title
        End With
        lblMark.Text = c_mark.Title
        ' Returns True only when btnOK_Click set DialogResult to OK after a successful save;
        ' closing the dialog any other way gives False.
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Public Function CretaeModel(ByVal mrk As AutoMarks, ByVal vinpref As String) As Boolean
        c_mark = mrk
        c_prefix = vinpref
        LoadInfo()
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Function CheckData() As Boolean
        ' retVal records "an error was found", so the function returns its negation: True means
        ' the data is valid.
        Dim retVal As Boolean = False
        errorProv.Clear()
        ' Titles shorter than three characters are rejected, e.g. "A4" (length 2) fails while
        ' "A40" passes.
        If cmbModel.Text.Length < 3 Then
            errorProv.SetError(cmbModel, "Не указано наименование модели")
            retVal = True
        End If
        ' Both checks always run, so an empty code and a short title are flagged together.
        If txtCode.Text = "" Then
            errorProv.SetError(txtCode, "Укажите номер модели")
            retVal = True
        End If

        Return Not retVal
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not CheckData() Then Exit Sub
        With c_model
            .Mark = c_mark.ID
            .VINData = txtVin.Text
            .Title = cmbModel.Text
            .Number = txtCode.Text
            Dim saved As Boolean
            Try
                saved = .Save()
            Catch ex As Exception
                saved = False
            End Try
            If saved Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error("Не удалось сохранить изменения в новом определении модели", Nothing)
            End If
        End With
    End Sub
End Class

Public Class AutoModels

    ''' <summary>
    ''' While True, property setters store values without setting Changed or raising IsChanged. Only
    ''' LoadInfo clears it, so an instance made with id 0 keeps it True.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_amdID As Integer
    ''' <summary>
    ''' A fresh GUID for new records; LoadInfo overwrites it with the stored value.
    ''' </summary>
    Private c_amdGUID As Guid = System.Guid.NewGuid
    Private c_amdMark As Integer
    Private c_amdTitle As String
    Private c_amdNumber As String
    Private c_amdVINData As String

    Public Overrides Function ToString() As String
        ' Joins title and number with a space, e.g. "Focus" and "2" give "Focus 2".
        Return Me.Title & " " & Me.Number
    End Function

    Public ReadOnly Property IsNew() As Boolean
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
            Return c_amdID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_amdGUID
        End Get
        Set(ByVal value As Guid)
            If c_amdGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "amdGUID")
                End If
                c_amdGUID = value
            End If
        End Set
    End Property

    Public Property Mark() As Integer
        Get
            Return c_amdMark
        End Get
        Set(ByVal value As Integer)
            If c_amdMark <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "amdMark")
                End If
                c_amdMark = value
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return c_amdTitle
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so assigning "" to an unset
            ' title stores nothing and raises no event.
            If c_amdTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "amdTitle")
                End If
                c_amdTitle = value
            End If
        End Set
    End Property

    Public Property Number() As String
        Get
            Return c_amdNumber
        End Get
        Set(ByVal value As String)
            If c_amdNumber <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "amdNumber")
                End If
                c_amdNumber = value
            End If
        End Set
    End Property

    Public Property VINData() As String
        Get
            Return c_amdVINData
        End Get
        Set(ByVal value As String)
            If c_amdVINData <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "amdVINData")
                End If
                c_amdVINData = value
            End If
        End Set
    End Property

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_amdID = reader("amdID")
        c_amdGUID = reader("amdGUID")
        c_amdMark = reader("amdMark")
        c_amdTitle = reader("amdTitle")
        c_amdNumber = reader("amdNumber")
        c_amdVINData = reader("amdVINData")
        ' Loading ends here, after all fields are copied, so the assignments above never count as
        ' changes.
        c_Loading = False
    End Sub

    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Function Edit() As Boolean
        Dim frm As New frmAddModel
        Return frm.EditModel(Me)
    End Function

    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlConnection = Nothing)
        ' Zero means a new record; no query runs and all fields keep their defaults.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader = Session.ExecuteReader("SELECT * FROM [AutoModels] WHERE amdID = " & id, False, connection)
            ' If no row matches, nothing is loaded and IsNew stays False.
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    Public Function Save(Optional ByVal connection As SqlConnection = Nothing) As Boolean
        ' The ID column is left out; it is assigned by the database on insert and used in the
        ' WHERE clause on update.
        Dim collection As New classSQLCollection
        With collection
            .Add("amdGUID", c_amdGUID.ToString, False)
            .Add("amdMark", c_amdMark, False)
            .Add("amdTitle", c_amdTitle, False)
            .Add("amdNumber", c_amdNumber, False)
            .Add("amdVINData", c_amdVINData, False)
        End With

        Dim sql As String = ""
        If c_IsNew Then
            ' The appended SELECT @@IDENTITY makes ExecuteScalar return the new row's identity,
            ' which becomes this object's ID.
            sql = "INSERT INTO [AutoModels]" & collection.InsertData & " SELECT @@IDENTITY"
            c_amdID = Session.ExecuteScalar(sql, False, connection)
            ' Success is judged by Session.LastException after the call.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                ' An insert failure throws, while an update failure returns False, so callers need
                ' to handle both outcomes.
                Throw New Exception("Не удалось сохранить изменения в сведениях о марке автомобиля")
            End If
        Else
            sql = "UPDATE [AutoModels]" & collection.UpdateData & " WHERE amdID = "
            sql &= c_amdID
            Session.Execute(sql, False, connection)
            If Session.LastException IsNot Nothing Then Return False
            c_Changed = False
            RaiseEvent Saved(Me)
            Return True
        End If

    End Function

End Class
