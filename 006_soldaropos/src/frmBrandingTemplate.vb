''' <summary>
''' Edits a BrandingDocumentTemplate in a modal dialog. Edit stores the object, fills the
''' document-type list from DynamicCollections rows with dscScope 3 and the template list from the
''' .rpt files in the reports folder, copies the other fields into controls, then shows the dialog.
''' The OK handler writes every control back into the same object and saves it, so Edit returns True
''' only after a successful save.
''' </summary>
Public Class frmBrandingTemplate
    Private c_temp As BrandingDocumentTemplate

    Private Sub BuildTypes()
        Dim sr As soldaro.services.SessionReader = Program.Session.ExecuteReader( _
            "select dscKey, dscName from DynamicCollections" & vbCrLf & _
            "where dscScope = 3" & vbCrLf & _
            "order by dscName", False, Nothing)
        Do While sr.Read
            Dim item As New DocumentType(sr)
            Me.cmbDoc.Items.Add(item)
            ' The row whose key matches the stored Document is preselected; if none matches, the
            ' first row is chosen, which needs the query to return at least one row.
            If item.ID = Me.c_temp.Document Then
                Me.cmbDoc.SelectedItem = item
            End If
        Loop
        sr.Close()
        If Me.cmbDoc.SelectedIndex = -1 Then
            Me.cmbDoc.SelectedIndex = 0
        End If
    End Sub
    Private Sub LoadTemplates()
        Dim files() As String = IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory & "reports", "*.rpt")
        For Each sFile As String In files
            Dim fi As New IO.FileInfo(sFile)
            cmbTemplate.Items.Add(fi.Name)
        Next
        ' A stored name not found among the files leaves no template selected.
        cmbTemplate.SelectedItem = c_temp.Template
    End Sub

    Friend Function Edit(brandingDocumentTemplate As BrandingDocumentTemplate) As Boolean
        ' This must be set before BuildTypes and LoadTemplates, which read it to preselect
        ' entries.
        Me.c_temp = brandingDocumentTemplate
        BuildTypes()
        LoadTemplates()
        calBegin.Value = c_temp.Begins
        calEnd.Value = c_temp.Ends
        txtTitle.Text = c_temp.Title
        chkAllowDefault.Checked = c_temp.AllowDefault
        Return (ShowDialog(Program.PrimaryWindow) = System.Windows.Forms.DialogResult.OK)
    End Function

    Private Class DocumentType
        Public ID As Integer
        Public Title As String
        Public Sub New(reader As soldaro.services.SessionReader)
            ' The key is read into an Integer so it can be compared with the template's Document
            ' value.
            ID = reader.Item("dscKey")
            Title = reader.Item("dscName")
        End Sub
        Public Overrides Function ToString() As String
            Return Title
        End Function
    End Class

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        With Me.c_temp
            ' SelectedItem is typed Object, so the ID field is reached by late binding.
            .Document = Me.cmbDoc.SelectedItem.ID
            .Template = cmbTemplate.SelectedItem
            .Begins = Me.calBegin.Value
            .Ends = Me.calEnd.Value
            .Title = Me.txtTitle.Text
            .AllowDefault = Me.chkAllowDefault.Checked
            ' When the save fails, the dialog stays open and the edited values remain written into
            ' the template object.
            If .Save(Nothing) Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                taa.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub
End Class
