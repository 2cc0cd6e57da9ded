' A user control that shows the requests attached to one work order in a grid and lets the user
' add, open, refresh and delete them. SetNaryad must be called first: it stores the order, loads
' its rows from the WorkNaryadRequests table and sets the toolbar state. Each grid row carries its
' WorkNaryadRequests object in Tag, and the Requests list holds those same objects. Adding,
' deleting or assigning an order raises RequestsChanged, and the order's RunnedInWork event
' re-checks the toolbar.
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Public Class ctrlNaryadRequest
  Private WithEvents c_nar As WorkNaryad

  ''' <summary>
  ''' Passing Nothing empties the grid and the list and disables the toolbar, so the buttons cannot
  ''' act on a missing order.
  ''' </summary>
  Public Sub SetNaryad(ByVal n As WorkNaryad)
    c_nar = n
    If Not c_nar Is Nothing Then
      LoadRequests()
      RefreshLockState()
      RaiseEvent RequestsChanged()
    Else
      grdItems.DataRows.Clear()
      c_requests.Clear()
      toolPrimary.Enabled = False
    End If
  End Sub

  Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow)
    Dim rq As WorkNaryadRequests = r.Tag

    With r
      .Cells("itmRegistred").Value = rq.CreateDate
      ' Author and Master are keys into the managers collection, and the grid shows the matching
      ' manager's name.
      .Cells("itmAuthor").Value = ManagersService.Managers.Item(rq.Author).Name
      .Cells("itmMemo").Value = rq.Memo
      .Cells("itmMaster").Value = ManagersService.Managers.Item(rq.Master).Name
      ' The feedback date cell is filled only when the date differs from its default value.
      If rq.FeedbackDate <> Nothing Then .Cells("itmFedDate").Value = rq.FeedbackDate
      .Cells("itmFeedback").Value = rq.Feedback
      If rq.Locked Then
        .Cells("itmLocked").Value = My.Resources.lock
      Else
        .Cells("itmLocked").Value = Nothing
      End If
      .EndEdit()
    End With
  End Sub

  Private c_requests As New List(Of WorkNaryadRequests)
  Public ReadOnly Property Requests() As List(Of WorkNaryadRequests)
    Get
      Return c_requests
    End Get
  End Property

  Public Sub LoadRequests()
    Dim r As SessionReader = PublicData.Session.ExecuteReader( _
            String.Format("select * from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0}", _
                          c_nar.ID), False, Nothing)

    ' The grid and c_requests are cleared and refilled together, so each row's Tag is the same
    ' object as its entry in the list.
    grdItems.BeginInit()
    grdItems.DataRows.Clear()
    c_requests.Clear()
    Do While r.Read
      Dim d As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
      Dim rq As New WorkNaryadRequests(r)
      d.Tag = rq
      c_requests.Add(rq)
      DrawRow(d)
    Loop
    r.Close()
    grdItems.EndInit()
  End Sub

  Public Event RequestsChanged()

  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    ' A new request with ID 0 is tied to the current order, and the grid reloads only when Edit
    ' returns True.
    Dim q As New WorkNaryadRequests(0, Nothing)
    q.NaryadID = c_nar.ID
    If q.Edit Then
      LoadRequests()
      RaiseEvent RequestsChanged()
    End If
  End Sub

  Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
    LoadRequests()
  End Sub

  Private Sub OpenRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, _
    celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, _
    celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, _
    celldataRowTemplate1Column16.DoubleClick
    Dim q As WorkNaryadRequests = sender.ParentRow.Tag
    ' Only this row is redrawn, because the edited object is the same one held in c_requests.
    If q.Edit Then
      DrawRow(sender.ParentRow)
    End If
  End Sub

  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    Dim ids As String = ""
    For Each r As Xceed.Grid.DataRow In grdItems.SelectedRows
      ' Selected IDs are joined with commas, so rows with IDs 5 and 9 give "5,9".
      ids &= If(ids = "", "", ",") & r.Tag.ID
    Next

    If ids <> "" Then
      If Not UI.Question("Вы действительно хотите удалить выбранные заявки?", Nothing) Then Exit Sub
      ' Locked requests are kept even when selected, and success is judged by whether
      ' LastException is empty.
      PublicData.Session.Execute(String.Format("delete from [dbo].[WorkNaryadRequests] where [wrqID] in ({0}) and wrqLocked = 0", ids), False, Nothing)
      If PublicData.Session.LastException Is Nothing Then
        LoadRequests()
        RaiseEvent RequestsChanged()
      Else
        UI.Error("Не удалось удалить выбранные заявки", Nothing)
      End If
    End If
  End Sub


  Private Sub RefreshLockState()
    ' The toolbar is enabled only while the order is not running.
    toolPrimary.Enabled = False
    If Not c_nar.IsRunned Then toolPrimary.Enabled = True
  End Sub

  Private Sub c_nar_RunnedInWork() Handles c_nar.RunnedInWork
    RefreshLockState()
  End Sub
End Class
