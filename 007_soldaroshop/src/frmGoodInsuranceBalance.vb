' Modal dialog that edits an order entry's "ins_nap" text and signed price. Edit loads them into
' the controls and shows the dialog, and the OK handler writes them back and notifies the entry's
' parent.
Imports lordetra.ui, soldaro.pos, lordetra.kladrapi

Public Class frmGoodInsuranceBalance
    ''' <summary>
    ''' Set by Edit and read by the OK handler, so Edit must run before OK is clicked.
    ''' </summary>
    Private c_ore As OrderEntry


    Public Function Edit(ByVal oe As OrderEntry) As Boolean
        c_ore = oe

        txtNam.Text = c_ore.GetEx("ins_nap", "")
        ' The combo holds the sign; the box maximum is raised when the absolute price exceeds it.
        If Math.Abs(c_ore.PayPrice) > numSumm.Maximum Then
            numSumm.Maximum = Math.Abs(c_ore.PayPrice)
        End If
        numSumm.Value = Math.Abs(c_ore.PayPrice)

        If c_ore.PayPrice < 0 Then
            cmbIO.SelectedIndex = 1
        Else
            cmbIO.SelectedIndex = 0
        End If


        ' True only when btnOK closes the dialog.
        Return Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_ore
            .SetEx("ins_nap", txtNam.Text)
            .Name = "Согласование по направлению: " & c_ore.GetEx("ins_nap", "")

            ' Index 1 makes the price negative, so 150 with index 1 is stored as -150.
            If cmbIO.SelectedIndex = 1 Then
                .DiscountedPrice = -numSumm.Value
            Else
                .DiscountedPrice = numSumm.Value
            End If
            ' Called after the name and price are set, so the parent gets the updated entry.
            c_ore.Parent.ChangeItem(c_ore)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End With
    End Sub


End Class
