''' <summary>The history events (History) recorded for one cash operation.</summary>
Public Class frmKKMOperationHistory
    Public Sub ShowHistory(oper As KKMOperations)
        Text = "История кассовой операции №" & oper.ID
        CtrlHistory1.setObject(oper.GUID)
        CtrlHistory1.LoadHistory()
        ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub
End Class
