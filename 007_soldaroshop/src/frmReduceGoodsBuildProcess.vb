' Builds a goods redistribution document for one warehouse. It loads each category's receiving
' divisions, then each good's stock by division, and moves stock held outside a category's
' receiving divisions into them. CreateReduce picks the warehouse, starts the background worker
' and shows the form modally. DoWork loads the rules first, then the stock, then fills a new
' document. The completion handler opens the document or shows the error, then closes the form.
Imports System.ComponentModel

Public Class frmReduceGoodsBuildProcess
	''' <summary>
	''' Receiving divisions of one category, keyed in Destinations by division number converted to
	''' string.
	''' </summary>
	Private Class ReduceItem
		Public Class DestData
			Public Devision As Integer
		End Class

		Public Folder As Integer
		Public Destinations As New Collection
	End Class

	Private Class EndsData
		Public Class EndValue
			Public Dev As Integer
			Public Count As Double = 0
		End Class

		Public Good As Integer
		Public Folder As Integer
		Public Ends As New List(Of EndValue)

		Public Function GetCount(dev As Integer) As Double
			For Each end0 In Ends
				If end0.Dev = dev Then
					Return end0.Count
				End If
			Next
			Return 0
		End Function

		Public Function GetTotal() As Double
			Dim tot As Double = 0
			For Each end0 In Ends
				tot += end0.Count
			Next
			Return tot
		End Function
	End Class

	Private Class PlusData
		Public Devision As Integer
		Public AddCount As Double = 0
	End Class

	''' <summary>
	''' Category rules keyed by category number as a string; filled by BuildReduser and read by
	''' BuildDoc.
	''' </summary>
	Dim c_reduces As New Collection

	Private Sub BuildReduser(wh As Warehouse)
		c_reduces.Clear()

		Dim lastFolder As Integer = -1
		Dim curReduse As ReduceItem = Nothing
		Session.ExecuteReader(String.Format("exec shop_warereducebyfolder {0}", wh.ID),
			Sub(sqlRead)
				While sqlRead.Read
					' Rows are grouped by consecutive folder values, so the procedure must return
					' them ordered by folder; a folder appearing again after another would make
					' Add fail on the duplicate key.
					If lastFolder <> sqlRead.Values("gdbFolder") Then
						lastFolder = sqlRead.Values("gdbFolder")
						If Not curReduse Is Nothing Then
							c_reduces.Add(curReduse, curReduse.Folder)
						End If
						curReduse = New ReduceItem
						curReduse.Folder = sqlRead.Values("gdbFolder")
					End If
					Dim dst As New ReduceItem.DestData
					dst.Devision = sqlRead.Values("gdbDevision")
					curReduse.Destinations.Add(dst, dst.Devision)
				End While
				' Adds the last group, which the loop itself never adds.
				If Not curReduse Is Nothing Then
					c_reduces.Add(curReduse, curReduse.Folder)
				End If
			End Sub, 60)
	End Sub

	Private c_ends As New Collection

	Private Sub BuildEnds(wh As Warehouse)
		Session.ExecuteReader(String.Format("exec shop_warereduceendsdata {0}", wh.ID),
			Sub(sqlRead)
				c_ends.Clear()

				Dim lastGood As Integer = -1
				Dim curEndsData As EndsData = Nothing
				While sqlRead.Read
					' Same grouping as in BuildReduser, but by good; each good keeps the parent
					' folder of its first row.
					If lastGood <> sqlRead.Values("wicGood") Then
						lastGood = sqlRead.Values("wicGood")

						If Not curEndsData Is Nothing Then
							c_ends.Add(curEndsData)
						End If
						curEndsData = New EndsData
						curEndsData.Folder = sqlRead.Values("tvParent")
						curEndsData.Good = sqlRead.Values("wicGood")
					End If
					Dim dev As New EndsData.EndValue With {
						.Dev = sqlRead.Values("wicDevision"),
						.Count = sqlRead.Values("wicCount")
					}
					curEndsData.Ends.Add(dev)
				End While
				If Not curEndsData Is Nothing Then
					c_ends.Add(curEndsData)
				End If
			End Sub, 60)
	End Sub

	Private Sub BuildDoc(wd As WareDocument)
		Dim total = c_ends.Count
		For i = 1 To total
			' True only for multiples of 50, so progress is reported every 50 goods.
			If i \ 50 = i / 50 Then
				wrkDo.ReportProgress(i / c_ends.Count * 100)
			End If

			Dim end0 As EndsData = CType(c_ends.Item(i), EndsData)
			Dim cntItem As Double = end0.GetTotal

			' A good whose category has no rule stops the whole build; the exception reaches the
			' completion handler.
			If Not c_reduces.Contains(end0.Folder) Then
				Throw New Exception(String.Format("Для товара {0} (категория {1}) нет определения распределения по отделам.", end0.Good, end0.Folder))
			End If
			' CStr is needed: an Integer argument to Collection.Item would be read as a 1-based
			' position, not a key.
			Dim reduse As ReduceItem = CType(c_reduces.Item(CStr(end0.Folder)), ReduceItem)

			Dim cntUnd As Double = 0
			For Each e In end0.Ends
				' Positive stock outside the receiving divisions is written off with a negative
				' line, zeroed in memory and pooled in cntUnd.
				If Not reduse.Destinations.Contains(e.Dev) Then
					If e.Count > 0 Then
						cntUnd += e.Count

						Dim item = wd.CreateItem(end0.Good)
						item.Count = -e.Count
						e.Count = 0
						item.Devision = e.Dev
						If Not wd.AddItem(item) Then
							Throw Session.LastException
						End If
					End If
				End If
			Next

			' Equal share of the good's whole stock, counted before the write-offs; Destinations
			' is never empty, since each rule is created together with its first destination.
			Dim plusCnt = cntItem / reduse.Destinations.Count

			Dim limited As Boolean = False
			Dim plusList As New Collection
			' Hands out the pool one unit per division per pass, only to divisions still below the
			' share; the last fraction goes whole. Example: share 5, B holds 4, C holds 0, pool 6:
			' B gets 1, C gets 5.
			While cntUnd > 0
				Dim added = False
				For Each r_dest As ReduceItem.DestData In reduse.Destinations

					If Not plusList.Contains(r_dest.Devision) Then
						plusList.Add(New PlusData With {.Devision = r_dest.Devision, .AddCount = 0}, r_dest.Devision)
					End If
					Dim plusOne As PlusData = CType(plusList.Item(CStr(r_dest.Devision)), PlusData)

					Dim curE As Double = end0.GetCount(r_dest.Devision)

					If limited Or (curE + plusOne.AddCount) < plusCnt Then
						If cntUnd > 1 Then
							plusOne.AddCount += 1
							cntUnd -= 1
						Else
							plusOne.AddCount += cntUnd
							cntUnd = 0
						End If

						added = True
					End If
				Next
				' Once a pass finds every division at or above the share, the rest is spread
				' round-robin without the limit, so the loop always ends.
				If Not added Then
					limited = True
				End If
			End While

			' One incoming line per division that received something.
			For Each plus As PlusData In plusList
				If plus.AddCount > 0 Then
					Dim item = wd.CreateItem(end0.Good)
					item.Count = plus.AddCount
					item.Devision = plus.Devision
					If Not wd.AddItem(item) Then
						Throw Session.LastException
					End If
				End If
			Next
		Next
	End Sub

	Public Sub CreateReduce()
		Dim selForm As New frmShops
		Dim sel = selForm.SelectWarehouse
		' Nothing starts when no warehouse is selected.
		If sel Is Nothing Then Exit Sub

		wrkDo.RunWorkerAsync(sel)
		Me.ShowDialog(taa.ui.UI.PrimaryWindow)
	End Sub

	Private Delegate Sub SetTitleCallbacl(ByVal txt As String)
	''' <summary>
	''' Marshals to the UI thread when called from the worker.
	''' </summary>
	Private Sub SetTitle(ByVal txt As String)
		If Me.InvokeRequired Then
			Dim x As New SetTitleCallbacl(AddressOf SetTitle)
			Me.Invoke(x, New Object() {(txt)})
		Else
			lblTitle.Text = txt
			Application.DoEvents()
		End If
	End Sub

	Private Sub wrkDo_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkDo.DoWork
		Dim storeTo = CType(e.Argument, Warehouse)

		SetTitle("Загрузка условий")
		BuildReduser(storeTo)

		SetTitle("Загрузка остатков")
		BuildEnds(storeTo)

		SetTitle("Подождите, идет распределение...")
		Dim newDoc As New WareDocument(0, Nothing) With {.Type = WareDocument.Types.ReduceGoods, .Warehouse = storeTo.ID}
		' A failed save only shows the error; the build still goes on.
		If Not newDoc.Save(Nothing) Then Taa.UI.UI.Error(Session.LastException.Message, Nothing)
		newDoc.InitBatch()
		BuildDoc(newDoc)
		newDoc.EndBatch()

		e.Result = newDoc
	End Sub

	Private Sub wrkDo_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles wrkDo.ProgressChanged
		prgMain.Value = e.ProgressPercentage
	End Sub

	Private Sub wrkDo_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkDo.RunWorkerCompleted

		' Exceptions from DoWork, such as a missing rule or a failed AddItem, arrive here; the
		' form closes either way.
		If Not e.Error Is Nothing Then
			Taa.UI.UI.Error(e.Error.Message, Nothing)
		Else
			Dim newDoc = CType(e.Result, WareDocument)
			newDoc.OpenMe()
		End If

		Me.Close()
	End Sub
End Class
