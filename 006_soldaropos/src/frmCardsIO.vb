''' <summary>
''' Shows the money movements of one card in a grid, read from dbo.card_CardIO with a running
''' balance per row. A three-slot filter array feeds the query's where clause: slot 0 holds the
''' card, slot 1 the grid's filter row and slot 2 the active-only checkbox. ShowMovings has to be
''' called first, because it sets the card slot and does the first load. The filter row and the
''' checkbox then update their own slot and reload through LoadItems.
''' </summary>
Public Class frmCardsIO

  Private c_card As Integer
  ''' <summary>
  ''' Stays True until the Load handler has built the filter row, so checkbox changes during setup
  ''' do not trigger a reload.
  ''' </summary>
  Private c_loading As Boolean = True
  Private c_filter As String() = {"", "", ""}
  Public Sub ShowMovings(ByVal card As Integer)
    c_card = card
    c_filter(0) = "[cardioCard] = " + CStr(c_card)
    LoadItems()

    Me.MdiParent = Program.PrimaryWindow
    Me.Show()
  End Sub
  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub
  Private Sub SetFilter()
    If chkActive.Checked Then
      c_filter(2) = "cardioActive = 1"
    Else
      c_filter(2) = ""
    End If
  End Sub
  Private Sub LoadItems()
    SetFilter()
    Dim reader As soldaro.services.SessionReader
    ' Ordering by activation date, then ID, makes the running balance below add up in time order.
    reader = Program.Session.ExecuteReader("select * from dbo.card_CardIO " + soldaro.services.mdlSQL.GetFilter(c_filter) + " order by [cardioActivate], [cardioID]", False, Nothing)

    grdItems.BeginInit()
    grdItems.DataRows.Clear()
    Dim balance As Double = 0
    ' The balance is hidden whenever the filter row narrows the rows, because a running total over
    ' a subset would skip movements. The active-only slot does not hide it.
    If c_filter(1) <> "" Then
      itmBalance.Visible = False
    Else
      itmBalance.Visible = True
    End If
    Dim row As Xceed.Grid.DataRow
    Do While reader.Read
      row = grdItems.DataRows.AddNew
      row.Tag = reader.Item("cardioID")
      row.Cells("itmID").Value = CInt(reader.Item("cardioID"))
      With row.Cells("itmActivate")
        .Value = CDate(reader.Item("cardioActivate"))
        ' Rows whose activation date lies in the future are greyed.
        If .Value > Now Then
          .ParentRow.ForeColor = Color.Gray
        End If
      End With
      ' A positive sum goes to In. A negative sum goes to Drop or Out, shown as a positive value:
      ' -12.345 rounds away from zero to -12.35 and shows as 12.35. A zero sum fills none of the
      ' three cells.
      If reader.Item("cardioSum") > 0 Then
        row.Cells("itmIn").Value = Math.Round(reader.Item("cardioSum"), 2, MidpointRounding.AwayFromZero)
      ElseIf reader.Item("cardioSum") < 0 Then
        If CBool(reader.Item("cardioIsDrop")) Then
          row.Cells("itmDrop").Value = -Math.Round(reader.Item("cardioSum"), 2, MidpointRounding.AwayFromZero)
        Else
          row.Cells("itmOut").Value = -Math.Round(reader.Item("cardioSum"), 2, MidpointRounding.AwayFromZero)
        End If

      End If
      ' The sum is rounded after each step to keep two decimals. For example, 10 followed by -3.5
      ' gives 6.5.
      balance = Math.Round(balance + reader.Item("cardioSum"), 2, MidpointRounding.AwayFromZero)
      row.Cells("itmBalance").Value = balance
      row.Cells("itmDesc").Value = CStr(reader.Item("cardioDescription"))
      If Not IsDBNull(reader.Item("whName")) Then
        row.Cells("itmDev").Value = CStr(reader.Item("whName"))
      End If
      If Not IsDBNull(reader.Item("mngName")) Then
        row.Cells("itmAuthor").Value = CStr(reader.Item("mngName"))
      End If
      row.Cells("itmDate").Value = CDate(reader.Item("cardioCreated"))
      If CBool(reader.Item("cardioManual")) Then
        row.Cells("itmMan").Value = "Да"
      End If
      If CBool(reader.Item("cardioActive")) Then
        row.Cells("itmActive").Value = "Да"
      End If
      row.EndEdit()
    Loop
    reader.Close()

    grdItems.EndInit()
  End Sub

  Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
    LoadItems()
  End Sub

  Private WithEvents c_frow As soldaro.exceed.FilterRow
  Private Sub frmCardsIO_Load(sender As Object, e As EventArgs) Handles Me.Load
    c_frow = New soldaro.exceed.FilterRow(grdItems)
    With c_frow
      .AddDirectInteger("itmID", "[cardioID]")
      .AddBoolean("itmMan", "cardioManual")
      .AddBoolean("itmActive", "cardioActive")
      .AddRangeDate("itmActivate", "cardioActivate")
      ' These case expressions mirror the In and Out split used when loading, so range filters
      ' match what the cells show.
      With .AddRangeDouble("itmIn", "case when [cardioSum] > 0 then [cardioSum] else 0 end")
        .Min = 0
        .Max = 100000
      End With
      With .AddRangeDouble("itmOut", "case when [cardioSum] < 0 then -[cardioSum] else 0 end")
        .Min = 0
        .Max = 100000
      End With
      .AddTextField("itmDesc", "[cardioDescription]")
      .AddTextField("itmDev", "isnull(whName, '')")
      .AddTextField("itmAuthor", "isnull(mngName, '')")
      .AddRangeDate("itmDate", "[cardioCreated]")
    End With
    c_loading = False
  End Sub

  Private Sub c_frow_FilterUpdated(sender As exceed.FilterRow) Handles c_frow.FilterUpdated
    ' Stores the filter row's condition in slot 1, which also hides the balance column on the
    ' reload.
    c_filter(1) = c_frow.GetCurrentFilter
    LoadItems()
  End Sub

  Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkActive.CheckedChanged
    If c_loading Then Return
    ' With only active rows shown, every Active cell would read the same, so that column is
    ' hidden.
    itmActive.Visible = Not chkActive.Checked

    LoadItems()
  End Sub
End Class
