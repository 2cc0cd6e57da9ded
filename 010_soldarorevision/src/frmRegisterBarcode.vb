' A modal dialog that ties one scanned barcode to a given item. RegisterBarcode stores the item
' and the counter, then shows the form. The counter's FilterBarcode event checks each scan and, if
' it passes, rewrites the Barcode table and closes the form with OK. Because scans may arrive off
' the UI thread, status text and closing are marshalled through Invoke.
Imports soldaro.services

Public Class frmRegisterBarcode

    Private c_code As Integer
    ''' <summary>
    ''' WithEvents lets FilterBarcode fire only while RegisterBarcode has a counter attached;
    ''' setting it to Nothing afterwards stops the handling.
    ''' </summary>
    Private WithEvents c_counter As Counter

    Private Sub frmRegisterBarcode_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        End If
    End Sub

    Private Delegate Sub SetStatusCall(ByVal txt As String)


    Private Sub SetStatus(ByVal txt As String)
        If InvokeRequired Then
            Dim d As New SetStatusCall(AddressOf SetStatus)
            Me.Invoke(d, New Object() {txt})
        Else
            Label1.Text = txt
        End If
    End Sub

    Private Delegate Sub DoCloseCall()

    Private Sub DoClose()
        If InvokeRequired Then
            Dim d As New DoCloseCall(AddressOf DoClose)
            Me.Invoke(d)
        Else
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If

    End Sub

    Public Function RegisterBarcode(ByVal good As Integer, ByVal cnt As Counter) As Boolean
        Me.c_code = good
        Me.c_counter = cnt
        ' Returns True only when a barcode was saved. Escape or closing the form gives False.
        RegisterBarcode = ShowDialog() = Windows.Forms.DialogResult.OK
        Me.c_counter = Nothing
    End Function

    Private Sub c_counter_FilterBarcode(ByVal code As String, ByRef handled As Boolean) Handles c_counter.FilterBarcode
        ' The scan is marked handled even when it is rejected, so a bad code is only reported
        ' here.
        handled = True
        ' The scanner's trailing carriage return is stripped, so "4601234567890" followed by vbCr
        ' becomes "4601234567890" before the EAN check.
        code = code.Replace(vbCr, "")
        If Not Barcodes.EAN_Check(code) Then
            SetStatus("Штрих код " & code & " не соответсвует стандарту EAN и не может быть использован для идентификации товара...")
            Exit Sub
        End If
        ' Codes starting with "2" are refused because, as the message says, that range is only for
        ' internal use and may not be unique.
        If code.StartsWith("2") Then
            SetStatus("Штрих коды, которые начинаются с цифры ""2"", не могут гарантировать уникальности, т.к. зарезервированы только для внутреннего использования.")
            Exit Sub
        End If
        Dim s As New SQL.classSQLCollection
        With s
            .Add("[bcData]", code, False)
            .Add("[bcGood]", Me.c_code, False)
        End With
        ' The delete removes this code from any item and any earlier barcode of this item, so
        ' after the insert each code maps to one item and each item has one code. Single quotes
        ' are doubled for the literal.
        Dim q = "delete from [dbo].[Barcode] where [bcData] = '" & code.Replace("'", "''") & "' or [bcGood] = " & Me.c_code & vbCrLf & _
                "insert into [dbo].[Barcode] " & s.InsertData
        c_counter.Session.Execute(q, False, Nothing)
        If DevisionServices.Session.LastException Is Nothing Then
            DoClose()
        Else
            SetStatus("Не удалось зарегистрировать штрих-код из-за ошибки...")
        End If
    End Sub
End Class
