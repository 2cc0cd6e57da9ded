''' <summary>
''' Loads a one-row financial summary of a contract from the `shop_ContractState` stored procedure
''' and turns it into a status line for display. The constructor runs the query for the contract's
''' ID and fills the properties through LoadData, throwing if no row comes back.
''' GetSummaryHtmlString builds comma-separated fragments with color and bold markup from those
''' properties and the contract definition. GetSummaryString returns the same text with the markup
''' stripped.
''' </summary>
Public Class ContractState

    Private ReadOnly c_cont As Contract

    Public Sub New(cont As Contract)
        c_cont = cont
        ' The contract ID is appended directly to the exec text, so the procedure receives it as
        ' its single argument.
        Dim reader = Program.Session.ExecuteReader("exec [dbo].[shop_ContractState] " & c_cont.ID, False, Nothing)
        If reader.Read Then
            LoadData(reader)
        Else
            ' The reader is closed before throwing, so the failure path does not leave it open.
            reader.Close()
            Throw New Exception("Не возможно получить сводку по договору №" & c_cont.ID)
        End If
        reader.Close()
    End Sub

    Public Property BalanceOfficial As Double = 0
    Public Property BalanceCurrent As Double = 0
    Public Property BalanceReal As Double = 0
    Public Property OrdersUnoutedCount As Integer = 0
    Public Property OrdersUnoutedSumm As Double = 0
    Public Property OrdersUnoutedMaxAge As Integer = 0
    Public Property OrdersFreeToInclude As Double = 0
    Public Property ActClosedDate As Date
    Public Property ActClosedDays As Integer = 0
    Public Property ActUnActedCount As Integer = 0
    Public Property ActUnActedSum As Double = 0
    Public Property ActUnsignedActs As Integer = 0
    Public Property ActUnsignedDays As Integer = 0
    Public Property LimitSum As Double = 0
    Public Property LimitAlreadyUsed As Double = 0
    Public Property DolgLimit As Double = 0

    Private Sub LoadData(reader As services.SessionReader)
        ' Values are converted implicitly from the reader, so these columns are expected to be
        ' non-null; only onoutDays and actLast are checked for DBNull.
        BalanceOfficial = reader.Item("balanceOfficial")
        BalanceCurrent = reader.Item("balanceCurrent")
        BalanceReal = reader.Item("balanceInternal")
        OrdersUnoutedCount = reader.Item("unoutedCount")
        OrdersUnoutedSumm = reader.Item("unoutedSumm")
        If Not IsDBNull(reader.Item("onoutDays")) Then
            OrdersUnoutedMaxAge = reader.Item("onoutDays")
        Else
            OrdersUnoutedMaxAge = 0
        End If
        OrdersFreeToInclude = reader.Item("includeFree")
        ' When actLast is null, ActClosedDate keeps the default Date value and ActClosedDays stays
        ' 0.
        If Not IsDBNull(reader.Item("actLast")) Then
            ActClosedDate = reader.Item("actLast")
            ActClosedDays = reader.Item("actLastDays")
        End If
        ActUnActedCount = reader.Item("actUnacted")
        ActUnActedSum = reader.Item("actUnactedSum")
        ActUnsignedActs = reader.Item("actUnsignedCount")
        ActUnsignedDays = reader.Item("actUnsignedWait")
        LimitSum = reader.Item("limitSum")
        LimitAlreadyUsed = reader.Item("limitAlready")
        DolgLimit = reader.Item("dolgLimit")
    End Sub

    Public Function GetSummaryHtmlString() As String
        Dim paramString = ""

        'Заполняем сводку
        If BalanceOfficial < 0 Then
            ' Example: official -1000 and current -300 gives "debt 1000, including overdue 300".
            ' If current is 50 instead, it reports no overdue. If current is at or below official,
            ' the whole current amount is shown as overdue debt.
            If BalanceCurrent > BalanceOfficial Then
                paramString = "официально долг <color=red><b>" & FormatCurrency(-BalanceOfficial) & "</b></color>"
                If BalanceCurrent < 0 Then
                    paramString &= ", <color=red>включая просрочку <b>" & FormatCurrency(-BalanceCurrent) & "</b></color>"
                Else
                    paramString &= " (просрочки нет)"
                End If
            Else
                paramString = "<color=red>просроченный долг <b>" & FormatCurrency(-BalanceCurrent) & "</b></color>"
            End If
        ElseIf BalanceOfficial > 0 Then
            paramString = "официально предоплата <color=green>" & FormatCurrency(BalanceOfficial) & "</color>"
        End If

        If c_cont.GetDefinition.CanInternalBalance Then

            ' The leading comma is safe here because a nonzero official balance always produced
            ' text above.
            If BalanceOfficial <> 0 And BalanceReal = 0 Then
                paramString &= ", внутренний баланс - <b>ноль</b>"
            Else
                If BalanceReal < 0 Then
                    ' Adds a separator only when earlier fragments exist; the same pattern is used
                    ' below.
                    paramString &= If(paramString = "", "", ", ")
                    paramString &= $"долг по внутреннему балансу <color=red><b>{FormatCurrency(-BalanceReal)}</b></color>"

                    If DolgLimit > 0 Then
                        ' Example: limit 5000 and internal balance -2000 leaves a remainder of
                        ' 3000. A balance of -6000 reports an excess of 1000. Equal values fall to
                        ' the excess branch with 0.
                        If DolgLimit > -BalanceReal Then
                            paramString &= $", отсаток лимита долга: <b>{DolgLimit + BalanceReal:n}</b>"
                        Else
                            paramString &= $", <color=red>первышение</color> лимита долга: <b>{-BalanceReal - DolgLimit:n}</b>"
                        End If
                    End If
                ElseIf BalanceReal > 0 Then
                    paramString &= If(paramString = "", "", ", ")
                    paramString &= $"предоплата по внутреннему балансу <color=green><b>{FormatCurrency(BalanceReal)}</b></color>"
                End If
            End If
        End If

        If ActUnsignedActs > 0 Then
            paramString &= If(paramString = "", "", ", ")
            paramString &= $"не подписан <b>{ActUnsignedActs}</b> акт сверки уже <b>{ActUnsignedDays}</b> дн."
        End If

        If LimitSum > 0 Then
            ' Only exact equality counts as exhausted. Usage above the limit goes to the
            ' percentage branch, showing over 100% and a negative remainder. Example: limit 10000
            ' and used 2500 gives 25% with 7500 left.
            If LimitSum = LimitAlreadyUsed Then
                paramString &= If(paramString = "", "", ", ")
                paramString &= "<color=red>исчеран лимит по договору</color>"
            Else
                paramString &= If(paramString = "", "", ", ")
                paramString &= $"общий лимит по договору исчерпан на <b>{FormatNumber(LimitAlreadyUsed / LimitSum * 100)}</b>%, остаток - <b>{FormatCurrency(LimitSum - LimitAlreadyUsed)}</b>"
            End If
        End If


        Return paramString
    End Function

    Public Function GetSummaryString() As String
        ' The lazy pattern removes each tag separately, so the text between tags is kept.
        Return System.Text.RegularExpressions.Regex.Replace(GetSummaryHtmlString, "<.*?>", "")
    End Function

End Class
