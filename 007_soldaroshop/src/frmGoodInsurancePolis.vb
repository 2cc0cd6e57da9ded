' Edits an insurance-policy order line in a modal dialog. Edit stores the line in c_ge, LoadInfo
' fills the controls from its extended fields, and the user picks a program through the link. On
' OK the form writes the fields back, builds the line name from program type, client and title,
' and asks the parent to accept the change.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.store
Imports soldaro.tasks.Ext
Imports soldaro.wms.Ext
Imports lordetra.ui
Imports lordetra.ui.Extensions
Imports lordetra.services
Imports lordetra.kladrapi
Imports soldaro.images.Client

Public Class frmGoodInsurancePolis

    ''' <summary>
    ''' Shared by every handler and set by Edit before the dialog is shown.
    ''' </summary>
    Private WithEvents c_ge As OrderEntry

    ''' <summary>
    ''' Редактирование строки заказа вид "Страховой полис"
    ''' </summary>
    Public Function Edit(ByVal oe As OrderEntry) As Boolean
        c_ge = oe
        LoadInfo()
        ' True only when btnOK_Click sets DialogResult OK after the parent accepted the change.
        Return Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        RefreshProgram()
        With c_ge
            txtKvit.Text = .GetEx("inskvit", "")
            txtNumber.Text = .GetEx("insnumber", "")
            calBegin.Value = .GetEx("insebgin", Today)
            ' With no stored end date, the policy defaults to one year from today.
            calEnd.Value = .GetEx("insend", Today.AddYears(1))
            numSumm.Value = .GetEx("inssumm", 0)
            numPrice.Value = .PayPrice
        End With
    End Sub

    Private Sub RefreshProgram()
        ' An "insprogram" value of 0 or none means no program is chosen.
        If CInt(c_ge.GetEx("insprogram", 0)) > 0 Then
            Dim ip As New InsurancePrograms(c_ge.GetEx("insprogram", 0))
            Dim ctr As New Contract(ip.Contract)
            Dim cli As New Client(ctr.Client)
            lnkProgram.Text = cli.Name & " / " & InsurancePrograms.InsuranceModes(ip.Type) & ": " & ip.Title
        Else
            lnkProgram.Text = "не указана программа страхования"
        End If
    End Sub

    Private Sub lnkProgram_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkProgram.LinkClicked
        Dim ctr As New Contract(c_ge.Parent.Contract)
        ' Programs are offered from the parent order's contract.
        Dim ip = New frmInsuranceProgramSelect().SelectProgram(ctr.RS)
        If ip IsNot Nothing Then
            ' The ID is written to the line at once, so the line keeps it even if the dialog is
            ' then cancelled.
            c_ge.SetEx("insprogram", ip.ID)
            RefreshProgram()
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If CInt(c_ge.GetEx("insprogram", 0)) = 0 Then
            UI.Error("Не указана программа страхования")
            Return
        End If
        Dim ip As New InsurancePrograms(c_ge.GetEx("insprogram", 0))
        Dim ctr As New Contract(ip.Contract)
        Dim cli As New Client(ctr.Client)
        With c_ge 'диалог настройки строки заказа
            .DiscountedPrice = numPrice.Value
            .Serial = txtNumber.Text
            .SetEx("inskvit", txtKvit.Text)
            .SetEx("insnumber", txtNumber.Text)
            ' Dates are stored as short-date strings in the current culture.
            .SetEx("insebgin", calBegin.Value.ToShortDateString)
            .SetEx("insend", calEnd.Value.ToShortDateString)
            .SetEx("inssumm", numSumm.Value)
            Dim nm = "Полис " & InsurancePrograms.InsuranceModes(ip.Type) & " / " & cli.Name
            ' The title is appended only if the name lacks it, ignoring case; with client "B" and
            ' title "b", the name stays "Полис A / B".
            If InStr(nm, ip.Title, CompareMethod.Text) = 0 Then
                nm = nm & ": " & ip.Title
            End If
            .Name = nm & ", полис №" & .GetEx("insnumber", "")
        End With
        ' If the parent refuses, the dialog stays open, but the values written above remain on the
        ' line.
        If c_ge.Parent.CanChangeItem(c_ge) Then
            If c_ge.Parent.ChangeItem(c_ge) Then
                DialogResult = DialogResult.OK
                Close()
            End If
        End If
    End Sub

End Class
