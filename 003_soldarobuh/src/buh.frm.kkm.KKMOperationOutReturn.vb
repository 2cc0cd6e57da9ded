''' <summary>
''' Defines cash-register operation type 7 ("return against expenses") and attaches its handlers to
''' the shared KKMOperations events. On completion it checks the linked operation and required
''' fields, then queues SQL for an incoming money record and a cash-flow entry, both with the sum
''' negated. On uncompletion it queues SQL that removes both records. The handlers also act on type
''' 6 operations. A type 6 cannot be uncompleted while accepted type 7 returns link to it. Signing
''' or unsigning a type 6 cascades to the operations linked to it, and their SQL and errors are
''' merged into the caller's arguments.
''' </summary>
Public Class KKMOperationOutReturn
    Inherits KKMOperationType

    ''' <summary>
    ''' The events are accessed through the class, so each constructed instance adds one more
    ''' subscription. Every handler therefore filters on the operation type itself.
    ''' </summary>
    Sub New()
        AddHandler KKMOperations.OnSign, AddressOf OnSignHandler
        AddHandler KKMOperations.OnUnSign, AddressOf OnUnSignHandler
        AddHandler KKMOperations.OnComplete, AddressOf OnCompleteHandler
        AddHandler KKMOperations.OnUnComplete, AddressOf OnUnCompleteHandler
    End Sub

    ''' <summary>
    ''' All validation errors are collected before cancelling, so the caller sees every problem at
    ''' once. SQL is only appended to e.sqls, and nothing is queued unless every check passes.
    ''' </summary>
    Private Sub OnCompleteHandler(ByVal e As KKMOperations.OperationArgs)
        If e.operation.Type <> ID Then Return

        If e.operation.Link = Guid.Empty Then
            e.exceptions.Add(New Exception("Не указана расходная операция"))
        Else
            ' The linked operation is loaded by its GUID. IsNew being true is treated as the
            ' linked operation having been deleted.
            Dim operOut As New KKMOperations(e.operation.Link)
            If operOut.IsNew Then
                e.exceptions.Add(New Exception("Связанная расходная операция удалена"))
            Else
                ' The linked operation must already be accepted and must not yet be signed. Both
                ' checks can add an error in the same pass.
                If Not operOut.IsAccepted Then e.exceptions.Add(New Exception("Исходная расходная операция не провдена"))
                If operOut.IsSigned Then e.exceptions.Add(New Exception("Исходная расходная уже принята бухгалтерией"))
            End If
        End If

        If e.operation.DDS = 0 Then e.exceptions.Add(New Exception("Не указана группа расходов"))
        If e.operation.Manager = 0 Then e.exceptions.Add(New Exception("Не указано ответственное лицо"))
        If e.exceptions.Count > 0 Then
            e.cancel = True
            Return
        End If

        ' ID 0 yields a new MoneyIO record, marked executed and incoming. Its Link is this
        ' operation's GUID, which is the key OnUnCompleteHandler uses to delete it by pioLink.
        Dim money As New soldaro.shop.MoneyIO(0, Nothing)
        With money
            .State = soldaro.shop.MoneyIO.States.Executed
            .PayDate = e.operation.Date
            .Date = e.operation.Date
            .Contract = e.kkmcontract.ID
            .IsInput = True
            .IsManual = False
            .Link = e.operation.GUID
            .Description = "Возврат по расходу по кассе №" & e.operation.ID & " от " & e.operation.Date.ToShortDateString & " (" & e.dds.Title & " : " & e.operation.Description & ")"
            .Devision = e.operation.Devision
            ' The sum is negated, so a return of 500 is written as -500. The cash-flow entry below
            ' does the same.
            .Sum = -e.operation.Sum
            .Type = e.operation.KKMPaymentType
        End With
        e.sqls.Add(money.SaveSQL)

        ' The level-1 cash-flow entry is linked by this operation's GUID. On uncompletion,
        ' RemoveDDSSQL(GUID, 1) targets the same GUID and level.
        Dim ddsr As New soldaro.pos.DDS(0)
        With ddsr
            .Client = 0
            .Contract = e.operation.KKMContract
            .Date = e.operation.Date
            .Description = money.Description
            .Firm = e.firm.ID
            .Source = 140
            .Object = e.operation.ID
            .Link = e.operation.GUID
            .Manager = e.operation.Manager
            .Sum = -e.operation.Sum
            .Type = e.dds.ID
            .Direction = soldaro.pos.DDS.DDSDirections.Приход
            .Level = 1
        End With
        e.sqls.Add(ddsr.SaveSQL)
    End Sub

    Private Sub OnUnCompleteHandler(ByVal e As KKMOperations.OperationArgs)
        If e.operation.Type = ID Then
            ' The GUID is inserted directly into the SQL text. This delete runs as part of the
            ' caller's batch, not immediately.
            e.sqls.Add("delete from MoneyIO where pioLink = '" & e.operation.GUID.ToString & "'")
            e.sqls.Add(soldaro.pos.DDS.RemoveDDSSQL(e.operation.GUID, 1))
        End If

        ' When a type 6 operation is uncompleted, this counts accepted type 7 operations whose
        ' link points to it. Any count above zero cancels with that count in the message.
        If e.operation.Type = 6 Then
            Dim out As Integer = Database.Session.ExecuteScalar($"select count(*) from [dbo].[KKMOperations] where [kkmoType] = 7 and [kkmoLink] is not null and [kkmoLink] = '{e.operation.GUID.ToString}' and [kkmoAccepted] is not null", False, Nothing)
            If out > 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Имеются " & out & " проведенных возвратов по этой расходной операции. Для снятия с проведения этой операции, сначала отмените проведения связанных"))
            End If
        End If

    End Sub


    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 7
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возврат по расходам"
        End Get
    End Property

    Public Overrides ReadOnly Property KKMMode As KKMModes
        Get
            Return KKMModes.Undefined
        End Get
    End Property

    Public Overrides ReadOnly Property MustFiscal As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property MustSign As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub OnSignHandler(ByVal e As KKMOperations.OperationArgs)
        ' Signing a type 6 is refused while any linked operation, of any type, is still
        ' unaccepted. Otherwise every accepted linked operation is signed along with it.
        If e.operation.Type = 6 Then
            Dim ncount As Integer = Database.Session.ExecuteScalar($"select count(*) from [dbo].[KKMOperations] where [kkmoLink] is not null and [kkmoLink] = '{e.operation.GUID.ToString}' and [kkmoAccepted] is null", False, Nothing)
            If ncount > 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Имеется " & ncount & " не проведенных кассовых операций связанных с данной. Удалите их или проведите."))
            Else
                Dim oo As New List(Of KKMOperations)
                Database.Session.ExecuteReader($"select * from [dbo].[KKMOperations] where [kkmoLink] is not null and [kkmoLink] = '{e.operation.GUID.ToString}' and [kkmoAccepted] is not null",
                                      Sub(e1)
                                          If e1.IsOk Then
                                              Do While e1.Read
                                                  oo.Add(New KKMOperations(e1.Reader))
                                              Loop
                                          Else
                                              e.cancel = True
                                              e.exceptions.Add(Database.Session.LastException)
                                          End If
                                      End Sub, 60)
                For Each o As KKMOperations In oo
                    Dim oe As KKMOperations.OperationArgs = o.GetArgs

                    ' Sign fires the events again for the child operation. A child's SQL is merged
                    ' into the parent batch, and a child's cancellation cancels the parent. Later
                    ' children are still processed after a cancellation, so errors from all of
                    ' them accumulate.
                    KKMOperations.Sign(oe)
                    If Not oe.cancel Then
                        For Each s As String In oe.sqls
                            e.sqls.Add(s)
                        Next
                    Else
                        e.cancel = True
                        For Each ee As Exception In oe.exceptions
                            e.exceptions.Add(ee)
                        Next
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub OnUnSignHandler(ByVal e As KKMOperations.OperationArgs)
        If e.operation.Type = 6 Then

            Dim oo As New List(Of KKMOperations)
            ' Unlike signing, unsigning loads every linked operation regardless of whether it is
            ' accepted.
            Database.Session.ExecuteReader($"select * from [dbo].[KKMOperations] where [kkmoLink] is not null and [kkmoLink] = '{e.operation.GUID.ToString}'",
                                  Sub(e1)
                                      If e1.IsOk Then
                                          Do While e1.Read
                                              oo.Add(New KKMOperations(e1.Reader))
                                          Loop
                                      Else
                                          e.cancel = True
                                          e.exceptions.Add(Database.Session.LastException)
                                      End If
                                  End Sub, 60)
            For Each o As KKMOperations In oo
                Dim oe As KKMOperations.OperationArgs = o.GetArgs

                ' Child SQL and errors are merged in the same way as in OnSignHandler.
                KKMOperations.UnSign(oe)
                If Not oe.cancel Then
                    For Each s As String In oe.sqls
                        e.sqls.Add(s)
                    Next
                Else
                    e.cancel = True
                    For Each ee As Exception In oe.exceptions
                        e.exceptions.Add(ee)
                    Next
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Editing opens a new frmKKMOperationOutReturn form and returns that form's Edit result.
    ''' </summary>
    Public Overrides Function Edit(ByVal ko As KKMOperations) As Boolean
        Return New frmKKMOperationOutReturn().Edit(ko)
    End Function

End Class
