' Defines the main supplier contract type and ties its money ledger to the output and return of
' supplier documents. The constructor subscribes two global document handlers that act on document
' types 2 and 6 under a contract of this type, appending SQL to the event's list. Output locks the
' related orders, rebuilds the document's order links, sums those orders' values and replaces the
' document's money row. Return deletes that row and unlocks the same orders, so the two handlers
' must stay symmetric.
Imports soldaro.pos
Public Class ContractTypeInvoicePrimary
    Inherits ContractType

    Public Overrides ReadOnly Property CanConfig As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property CanCompareAct As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function Config(ByVal ord As Order, ByVal cont As Contract) As Boolean

        ' Any right value other than "Create" for the key contract_30 blocks configuration.
        If Rights.GetRight("contract_" & ID.ToString) <> "Create" Then
            lordetra.ui.UI.Warning("Нет доступа")
            Return False

        End If

        ' New contracts are flagged through the extra field signdocs, stamped with the output time
        ' and given Assign 0.
        If cont.IsNew Then
            cont.SetEx("signdocs", "True")
            cont.Outputed = Now
            cont.Assign = 0
        End If

        Dim frm As New frmContractTypeInvoicePrimary
        ' The outcome follows the same rule as the retail type: False on cancel, True if the
        ' contract is already signed, otherwise the result of SetSigned(False).
        If frm.EditContract(cont) Then
            If cont.IsSigned Then
                Return True
            End If
            Return cont.SetSigned(False)
        End If
        Return False
    End Function

    Public Overrides ReadOnly Property ContractApplication As ContractApplications
        Get
            Return ContractApplications.caInvoices
        End Get
    End Property

    Public Overrides ReadOnly Property CanInternalBalance As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The handlers below match contract.Type against this value of 30.
    ''' </summary>
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 30
        End Get
    End Property
    Public Overrides ReadOnly Property Group As String
        Get
            Return "Поставка"
        End Get
    End Property

    Public Overrides Function LoadReport(ByVal doc As Contract) As soldaro.services.Reporting.frmReport
        Return Nothing
    End Function

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Основной договор с поставщиком"
        End Get
    End Property

    Public Overrides Function PrePrint(ByVal doc As Contract) As Boolean
        Return False
    End Function

    Private c_wdcexclude As Integer() = {9}
    Public Sub New()
        AddHandler GlobalEvents.DocumentReturn,
            Sub(ByRef e As GlobalEvents.DocumentEventArgs)
                ' If an earlier handler in the chain has set cancel, this one stops before any SQL
                ' is queued.
                If e.cancel Then Exit Sub
                If {2, 6}.Contains(e.document.Type) And e.contract.Type = ID Then
                    '' приход/расходная накладная или продажа
                    e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
                    ' Orders are unlocked both when they are linked directly to the document and
                    ' when their ordIncluded points at a linked order, matching the two lock
                    ' statements on output.
                    e.sqls.Add("update [Orders] set ordLockLevel = 0  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
                    e.sqls.Add("update [Orders] set ordLockLevel = 0  where ordIncluded in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
                End If
            End Sub

        AddHandler GlobalEvents.DocumentOutput,
            Sub(ByRef e As GlobalEvents.DocumentEventArgs)
                If {2, 6}.Contains(e.document.Type) And e.contract.Type = ID Then
                    If e.cancel Then Exit Sub
                    e.sqls.Add("update [Orders] set ordLockLevel = 1  where ordID in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
                    e.sqls.Add("update [Orders] set ordLockLevel = 1  where [ordIncluded] in (select [odlOrder] from [dbo].[OrderDocumentLinks] where [odlDocument] = " & e.document.ID & ")")
                    ''обновляем связи
                    If Not e.document.ReFillLinks Then
                        e.cancel = True
                        e.exeptions.Add(New Exception("Не удалось сформировать список связанных документов реализации."))
                        Exit Sub
                    End If
                    '' создание долга за товары
                    '' собираем стоимость документов реализации
                    Dim vl As Double = 0
                    Dim dcn As String = ""
                    For Each at As OrderDocumentLink In e.document.Links
                        Dim ord As New Order(at.Order)
                        ' The first pass adds a singular or plural label and later passes add only
                        ' a comma; for example, linked orders 15 and 16 produce the plural label
                        ' followed by "15, 16".
                        dcn &= If(dcn = "", ", реализаци" & If(e.document.Links.Count > 1, "и", "я") & ": ", ", ") & ord.ID
                        ' Items are loaded before GetSumm, so the order total is computed from its
                        ' lines.
                        ord.FillItems()
                        vl += ord.GetSumm
                    Next
                    '' удаляем старые записи
                    e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & e.document.GUID.ToString & "'")
                    ''вносим новые
                    Dim diff As New MoneyIO(0)
                    With diff
                        .Date = e.document.Date
                        .PayDate = e.document.Date
                        ' Mid keeps at most the first 250 characters of the built description.
                        .Description = Mid(e.document.TypeDefinition.Name & " №" & e.document.Number &
                                  " (рег. №" & e.document.ID & ")" &
                                  " от " & e.document.Date.ToShortDateString & dcn, 1, 250)
                        .Link = e.document.GUID
                        ' The summed order value is stored as a negative number; for example,
                        ' orders of 500 and 700 give -1200.
                        .Sum = -vl
                        .Type = MoneyIO.Types.Payment
                        .State = MoneyIO.States.Executed
                        .IsInput = False
                        .Devision = DevisionServices.CurrentDevice.Devision
                        .Contract = e.contract.ID
                    End With
                    e.sqls.Add(diff.SaveSQL)
                End If

            End Sub

    End Sub

End Class
