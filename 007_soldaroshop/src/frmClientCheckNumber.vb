Imports System.Security.Cryptography
Imports soldaro.pos
Imports soldaro.services.SMS

Public Class frmClientCheckNumber
    ''' <summary>
    ''' Holds the last code sent by SMS; while it is 0 no code has been sent, and typed text cannot
    ''' enable OK.
    ''' </summary>
    Dim c_code As Integer = 0
    Dim c_cl As Client

    ''' <summary>
    ''' Shows the form modally and writes txtTel into cl.Phone only when it closes with OK,
    ''' returning True; otherwise cl is left unchanged and False is returned.
    ''' </summary>
    Public Function SetNumber(ByVal cl As Client) As Boolean

        lnkDel.Visible = cl.Phone <> ""

        c_cl = cl
        If Rights.GetRight("client_mobiledirect") = "True" Then btnOK.Enabled = True
        Me.ShowDialog(Program.PrimaryWindow)
        If Me.DialogResult = DialogResult.OK Then
            cl.Phone = txtTel.Text
            Return True
        Else
            Return False
        End If
    End Function


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSend.LinkClicked

        Dim rnd As New RNGCryptoServiceProvider
        Dim bytes(3) As Byte
        Dim txt As String
        rnd.GetBytes(bytes)
        ' Mod 8999 gives 0 to 8998, so the code is always 1000 to 9998; for example, a value of
        ' 9000 gives 1 and a code of 1001.
        c_code = 1000 + CInt(BitConverter.ToUInt32(bytes, 0) Mod 8999UI)
        txt = "Код проверки: " & c_code
        ' The number is locked and the code box opened only if the send succeeds, so the checked
        ' code belongs to that number.
        If pos.Services.SendSMS("storesms", txtTel.Text, txt) Then
            txtTel.Enabled = False
            lnkSend.Enabled = False
            txtCode.Enabled = True
        End If
    End Sub

    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        ' And binds tighter than Or, so OK is enabled by a matching sent code or by the
        ' client_mobiledirect right alone.
        btnOK.Enabled = (txtCode.Text = CStr(c_code)) And c_code > 0 Or Rights.GetRight("client_mobiledirect") = "True"
    End Sub

    Private Sub txtTel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTel.TextChanged
        btnOK.Enabled = IsMobile(txtTel.Text) AndAlso Rights.GetRight("client_mobiledirect") = "True"
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If btnOK.Enabled = False Then Exit Sub
        btnOK.Enabled = False
        btnCancel.Enabled = False
        Label5.Show()
        lnkDel.Enabled = False
        txtTel.Enabled = False
        ' Lets the disabled controls and Label5 repaint before the work below runs.
        Application.DoEvents()
        If txtTel.Text <> "" Then
            Try
            Catch ex As Exception
                taa.ui.UI.Error(String.Format("Не возможно зарегистрировать указанный номер из-за ошибки: <b>{0}</b>. Для регистрации номера, номер должен быть активен и доступен.", ex.Message), Nothing)
                btnOK.Enabled = True
                btnCancel.Enabled = True
                txtTel.Enabled = True
                lnkDel.Enabled = True
                Label5.Hide()
                Exit Sub
            End Try
        Else
            ' A blank number also clears the stored operator and region.
            c_cl.SetEx("phone_operator", "")
            c_cl.SetEx("phone_region", "")
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lnkDel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDel.LinkClicked
        ' Keeps the old number as prevphone before blanking it, so SetNumber saves an empty phone.
        If c_cl.Phone <> "" Then
            c_cl.SetEx("prevphone", c_cl.Phone)
        End If
        txtTel.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
