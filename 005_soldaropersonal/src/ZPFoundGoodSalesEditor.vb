''' <summary>
''' Edits one FinanceZP record. SetZPI stores the record, then LoadInfo copies its Value into
''' numValue and its excludeuser extra into txtExcludeUsers. After that, each control change writes
''' straight back to the record, so SetZPI must be called before any edit.
''' </summary>
Public Class ZPFoundGoodSalesEditor
    Private c_zpi As FinanceZP

    Public Sub SetZPI(ByRef zpi As FinanceZP)
        c_zpi = zpi
        Me.LoadInfo()
    End Sub

    Private Sub LoadInfo()
        Me.numValue.Value = c_zpi.Value
        Me.txtExcludeUsers.Text = c_zpi.GetEx("excludeuser", "")
    End Sub

    Private Sub numValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numValue.ValueChanged
        c_zpi.Value = Me.numValue.Value
    End Sub

    Private Sub txtExcludeUsers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExcludeUsers.TextChanged
        c_zpi.SetEx("excludeuser", txtExcludeUsers.Text)
    End Sub
End Class
