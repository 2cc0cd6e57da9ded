' Records cash paid against a non-cash debt on orders. Edit with no record lets the user pick
' orders and builds a new cash output from them, joining their IDs into a comma list and adding up
' their cached sums. If the chosen contract allows it, Edit adds an internal money movement tied
' to the output by GUID. It then locks the orders and runs all statements together. An existing
' record opens in the edit dialog instead, and DeleteScript unlocks the same orders using the
' stored list.
Imports System.Collections.Specialized
Imports taa.UI
Imports soldaro.pos
Imports taa.SQL
Imports soldaro.services

Public Class CashExBeznalToNal
      Inherits CashExType

 Public Overrides Function Edit(ByVal co As CashOutputs) As Boolean
	If co Is Nothing Then
              ' The current division's retail sale contract becomes the record's Contract, so a
              ' zero value stops creation before any dialog opens.
              If DevisionServices.CurrentDevision.SaleContract = 0 Then
                  Warning("Текущий отдел (" & DevisionServices.CurrentDevision.Name & ") не имеет договора розничной продажи", Nothing)
                  Return False
              End If
              Dim selector = New frmCashExLinkOrders()
              Dim selected = selector.SelectOrders()
              ' Cancelling or picking no orders returns False, and nothing is written.
              If selected Is Nothing OrElse selected.Count = 0 Then
                  Return False
              End If
              Dim ss As String = ""
              Dim summ As Double = 0
              For Each o As Order In selected
                  ' Orders 5 and 9 give "5,9". The list is kept in "pkoorders" and reused as the
                  ' IN list here and in DeleteScript.
                  ss &= If(ss = "", "", ",") & o.ID
                  summ += o.CachedSumm
              Next
              co = New CashOutputs(0, Nothing)
              With co
                  .SetEx("pkocont", selector.SelectedContract.ID)
                  .SetEx("pkoorders", ss)
                  .Contract = DevisionServices.CurrentDevision.SaleContract
                  .Summ = summ
                  .Type = soldaro.pos.CashOutputTypes.ExchangeOrdersExEnd
              End With
              Dim sqls = New StringCollection
              sqls.Add(co.SaveSQL)
              ' The internal movement is only added when the selected contract's definition
              ' permits internal balance. Its Link points back to the cash output's GUID.
              If selector.SelectedContract.GetDefinition.CanInternalBalance Then
                  Dim mio = New MoneyIOInternal(0, Nothing)
                  With mio
                      .Link = co.GUID
                      .Contract = selector.SelectedContract.ID
                      .Date = Today()
                      .Description = "Гашение безналичного долга наличным расчетом"
                      .Devision = DevisionServices.CurrentDevision.ID
                      .Summ = summ
                      .Manual = False
                  End With
                  sqls.Add(mio.SaveSQL)
              End If
              ' Lock level 1 marks the selected orders. DeleteScript resets them to 0 using the
              ' same stored ID list.
              sqls.Add("update [dbo].[Orders] set [ordLockLevel] = 1 where [ordID] in (" & ss & ")")
              ' Every statement collected above goes to one ExecuteCollection call, and its result
              ' is returned as Edit's result.
              Return Session.ExecuteCollection(sqls, False)
          Else
              Dim frm As New frmCashExBeznalToNal
              Return frm.Edit(co)
          End If
End Function

Public Overrides Function DeleteScript(ByVal co As CashOutputs) As String
          Dim orders = co.GetEx("pkoorders", "")
          ' A record with no stored order list yields an empty script.
          If orders <> "" Then
              Return "update [dbo].[Orders] set [ordLockLevel] = 0 where [ordID] in (" & orders & ")"
          End If
	Return ""
End Function

''' <summary>
''' The handler claims the same type value that Edit assigns to new records.
''' </summary>
Public Overrides ReadOnly Property HandledIDs As Integer()
	Get
		Return New Integer() {soldaro.pos.CashOutputTypes.ExchangeOrdersExEnd}
	End Get
End Property

Public Overrides ReadOnly Property ID As Integer
	Get
		Return 3
	End Get
End Property

Public Overrides ReadOnly Property Name As String
	Get
		Return "Гашение безналичного долга"
	End Get
End Property
End Class
