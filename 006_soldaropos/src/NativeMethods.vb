''' <summary>
''' DragWindow moves a window with the mouse. It releases mouse capture, then sends WM_NCLBUTTONDOWN
''' with HTCAPTION to handle h, so Windows treats the press as a click on the title bar.
''' </summary>
Module NativeMethods
    Private Declare Function ReleaseCapture Lib "user32" () As Integer
    Private Declare Function SendMessage Lib "user32" _
        Alias "SendMessageA" (ByVal hwnd As Integer,
                              ByVal wMsg As Integer,
                              ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Const HTCAPTION As Integer = 2
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Sub DragWindow(ByVal h As Integer)
        ReleaseCapture()
        SendMessage(h, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

End Module
