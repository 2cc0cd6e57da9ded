' Edits a pay record made of a percentage and one chosen division. SetZP stores the FinanceZP,
' fills the link label and percent box, then clears c_loading so later user edits write back. The
' spinner writes Value, and the link opens a division picker whose choice is saved under
' "bydevision" and "devtitle".
Imports soldaro.shop

Public Class ctrlZPFound29


    Private WithEvents c_zp As FinanceZP
    ''' <summary>
    ''' Starts True so the ValueChanged raised while LoadInfo sets numPercent does not write the
    ''' loaded value back. It is cleared only once SetZP finishes.
    ''' </summary>
    Private c_loading As Boolean = True


    Public Sub SetZP(ByRef zp As FinanceZP)
        Me.c_zp = zp
        LoadInfo()
        c_loading = False
    End Sub

    Private Sub RefreshDevision()
        ' The stored ID is read as text and parsed. The default "0" or any non-positive value
        ' means no division is chosen, which shows the placeholder text.
        If CDbl(c_zp.GetEx("bydevision", "0")) > 0 Then
            Dim dev As New Devision(CInt(c_zp.GetEx("bydevision", "0")), Nothing)
            Dim wh As New Warehouse(dev.Warehouse, Nothing)
            Me.lnkDevision.Text = wh.Name & " / " & dev.Name
        Else
            Me.lnkDevision.Text = "Не выбрано"
        End If
    End Sub


    Private Sub LoadInfo()
        RefreshDevision()
        Me.numPercent.Value = c_zp.Value
    End Sub

    Private Sub lnkDevision_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDevision.LinkClicked
        Dim d As Devision = New shop.frmDevisionSelect().SelectDevision(Nothing)
        If d IsNot Nothing Then
            c_zp.SetEx("bydevision", d.ID)
            Dim wh As New Warehouse(d.Warehouse, Nothing)
            ' devtitle keeps the warehouse and division names as they were at selection time,
            ' joined with a hyphen. The label uses a slash and is rebuilt from the ID.
            c_zp.SetEx("devtitle", wh.Name & " - " & d.Name)
            RefreshDevision()
        End If

    End Sub

    Private Sub numPercent_ValueChanged(sender As Object, e As EventArgs) Handles numPercent.ValueChanged
        If c_loading Then Return
        c_zp.Value = numPercent.Value
    End Sub

End Class
