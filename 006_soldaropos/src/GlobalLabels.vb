' Fills a label with a six-digit product code, the product name, the current login and today's
' date, then prints it either directly or after a label dialog has prepared it.
Imports soldaro.services
Public Module GlobalLabels

    Private Function SimpleLabel(code As String, name As String) As device.client.Label
        Dim label As New device.client.Label
        With label
            ' PadLeft only lengthens the code, so "42" becomes "000042" and a code of seven or
            ' more characters passes unchanged.
            .AddParam("code", code.PadLeft(6, "0"c))
            .AddParam("name", name)
            .AddParam("invoice", Program.Session.CurrentLogin.Login)
            .AddParam("date", Format(Today(), "yMMdd"))
        End With
        Return label
    End Function

    Public Sub PrintLabel(code As String, Name As String, Count As Integer)
        Dim label = SimpleLabel(code, Name)
        With label
            .Print(Count, True)
        End With
    End Sub

    Public Sub PrintLabelDialog(code As String, Name As String, Count As Integer, Optional Warehouse As String = "")
        Dim frmLabel As New device.client.LabelDialog
        frmLabel.SetWarehouse(Warehouse)
        Dim label = SimpleLabel(code, Name)
        ' The label prints only when PreparePrint returns True; otherwise nothing is printed.
        If frmLabel.PreparePrint(label, Count) Then
            label.Print(Count)
        End If
    End Sub

End Module
