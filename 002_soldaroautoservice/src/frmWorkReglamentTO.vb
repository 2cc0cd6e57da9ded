''' <summary>
''' Modal editor for one WorkReglamentTOs record: Edit copies its fields into the controls and shows
''' the dialog, OK writes them back and saves, and the link picks the next record from the same
''' Reglament. The three "next" fields are enabled only while NextTO is above zero.
''' </summary>
Public Class frmWorkReglamentTO
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private c_to As WorkReglamentTOs
    Public Function Edit(t As WorkReglamentTOs) As Boolean
        c_to = t
        LoadInfo()
        ' True only when btnOK saved successfully and set DialogResult to OK.
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = DialogResult.OK
    End Function
    Private Sub LoadInfo()
        With c_to
            txtName.Text = .Name
            txtDocName.Text = .DocName
            numMonths.Value = .Months
            numRun.Value = .Run
            numCost.Value = .Cost

            numNextMonths.Value = .NextMonths
            numNextRunFrom.Value = .NextRunFrom
            numNextRunTO.Value = .NextRunTo


            RefreshTO()
        End With
    End Sub
    Private Sub RefreshTO()
        numNextMonths.Enabled = False
        numNextRunFrom.Enabled = False
        numNextRunTO.Enabled = False
        If c_to.NextTO > 0 Then
            ' A second record is loaded from NextTO just to show its name on the link.
            Dim to1 As New WorkReglamentTOs(c_to.NextTO, Nothing)
            lnkNextTO.Text = to1.Name
            numNextMonths.Enabled = True
            numNextRunFrom.Enabled = True
            numNextRunTO.Enabled = True

        Else
            lnkNextTO.Text = "Следующее ТО не определено"
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Moving focus first makes the control being edited commit its value before the fields are
        ' read.
        btnOK.Focus()
        With c_to
            .Name = txtName.Text.Trim
            .DocName = txtDocName.Text.Trim
            .Months = numMonths.Value
            .Run = numRun.Value
            .Cost = numCost.Value
            .NextMonths = numNextMonths.Value
            .NextRunFrom = numNextRunFrom.Value
            .NextRunTo = numNextRunTO.Value
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' On failure the dialog stays open and shows the session's last exception.
                taa.ui.UI.Error(PublicData.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub lnkNextTO_Click(sender As Object, e As EventArgs) Handles lnkNextTO.Click
        Dim to1 = New frmWorkReglamentTOSelect().SelectTO(c_to.Reglament)
        If to1 IsNot Nothing Then
            c_to.NextTO = to1.ID
            ' Updates the link text and enables the next-interval fields.
            RefreshTO()
        End If
    End Sub
End Class
