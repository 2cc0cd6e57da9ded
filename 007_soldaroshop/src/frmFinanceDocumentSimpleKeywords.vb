' Modal dialog that binds the caller's XmlDocument to the keyword control, so that edits land
' directly in that document.
Imports System.Windows.Forms
Imports System.Xml

Public Class frmFinanceDocumentSimpleKeywords
    Private c_xml As XmlDocument
    Public Function Edit(ByVal xml As XmlDocument) As Boolean
        c_xml = xml
        CtrlKeywords1.XmlData = c_xml
        Me.ShowDialog(taa.ui.UI.PrimaryWindow)
        ' Returned regardless of what the user did in the dialog.
        Return True
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
