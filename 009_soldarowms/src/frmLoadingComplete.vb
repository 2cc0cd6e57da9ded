' Records the shipment of queued warehouse items. The user picks a driver and either a vehicle or
' the no-vehicle option, and OK then builds one SQL batch and runs it. The batch re-checks queue
' statuses and marks non-goods entries as shipped. It creates one completed transfer document per
' destination division, with entries, stock moves and transit rows, and appends statements from
' every queue source. On success the dialog closes with OK and a report opens for the shipment
' pack, which is found by a GUID shared by all the documents.
Imports soldaro.shop
Imports soldaro.wms.ext
Imports taa.ui

Public Class frmLoadingComplete

	''' <summary>
	''' Set only by the link handlers. btnOK requires the driver always and the car unless chkNoCar
	''' is checked.
	''' </summary>
	Private c_driver As pos.Manager
	Private c_car As WMSCars

	''' <summary>
	''' True only when btnOK's batch succeeded, since that is the sole place DialogResult is set to
	''' OK.
	''' </summary>
	Public Function SendQueue() As Boolean
		Return Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
	End Function

	Private Sub lnkDriver_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDriver.LinkClicked

		Dim selector As New pos.frmManagerSelect
		' Only managers whose position starts with the given word can be chosen; a null position
		' becomes empty and so never matches.
		selector.SetSearchCondition("isnull([mngDolgn], '') like 'водитель%'")
		Dim mng = selector.SelectManager()
		' Cancelling the selector keeps the previous driver.
		If mng Is Nothing Then Return
		c_driver = mng
		lnkDriver.Text = c_driver.FullName

	End Sub

	Private Sub lnkCar_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCar.LinkClicked
		Dim car = (New frmWMSCars).SelectCar
		' Cancelling keeps the previous car.
		If car Is Nothing Then Return
		c_car = car
		lnkCar.Text = c_car.Title
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

		If c_driver Is Nothing Then UI.Warning("Не выбран сотрудник, с которым отправлен груз", Nothing) : Return
		If c_car Is Nothing And Not chkNoCar.Checked Then UI.Warning("Не выбран транспорт, на котором отправлен груз", Nothing) : Return

		Dim collection As New Specialized.StringCollection
		' @wdcid holds the ID of the document currently being built and is reused by the
		' statements that follow it in the same batch.
		collection.Add("declare @wdcid int = 0")

		Dim queuePackage As New WMSQueuePackage
		Dim whcnd As String = ""
		Dim cntWH As New soldaro.pos.Warehouse(DevisionServices.CurrentDevision.Warehouse, Nothing)
		' With isolated ends, an entry matches if it comes from this warehouse with no source
		' division or from the current division; otherwise any entry from the warehouse matches.
		If cntWH.IsolatedEnds Then
			whcnd = "(([queueSourceWH] = " & DevisionServices.CurrentDevision.Warehouse & " and [queueSourceDevision] is null) or [queueSourceDevision] = " & DevisionServices.CurrentDevision.ID & ")"
		Else
			whcnd = "([queueSourceWH] = " & DevisionServices.CurrentDevision.Warehouse & ")"
		End If
		' Loads entries waiting for shipment (status 3) that are not completed, not discarded and
		' have a positive count.
		queuePackage.LoadPackage(whcnd, "[queueStatus] = 3", "[queueCompleted] is null", "[queueCount] > 0", "[queueDiscarded] is null")
		Dim idxs As String = ""
		For Each item In queuePackage.Items
			idxs &= If(idxs = "", "", ",") & item.ID
		Next
		'апдейты по позициям, добавленным в форму позже отметки на отправку
		If idxs <> "" Then
			' Raises error 50000 inside the batch if any loaded entry left status 3 after loading,
			' for example because another user sent it.
			collection.Add(String.Format("if exists (select 1 from WMSQueueIO where queueID in ({0}) and queueStatus != 3)" & vbCrLf & vbTab & vbTab & "        throw 50000, 'Не верный статус одной или нескольких позиций очереди для отправки. Проверьте не отправил ли их другой пользователь (2)', 1;", idxs))
		End If

		Dim cldivisions As New List(Of Integer)
		Dim codes As String = ""
		For Each qe As WMSQueueIO In queuePackage.Items
			' Entries with a positive code are goods and go into documents. Any other entry is set
			' to status 4 directly. Despite its name, codes collects entry IDs.
			If qe.Code > 0 Then
				codes &= If(codes = "", "", ",") & qe.ID
				' One document per distinct destination: entries bound for divisions 5, 5 and 7
				' produce two documents.
				If Not cldivisions.Contains(qe.DestinationDevision) Then cldivisions.Add(qe.DestinationDevision)
			Else
				collection.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 4, [queueStatusAuthor] = suser_sname(), [queueStatusEx] = '', [queueStatusDate] = getdate() where [queueID] = " & qe.ID)
			End If
		Next

		' Создаем один документ для каждого подразделения, в которое отправляется товар из очереди
		Dim packGuid As Guid = Guid.NewGuid
		For Each cldivision In cldivisions

			Dim doc As New WareDocument(0, Nothing)
			With doc
				.Link = packGuid
				.Type = 2000
				.Contract = 0
				.Client = 0
				.Comment = "Отправка из очереди от " & Now.ToString
				.SetEx("destination", cldivision)
				.SetEx("driver", c_driver.ID)
				If chkNoCar.Checked Then
					.SetEx("car", 0)
					.SetEx("cartitle", "Без транспорта")
				Else
					.SetEx("car", c_car.ID)
					.SetEx("cartitle", c_car.Title)
				End If
				collection.Add(.SaveSQL)
			End With
			' Takes the identity generated by the preceding save so that the entries and updates
			' below point at this document.
			collection.Add("set @wdcid = @@IDENTITY")

			Dim allTrnIds As String = ""
			For Each qe As WMSQueueIO In queuePackage.Items
				allTrnIds &= If(allTrnIds = "", "", ",") & qe.ID
			Next

			For Each qe As WMSQueueIO In queuePackage.Items
				'Проверяет товар на отправление в подразделение, и работа только с товаром
				If qe.DestinationDevision = cldivision And qe.Code > 0 Then

					' Накладная перемещения
					Dim cmd As New soldaro.services.SQL.classSQLCollection
					With cmd
						' The True flag is used where the value is a SQL expression, such as a
						' variable or getdate(), rather than a literal.
						.Add("[wdeDocument]", "@wdcid", True)
						.Add("[wdeDevision]", qe.SourceDevision, False)
						.Add("[wdeCode]", qe.Code, False)
						.Add("[wdeName]", "", False)
						' A negative count marks stock leaving the source division.
						.Add("[wdeCount]", -qe.Count, False)
						.Add("[wdePrice]", 0, False)
						.Add("[wdeLink]", qe.GUID, False)
						.Add("[wdeNalog]", 0, False)
						.Add("[wdeIgnorePrice]", 0, False)
					End With
					collection.Add("insert into [dbo].[WareDocumentsEntry] " & cmd.InsertData)

					' проведение
					For Each cmt As String In ctrlQueueEntry.NotifySources(qe.ID, WMSQueueStatus.SourceProcessing, WMSQueueStatus.DestProcessing)
						collection.Add(cmt)
					Next
					' Per-entry recheck right before its status changes to 4.
					collection.Add(String.Format("if exists (select 1 from WMSQueueIO where queueID = {0} and queueStatus != 3)" & vbCrLf & vbTab & vbTab & "                throw 50000, 'Не верный статус о позиций очереди {1} для отправки. Проверьте не отправил ли их другой пользователь (3)', 1;", qe.ID, qe.ID))
					collection.Add("update [dbo].[WMSQueueIO] set [queueStatus] = 4, [queueStatusAuthor] = suser_sname(), [queueStatusEx] = 'Перемещение ' + cast(@wdcid as varchar(10)), [queueStatusDate] = getdate() where [queueID] = " & qe.ID)

					With cmd
						.Clear()
						'резервирование на источнике
						.Add("[wioLink]", doc.GUID, False)
						.Add("[wioDirectLink]", qe.GUID, False)
						.Add("[wioDate]", "getdate()", True)
						.Add("[wioGood]", qe.Code, False)
						.Add("[wioComment]", "'Перемещение ' + cast(@wdcid as varchar(10))", True)
						.Add("[wioPrice]", 0, False)
						.Add("[wioCount]", -qe.Count, False)
						.Add("[wioDevision]", qe.SourceDevision, False)
						collection.Add("insert into [dbo].[WareIO] " & cmd.InsertData)
						.Set("[wioCount]", qe.Count, False)
						.Set("[wioDevision]", qe.DestinationDevision, False)
						collection.Add("insert into [dbo].[WareIO] " & cmd.InsertData)

						'добавляем фиктивную транзитную запись
						.Clear()
						.Add("wteLink", qe.GUID, False)
						.Add("wtePacket", 0, False)
						.Add("wteDevision", qe.DestinationDevision, False)
						.Add("wteGood", qe.Code, False)
						.Add("wteCount", qe.Count, False)
						collection.Add("insert into [dbo].[WareTransitEntry] " & cmd.InsertData)
					End With

				End If
			Next

			' Completes the document, so every document in the pack is finished within the batch.
			collection.Add("update [dbo].[WareDocuments] set [wdcCompleted] = getdate(), [wdcCompleteUser] = suser_sname(), [wdcFirstComplete] = getdate() where [wdcID] = @wdcid")

		Next

		' Each source receives the comma-joined goods entry IDs; Nothing means it adds no
		' statements.
		For Each s As QueueSource In QueueSource.Sources
			Dim ss As Specialized.StringCollection = s.Loaded(codes)
			If ss Is Nothing Then Continue For
			For Each cmt As String In ss
				collection.Add(cmt)
			Next
		Next

		If Program.Session.ExecuteCollection(collection, False) Then
			Me.DialogResult = DialogResult.OK
			Me.Close()
			' Lets the closed dialog disappear before the report loads; the report is filtered by
			' packGuid through the link parameter.
			Application.DoEvents()
			Dim report = New services.Reporting.frmReport
			Dim params As New Collection
			params.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("link", packGuid.ToString))
			With report
				.LoadReport(".\reports\rptWMSTrackPack.rpt", Program.Session, params)
				.Text = "Пакет отправки"
				.MdiParent = pos.Program.PrimaryWindow
				.Show()
			End With
		Else
			' On failure the form stays open with its selections, so the user can retry.
			UI.Error(Program.Session.LastException, Nothing)
		End If
	End Sub

End Class
