''' <summary>
''' Journal entry 98 opens the reserves form as an MDI child of the main window, keeping a single
''' instance that is only recreated after it has been closed or disposed and otherwise just brought
''' forward.
''' </summary>
Public Class WareEndsReserves
    Inherits WareEndsJournal


    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 98
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Резервы"
        End Get
    End Property
    Dim c_reservs As frmShowReserves
    Public Overrides Sub Open()
        If c_reservs Is Nothing OrElse c_reservs.IsDisposed Then
            c_reservs = New frmShowReserves With {.MdiParent = PrimaryWindow}
            c_reservs.Show()
        End If
        c_reservs.Activate()
    End Sub
End Class
