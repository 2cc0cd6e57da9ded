' A modal dialog for a free-form work item with a title, labour time and hourly cost, showing
' their product as the values change. Edit keeps the entry and reloads its order. For a new entry
' it fetches a default hourly cost, then LoadInfo fills the controls. btnOK checks the input and
' writes it back to the entry only when every check passes, and Edit reports the dialog result.
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui

Public Class frmWorkTypeOther

    Private c_we As WorkNaryadEntry
    Private n As WorkNaryad
    Private d As shop.Devision
    Private c As Cars

    Public Function Edit(ByVal w As WorkNaryadEntry) As Boolean

        c_we = w

        ' The order is loaded by ID rather than taken from the entry's Parent.
        n = New WorkNaryad(c_we.Naryad, Nothing)
        If c_we.IsNew Then
            Dim cm As CarModels, dv As shop.Devision, x As Double
            ' An order with no car reaches the model through its modification and that
            ' modification's variation; otherwise the model comes from the car. In both cases the
            ' model's class feeds the cost lookup.
            If n.Car = 0 Then
                Dim modification As CarModification = New CarModification(n.CarModification, Nothing), variation As CarVariation = New CarVariation(modification.Variation, Nothing)
                cm = New CarModels(variation.Model, Nothing)
            Else
                Dim cc As Cars = New Cars(n.Car, Nothing)
                cm = New CarModels(cc.Model, Nothing)
            End If
            dv = New shop.Devision(n.Devision, Nothing)

            ' The database function takes the contract, model class, the division's warehouse and
            ' the order type. Its result becomes the hourly cost shown in numCost.
            x = PublicData.Session.ExecuteScalar(String.Format("select dbo.works_GetTimeCostByClass({0},  {1}, {2}, {3})", n.Contract, cm.Class, dv.Warehouse, n.Type), False, Nothing)
            c_we.FixedPrice = x
        End If

        LoadInfo()

        Return (ShowDialog = DialogResult.OK)

    End Function

    ''' <summary>
    ''' Tidies a past title: it trims it, puts a space after each comma and period, collapses
    ''' doubled spaces and capitalises the first letter. For example, "fix,seal" becomes "Fix,
    ''' seal".
    ''' </summary>
    Private Function Clear(ByVal src As String) As String

        Clear = src

        Clear = Trim(Clear)

        Clear = Replace(Clear, ",", ", ")
        Clear = Replace(Clear, ".", ". ")
        Clear = Mid(Clear, 1, 1).ToUpper & Mid(Clear, 2)

        Clear = Replace(Clear, "  ", " ")
        Clear = Replace(Clear, "  ", " ")
        Clear = Replace(Clear, "  ", " ")

        Clear = Mid(Clear, 1, 1).ToUpper & Mid(Clear, 2)
    End Function

    Private Sub LoadHistory()

        Dim reader As SessionReader

        ' Only entries with this WorkID are listed. Distinct removes exact repeats before Clear
        ' runs, so titles that differ only in spacing can still appear twice.
        reader = PublicData.Session.ExecuteReader("select distinct wneName from WorkNaryadEntry where wneWorkID = 193720" & vbNewLine & _
                                                  "order by wneName", False, Nothing)

        While reader.Read
            txtTitle.Properties.Items.Add(Clear(reader.Item("wneName")))
        End While

        reader.Close()

    End Sub

    Private Sub LoadInfo()

        With c_we

            ' A completed order makes every field read-only and disables OK, so the entry can't be
            ' confirmed from here.
            If n.Completed <> Nothing Then
                txtTitle.ReadOnly = True
                numTime.Enabled = False
                numCost.Enabled = False
                btnOK.Enabled = False
            End If

            LoadHistory()

            txtTitle.Text = .Name
            numTime.Value = .Time
            numCost.Value = .FixedPrice

            RefreshCost()

        End With

    End Sub

    Private Sub RefreshCost()
        ' Shows time multiplied by hourly cost; for example, 1.5 at 1200 gives "= <b>1800</b>".
        lblCost.Text = String.Format("= <b>{0}</b>", numCost.Value * numTime.Value)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        If txtTitle.Text.Trim = "" Then
            UI.Warning("Укажите наименование выполняемой работы", Nothing)
            txtTitle.Focus()
            Return
        End If

        ' Costs of 300 or less are refused, so a zero or default cost can't be saved.
        If numCost.Value <= 300 Then
            UI.Warning("Не верная стоимость нормо-часа. Обратитесь к руководителю подразделения для установки корректной стоимости нормо-часа.", Nothing)
            numTime.Focus()
            Return
        End If

        If numTime.Value = 0 Then
            UI.Warning("Не верная трудоемкость. Укажите значение больше ноля.", Nothing)
            numTime.Focus()
            Return
        End If

        With c_we
            ' Doubled spaces are replaced in a single pass here, unlike the repeated passes in
            ' Clear.
            .Name = Replace(txtTitle.Text.Trim, "  ", " ")
            .Time = numTime.Value
            .FixedPrice = numCost.Value
            .Ed = 10000
        End With

        ' Setting DialogResult to OK is what makes Edit return True.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtTitle_Enter(sender As Object, e As System.EventArgs) Handles txtTitle.Enter
        If txtTitle.ReadOnly Then Return

        pos.Services.SpellCheck(txtTitle)
    End Sub

    ''' <summary>
    ''' Both numeric editors share this handler, so changing either one recomputes the total.
    ''' </summary>
    Private Sub numTime_ValueChanged(sender As Object, e As System.EventArgs) Handles numTime.ValueChanged, numCost.ValueChanged
        RefreshCost()
    End Sub

    Private Sub numTime_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles numTime.KeyPress, numCost.KeyPress
        ' A typed period is turned into a comma before the editor receives it.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub
End Class
