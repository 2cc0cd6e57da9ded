''' <summary>
''' Small dialogs of the shop built on one pattern: a few input fields and OK/Cancel; the action
''' runs on OK and the dialog stays open when it fails.
''' </summary>
Public Class frmInputDialog
    Inherits Form
    ''' <summary>
    ''' Two columns: captions go in the fixed 140 px column and each input fills the rest, so
    ''' AddField's label-then-control pairs fill one row each, in the order the fields are added.
    ''' </summary>
    Private ReadOnly pnlFields As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(8)}
    ''' <summary>
    ''' Set by Run just before the dialog is shown; the OK handler calls it, so OK can only work
    ''' once Run has supplied an action.
    ''' </summary>
    Private c_action As Func(Of Boolean)

    Public Sub New()
        Size = New Size(460, 220) : StartPosition = FormStartPosition.CenterParent : FormBorderStyle = FormBorderStyle.FixedDialog
        ' Only Cancel carries a DialogResult, so it closes the dialog without running the action;
        ' whether OK closes it is left to the click handler below.
        Dim btnOK As New Button With {.Text = "OK", .Width = 90}, btnCancel As New Button With {.Text = "Отмена", .Width = 90, .DialogResult = DialogResult.Cancel}
        Dim pnl As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        ' With right-to-left flow, the first control added goes to the right edge, so Cancel sits
        ' at the far right with OK to its left.
        pnl.Controls.AddRange({btnCancel, btnOK})
        pnlFields.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 140)) : pnlFields.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        ' The fill panel comes first in the collection, so the docked button bar is laid out
        ' before it and the fields take only the space above the bar.
        Controls.AddRange({pnlFields, pnl})
        ' Enter presses OK and so runs the action; Esc closes through Cancel.
        AcceptButton = btnOK : CancelButton = btnCancel
        ' DialogResult is set only when the action returns True; a False result leaves the dialog
        ' open with the user's input so they can correct it and press OK again.
        AddHandler btnOK.Click, Sub() If c_action() Then DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Subclasses call this from their field initializers, which run after this class's
    ''' constructor, so pnlFields already exists and the fields appear in the order they are
    ''' declared.
    ''' </summary>
    Protected Function AddField(Of T As {Control, New})(caption As String) As T
        Dim c As New T With {.Dock = DockStyle.Fill}
        ' The 6 px top margin moves the caption down beside its input control.
        pnlFields.Controls.Add(New Label With {.Text = caption, .AutoSize = True, .Anchor = AnchorStyles.Left Or AnchorStyles.Top, .Margin = New Padding(3, 6, 3, 3)})
        pnlFields.Controls.Add(c)
        Return c
    End Function

    ''' <summary>
    ''' Modal over the host's main window; returns True only when the action succeeded and set OK,
    ''' and False for Cancel or closing the window.
    ''' </summary>
    Protected Function Run(title As String, action As Func(Of Boolean)) As Boolean
        Text = title : c_action = action
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function
End Class

''' <summary>Adds a line for a good that is not in the catalogue to a receipt check.</summary>
Public Class frmWareCheckAddManualFree
    Inherits frmInputDialog
    Friend ReadOnly goodcode As NumericUpDown = AddField(Of NumericUpDown)("Код:")
    Friend ReadOnly goodname As TextBox = AddField(Of TextBox)("Наименование:")
    Public Function AddItem(check As WareCheck) As Boolean
        ' Raises the maximum from the control's default so any positive Integer code can be typed
        ' and still fits the CInt below.
        goodcode.Maximum = Integer.MaxValue
        Return Run("Товар вне каталога", Function()
                                              ' A blank name keeps the dialog open and puts the
                                              ' cursor in the name field.
                                              If goodname.Text.Trim = "" Then goodname.Focus() : Return False
                                              ' A new line with ID 0 and a zero count is tied to
                                              ' the check by its ID; the code is taken as typed, 0
                                              ' included.
                                              Dim e As New WareCheckEntry(0) With {.Document = check.ID, .Code = CInt(goodcode.Value), .Name = goodname.Text.Trim, .Count = 0}
                                              If e.Save() Then Return True
                                              ' On a failed save the session's last exception is
                                              ' shown and the dialog stays open.
                                              UI.Error(Program.Session.LastException) : Return False
                                          End Function)
    End Function
End Class

''' <summary>Discards works of an express service with a reason.</summary>
Public Class frmQuickDiscardWork
    Inherits frmInputDialog
    Private ReadOnly txtReason As TextBox = AddField(Of TextBox)("Причина отказа:")
    ''' <summary>
    ''' The ids text goes into the IN list as it stands, so it must be a comma-separated list of
    ''' qseID values, for example "12,15".
    ''' </summary>
    Public Function DiscardIt(ids As String) As Boolean
        Return Run("Отказ от работ", Function()
                                          If txtReason.Text.Trim = "" Then txtReason.Focus() : Return False
                                          ' The discard time comes from the database server's
                                          ' getdate(), and every listed row gets the same reason.
                                          Program.Session.Execute("update [QuickServiceEntrys] set qseDiscard = getdate(), qseDiscardReason = " &
                                                                  soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(txtReason.Text.Trim) & " where qseID in (" & ids & ")", False, Nothing)
                                          ' Success is judged only by the session having no
                                          ' exception after Execute.
                                          If Program.Session.LastException Is Nothing Then Return True
                                          UI.Error(Program.Session.LastException) : Return False
                                      End Function)
    End Function
End Class

''' <summary>Closes an express service with the car's run and the worker who did it.</summary>
Public Class frmQuickServiceComplete
    Inherits frmInputDialog
    Private ReadOnly numRun As NumericUpDown = AddField(Of NumericUpDown)("Пробег:")
    Private ReadOnly cmbWorker As ComboBox = AddField(Of ComboBox)("Исполнитель:")
    Public Function Complete(qs As QuickServices) As Boolean
        ' Allows mileage up to 10,000,000.
        numRun.Maximum = 10000000
        ' DropDownList limits the choice to the workers loaded below; nothing can be typed in.
        cmbWorker.DropDownStyle = ComboBoxStyle.DropDownList
        For Each m As soldaro.pos.Manager In soldaro.pos.ManagersService.Managers
            ' Only managers flagged IsWorker are offered; the items are the Manager objects
            ' themselves, which the action casts back to read their ID.
            If m.IsWorker Then cmbWorker.Items.Add(m)
        Next
        Return Run("Выполнение экспресс-услуги", Function()
                                                      ' A worker must be chosen, while the mileage may
                                                      ' stay 0; whether the dialog closes is decided by
                                                      ' qs.Complete alone.
                                                      If cmbWorker.SelectedItem Is Nothing Then cmbWorker.Focus() : Return False
                                                      Return qs.Complete(New QuickServices.CompleteArgs With {.CarRun = CInt(numRun.Value), .Worker = CType(cmbWorker.SelectedItem, soldaro.pos.Manager).ID})
                                                  End Function)
    End Function
End Class

''' <summary>Closes a contract from a date with a reason.</summary>
Public Class frmContractClose
    Inherits frmInputDialog
    Private ReadOnly calDate As DateTimePicker = AddField(Of DateTimePicker)("Дата закрытия:")
    Private ReadOnly txtReason As TextBox = AddField(Of TextBox)("Причина:")
    Public Function CloseContract(cont As Contract) As Boolean
        Return Run("Закрытие договора №" & cont.ID, Function()
                                                        ' Only the date part of the picker is stored as the
                                                        ' closing date.
                                                        Program.Session.Execute("update [Contract] set contClosed = " & soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(calDate.Value.Date) &
                                                                                " where contID = " & cont.ID, False, Nothing)
                                                        If Program.Session.LastException IsNot Nothing Then UI.Error(Program.Session.LastException) : Return False
                                                        ' The reason goes only into this history entry,
                                                        ' written after the update succeeded under the
                                                        ' contract's GUID and the current division; it may
                                                        ' be empty.
                                                        soldaro.pos.HistoryActions.HistoryEvent(cont.GUID, 10, soldaro.pos.HistoryActions.HistoryMarks.mNone, DevisionServices.CurrentDevision.ID, "Договор закрыт: " & txtReason.Text.Trim)
                                                        Return True
                                                    End Function)
    End Function
End Class

''' <summary>Sets the client (payer and receiver) of an order through its contract.</summary>
Public Class frmClientSet
    Public Function SelectClient(ord As Order) As Boolean
        ' Cancelling the contract picker returns False with the order untouched.
        Dim c = (New frmSelectContract).SelectContract()
        If c Is Nothing Then Return False
        ' The receiver falls back to the client when the contract has no getter: for example,
        ' Client 57 with Getter 0 gives Getter 57.
        ord.Contract = c.ID : ord.Client = c.Client : ord.Getter = If(c.Getter > 0, c.Getter, c.Client)
        If ord.Save(Nothing) Then Return True
        ' On a failed save, the new contract, client and getter stay set on the order object.
        UI.Error(Program.Session.LastException)
        Return False
    End Function
End Class
