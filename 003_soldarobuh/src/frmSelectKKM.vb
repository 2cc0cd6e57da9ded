Imports soldaro.services
Imports soldaro.shop
Imports taa.ui

Public Class frmSelectKKM
  Private c_res As Cash = Nothing
  ''' <summary>
  ''' Slot 0 holds the department condition, slot 1 the firm condition. Only the two-argument
  ''' overload sets slot 1, and it clears it again once the dialog closes, so it does not apply
  ''' to later calls to the same form.
  ''' </summary>
  Private c_filter() As String = {"", ""}

  ''' <summary>
  ''' Возвращает выбранный кассовый аппарат
  ''' </summary>
  ''' <param name="dev">Номер владельца устройства (otdID)</param>
  ''' <returns>Выбранный кассовый аппарат или Nothing, если действие отменено пользователем.</returns>
  Public Overloads Function GetCash(ByVal dev As Integer) As Cash
    c_filter(0) = "otdID = " & dev
    LoadItems()
    If Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
      Return c_res
    Else
      Return Nothing
    End If
  End Function

  ''' <summary>
  ''' Возвращает выбранный кассовый аппарат фирмы
  ''' </summary>
  ''' <param name="dev">Номер владельца устройства (otdID)</param>
  ''' <param name="firmid">Номер фирмы</param>
  ''' <returns>Выбранный кассовый аппарат или Nothing, если действие отменено пользователем.</returns>
  Public Overloads Function GetCash(ByVal dev As Integer, ByVal firmid As Integer) As Cash
    ' Set before delegating, because the one-argument overload loads the rows with both filter
    ' slots.
    c_filter(1) = "kkmFirm = " & firmid
    Try
      Return GetCash(dev)
    Finally
      c_filter(1) = ""
    End Try
  End Function

  Private Sub SetFilter()

  End Sub

  Private Sub LoadItems()
    SetFilter()
    Database.Session.ExecuteReader( _
      String.Format( _
        "select * from dbo.buh_KKMList {0} order by kkmTitle", _
        mdlSQL.GetFilter(c_filter)), _
      New Session.ReaderCallback(AddressOf ItemsLoaded), _
      60)
  End Sub

  Private Sub SelectIt(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
    c_res = New Cash(CInt(sender.ParentRow.Tag), Nothing)
    ' ShowDialog then returns OK, so GetCash hands back c_res.
    Me.DialogResult = Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub ItemsLoaded(ByVal e As Session.ReaderArgs)
    If e.IsOk Then
      With grdItems
        .BeginInit()
        .DataRows.Clear()
        While e.Read()
          With .DataRows.AddNew
            ' SelectIt reads the register ID back from this Tag.
            .Tag = e.Values("kkmID")
            .Cells("itmID").Value = CType(e.Reader("kkmID"), Integer)
            .Cells("itmFirm").Value = CType(e.Reader("orgName"), String)
            .Cells("itmTitle").Value = CType(e.Reader("kkmTitle"), String)
            .Cells("itmFN").Value = CType(e.Reader("kkmSerial"), String)
            .EndEdit()
          End With
        End While
        .EndInit()
      End With
    Else
      ' On a failed query the grid keeps its previous rows.
      UI.Error(Database.Session.LastException, Nothing)
    End If
  End Sub

End Class
