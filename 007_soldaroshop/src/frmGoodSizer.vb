' Dialog for entering a good's three dimensions and two flags, then saving them to the GoodData
' passed in. MeasureGood copies the current values into the controls and shows the dialog modally
' over the program's primary window. It returns True only when the dialog closes with OK, which
' happens only after a successful save. The sizes are sorted before they are stored, so Width
' always gets the largest and Depth the smallest.
Imports lordetra.ui

Public Class frmGoodSizer

    Private c_good As GoodData

    Public Function MeasureGood(ByVal g As GoodData) As Boolean

        c_good = g

        LoadInfo()

        Me.numWidth.Focus()

        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()

        With c_good
            Me.numWidth.Value = .Width
            Me.numDepth.Value = .Depth
            Me.numHeight.Value = .Height

            Me.chkLarge.Checked = .IsLarge
            Me.chkGlass.Checked = .IsGlass
        End With

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Each dimension must be nonzero. The first zero field gets focus and the dialog stays
        ' open.
        If Me.numWidth.Value = 0 Then
            Me.numWidth.Focus()
            Exit Sub
        End If
        If Me.numHeight.Value = 0 Then
            Me.numHeight.Focus()
            Exit Sub
        End If
        If Me.numDepth.Value = 0 Then
            Me.numDepth.Focus()
            Exit Sub
        End If

        ' Example: width 200, height 500, depth 300 sorts to {200, 300, 500}, giving Width 500,
        ' Height 300, Depth 200.
        Dim values() As Double = {Me.numWidth.Value, Me.numHeight.Value, Me.numDepth.Value}
        System.Array.Sort(values)

        With c_good
            .Width = values(2)
            .Height = values(1)
            .Depth = values(0)

            .IsLarge = Me.chkLarge.Checked
            .IsGlass = Me.chkGlass.Checked

            If .Save(Nothing) Then
                Me.tmrVolume.Stop()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' On failure the dialog stays open, and the new values are already written into
                ' c_good.
                UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub numWidth_KeyPress(sender As Object, e As KeyPressEventArgs) Handles numDepth.KeyPress, numHeight.KeyPress, numWidth.KeyPress
        ' Typing a period puts in a comma instead, so the period key enters the comma decimal
        ' separator.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub numWidth_Enter(sender As Object, e As EventArgs) Handles numDepth.Enter, numHeight.Enter, numWidth.Enter
        ' Selecting from the start highlights the entered digits, so typing replaces them.
        DirectCast(sender, NumericUpDown).Select(0, 10)
    End Sub

    Private Sub numDepth_ValueChanged(sender As Object, e As EventArgs) Handles numDepth.ValueChanged, numHeight.ValueChanged, numWidth.ValueChanged
        ' Values are taken as millimetres: the product is divided by 1,000,000,000 for cubic
        ' metres, and each label is divided by 10 for centimetres. For example, 1000 × 500 × 200
        ' shows 0.100000 m3.
        Me.lblVolume.Text = String.Format("Объем: <b>{0}</b> м3", FormatNumber(System.Convert.ToDouble(Me.numWidth.Value * Me.numHeight.Value * Me.numDepth.Value) / 1000000000, 6))
        Me.Label3.Text = FormatNumber(Me.numWidth.Value / 10, 1) & " см."
        Me.Label4.Text = FormatNumber(Me.numHeight.Value / 10, 1) & " см."
        Me.Label5.Text = FormatNumber(Me.numDepth.Value / 10, 1) & " см."
    End Sub
End Class
