' A modal dialog that binds one scanned barcode to one good. RegisterBarcode stores the good,
' attaches the form for scanner input and shows it. Barcode receives each scan, rejects non-EAN
' codes and codes starting with 2, then replaces the stored barcode rows. The form closes with OK
' on success and detaches from input when closing.
Imports soldaro.services
Imports soldaro.pos
Imports lordetra.ui
Imports soldaro.services.SQL
Imports soldaro.pos.GlobalBarcode

Public Class frmRegisterBarcode

    Private c_code As Integer
    ''' <summary>
    ''' Pairs with AttachMonopolise in RegisterBarcode so scan input is released however the form
    ''' closes.
    ''' </summary>
    Private Sub frmRegisterBarcode_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DetachMonoposise()
    End Sub

    Private Sub frmRegisterBarcode_PreviewKeyDown(sender As Object, e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Delegate Sub SetStatusCall(ByVal txt As String)
    ''' <summary>
    ''' Scans may arrive off the UI thread, so Invoke re-enters this method on the form's thread
    ''' before touching the label.
    ''' </summary>
    Private Sub SetStatus(ByVal txt As String)
        If InvokeRequired Then
            Dim d As New SetStatusCall(AddressOf SetStatus)
            Me.Invoke(d, txt)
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
            Me.Close()
        End If
    End Sub
    Public Sub Barcode(bd As BarcodeDataEventArgs)
        ' Marked handled even when rejected, so the scan is consumed by this form.
        bd.Handled = True
        If bd.IsEAN = False Then
            SetStatus("Штрих код " & bd.Barcode & " не соответсвует стандарту EAN и не может быть использован для идентификации товара...")
            Exit Sub
        End If

        If bd.Barcode.StartsWith("2") Then
            SetStatus("Штрих коды, которые начинаются с цифры ""2"", не могут гарантировать уникальности, т.к. зарезервированы только для внутреннего использования.")
            Exit Sub
        End If

        Dim query As String
        Dim col As New classSQLCollection()
        With col
            .Add("[bcData]", bd.Barcode)
            .Add("[bcGood]", c_code)
        End With

        ' The delete clears both any good already using this barcode and any earlier barcode of
        ' this good, so each good keeps one barcode and each barcode one good.
        query = "delete from [dbo].[Barcode] where [bcData] = '" & bd.Barcode.Replace("'", "''") & "' or [bcGood] = " & c_code & vbNewLine & "insert into [dbo].[Barcode] " & col.InsertData()
        Session.Execute(query)
        If Session.LastException Is Nothing Then
            DoClose()
        Else
            SetStatus("Не удалось зарегистрировать штрих-код из-за ошибки...")
        End If
    End Sub

    Public Function RegisterBarcode(ByVal good As Integer) As Boolean
        c_code = good
        AttachMonopolise(Me)
        Return ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

End Class
