' Shows whether electronic document exchange is available for the contract given to SetContract,
' which must be called first because every other member reads c_cont. RefreshOrg resolves the
' contract's RS to an organisation and enables configuration only when that firm has a non-empty
' "edopoint" value. LoadInfo then shows the contract's data/edo/box address. The refresh reruns
' when the contract reports a "contRS" change, and the address reloads after the dialog returns
' OK.
Imports System.Windows.Forms
Imports soldaro.OraEDO

Public Class EDOConfig
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private WithEvents c_cont As soldaro.shop.Contract

    Sub SetContract(ex As Contract)
        c_cont = ex
        RefreshOrg()
    End Sub
    Private Sub RefreshOrg()
        ' An RS of zero means no organisation is set, so the control shows unavailable.
        If c_cont.RS = 0 Then
            lblOrg.Text = "не указано"
            btnConfig.Enabled = False
            txtAddress.Text = "Не доступно"
            lblStatus.Text = "ЭДО не доступен"
        Else
            Dim ors As New soldaro.shop.OrganisationRS(c_cont.RS, Nothing)
            Dim org As New soldaro.shop.Organisation(ors.Firm, Nothing)
            lblOrg.Text = org.Name
            If org.GetEx("edopoint", "") <> "" Then
                lblStatus.Text = "ЭДО настроен"
                btnConfig.Enabled = True
                LoadInfo()
            Else
                lblStatus.Text = "ЭДО не доступен"
                btnConfig.Enabled = False
                txtAddress.Text = "Не доступно"
            End If
        End If


    End Sub

    Private Sub LoadInfo()
        ' Creates missing edo and box elements, so the reads below never see Nothing. This also
        ' changes the contract's data.
        If c_cont.Ex("data")("edo") Is Nothing Then
            c_cont.Ex("data").AppendChild(c_cont.Ex.CreateElement("edo"))
        End If
        If c_cont.Ex("data")("edo")("box") Is Nothing Then
            c_cont.Ex("data")("edo").AppendChild(c_cont.Ex.CreateElement("box"))
        End If
        If c_cont.Ex("data")("edo")("box").InnerText = "" Then
            txtAddress.Text = "Не настроено"
        Else
            txtAddress.Text = c_cont.Ex("data")("edo")("box").InnerText
        End If
    End Sub

    Private Sub c_cont_IsChanged(sender As Object, prop As String) Handles c_cont.IsChanged
        If prop = "contRS" Then RefreshOrg()
    End Sub

    Private Sub btnConfig_Click(sender As Object, e As EventArgs) Handles btnConfig.Click
        Dim edoconf As New frmEDOConfig
        If edoconf.Config(c_cont) Then LoadInfo()
    End Sub
End Class
