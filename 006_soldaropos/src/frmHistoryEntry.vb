''' <summary>Shows the change history of one object (HistoryActions.ShowHistory).</summary>
Public Class frmHistoryEntry
End Class
