' Edits one Works record in a modal dialog. Edit copies the record's fields into the controls and
' shows the form. The OK handler checks the title and asks before accepting a zero labour time,
' then writes the controls back into the same Works object and saves it. Edit must run first,
' because both loading and saving use the work it stores.
Imports System.Windows.Forms
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui

Public Class frmWorkTypeFixed

    Private c_work As Works
    Private c_prices As List(Of WorksFixedPrices)

    Public Function Edit(ByVal w As Works) As Boolean
        c_work = w

        TextServices.AddTextServices(txtTitle)

        LoadInfo()

        ' Returns True only when OK saved the record, because DialogResult is set to OK only after
        ' Save succeeds.
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK

    End Function

    Private Sub LoadPrices()
        Dim session = PublicData.Session
        Dim reader As SessionReader
        ' Selects the price rows for this work's ID, and c_prices is rebuilt as a new list each
        ' time, staying empty when no rows match.
        reader = session.ExecuteReader(String.Format("select * from [dbo].[WorksFixedPrices] 
                                                                        where mwpWork = {0}", c_work.ID), False)
        c_prices = New List(Of WorksFixedPrices)
        While reader.Read
            c_prices.Add(New WorksFixedPrices(reader))
        End While
        reader.Close()
    End Sub

    Private Sub LoadInfo()
        With c_work
            txtTitle.Text = .Title
            txtCode.Text = .Code
            txtDesc.Text = .Description
            numCount.Value = .Count
            numTime.Value = .Time
            numRealTime.Value = .RealTime
            ' MaterialNeed is used directly as the list index, so it must be a valid index for
            ' workMaterialNeed.
            workMaterialNeed.SelectedIndex = .MaterialNeed
            chkNotAllowClient.Checked = .DisallowClientParts
            chkActive.Checked = .Active
            LoadPrices()
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtTitle.Text.Trim = "" Then
            UI.Warning("Не верное наименование работы")
            txtTitle.Focus()
            Exit Sub
        End If

        If numTime.Value = 0 Then
            If Not UI.Question("Вы действтительно хотите оставить работу с нулевой трудоемкостью?") Then
                numTime.Focus()
                Exit Sub
            End If
        End If


        With c_work
            .Title = txtTitle.Text.Trim
            .Code = txtCode.Text.Trim
            .Description = txtDesc.Text.Trim
            .Count = numCount.Value
            ' Price is reset to 0 on every save, whatever value the record had.
            .Price = 0
            .Time = numTime.Value
            .RealTime = numRealTime.Value
            .MaterialNeed = workMaterialNeed.SelectedIndex
            .DisallowClientParts = chkNotAllowClient.Checked
            .Active = chkActive.Checked

            Dim s As Boolean = .Save

            If s Then
                DialogResult = DialogResult.OK
                Me.Close()
            Else
                ' The error text gets a ": message" suffix only when the session holds a last
                ' exception; otherwise the bare text is shown.
                Dim errText$ = ""
                If PublicData.Session.LastException IsNot Nothing Then
                    errText = String.Format(": {0}", PublicData.Session.LastException.Message)
                End If
                UI.Error(String.Format("Ошибка сохранения{0}", errText))
            End If
        End With
    End Sub
End Class
