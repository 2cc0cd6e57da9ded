' A user control that shows and edits a contract's personal work-hour costs in a grid. SetContract
' must be called first. For a saved contract it loads the rows while c_loading holds back the
' checkbox handler. Checking the box creates the cost rows through a stored procedure, and
' unchecking deletes them; either way the grid is then reloaded. Editing a cost cell writes the
' rounded value straight back to that row in the database.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports soldaro.device.client.client_classLifeCycle
Imports soldaro.device.client.client_classTypes
Imports soldaro.images
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.store
Imports soldaro.tasks.ext
Imports soldaro.tasks.extex
Imports soldaro.wms.ext
Imports Xceed.Grid
Imports Xceed.Utils.Collections
Imports lordetra.ui

Public Class ctrlPersonalWorkCost

  Private WithEvents c_cont As Contract

  ''' <summary>
  ''' Set during SetContract so that LoadInfo's change to chkPersonalNorms does not fire the create
  ''' or delete logic.
  ''' </summary>
  Private c_loading As Boolean = False

  Public Sub SetContract(ByVal c As Contract)
    c_cont = c
    ' A new contract has no stored ID to query, so nothing is loaded.
    If c_cont.IsNew Then Exit Sub

    c_loading = True
    ' This only enables the control; a missing right leaves the current Enabled state as it is.
    If Rights.GetRight("wrk_contr_norm_cost") = "True" Then
      Me.Enabled = True
    End If
    LoadInfo()
    c_loading = False

  End Sub

  Private Sub LoadInfo()
    LoadItems()
    ' The checkbox mirrors whether any cost rows exist for the contract.
    If grdItems.DataRows.Count = 0 Then
      Me.chkPersonalNorms.Checked = False
    Else
      Me.chkPersonalNorms.Checked = True
    End If
  End Sub

  Private Sub LoadItems()
    Dim _r As SessionReader = Program.Session.ExecuteReader(
      "exec dbo.works_GetContractCosts " & c_cont.ID, False, Nothing
    )

    grdItems.BeginInit()
    grdItems.DataRows.Clear()
    While (_r.Read())
      Dim _row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
      ' The wcncID kept here is the key EditCost uses in its update.
      _row.Tag = _r("wcncID")
      _row.Cells("itmClass").Value = CStr(_r("cclTitle"))
      If (Not IsDBNull(_r("wcncCost"))) Then
        _row.Cells("itmCost").Value = CDbl(_r("wcncCost"))
      End If
      _row.EndEdit()
    End While
    _r.Close()
    grdItems.EndInit()

  End Sub

  Private Sub chkPersonalNorms_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPersonalNorms.CheckedChanged
    If c_loading Then
      Exit Sub
    End If
    ' Saving first gives the contract the ID that both the procedure and the delete need.
    If c_cont.IsNew Then
      If Not c_cont.Save(Nothing) Then
        lordetra.ui.UI.Error("Перед формированием персональных цен нормо-часов необходимо сохранить договор", Nothing)
        Exit Sub
      End If
    End If
    If Me.chkPersonalNorms.Checked Then
      Program.Session.Execute(String.Format("exec dbo.works_CreateContractCosts {0}", c_cont.ID), False, Nothing)
      If Program.Session.LastException Is Nothing Then
        LoadItems()
      Else
        lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
      End If
    Else
      ' Removes all of the contract's personal costs, so the reload leaves the grid empty.
      Program.Session.Execute(String.Format("delete from [dbo].[WorksTimeContractCosts] where [wcncContract] = {0}", c_cont.ID), False, Nothing)
      If Program.Session.LastException Is Nothing Then
        LoadItems()
      Else
        lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
      End If
    End If
  End Sub

  Private Sub EditCost(sender As Object, e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column11.EditLeft
    Dim _sql As New classSQLCollection

    With _sql
      ' An empty or negative value clears the cell and stores NULL; otherwise 12.125 is stored as
      ' 12.13.
      If sender.value Is Nothing Or sender.Value < 0 Then
        sender.Value = Nothing
        .Add("[wcncCost]", Nothing, False)
      Else
        .Add("[wcncCost]", Math.Round(sender.value, 2, MidpointRounding.AwayFromZero), False)
      End If
    End With
    
    ' Updates the single row whose wcncID is in the parent row's Tag.
    Program.Session.Execute("update [WorksTimeContractCosts] " & _sql.UpdateData() & " where [wcncID] = " & sender.ParentRow.Tag, False, Nothing)

    If Not Program.Session.LastException Is Nothing Then
      lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
    End If

  End Sub
End Class
