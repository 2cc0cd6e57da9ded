' Shows a firm and its filials in a grid and returns the object behind the row the user
' double-clicks, or Nothing if the dialog is closed another way.
Imports soldaro.services
Imports DevExpress.XtraEditors

Public Class frmFirmFilialSelect
    Public Function SelectFilial(firm As FirmInfoEx) As Object
        ' The firm itself is the first row, in bold, so the firm can be picked as well as any
        ' filial.
        Dim grdrow As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
        grdrow.Tag = firm
        grdrow.Cells("itmName").Value = firm.ShotName
        grdrow.Cells("itmAddress").Value = firm.FullAddress()
        grdrow.Font = New Font(Me.Font, FontStyle.Bold)
        grdrow.EndEdit()
        grdrow = Nothing

        For Each filial As FirmInfoEx.Filial In firm.Filials
            grdrow = grdItems.DataRows.AddNew()
            grdrow.Tag = filial
            grdrow.Cells("itmName").Value = filial.Name
            grdrow.Cells("itmAddress").Value = filial.FullAddress()
            grdrow.EndEdit()
            grdrow = Nothing
        Next

        If Me.ShowDialog(Program.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        End If

        Return Nothing
    End Function

    Private c_selected As Object

    Private Sub celldataRowTemplate1Column1_DoubleClick(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column2.DoubleClick
        ' The Tag is either the FirmInfoEx or a FirmInfoEx.Filial, so the caller of SelectFilial
        ' must check which type it got back.
        c_selected = sender.ParentRow.Tag
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
