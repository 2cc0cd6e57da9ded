' Supplies a trade-in car receipts journal to the shop journal framework and opens its form inside
' the main window, keeping at most one instance at a time.
Imports soldaro.core
Public Class WareJournalTradeIn
  Inherits soldaro.shop.WareIOJournal


  Private c_j As frmWareJournalTradeIn
  Public Overrides ReadOnly Property ID() As String
    Get
      Return "tradein"
    End Get
  End Property
  Public Overrides ReadOnly Property Name() As String
    Get
      Return "Приходы автомобилей Trade-in"
    End Get
  End Property
  Public Overrides Sub OpenJournal()
    ' A closed form is disposed but still referenced, so it is rebuilt; a live form is brought
    ' forward instead.
    If c_j Is Nothing OrElse c_j.IsDisposed() Then
      c_j = New frmWareJournalTradeIn()
      With c_j
        .MdiParent = soldaro.pos.Program.PrimaryWindow
        .Show()
      End With
    Else
      c_j.Activate()
    End If

  End Sub

End Class
