Namespace soldaro.services.Reporting

    ''' <summary>
    ''' The report window. The report files (.rpt) are not rendered: the window shows the report's
    ''' name and the parameters it was given, prints and mails that text, and offers the report's
    ''' click handlers as links.
    ''' </summary>
    Public Class frmReport
        Inherits Form

        Public Class ReportSettings
            Public Class ReportParams
                Public ReadOnly Property Name As String
                Public ReadOnly Property Value As Object
                Public Sub New(name As String, value As Object)
                    Me.Name = name : Me.Value = value
                End Sub
            End Class
        End Class

        ''' <summary>
        ''' Copied into the address box by RefreshReport, the first one selected.
        ''' </summary>
        Public ReadOnly Property Receivers As New List(Of MailSettings.MailReceiver)
        Public Property ReceiversFixed As Boolean
        Public Property DoubleSidePriority As Boolean
        ''' <summary>
        ''' Read only in RefreshReport, so a change takes effect at the next refresh.
        ''' </summary>
        Public Property CanExport As Boolean = True
        Public ReadOnly Property ReportFile As String = ""
        Public ReadOnly Property Selection As String = ""
        Public ReadOnly Property Session As Session
        Public ReadOnly Property Parameters As New List(Of ReportSettings.ReportParams)

        Private ReadOnly lblName As New Label With {.Dock = DockStyle.Top, .Height = 28, .Font = New Font(Font.FontFamily, 11, FontStyle.Bold)}
        Private ReadOnly lstParams As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        Private ReadOnly pnlLinks As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
        Private ReadOnly tools As New ToolStrip
        Private ReadOnly cmbTo As New ToolStripComboBox With {.Width = 250}
        Private ReadOnly btnSave As ToolStripItem

        Public Sub New()
            Text = "Отчет" : Size = New Size(640, 480)
            lstParams.Columns.Add("Параметр", 200) : lstParams.Columns.Add("Значение", 380)
            tools.Items.Add("Печать", Nothing, Sub() PrintDialog())
            btnSave = tools.Items.Add("Сохранить", Nothing, Sub() Export())
            tools.Items.Add(New ToolStripSeparator)
            tools.Items.Add(cmbTo)
            tools.Items.Add("Отправить", Nothing, Sub() Mail())
            ' Docking is laid out from the end of the list, so the tool strip and title take the
            ' top, the links the bottom, and the Fill list, added first, the rest.
            Controls.AddRange({lstParams, pnlLinks, lblName, tools})
        End Sub

        Public Sub LoadReport(file As String, session As Session, Optional params As Collection = Nothing)
            LoadReport(file, session, "", params)
        End Sub

        ''' <summary>selection: the record selection the report is limited to ("" for all).</summary>
        Public Sub LoadReport(file As String, session As Session, selection As String, params As Collection)
            _ReportFile = file : _Session = session : _Selection = selection
            Parameters.Clear()
            ' Every item of params must be a ReportParams, or Cast throws; earlier parameters are
            ' dropped.
            If params IsNot Nothing Then Parameters.AddRange(params.Cast(Of ReportSettings.ReportParams))
            RefreshReport()
        End Sub

        Public Sub RefreshReport()
            ' "reports/sales.rpt" with selection "x" gives the title "sales (x)".
            lblName.Text = IO.Path.GetFileNameWithoutExtension(ReportFile) & If(Selection = "", "", " (" & Selection & ")")
            lstParams.Items.Clear()
            For Each p In Parameters
                lstParams.Items.Add(New ListViewItem({p.Name, Convert.ToString(p.Value)}))
            Next
            btnSave.Enabled = CanExport
            cmbTo.Items.Clear() : cmbTo.Items.AddRange(Receivers.ToArray())
            ' With ReceiversFixed the box is a list only and no address can be typed.
            cmbTo.DropDownStyle = If(ReceiversFixed, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            If cmbTo.Items.Count > 0 Then cmbTo.SelectedIndex = 0
        End Sub

        ''' <summary>A link on the report that calls handler(Me) when clicked.</summary>
        Public Sub AddClickHandler(name As String, handler As [Delegate])
            Dim l As New LinkLabel With {.Text = name, .AutoSize = True}
            ' DynamicInvoke passes this form as the only argument, so a handler with another
            ' signature fails at click time; links build up and are not cleared by LoadReport.
            AddHandler l.LinkClicked, Sub() handler.DynamicInvoke(Me)
            pnlLinks.Controls.Add(l)
        End Sub

        Private Function ReportText() As String
            ' The title line, then one "Name: Value" line per parameter; the same text is printed,
            ' saved and mailed.
            Return lblName.Text & vbCrLf & String.Join(vbCrLf, Parameters.Select(Function(p) p.Name & ": " & Convert.ToString(p.Value)))
        End Function

        ''' <summary>There is no printer here: as the device stand-in's printers do, the print goes to a file,
        ''' report-NNNN.txt in REPORT_PRINTER_DIR (run.sh: .data/stand-ins/reports; else ./reportprinter).</summary>
        Public Sub Print(Optional copies As Integer = 1)
            Dim dir = IO.Directory.CreateDirectory(If(Environment.GetEnvironmentVariable("REPORT_PRINTER_DIR"), "reportprinter")).FullName
            ' The number is one more than the count of existing report-* files: with three present
            ' the new one is report-0004.txt. The first line records the copies.
            IO.File.WriteAllText(IO.Path.Combine(dir, String.Format("report-{0:0000}.txt", IO.Directory.GetFiles(dir, "report-*").Length + 1)), "copies: " & copies & vbLf & ReportText() & vbLf)
        End Sub

        Public Shadows Sub PrintDialog()
            Using dlg As New System.Windows.Forms.PrintDialog With {.UseEXDialog = True}
                ' Starts at one copy; only the count chosen in the dialog is used.
                dlg.PrinterSettings.Copies = 1
                If dlg.ShowDialog(Me) = DialogResult.OK Then Print(dlg.PrinterSettings.Copies)
            End Using
        End Sub

        Private Sub Export()
            ' Offers the title as the file name and writes the report text without the copies
            ' line.
            Using dlg As New SaveFileDialog With {.Filter = "Текст|*.txt", .FileName = lblName.Text}
                If dlg.ShowDialog(Me) = DialogResult.OK Then IO.File.WriteAllText(dlg.FileName, ReportText())
            End Using
        End Sub

        Private Sub Mail()
            ' The selected receiver, or else one built from the typed text.
            Dim r = If(TryCast(cmbTo.SelectedItem, MailSettings.MailReceiver), New MailSettings.MailReceiver(cmbTo.Text, ""))
            If MailSettings.DefaultSenders.Count = 0 OrElse r.Address = "" Then
                MessageBox.Show("Не задан отправитель или получатель", Text) : Return
            End If
            Try
                ' Sent by the first default sender with the window title as subject; any error is
                ' shown instead of thrown.
                MailSettings.DefaultSenders(0).Send({r}, Text, ReportText())
            Catch ex As Exception
                MessageBox.Show(ex.Message, Text)
            End Try
        End Sub
    End Class

    Public Class ReportForm
        Inherits frmReport
    End Class
End Namespace
