Imports DevExpress.XtraEditors
Imports GemBox.Spreadsheet
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports taa.ui

Public Class frmDataReportRun

    ''' <summary>
    ''' Links one report parameter to the editor control created for it, so its value can be read
    ''' back for validation and for SQL substitution.
    ''' </summary>
    Private Class ValuesPairs
        Public Param As DataReportsParams
        Public Editor As Object
    End Class

    ''' <summary>
    ''' Carries the chosen file paths to a background worker; the template path is left empty for
    ''' plain table export.
    ''' </summary>
    Private Class WorkArgs
        Public filename As String = ""
        Public template As String = ""
    End Class

    ''' <summary>
    ''' One template cell to fill: an address taken from a result column name, plus the value read
    ''' from that column.
    ''' </summary>
    Private Class CellData
        Public row, col, sheet As Integer
        Public data As Object = Nothing

        ''' <summary>
        ''' Finds the first case-insensitive occurrence of part in field and reads the digits right
        ''' after it. Returns def if the letter is missing or no digit follows. Example: field
        ''' "R12C3", part "c": InStr gives 4, scanning from position 5 collects "3", so the result
        ''' is 3.
        ''' </summary>
        Private Function getParam(field As String, part As String, Optional def As Integer = -1) As Integer
            Dim p As Integer = InStr(field, part, CompareMethod.Text)
            If p > 0 Then
                p += 1
                Dim res As String = ""
                For i As Integer = p To field.Length
                    ' i is a 1-based position as Mid expects, while Char.IsDigit takes a 0-based
                    ' index, hence i - 1.
                    If Char.IsDigit(field, i - 1) Then
                        res += Mid(field, i, 1)
                    Else
                        Exit For
                    End If
                Next
                If res = "" Then
                    Return def
                End If
                Return CInt(res)
            End If
            Return def
        End Function

        ''' <summary>
        ''' Row and column are required and are 1-based in the name; the sheet is optional and
        ''' 0-based, defaulting to the first sheet. "R2C3" fills cell (1, 2) of sheet 0. A missing
        ''' row or column throws, and the fill worker reports it as its error.
        ''' </summary>
        Public Sub New(r As services.SessionReader, field As String)
            row = getParam(field, "r", -1)
            col = getParam(field, "c", -1)
            sheet = getParam(field, "s", 0)
            If col = -1 Or row = -1 Then
                Throw New Exception("Не верный адрес ячейки: " & field)
            End If
            ' A database NULL leaves data as Nothing, so the target cell is cleared rather than
            ' given a DBNull.
            If Not IsDBNull(r(field)) Then
                data = r(field)
            End If
        End Sub
    End Class

    Private c_rep As DataReports
    Private c_pairs As New List(Of ValuesPairs)
    ''' <summary>
    ''' Count of rows read so far by the export worker; the progress timer reads it on the UI
    ''' thread.
    ''' </summary>
    Private c_index As Integer = 0

    Public Sub Run(dr As DataReports)
        c_rep = dr
        lblTitle.Text = c_rep.Title
        LoadParams()
        ShowDialog(pos.Program.PrimaryWindow)
    End Sub

    ''' <summary>
    ''' Builds one auto-sized table row per parameter, with its label in column 0 and its editor in
    ''' column 1. c_pairs keeps the same order as c_rep.Params.
    ''' </summary>
    Private Sub LoadParams()
        tableParams.RowCount = c_rep.Params.Count
        tableParams.RowStyles.Clear()
        Dim i As Integer = 0
        For Each param As DataReportsParams In c_rep.Params
            Dim lblParam As New DevExpress.XtraEditors.LabelControl With {
                .Text = param.Title & ":",
                .AutoSizeMode = LabelAutoSizeMode.None,
                .Padding = New Padding(0, 3, 2, 0)
            }
            lblParam.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            With tableParams
                .Controls.Add(lblParam)
                .SetRow(lblParam, i)
                .SetColumn(lblParam, 0)
                .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            End With
            ' The editor is late-bound: it is only expected to expose SetValue and GetValue, which
            ' are resolved at run time.
            Dim editor As Object = param.GetDefinition.CreateControl
            editor.SetValue(param)
            With tableParams
                .Controls.Add(editor)
                .SetRow(editor, i)
                .SetColumn(editor, 1)
            End With
            tableParams.RowStyles.Add(New RowStyle(SizeType.AutoSize))
            c_pairs.Add(New ValuesPairs With {.Editor = editor, .Param = param})
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Reads every editor even after a failure, so each bad value gets its own error mark. An
    ''' exception from GetValue or from setting Last fails the check. A failed Save only shows a
    ''' message and does not stop the report.
    ''' </summary>
    Private Function CheckValues() As Boolean
        errProv.Clear()
        Dim res As Boolean = False
        For Each vp As ValuesPairs In c_pairs
            Try
                Dim val As String = vp.Editor.GetValue()
                With vp.Param
                    .Last = val
                    If Not .Save Then
                        UI.Error(Program.Session.LastException.Message)
                    End If
                End With
            Catch ex As Exception
                errProv.SetError(vp.Editor, ex.Message)
                res = True
            End Try
        Next
        Return Not res
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Table export needs only an output path. Template fill first asks for the template
        ' workbook, then for the output path. Cancelling either dialog leaves the form open.
        If CheckValues() Then
            If c_rep.Mode = DataReports.Modes.TableExport Then
                If dlgSave.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK Then
                    Dim wa As New WorkArgs
                    With wa
                        .filename = dlgSave.FileName
                    End With
                    wrkDo.RunWorkerAsync(wa)
                End If
            ElseIf c_rep.Mode = DataReports.Modes.TemplateFill Then
                If dlgOpen.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK Then
                    If dlgSave.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK Then
                        Dim wa As New WorkArgs
                        With wa
                            .filename = dlgSave.FileName
                            .template = dlgOpen.FileName
                        End With
                        wrkDoFill.RunWorkerAsync(wa)
                    End If
                End If
            End If
        End If
    End Sub

    Private Delegate Sub SetStatusCall(ByVal txt As String)

    ''' <summary>
    ''' The workers call this from a background thread, so the call is re-sent to the UI thread.
    ''' Non-empty text shows the status panel and locks both buttons; an empty string hides it and
    ''' unlocks them.
    ''' </summary>
    Private Sub SetStatus(ByVal txt As String)
        If InvokeRequired Then
            Dim d As New SetStatusCall(AddressOf SetStatus)
            Invoke(d, New Object() {txt})
        Else
            If Not pnlStatus.Visible And txt <> "" Then
                pnlStatus.Dock = DockStyle.Fill
                pnlStatus.Show()
                btnOK.Enabled = False
                btnCancel.Enabled = False
            ElseIf pnlStatus.Visible And txt = "" Then
                pnlStatus.Hide()
                btnOK.Enabled = True
                btnCancel.Enabled = True
            End If
            With prgMain
                .Description = txt
                ' Centres the progress control in the panel: with a panel 400 wide and a control
                ' 200 wide, Left becomes 100.
                .Left = (pnlStatus.Width / 2) - (.Width / 2)
            End With
        End If
    End Sub

    Private Delegate Sub StartProgressCall(ByVal sp As Boolean)

    ''' <summary>
    ''' Starts or stops the timer that shows the row count. It is marshalled like SetStatus because
    ''' the workers call it.
    ''' </summary>
    Private Sub StartProgress(ByVal sp As Boolean)
        If InvokeRequired Then
            Dim d As New StartProgressCall(AddressOf StartProgress)
            Invoke(d, New Object() {sp})
        Else
            If tmrProgress.Enabled And Not sp Then
                tmrProgress.Stop()
            ElseIf Not tmrProgress.Enabled And sp Then
                tmrProgress.Start()
            End If
        End If
    End Sub

    Private Sub wrkDo_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkDo.DoWork
        Dim args As WorkArgs = e.Argument
        Dim sql As String = c_rep.SQL
        SetStatus("Выполнение запроса...")
        For Each vp As ValuesPairs In c_pairs
            ' Each %Name% token, every occurrence, is replaced by the editor value with single
            ' quotes doubled, so O'Brien becomes O''Brien inside a quoted SQL literal.
            sql = Replace(sql, "%" & vp.Param.Name & "%", Replace(CStr(vp.Editor.GetValue), "'", "''"))
        Next
        Dim r As services.SessionReader = Program.Session.ExecuteReader(sql, False)
        If Not Program.Session.LastException Is Nothing Then
            ' Rethrowing inside DoWork hands the error to RunWorkerCompleted through e.Error.
            Throw Program.Session.LastException
        End If
        SetStatus("Обработка результатов...")
        StartProgress(True)
        Dim cols As Integer = r.FieldCount
        Dim xls As New ExcelFile
        Dim lst As ExcelWorksheet = xls.Worksheets.Add("Лист1")
        ' Row 0 holds the column names, so data starts at row 1.
        Dim rowIndex As Integer = 1
        For i As Integer = 0 To r.FieldCount - 1
            lst.Cells(0, i).Value = r.GetName(i)
        Next
        Do While r.Read()
            For i As Integer = 0 To r.FieldCount - 1
                lst.Cells(rowIndex, i).Value = r.GetValue(i)
            Next
            rowIndex += 1
            c_index += 1
        Loop
        r.Close()
        StartProgress(False)
        SetStatus("Форматирование выходных данных...")
        For i As Integer = 0 To cols - 1
            lst.Columns(i).AutoFit()
        Next
        SetStatus("Запись файла...")
        ' Saves as xlsx, then opens the file with the program the shell associates with it.
        xls.Save(args.filename, SaveOptions.XlsxDefault)
        Process.Start(args.filename)
    End Sub

    Private Sub wrkDo_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkDo.RunWorkerCompleted
        SetStatus("")
        If Not e.Error Is Nothing Then
            UI.Error(e.Error)
        End If
        ' The form closes with OK even after an error has been shown.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub tmrProgress_Tick(sender As Object, e As EventArgs) Handles tmrProgress.Tick
        SetStatus("Получено " & c_index & " строк")
    End Sub

    Private Sub wrkDoFill_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkDoFill.DoWork
        Dim args As WorkArgs = e.Argument
        Dim sql As String = c_rep.SQL
        SetStatus("Выполнение запроса...")
        For Each vp As ValuesPairs In c_pairs
            ' The count argument 1 replaces only the first occurrence of each token, unlike the
            ' table export.
            sql = Replace(sql, "%" & vp.Param.Name & "%", Replace(CStr(vp.Editor.GetValue), "'", "''"), 1)
        Next
        Dim r As services.SessionReader = Program.Session.ExecuteReader(sql, False)
        If Not Program.Session.LastException Is Nothing Then
            Throw Program.Session.LastException
        End If
        Dim cells As New List(Of CellData)
        ' Only the first row of each result set is used. Every column in it names a target cell,
        ' so a batch can return several result sets, each addressing its own cells.
        Do
            If r.Read() Then
                For i As Integer = 0 To r.FieldCount - 1
                    cells.Add(New CellData(r, r.GetName(i)))
                Next
            End If
            If Not r.NextResult() Then
                Exit Do
            End If
        Loop
        r.Close()

        SetStatus("Обработка результатов...")
        StartProgress(True)
        ' The template is loaded but never overwritten; the filled workbook is written to the
        ' chosen output path.
        Dim xls As ExcelFile = ExcelFile.Load(args.template)
        For Each cell As CellData In cells
            xls.Worksheets(cell.sheet).Cells(cell.row - 1, cell.col - 1).Value = cell.data
        Next
        StartProgress(False)
        SetStatus("Запись файла...")
        xls.Save(args.filename, SaveOptions.XlsxDefault)
        Process.Start(args.filename)

    End Sub

    ''' <summary>
    ''' Same ending as the export worker: clear the status, report any error, then close with OK.
    ''' </summary>
    Private Sub wrkDoFill_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkDoFill.RunWorkerCompleted
        SetStatus("")
        If Not e.Error Is Nothing Then
            UI.Error(e.Error)
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
