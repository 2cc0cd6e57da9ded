' Two order context-menu items built on classOrderContextMenuItem, each with a fixed ID, a display
' Name and DoAction overrides. The first opens a report of included shipments for one order, after
' refusing completed orders and orders whose IncludedSumm is 0. The second asks for a contract
' through frmSelectContract and writes its ID, Client and Getter into one order or a list of
' orders, saving each one. For a list it first refuses the batch when linked documents exist under
' a contract with a different RS. Whether the contract item is enabled depends only on the
' ord_lockunlock right.
Imports soldaro.pos
Imports lordetra.ui

Public Class classContextIncludedReport
    Inherits classOrderContextMenuItem

    Public Overrides ReadOnly Property ID As String
        Get
            Return "include_report"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Отчет по вложенным отгрузкам"
        End Get
    End Property

    ''' <summary>
    ''' Every path returns False, including the one that opens the report.
    ''' </summary>
    Public Overrides Function DoAction(ord As Order) As Boolean
        If ord.Completed Then
            UI.Error("Выбранная реализация не может содержать вложения", Nothing)
            Return False
        End If

        ' Only exactly 0 is refused; any other IncludedSumm, negative included, goes on to the
        ' report.
        If ord.IncludedSumm = 0 Then
            UI.Alert("Выбранная реализация не содержит никаких вложений", Nothing)
            Return False
        End If

        With New soldaro.services.Reporting.frmReport
            Dim reportParam As New Collection
            ' The report gets a single parameter named "order" holding the order ID; the .rpt path
            ' is relative, so it is resolved against the current working directory.
            reportParam.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("order", ord.ID))

            .LoadReport(".\reports\repReportIncludedRealisations.rpt", Session, reportParam)
            ' The report opens as a non-modal MDI child of the primary window, so DoAction returns
            ' while the report is still open.
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .Show()
        End With

        Return False
    End Function
End Class

Public Class classContextMoveToContract
    Inherits classOrderContextMenuItem

    Public Overrides ReadOnly Property ID As String
        Get
            Return "MoveContract"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Сменить договор"
        End Get
    End Property

    ''' <summary>
    ''' One chosen contract is applied to all orders in the list; if the selection is cancelled, the
    ''' method returns False before anything changes.
    ''' </summary>
    Public Overrides Function DoAction(ord As List(Of Order)) As Boolean
        Dim thisContract = (New frmSelectContract()).SelectContract
        If thisContract Is Nothing Then Return False
        ' ospr and firm are used only to put the firm name into the error message below.
        Dim ospr = New OrganisationRS(thisContract.RS)
        Dim firm = New Organisation(ospr.Firm)
        Dim order_str = ""
        For Each o In ord
            ' Builds a comma-separated ID list. For IDs 5, 9 and 12 the result is "5,9,12"; the
            ' first item gets no comma because order_str is still empty.
            order_str = order_str & If(order_str = "", "", ",") & o.ID
        Next
        ' Counts document links of the selected orders whose current contract has an RS other than
        ' the chosen contract's RS. A count above zero stops the whole batch before any order is
        ' saved.
        Dim documentsAnotherRS As Integer = Session.ExecuteScalar(
"select count(*) from Orders  
                                                    inner Join OrderDocumentLinks on odlOrder = ordID 
                                                    inner join Contract On contID = ordContract  
                                                    where contRS <> " & thisContract.RS & " And ordID In (" & order_str & ")")
        If (documentsAnotherRS > 0) Then
            UI.Error(String.Format("Нельзя сменить договор для реализаций имеющих сформированные документы " &
                                   "для другого предприятия. Укажите договор с тем же предприятием или удалите " &
                                   "документы которые сформированы не для {0}.", firm.Name), Nothing)
            Return False
        End If
        If Not thisContract Is Nothing Then
            For Each o In ord
                With o
                    .Contract = thisContract.ID
                    .Client = thisContract.Client
                    ' A Getter of 0 or less on the contract falls back to the contract's Client.
                    If (thisContract.Getter > 0) Then
                        .Getter = thisContract.Getter
                    Else
                        .Getter = thisContract.Client
                    End If
                    ' Orders are saved one at a time; a failed Save returns False at once, and
                    ' orders saved earlier in the loop keep their new contract.
                    If Not .Save() Then Return False
                End With
            Next
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The single-order overload skips the document RS check and returns Save's result.
    ''' </summary>
    Public Overrides Function DoAction(ord As Order) As Boolean
        Dim thisC = (New frmSelectContract()).SelectContract
        If Not thisC Is Nothing Then
            With ord
                .Contract = thisC.ID
                .Client = thisC.Client
                If (thisC.Getter > 0) Then
                    .Getter = thisC.Getter
                Else
                    .Getter = thisC.Client
                End If
                Return .Save()
            End With
        End If
        Return False
    End Function

    Public Overrides Function Enabled(ord As Order) As Boolean
        ' Only the exact string "True" enables the item; the order itself is not inspected.
        If Rights.GetRight("ord_lockunlock") <> "True" Then Return False
        Return True
    End Function

End Class
