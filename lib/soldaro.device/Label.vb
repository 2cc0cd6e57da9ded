Namespace soldaro.device.client
    ''' <summary>
    ''' A label for the label printer that the LabelPrinter setting names. The printer fills the
    ''' template's {name} places with the parameters; with no template it prints its own form.
    ''' </summary>
    Public Class Label
        Friend ReadOnly Params As New Dictionary(Of String, String)
        Public Property Template As String = ""

        Public Sub AddParam(name As String, value As Object)
            Params(name) = Convert.ToString(value)
        End Sub

        Public Function GetParam(name As String) As String
            Dim v As String = Nothing
            Return If(Params.TryGetValue(name, v), v, "")
        End Function

        ''' <summary>Returns the number of copies printed; showErrors tells the user why none were.</summary>
        Public Function Print(count As Integer, Optional showErrors As Boolean = False) As Integer
            Try
                Dim r = Wire.Request(Wire.Setting("LabelPrinter", "label"), "label", New With {Template, Params, count})
                If Not Wire.IsOk(r) Then Throw New Exception(String.Join(vbCrLf, Wire.Errors(r)))
                Return CInt(Wire.Results(r)("printed"))
            Catch ex As Exception
                If showErrors Then MessageBox.Show("Ошибка печати этикетки: " & ex.Message, "Этикетки", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            End Try
        End Function
    End Class

    ''' <summary>Shows a label's fields and the number of copies for the user to correct before printing.</summary>
    Public Class LabelDialog
        Inherits Form
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Private ReadOnly numCount As New NumericUpDown With {.Minimum = 1, .Maximum = 1000, .Dock = DockStyle.Left}
        Private c_warehouse As String = ""

        Public Sub New()
            Text = "Печать этикетки"
            Size = New Size(400, 300)
            StartPosition = FormStartPosition.CenterParent
            grid.Columns.Add("name", "Поле")
            grid.Columns.Add("value", "Значение")
            grid.Columns(0).ReadOnly = True
            Dim bottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
            Dim ok As New Button With {.Text = "Печать", .DialogResult = DialogResult.OK, .Dock = DockStyle.Right}
            bottom.Controls.AddRange({numCount, ok})
            Controls.Add(grid)
            Controls.Add(bottom)
            AcceptButton = ok
        End Sub

        Public Sub SetWarehouse(warehouse As String)
            c_warehouse = warehouse
        End Sub

        ''' <summary>True when the user confirms; the label and count then hold what was entered.</summary>
        Public Function PreparePrint(label As Label, ByRef count As Integer) As Boolean
            If c_warehouse <> "" Then label.AddParam("warehouse", c_warehouse)
            For Each kv In label.Params
                grid.Rows.Add(kv.Key, kv.Value)
            Next
            numCount.Value = Math.Max(1, Math.Min(1000, count))
            If ShowDialog() <> DialogResult.OK Then Return False
            For Each row As DataGridViewRow In grid.Rows
                label.AddParam(CStr(row.Cells(0).Value), row.Cells(1).Value)
            Next
            count = CInt(numCount.Value)
            Return True
        End Function
    End Class
End Namespace
