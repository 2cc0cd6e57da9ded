''' <summary>
''' Defines a WorkNaryadType with ID 6 and position 80 that opens and creates naryads through forms.
''' Open checks the right "nar_new_" plus the naryad's Type, and warns and stops unless that right
''' equals the string "True". It then searches the primary window's MDI children for a
''' frmWorkNaradTypeDefault showing the same naryad ID and activates it instead of opening another.
''' A new child is created, given the naryad and shown only when pos.Lock.LockIt succeeds; a failed
''' lock opens nothing. CreateNaryad returns ResultNaryad when the form's CreateNaryad(ID) succeeds,
''' else Nothing.
''' </summary>
Public Class WorkNaryadTypeDops
    Inherits WorkNaryadType
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 6
        End Get
    End Property
    Public Overrides ReadOnly Property Name As String
        Get
            Return "Установка доп. оборудования"
        End Get
    End Property
    Public Overrides ReadOnly Property Position As Integer
        Get
            Return 80
        End Get
    End Property
    Public Overrides ReadOnly Property LargeIcon As System.Drawing.Image
        Get
            Return My.Resources.small_car_blue_add32
        End Get
    End Property
    Public Overrides Sub Open(ByVal n As WorkNaryad)
        If pos.Rights.GetRight(String.Format("nar_new_{0}", n.Type)) <> "True" Then
            taa.ui.UI.Warning("Нет доступа", Nothing)
            Return
        End If

        Dim f As frmWorkNaradTypeDefault = Nothing
        For Each f1 As System.Windows.Forms.Form In pos.Program.PrimaryWindow.MdiChildren
            If TypeOf f1 Is frmWorkNaradTypeDefault Then
                If DirectCast(f1, frmWorkNaradTypeDefault).NaryadID = n.ID Then
                    f = f1
                    Exit For
                End If
            End If
        Next
        If f Is Nothing Then
            If pos.Lock.LockIt(pos.Lock.LockObjectType.Naryads, n.ID) Then
                f = New frmWorkNaradTypeDefault()
                With f
                    .MdiParent = pos.Program.PrimaryWindow
                    .SetNaryad(n)
                    .Show()
                End With
            End If
        Else
            f.Activate()
        End If
    End Sub
    Public Overrides Function CreateNaryad() As WorkNaryad
        Dim f = New frmCreateNaryadDops()
        With f
            If .CreateNaryad(Me.ID) Then
                Return .ResultNaryad
            End If
        End With
        Return Nothing
    End Function
End Class
