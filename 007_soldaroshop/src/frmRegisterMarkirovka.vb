' A modal dialog that links one scanned marking code to a given goods code. RegisterMarkirovka
' stores the goods code, takes exclusive barcode input through GlobalBarcode and shows the dialog,
' and FormClosing releases that input. Barcode validates each scanned mark, inserts a
' GoodsMarkirovka row and sets the good's tvIsMarked flag in one batch.
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Public Class frmRegisterMarkirovka

#Region "Синхронизация интерфейса"
	Private Delegate Sub SetStatusCall(txt As String)
	''' <summary>
	''' The caller may not be on the UI thread, so the method re-invokes itself on the form's thread
	''' before touching Label1.
	''' </summary>
	Private Sub SetStatus(txt As String)
		If InvokeRequired Then
			Dim c As SetStatusCall = New SetStatusCall(AddressOf SetStatus)
			Invoke(c, New Object() {txt})
		Else
			Label1.Text = txt
		End If
	End Sub

	Private Delegate Sub DoCloseCall()
	Private Sub DoClose()
		If InvokeRequired Then
			Dim c As DoCloseCall = New DoCloseCall(AddressOf DoClose)
			Invoke(c)
		Else
			Me.DialogResult = DialogResult.OK
			Me.Close()
		End If
	End Sub
#End Region

#Region "Обработка штрихкода"

	Sub Barcode(bd As GlobalBarcode.BarcodeDataEventArgs)
		' This is set before any check, so rejected codes are also marked handled.
		bd.Handled = True
		If bd.Mark Is Nothing Then
			SetStatus("Код не является кодом маркировки ...")
			Return
		End If
		' A nonzero Id means the mark is already linked, so a second link is refused.
		If bd.Mark.Id <> 0 Then
			SetStatus("Код маркировки " & bd.Mark.KIZ & " уже привязан к товару с кодом " & bd.Mark.GoodCode)
			Return
		End If
		If bd.Mark.Gtin = "" Or bd.Mark.Serial = "" Then
			SetStatus("Код не является кодом маркировки ...")
			Return
		End If

		Dim s As SQL.classSQLCollection = New SQL.classSQLCollection
		With s
			.Add("[gmkKIZ]", bd.Mark.KIZ, False)
			.Add("[gmkCode]", c_code, False)
			.Add("[gmkWareActive]", 1, False)
		End With

		Dim st As String = "insert into [dbo].[GoodsMarkirovka] " & s.InsertData() & vbCrLf
		st &= "update [dbo].[Goods] set tvIsMarked = 1 where tvCode =  " & c_code & vbCrLf
		' Both statements go in one Execute call, and success is judged afterwards by
		' LastException.
		Program.Session.Execute(st, False, Nothing)

		' The dialog closes with OK on success and stays open after an error; Esc closes it with Cancel.
		If Program.Session.LastException Is Nothing Then
			SetStatus("Код маркировки " & bd.Mark.KIZ & " успешно привязан к товару с кодом " & c_code)
			DoClose()
		Else
			SetStatus("Не удалось зарегистрировать код маркировки из-за ошибки ... ")
		End If
	End Sub
#End Region

	Dim c_code As Integer

	Public Function RegisterMarkirovka(good As Integer) As Boolean
		Me.c_code = good

		' Capture must start before ShowDialog, because ShowDialog blocks until the form closes.
		GlobalBarcode.AttachMonopolise(Me)
		Return Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK
	End Function

	Private Sub frmRegisterMarkirovka_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		GlobalBarcode.DetachMonoposise()
	End Sub

	Private Sub frmRegisterMarkirovka_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
		If e.KeyCode = Keys.Escape Then
			Me.DialogResult = DialogResult.Cancel
			Me.Close()
		End If
	End Sub
End Class
