''' <summary>
''' Edits a Brandings object in place through a modal dialog. Edit stores the object, copies its
''' fields into the text boxes, attaches text services to four of them, hands the same object to the
''' templates control, then shows the dialog over the primary window. The OK handler writes the
''' fields back and saves; only a successful save closes with OK, which Edit returns as True.
''' </summary>
Public Class frmBranding
    Private c_Brand As Brandings
    Public Function Edit(ByVal b As Brandings) As Boolean
        c_Brand = b
        LoadInfo()
        soldaro.services.TextServices.AddTextServices(txtName)
        soldaro.services.TextServices.AddTextServices(txtTitle)
        soldaro.services.TextServices.AddTextServices(txtAddress)
        soldaro.services.TextServices.AddTextServices(txtAds)
        CtrlBrandingTemplates1.Init(c_Brand)
        ' Blocks until the dialog closes; any result other than OK returns False.
        Return ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_Brand
            txtName.Text = .Name
            txtLogo.Text = .Logo
            txtTitle.Text = .Title
            txtPhone.Text = .Phone
            txtWeb.Text = .Web
            txtMail.Text = .Email
            txtAddress.Text = .Address
            txtAds.Text = .Memo
        End With
    End Sub
    Private Sub txtLogo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLogo.TextChanged
        ' Also fires when LoadInfo fills the box, so the stored logo previews on open.
        picPreview.ImageLocation = txtLogo.Text
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        With c_Brand
            ' Order here must match the restore indices below (Name is 0, Memo is 7), or a failed
            ' save swaps values between properties.
            Dim prev() As String = {.Name, .Title, .Logo, .Phone, .Web, .Email, .Address, .Memo}
            .Name = txtName.Text
            .Title = txtTitle.Text
            .Logo = txtLogo.Text
            .Phone = txtPhone.Text
            .Web = txtWeb.Text
            .Email = txtMail.Text
            .Address = txtAddress.Text
            .Memo = txtAds.Text
            ' On failure the object keeps its stored values and the dialog stays open with the
            ' edits kept in the fields, so the user can retry or cancel.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                .Name = prev(0) : .Title = prev(1) : .Logo = prev(2) : .Phone = prev(3)
                .Web = prev(4) : .Email = prev(5) : .Address = prev(6) : .Memo = prev(7)
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

End Class
