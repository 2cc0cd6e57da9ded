Imports System.Collections.Specialized
Imports System.Threading

Namespace soldaro.device.client
    ''' <summary>Card payments through an acquiring terminal on the device server.</summary>
    Public Class Equaring
        Public Class Result
            Public Property IsOK As Boolean
            Public Property Code As Integer
            Public Property Description As String = ""
            ''' <summary>The terminal's answer: Cheque (slip text), ClientCard, CardName, AuthCode, RRN, TrxDate, TrxTime...</summary>
            Public ReadOnly Property Params As New NameValueCollection
        End Class

        ''' <summary>merchant -1 leaves the terminal's own merchant.</summary>
        Public Shared Function DoPayment(terminal As String, sum As Double, Optional merchant As Integer = -1) As Result
            Return Run(terminal, "pay", New With {sum, merchant})
        End Function

        Public Shared Function DoPaymentGUI(terminal As String, sum As Double, Optional merchant As Integer = -1) As Result
            Return WithWindow(String.Format("Оплата {0:n2} картой", sum), Function() DoPayment(terminal, sum, merchant))
        End Function

        ''' <summary>card and owner name the card of the original payment; empty lets any card take the refund.</summary>
        Public Shared Function DoReturnGUI(terminal As String, sum As Double, merchant As Integer, card As String, owner As String) As Result
            Return WithWindow(String.Format("Возврат {0:n2} на карту {1}", sum, card),
                              Function() Run(terminal, "refund", New With {sum, merchant, card, owner}))
        End Function

        ''' <summary>Reconciliation of the terminal's totals with the bank.</summary>
        Public Shared Function DoCompareGUI(terminal As String) As Result
            Return WithWindow("Сверка итогов", Function() Run(terminal, "compare", Nothing))
        End Function

        Private Shared Function Run(terminal As String, op As String, args As Object) As Result
            Dim res As New Result
            Try
                Dim r = Wire.Request(terminal, op, args)
                res.IsOK = Wire.IsOk(r)
                If r.ContainsKey("code") Then res.Code = CInt(r("code"))
                res.Description = String.Join(vbCrLf, Wire.Errors(r))
                res.Params.Add(Wire.Results(r))
            Catch ex As Exception
                res.Code = -1
                res.Description = ex.Message
            End Try
            Return res
        End Function

        ''' <summary>Runs the operation on a worker thread while a modal window asks to follow the terminal.</summary>
        Private Shared Function WithWindow(title As String, op As Func(Of Result)) As Result
            Dim res As Result = Nothing
            Using f As New Form With {.Text = title, .Size = New Size(360, 130), .FormBorderStyle = FormBorderStyle.FixedDialog,
                                      .StartPosition = FormStartPosition.CenterScreen, .ControlBox = False, .TopMost = True},
                  t As New System.Windows.Forms.Timer With {.Interval = 100}
                f.Controls.Add(New System.Windows.Forms.Label With {.Text = "Следуйте указаниям на терминале...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
                Dim th As New Thread(Sub() res = op()) With {.IsBackground = True}
                ' The window's own thread closes it once the worker has ended: a close posted from the worker could be lost.
                AddHandler t.Tick, Sub() If th.Join(0) Then f.DialogResult = DialogResult.OK
                AddHandler f.Shown, Sub()
                                        th.Start()
                                        t.Start()
                                    End Sub
                f.ShowDialog()
            End Using
            Return res
        End Function
    End Class
End Namespace
