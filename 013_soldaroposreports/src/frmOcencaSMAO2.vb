''' <summary>
''' Fills an embedded spreadsheet template with one row per record returned by a stored procedure
''' for a chosen quarter and year, then saves the file where the user picks and tries to open it.
''' The quarter and year go into fixed cells, and the date range is derived from them. Data rows are
''' appended below the template's existing rows, and a dated footer follows them.
''' </summary>
Public Class frmOcencaSMAO2

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim s As IO.MemoryStream = New IO.MemoryStream(My.Resources.smao_report)
        Dim ef As GemBox.Spreadsheet.ExcelFile = GemBox.Spreadsheet.ExcelFile.Load(s, New GemBox.Spreadsheet.XlsxLoadOptions())
        Dim wsheet As GemBox.Spreadsheet.ExcelWorksheet = ef.Worksheets(0)

        wsheet.Cells(6, 3).Value = Me.numQuart.Value
        wsheet.Cells(8, 3).Value = Me.numYear.Value

        ' The first month of the quarter is (quarter − 1) × 3 + 1, so quarter 3 gives 01.07 of the
        ' chosen year.
        Dim dateBegin As Date = CDate("01." & CStr((Me.numQuart.Value - 1) * 3 + 1) & "." & CStr(Me.numYear.Value))
        Dim dateEnd As Date = dateBegin.AddMonths(2)
        ' For quarter 3, dateEnd is 01.09 before GetMonthEnd is applied.
        dateEnd = soldaro.services.Dates.GetMonthEnd(dateEnd)

        Dim rdr As services.SessionReader
        rdr = soldaro.pos.Program.Session.ExecuteReader("exec dbo.rep_ocencaSMAO2 '" & dateBegin.ToShortDateString & "', '" & dateEnd.ToString & "'")
        Dim rIndex As Integer = 1

        While rdr.Read
            Dim row As Integer = wsheet.Rows.Count
            ' Writing a blank cell at row + 1 adds one to Rows.Count, so each later record
            ' subtracts one and lands on that placeholder row.
            If (rIndex > 1) Then row -= 1

            wsheet.Cells(row, 0).Value = rIndex
            wsheet.Cells(row, 1).Value = CDate(rdr("reportDate"))
            wsheet.Cells(row, 2).Value = CStr(rdr("reportID"))

            wsheet.Cells(row, 3).Value = "Автотранспорт"
            wsheet.Cells(row, 4).Value = "Рыночная"
            wsheet.Cells(row, 5).Value = CStr(rdr("clFullName"))

            wsheet.Cells(row + 1, 0).Value = ""

            rIndex += 1
        End While

        rdr.Close()

        ' The footer sits four rows below the last used row.
        Dim rw As Integer = wsheet.Rows.Count + 4

        wsheet.Cells(rw, 0).Value = "Дата:"
        wsheet.Cells(rw, 1).Value = Today


        ' If the user cancels, the filled workbook is discarded and the form stays open.
        If Me.dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ef.Save(Me.dlgSave.FileName)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Application.DoEvents()

            Try
                Process.Start(Me.dlgSave.FileName)
            Catch ex As Exception
                taa.ui.UI.Error("Не удалось открыть сформированный отчет: " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub frmOcencaSMAO2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
