''' <summary>
''' A modal dialog edits vehicle-disposal attributes that an OrderDocument stores as string values
''' under "util…" keys. Edit keeps the document, fills the controls from those values (with defaults
''' where a key is absent) and shows the dialog. OK validates, writes the controls back and saves
''' the document, so Edit returns True only after a successful save.
''' </summary>
Public Class frmDocumentTypeAutoSaleUtiliz
    Private c_doc As OrderDocument

    ''' <summary>
    ''' Use this rather than showing the form directly, because LoadInfo needs c_doc set first.
    ''' </summary>
    Public Function Edit(doc As OrderDocument) As Boolean
        c_doc = doc
        LoadInfo()

        Return (Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function

    Private Sub LoadInfo()
        With c_doc
            txtAct.Text = .GetEx("utilact", "")
            ' Dates come back through CDate, so a stored string that doesn't parse in the current
            ' culture throws here.
            calAct.Value = CDate(.GetEx("utilactdate", CStr(Today)))
            txtModel.Text = .GetEx("utilmodel", "")
            ' A stored year outside numYear's Minimum–Maximum range makes the NumericUpDown throw.
            numYear.Value = CDec(.GetEx("utilyear", CStr(2000)))
            txtVIN.Text = .GetEx("utilvin", "")
            txtEngine.Text = .GetEx("utilengine", "")

            cmbTransmission.SelectedItem = .GetEx("utilkpp", "Механическая")
            cmbType.SelectedItem = .GetEx("utiltype", "Легковой")
            cmbRama.Text = .GetEx("utilrama", "Отсутствует")

            txtCuzov.Text = .GetEx("utilcuzov", "")
            txtColor.Text = .GetEx("utilcolor", "")

            txtPTSSer.Text = .GetEx("utilptsser", "")
            txtPTSNum.Text = .GetEx("utilptsnum", "")
            calPTSDate.Value = CDate(.GetEx("utilptsdate", CStr(Today)))
            txtPTSGet.Text = .GetEx("utilptsget", "")
        End With
    End Sub

    Private Function SetData() As Boolean
        Dim hasError As Boolean = False
        errprov.Clear()

        ' Errors are collected first, and nothing is written to the document unless every check
        ' passes.
        If txtAct.TextLength = 0 Then
            errprov.SetError(txtAct, "Укажите номер акта об утилизации")
            hasError = True
        End If

        If hasError Then
            Return False
        End If

        With c_doc
            .SetEx("utilact", txtAct.Text)
            ' The act date is stored with its time part, while the PTS date below is stored as a
            ' short date; CDate reads both forms.
            .SetEx("utilactdate", CStr(calAct.Value))
            .SetEx("utilmodel", txtModel.Text)
            .SetEx("utilyear", CStr(numYear.Value))
            .SetEx("utilvin", txtVIN.Text)
            .SetEx("utilengine", txtEngine.Text)

            .SetEx("utilkpp", CStr(cmbTransmission.SelectedItem))
            .SetEx("utiltype", CStr(cmbType.SelectedItem))
            .SetEx("utilrama", cmbRama.Text)
            .SetEx("utilcuzov", txtCuzov.Text)
            .SetEx("utilcolor", txtColor.Text)

            .SetEx("utilptsser", txtPTSSer.Text)
            .SetEx("utilptsnum", txtPTSNum.Text)
            .SetEx("utilptsdate", calPTSDate.Value.ToShortDateString())
            .SetEx("utilptsget", txtPTSGet.Text)
        End With

        Return True
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If SetData() Then
            ' SetData has already changed the document in memory, so a failed save leaves those
            ' edits applied and the dialog open.
            If c_doc.Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                taa.ui.UI.Error("Не удалось сохранить атрибуты документа", Nothing)
            End If
        End If
    End Sub
End Class
