''' <summary>
''' Dialog for choosing an order document's invoice print mode. PrintMode stores the document,
''' checks rbt0 or rbt1 from its "mode" extension value (missing counts as "0") and shows the dialog
''' modally. OK writes "1" or "0" back, saves the document and returns OK.
''' </summary>
Public Class frmDocTypeInvoice

    Dim c_doc As OrderDocument
    
    Public Function PrintMode(ByVal doc As OrderDocument) As Boolean
        c_doc = doc
        LoadInfo()
        Return ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_doc
            If .GetEx("mode", "0") = "0" Then
                Me.rbt0.Checked = True
            Else
                Me.rbt1.Checked = True
            End If
        End With
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With c_doc
            .SetEx("mode", If(Me.rbt1.Checked, "1", "0"))
            .Save()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End With
    End Sub

End Class
