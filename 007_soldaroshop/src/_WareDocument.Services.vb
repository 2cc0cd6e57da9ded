''' <summary>
''' Shows a progress form, sends the document's item codes as one comma-separated list to a fixed
''' robot command, and returns True only when the reply is OK, otherwise leaving the error text in
''' LastRecalResult.
''' </summary>
Module WareDocumentServices
    ''' <summary>
    ''' Holds the failure text of the latest call and is cleared at the start of each call.
    ''' </summary>
    Public Property LastRecalResult As String = ""
    Public Function RecalcPrices(ByRef e As WareDocument) As Boolean
        LastRecalResult = ""
        Dim _frm As New frmWareIOInvoicePriceRecalc
        _frm.Show(soldaro.pos.Program.PrimaryWindow)
        ' Lets the form paint before the work that follows runs on this thread.
        System.Windows.Forms.Application.DoEvents()
        Dim _incoded As String = ""
        e.FillItems()
        For Each item As WareDocumentsEntry In e.Items
            ' The separator is added only after the first code, so codes A1 and B2 give A1,B2; no
            ' items give an empty data element.
            _incoded &= If(_incoded = "", "", ",") & item.Code
        Next
        Try
            Dim runner As New soldaro.robot.command.DirectCommand
            _incoded = runner.Run("d0b987b0-3d8d-40fc-b7d5-15969a436089", "<data>" & _incoded & "</data>")
        Catch ex As Exception
            LastRecalResult = ex.ToString()
            _frm.Close()
            _frm = Nothing
            Return False
        End Try
        _frm.Close()
        _frm = Nothing
        ' A reply other than exactly OK is a failure, with any leading ERROR: prefix removed from
        ' the stored text.
        If _incoded <> "OK" Then
            LastRecalResult = _incoded.Replace("ERROR: ", "")
            Return False
        End If
        Return True
    End Function

End Module
