' A modal dialog that edits the stock rule of one good for the warehouse linked to the current
' division. EditSettings stores the good, LoadInfo reads any existing rule into the two checkboxes
' and counters, and the OK handler validates them. It then inserts, updates or deletes the rule
' row. The rule id found by LoadInfo decides whether OK updates or deletes the existing row or
' inserts a new one.
Imports soldaro.pos
Imports lordetra.ui
Imports soldaro.pos.GlobalBarcode

Public Class frmGoodsInvoiceSettings

    Private c_good As Integer = 0
    ''' <summary>
    ''' Stays 0 when no rule row was found, which makes OK insert instead of update.
    ''' </summary>
    Private c_ruleid As Integer = 0
    Public Sub EditSettings(ByVal good As Integer)
        c_good = good
        LoadInfo()
        ShowDialog(UI.PrimaryWindow)
    End Sub

    Private Sub LoadInfo()
        ' Joins rules to warehouses so the rule is matched through the division's POS warehouse
        ' id, not the rule's own warehouse key; only the first row read is used.
        Dim rd As services.SessionReader = Session.ExecuteReader("select * from outvoice.[dbo].[OutvoiceRules] inner join outvoice.[dbo].[Warehouse] on whID = [orlWarehouse] where [orlGood] = " & c_good & " and whPOSid = " & CurrentDevision.Warehouse)
        Try
        If rd.Read Then

            ' The author is stored as the database login from suser_sname(), so it is shown as a
            ' manager name only when it matches a manager key, else raw.
            If ManagersService.Managers.Contains(rd("orlAuthor")) Then
                Label2.Text = "Автор правила: " & ManagersService.Managers(rd("orlAuthor")).Name
            Else
                Label2.Text = "Автор правила: " & rd("orlAuthor")
            End If


            c_ruleid = rd("orlID")
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(rd("orlValue"))
            ' Type 0 keeps the maximum in value, type 1 keeps the minimum in value, and type 2
            ' keeps the minimum in value and the maximum in value2.
            Select Case rd("orlType")
                Case 0

                    chkMax.Checked = True
                    numMax.Value = CInt(doc("data")("value").InnerText)

                Case 1
                    chkMin.Checked = True
                    Try
                        ' If the stored text does not convert, the minimum box stays checked while
                        ' numMin keeps its previous value.
                        numMin.Value = CInt(doc("data")("value").InnerText)
                    Catch ex As Exception

                    End Try
                Case 2

                    chkMax.Checked = True
                    chkMin.Checked = True
                    numMax.Value = CInt(doc("data")("value2").InnerText)
                    numMin.Value = CInt(doc("data")("value").InnerText)

            End Select

        End If

        Finally
            rd.Close()
        End Try
    End Sub

    Private Sub chkMin_CheckedChanged(sender As Object, e As EventArgs) Handles chkMin.CheckedChanged
        numMin.Enabled = chkMin.Checked
    End Sub

    Private Sub chkMax_CheckedChanged(sender As Object, e As EventArgs) Handles chkMax.CheckedChanged
        numMax.Enabled = chkMax.Checked
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The minimum must exceed 1: a value of 1 is rejected and 2 is accepted.
        If chkMin.Checked And numMin.Value <= 1 Then
            UI.Warning("Недопустимое значение минимального запаса. Если товар разрешен, то минимальное значение уже равно 1.")
            Return
        End If

        Dim doc As New Xml.XmlDocument
        doc.LoadXml("<data><value /><value2 /></data>")
        ' IsNull turns a missing warehouse row into 0, which stops the save.
        Dim warehouse As Integer = IsNull(Session.ExecuteScalar("select [whID] from outvoice.[dbo].[Warehouse] where [whPOSid] = " & CurrentDevision.Warehouse), 0)
        If warehouse = 0 Then
            UI.Error("Не удалось установить привязку к складу. Повторите попытку позже.")
            Return
        End If

        Dim col As New services.SQL.classSQLCollection()
        With col
            .Add("[orlWarehouse]", warehouse)
            .Add("[orlGood]", c_good)
            .Add("[orlCreated]", "getdate()", True)
            .Add("[orlAuthor]", "suser_sname()", True)
            .Add("[orlDescription]", "Правило из POS, " + ManagersService.CurrentManager.Name)
            .Add("[orlIsManual]", True)
            .Add("[orlLevel]", 1)
            ' With both bounds on, for example min 3 and max 10, the value becomes
            ' <data><value>3</value><value2>10</value2></data> with type 2.
            If chkMin.Checked And chkMax.Checked Then
                If numMax.Value < numMin.Value Then
                    UI.Error("Макисмальное значение должно быть больше минимального, или отключено.")
                    Return
                End If

                .Add("[orlType]", 2)
                doc("data")("value").InnerText = numMin.Value
                doc("data")("value2").InnerText = numMax.Value
            Else
                If chkMax.Checked Then
                    .Add("[orlType]", 0)
                    doc("data")("value").InnerText = numMax.Value
                ElseIf chkMin.Checked Then
                    .Add("[orlType]", 1)
                    doc("data")("value").InnerText = numMin.Value
                Else
                    ' With neither bound checked, saving means removing the rule; the dialog
                    ' closes with OK whether or not a row existed.
                    If c_ruleid > 0 Then
                        Session.Execute("delete outvoice.[dbo].[OutvoiceRules]  where [orlID] = " & c_ruleid)
                        If Session.LastException Is Nothing = False Then
                            UI.Error(Session.LastException)
                            Return
                        End If
                    End If

                    DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                    Return
                End If
            End If
            .Add("[orlValue]", doc.InnerXml)
        End With

        ' Only the rule id found by LoadInfo chooses update over insert, so reopening the dialog
        ' for a good edits its existing row.
        If c_ruleid > 0 Then
            Session.Execute("update outvoice.[dbo].[OutvoiceRules] " & col.UpdateData() & " where [orlID] = " & c_ruleid)
        Else
            Session.Execute("insert into outvoice.[dbo].[OutvoiceRules] " & col.InsertData())
        End If

        ' On success, setting DialogResult closes the modal dialog; on failure it stays open after
        ' the alert.
        If Session.LastException Is Nothing Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            UI.Alert("Не удалось обновить правило поставок: " & Session.LastException.Message)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub
End Class
