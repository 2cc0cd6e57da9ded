' Edits an order document's payment document number and its authority, then saves the document.
' PrePrint fills the controls and shows the form modally. LoadInfo and the link and stamp handlers
' write the "authority" value straight into the shared c_doc. btnOK compares that value with the
' one held in autid at load time to decide whether anything needs saving.
Imports System.Windows.Forms
Imports lordetra.ui

Public Class frmDocumentTypeUPD
    Private c_doc As OrderDocument
    ''' <summary>
    ''' Authority value as loaded, with an empty value turned into "0", used by btnOK to spot an
    ''' unchanged form.
    ''' </summary>
    Private autid As String

    Public Function PrePrint(ByVal doc As OrderDocument) As Boolean
        c_doc = doc
        Me.txtNumber.Text = c_doc.GetEx("paymentdoc", "")
        LoadInfo()
        ' Gives True whenever the dialog closes with OK, whether or not a save happened.
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub RefreshAuth()
        Dim authid As Integer = CInt(c_doc.GetEx("authority", 0))
        Dim obj As New Authority(authid, Nothing)
        ' With a linked contact the client's name and phone are shown; otherwise the authority's
        ' own Contact and Dolgn fields are shown.
        If obj.ContactID > 0 Then
            Dim oc As New Client(obj.ContactID, Nothing)
            lnkAuthority.Text = String.Format("{0}, {1}, {2}", obj.ExternalNumber, oc.FullName, oc.Phone)
        Else
            lnkAuthority.Text = String.Format("{0}, {1}, {2}", obj.ExternalNumber, obj.Contact, obj.Dolgn)
        End If
    End Sub

    Private Sub LoadInfo()
        autid = c_doc.GetEx("authority", "0")
        ' An empty value counts as "0", meaning no authority, so the stamp option is chosen.
        If autid = "" Then
            autid = "0"
        End If

        If autid = "0" Then
            rbtStamp.Checked = True
            Exit Sub
        End If

        rbtDov.Checked = True
        RefreshAuth()

    End Sub

    Private Sub lnkAuthority_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAuthority.LinkClicked
        ' A new authority can be picked only when Outputed is Nothing or Type is 6; otherwise the
        ' current one opens read-only with OK disabled.
        If c_doc.Outputed = Nothing Or c_doc.Type = 6 Then
            Dim auth As Authority = (New frmClientAuthoritySelect).SelectAuthrority(c_doc.Contract, c_doc.Date)
            If Not auth Is Nothing Then
                c_doc.SetEx("authority", auth.ID)
                rbtDov.Checked = True
                RefreshAuth()
            End If
        Else
            Dim authid As Integer = CInt(c_doc.GetEx("authority", 0))
            Dim obj As New Authority(authid, Nothing)
            Dim frm As New frmClientAuthprity
            frm.btnOK.Enabled = False
            frm.Edit(obj)
        End If
    End Sub

    Private Sub rbtStamp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtStamp.CheckedChanged
        If rbtStamp.Checked Then
            lnkAuthority.Text = "не указана"
            ' Also fires when LoadInfo checks the stamp, resetting the stored authority to 0.
            c_doc.SetEx("authority", 0)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Values match what was loaded, so the dialog closes with OK without saving.
        If c_doc.GetEx("authority", "0") = autid And txtNumber.Text.Trim = c_doc.GetEx("paymentdoc", "") Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If

        ' Choosing shipment by authority requires an authority to be selected.
        If rbtDov.Checked And c_doc.GetEx("authority", "0") = "0" Then
            errProv.SetError(lnkAuthority, "Укажите доверенность по которой выполняется отгрузка")
            Exit Sub
        End If

        c_doc.SetEx("paymentdoc", txtNumber.Text.Trim)
        If c_doc.Save(Nothing) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Dim saveMsg As String = ""
            If Not Program.Session.LastException Is Nothing Then
                saveMsg = String.Format(": {0}", Program.Session.LastException.Message)
            End If
            UI.Error(String.Format("Не удалось сохранить изменения{0}", saveMsg), Nothing)
        End If
    End Sub
End Class
