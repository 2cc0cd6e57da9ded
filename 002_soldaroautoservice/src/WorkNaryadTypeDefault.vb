' Defines the default work-order type, with a fixed ID of 0, a display name and a sort position of
' 50. Open checks the user's right for the order's type. It then reuses an MDI child window
' already showing the same order, or locks the order and opens a new window. CreateNaryad hands
' creation to a dialog and passes on its result.
Imports taa.ui

Public Class WorkNaryadTypeDefault
    Inherits WorkNaryadType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Коммерческий ремонт"
        End Get
    End Property

    Public Overrides Sub Open(ByVal n As soldaro.autoservice.WorkNaryad)
        ' The right key is built from the order's Type, so Type 0 checks "nar_new_0"; any stored
        ' value other than the exact string "True" blocks opening.
        If soldaro.pos.Rights.GetRight(String.Format("nar_new_{0}", n.Type)) <> "True" Then
            UI.Warning("Нет доступа", Nothing)
            Exit Sub
        End If
        Dim fr As frmWorkNaradTypeDefault = Nothing

        ' A window already open for the same order ID is brought to the front, so one order never
        ' gets two windows.
        For Each ch As Form In CType(soldaro.pos.Program.PrimaryWindow, Form).MdiChildren
            If TypeOf ch Is frmWorkNaradTypeDefault Then
                If CType(ch, frmWorkNaradTypeDefault).NaryadID = n.ID Then
                    fr = ch
                    Exit For
                End If
            End If
        Next
        If fr Is Nothing Then
            ' The lock is taken only when a new window is needed; if locking fails, nothing opens.
            If Not soldaro.pos.Lock.LockIt(soldaro.pos.Lock.LockObjectType.Naryads, n.ID) Then
                Exit Sub
            End If

            fr = New Global.soldaro.autoservice.frmWorkNaradTypeDefault
            With fr
                .MdiParent = CType(soldaro.pos.Program.PrimaryWindow, Form)
                .SetNaryad(n)
                .Show()
            End With
        Else
            fr.Activate()
        End If
    End Sub

    Public Overrides ReadOnly Property Position() As Integer
        Get
            Return 50
        End Get
    End Property

    Public Overrides Function CreateNaryad() As WorkNaryad
        Dim fm As New frmCreateNaryadDefault
        With fm
            ' Nothing is returned when the dialog reports that no order was created.
            If .CreateNaryad(0) Then
                Return .ResultNaryad
            Else
                Return Nothing
            End If
        End With
    End Function
End Class
