''' <summary>
''' Dialog editing an OrderDocument's "paymentdoc" extra value: Edit must run first to bind the
''' document and fill the box; OK stores the trimmed text and closes only if Save succeeds.
''' </summary>
Public Class frmDocumentTypeSFpaymentdoc

  Public Function Edit(ByVal d As OrderDocument) As Boolean
    c_doc = d

    txtNumber.Text = c_doc.GetEx("paymentdoc", "")

    Return ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
  End Function

  Private c_doc As OrderDocument

  Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

    c_doc.SetEx("paymentdoc", txtNumber.Text.Trim)

    If c_doc.Save() Then
      DialogResult = Windows.Forms.DialogResult.OK
      Close()
    Else
      lordetra.ui.UI.Error("Не удалось сохранить изменения")
    End If
  End Sub
End Class
