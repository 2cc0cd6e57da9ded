''' <summary>
''' Handles naryads of type 2: completing one queues SQL that closes its open callback entries, Open
''' reuses or locks and shows one grant form per naryad after a rights check, and CreateNaryad
''' delegates to a dialog.
''' </summary>
Public Class WorkNaryadTypeFree
    Inherits WorkNaryadType
    Public Sub New()
        ' The handler fires for every naryad type, so it filters by ID; the update is only
        ' appended to e.SQL, and entries already closed are skipped.
        AddHandler NaryadComplete, Sub(e As NaryadArgs)
                                       If (e.Naryad.Type = ID) Then
                                           e.SQL.Add($"update [dbo].[CarCallbackEntry] set [ccbeCloser] = suser_sname(), [ccbeClosed] = getdate(), [ccbeCloseComment] = 'Устранено в заказ-наряде №{e.Naryad.ID}', [ccbeCloseType] = 1 where [ccbeNaryad] = {e.Naryad.ID} and [ccbeClosed] is null")
                                       End If
                                   End Sub
    End Sub
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Гарантийный ремонт"
        End Get
    End Property
    Public Overrides Sub Open(n As WorkNaryad)
        ' The key comes from the naryad's type, e.g. "nar_new_2"; any value but "True" denies
        ' access.
        If (soldaro.pos.Rights.GetRight($"nar_new_{n.Type}") <> "True") Then
            taa.ui.UI.Warning("Нет доступа", Nothing)
            Return
        End If
        Dim frm As frmWorkNaradTypeGrant = Nothing
        ' Reuses an open MDI child with the same naryad ID.
        For Each g As Form In soldaro.pos.Program.PrimaryWindow.MdiChildren
            If (TypeOf g Is frmWorkNaradTypeGrant) Then
                If (DirectCast(g, frmWorkNaradTypeGrant).NaryadID = n.ID) Then
                    frm = DirectCast(g, frmWorkNaradTypeGrant)
                    Exit For
                End If
            End If
        Next
        If (frm Is Nothing) Then
            ' If the lock fails, no form opens.
            If (soldaro.pos.Lock.LockIt(soldaro.pos.Lock.LockObjectType.Naryads, n.ID)) Then
                frm = New frmWorkNaradTypeGrant
                With frm
                    .MdiParent = soldaro.pos.Program.PrimaryWindow
                    .SetNaryad(n)
                    .Show()
                End With
            End If
        Else
            frm.Activate()
        End If
    End Sub
    Public Overrides Function CreateNaryad() As WorkNaryad
        Dim frm As New frmCreateNaryadGarant
        With frm
            If (.CreateNaryad) Then
                Return .ResultNaryad
            End If
        End With
        ' Reached when the dialog's CreateNaryad returns False.
        Return Nothing
    End Function
End Class
