' Handles an incassation barcode scan by reading the package number and opening the acceptance
' form, unless that package was already accepted.
Imports System.Data.SqlClient
Imports lordetra.ui

Module KKM

    Public Sub OpenIncassation(e As pos.GlobalBarcode.BarcodeDataEventArgs)
        e.Handled = True
        ' For a barcode such as "X:42", the text after the last colon, 42, becomes the package id.
        Dim cashIncassationId As Integer = e.Barcode.Split(":"c).Last
        If cashIncassationId <= 0 Then Exit Sub
        Dim _cashIncassation As New CashIncassation(cashIncassationId, Nothing)
        If _cashIncassation.Applyed <> Nothing Then
            UI.Warning($"Пакет инкассации №{cashIncassationId} уже принят", Nothing)
            Exit Sub
        End If
        Dim _frmIncassationAccept As New frmIncassationAccept
        If _frmIncassationAccept.Edit(_cashIncassation) Then
        End If

    End Sub

End Module
