''' <summary>
''' Defines contract type 45, shown as free repair in a service realisation group, with no
''' configuration, internal balance or printed form. Its constructor hooks global order events.
''' Before an order with this contract completes, the order must have a comment and a car. On
''' completing or un-completing, SQL is added that sets the order's lock level to 1 or back to 0.
''' </summary>
Public Class ContractTypeUnofficialGuarantee
    Inherits ContractType

    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function Config(ord As Order, cont As Contract) As Boolean
        ' Both branches return False; the warning appears only when the user's right for
        ' contract_45 is not Create.
        If pos.Rights.GetRight("contract_" & ID) <> "Create" Then
            lordetra.ui.UI.Warning("Нет доступа")
            Return False
        Else
            Return False
        End If
    End Function

    Public Overrides ReadOnly Property CanInternalBalance() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ContractApplication() As ContractApplications
        Get
            Return ContractApplications.caRealisationManual
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 45
        End Get
    End Property

    Public Overrides Function LoadReport(doc As Contract) As services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Бесплатный ремонт"
        End Get
    End Property

    Public Overrides ReadOnly Property Group() As String
        Get
            Return "Реализациии (служебное)"
        End Get
    End Property

    ''' <summary>
    ''' Always alerts that this contract type has no printed form and returns False.
    ''' </summary>
    Public Overrides Function PrePrint(doc As Contract) As Boolean
        lordetra.ui.UI.Alert("Данный вид договоров не имеет печатной формы")
        Return False
    End Function

    Public Sub New()
        AddHandler GlobalEvents.OrderBeforeCompleted,
            Sub(ByRef e As GlobalEvents.OrderEventArgs)

                ' Each handler first checks that the order's contract is of this type, so other
                ' contracts pass through untouched.
                If Not e.contract Is Nothing AndAlso e.contract.Type = Me.ID Then
                    If e.ord.Comment = "" Then
                        ' Both checks run before the handler returns, so a missing comment and a
                        ' missing car are reported together in e.exceptions.
                        e.cancel = True
                        e.exceptions.Add(New Exception("Нет комментария для списания. Добавьте комментарий к заказу."))
                    End If

                    If e.ord.Car = 0 Then
                        e.cancel = True
                        e.exceptions.Add(New Exception("В реализации не указан автомобиль для которого осуществлен бесплатный ремонт."))
                    End If
                End If

            End Sub
        AddHandler GlobalEvents.OrderCompleteAccept,
            Sub(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)

                If Not e.contract Is Nothing AndAlso e.contract.Type = Me.ID Then
                    ' The lock update is added to e.sqls, so it runs with the other statements of
                    ' the completion; un-completing sets the level back to 0.
                    e.sqls.Add("update [Orders] set ordLockLevel = 1 where ordID = " & e.order.ID)
                End If

            End Sub
        AddHandler GlobalEvents.OrderUnCompleteAccept,
            Sub(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)

                If Not e.contract Is Nothing AndAlso e.contract.Type = Me.ID Then
                    e.sqls.Add("update [Orders] set ordLockLevel = 0 where ordID = " & e.order.ID)
                End If

            End Sub
    End Sub

End Class
