' Walks the user through creating a client reconciliation act, one wizard page at a time. The user
' picks a client (or SetClient supplies one), then a firm, then the contracts, then the end of the
' period. Each page's PageValidating handler checks the choice, stores it in a form field and
' loads the data the next page needs. c_client, c_firm, c_conts, c_contshuman and c_firstdate
' carry the choices forward, so later pages rely on earlier ones having passed validation. The
' last page saves the act with its contract entries, closes the form with OK and opens the new
' act.
Imports Xceed.Grid
Imports lordetra.ui.UI
Imports soldaro.pos
Imports soldaro.services
Imports DevExpress.XtraWizard
Imports lordetra.kladrapi
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmClientCompareActWizard
    ''' <summary>
    ''' Conditions are placed by index: slot 1 holds the search text and slot 3 the visible client
    ''' types, while slots 2 and 4 are fixed. The whole array goes to mdlSQL.GetFilter.
    ''' </summary>
    Private ReadOnly c_filter() As String = {"", "", "clVisible = 1", "", "clType in (2,4,5)"}
    Private c_loading As Boolean = True
    Private c_client As Integer = 0
    ''' <summary>
    ''' Set only by SetClient; it makes the client page skip its grid checks.
    ''' </summary>
    Private c_clientoverride As Boolean = False
    Private c_firm As Integer = 0
    ''' <summary>
    ''' Start of the reconciliation period: the day after the earliest last-act date among the
    ''' chosen contracts.
    ''' </summary>
    Private c_firstdate As Date
    ''' <summary>
    ''' Comma-separated contract IDs, inserted directly into the IN lists of LoadDates and the save
    ''' batch.
    ''' </summary>
    Private c_conts As String = ""
    ''' <summary>
    ''' Readable contract list stored on the act under "humanconts".
    ''' </summary>
    Private c_contshuman As String = ""

    Private Sub BuildClientTypes()
        ' Runs on Load, so slot 3 is ready before any search fills the grid.
        c_filter(3) = "clType in (" & ClientType.GetVisibleTypes & ")"

    End Sub

    Private Sub LoadClients()
        ' Clients with no TypeDefinition are skipped. Each row's Tag keeps its Client object,
        ' which wipClient_PageValidating reads back.
        Dim rdr As SessionReader = Session.ExecuteReader("select * from dbo.Clients " & mdlSQL.GetFilter(c_filter) & " order by clName", False, Nothing)
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do While rdr.Read()
            Dim client As New Client(rdr)
            If Not client.TypeDefinition Is Nothing Then
                With grdItems.DataRows.AddNew()
                    .Tag = client
                    .Cells("itmName").Value = client.Name
                    .Cells("itmType").Value = client.TypeDefinition.Name
                    .Cells("itmINN").Value = client.INN
                    .Cells("itmKPP").Value = client.KPP
                    .Cells("itmPhone").Value = client.Phone
                    .EndEdit()
                End With
            End If
        Loop
        rdr.Close()
        grdItems.EndInit()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The grid is filled only from here, so it stays empty until the first search. The text is
        ' matched against name, full name, INN and phone.
        c_filter(1) = mdlSQL.GetSearchConditionByMultyField(txtSearch.Text, "clname,clFullName,clINN,clPhone")
        LoadClients()

    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Enter runs the search. Marking the key handled keeps it from reaching the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnSearch.PerformClick()

        End If
    End Sub

    Private Sub frmClientCompareActWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildClientTypes()
    End Sub

    Private Sub SelClientMouse(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column11.DoubleClick
        ' Double-clicking any of these cells moves the wizard forward using the row already
        ' selected.
        wizPrimary.SetNextPage()
    End Sub

    Private Sub LoadFirms()
        ' Lists each firm once if one of its accounts carries an open contract of a compare-acted
        ' type with c_client. c_client must be set before this runs.
        Dim rdr As SessionReader = Session.ExecuteReader("select distinct orgID, orgName, [orgOwner]  from Organisations " & vbCrLf &
                                                             "inner join OrganisationRS on orgID = rsOrg " & vbCrLf &
        "inner join Contract on contRS = rsID and contType in (" & ContractType.GetCompareActedTypes() & ") and contClosed is null" & vbCrLf &
                                                             "where contClient = " & c_client & vbCrLf &
                                                              "order by orgName", False, Nothing)
        cmbFirm.Items.Clear()
        Do While rdr.Read()
            Dim firm As New FirmData With {.ID = rdr.Item("orgID"), .Title = rdr.Item("orgName"), .Owner = rdr.Item("orgOwner")}
            cmbFirm.Items.Add(firm)
        Loop
        rdr.Close()

    End Sub

    Private Sub wipClient_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipClient.PageValidating
        If e.Direction = Direction.Forward Then
            ' The client came from SetClient, so the grid selection is irrelevant.
            If c_clientoverride Then
                Exit Sub
            End If
            If grdItems.SelectedRows.Count = 0 Then
                'выбор контрагента из соответвующего грыда
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Укажите контрагента, по которому планируется сформировать акт сверки"
                Exit Sub
            End If
            Dim client As Client = grdItems.SelectedRows.Item(0).Tag

            ' The client is accepted only if it has at least one open compare-acted contract.
            ' Otherwise the firm list would be empty.
            Dim rows As Integer = Session.ExecuteScalar("select count(*) from [dbo].[Contract] where [contClosed] is null and [contClient] = " & client.ID & " and contType in (" & ContractType.GetCompareActedTypes & ")", False, Nothing)
            If rows = 0 Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Выбранный контрагент не имеет действующих договоров."
                Exit Sub
            End If
            ' c_client changes only after both checks pass.
            c_client = client.ID

            LoadFirms()

        End If
    End Sub

    ''' <summary>
    ''' Called before the wizard is shown to preset the client. It jumps straight to the firm page
    ''' and disables Back, because the client page is never validated.
    ''' </summary>
    Public Sub SetClient(ByVal cl As Integer)
        c_clientoverride = True
        wipFirm.AllowBack = False
        c_client = cl
        LoadFirms()
        wizPrimary.SelectedPage = wipFirm
    End Sub

    Private Sub LoadContracts()
        ' Slots 0–2 limit the list to this client, open contracts and the chosen firm's accounts,
        ' and slot 5 to compare-acted types. Slots 3 and 4 are filled below.
        Dim filter() As String = {"contClient = " & c_client, "contClosed is null", "contRS in (select rsID from OrganisationRS where rsOrg = " & c_firm & ")", "", "", "contType in (" & ContractType.GetCompareActedTypes & ")"}
        Dim rows As Integer = Session.ExecuteScalar("select count(*) from shop_ClientContracts " & mdlSQL.GetFilter(filter), False, Nothing)
        ' The compact_assigned right limits contracts by assignment: "dev" allows the current
        ' division, "shop" the division or its warehouse, and "all" has no limit. Any other value
        ' gives "1=2", which matches nothing.
        Select Case Rights.GetRight("compact_assigned")
            Case "dev"
                filter(3) = "contAssign = " & DevisionServices.CurrentDevision.ID
            Case "shop"
                filter(3) = "(contAssign = " & DevisionServices.CurrentDevision.ID & " or contAssign = " & DevisionServices.CurrentDevision.Warehouse & ")"
            Case "all"
                filter(3) = ""
            Case Else
                filter(3) = "1=2"
        End Select

        ' Adds unassigned contracts. For example, "dev" with division 7 becomes "(contAssign = 7
        ' or contAssign is null)". With "1=2" only unassigned contracts remain. With "all" the
        ' slot is empty and nothing is added.
        If Rights.GetRight("compact_unassigned") = "True" Then
            If filter(3) <> "" Then
                filter(3) = "(" & filter(3) & " or contAssign is null)"
            End If
        End If

        filter(4) = "contType in (" & ContractType.GetVisibleTypes & ")"

        ' The inner join lists only contracts that have a row in contract_lastcompareact, although
        ' lastAct itself may be null.
        Dim rdr As SessionReader = Session.ExecuteReader("select * from shop_ClientContracts" & vbCrLf &
                                                          "inner join dbo.contract_lastcompareact on [lastCont] = contID " & mdlSQL.GetFilter(filter), False, Nothing)
        grdContracts.BeginInit()
        grdContracts.DataRows.Clear()

        ' The reader is closed even if building a row throws.
        Try
        Do While rdr.Read()
            Dim cont As New Contract(rdr)
            With grdContracts.DataRows.AddNew()
                .Tag = cont
                .Cells("contTitle").Value = cont.Title
                .Cells("contID").Value = cont.ID
                .Cells("contInNumber").Value = CStr(rdr.Item("contInNumber"))
                If rdr.Item("getName") IsNot DBNull.Value Then
                    .Cells("conGet").Value = CStr(rdr.Item("getName"))
                Else
                    ' Without a getName value the cell shows "Тот же".
                    .Cells("conGet").Value = "Тот же"
                End If
                If rdr.Item("lastAct") IsNot DBNull.Value Then
                    .Cells("contLastComp").Value = CDate(rdr.Item("lastAct"))
                End If

                Dim type As ContractType = Program.ContractTypes.Item(CStr(cont.Type))
                .Cells("contType").Value = type.Name

                ' Every contract starts unchecked. The user toggles it through the cell click
                ' handler below.
                .Cells("contCheck").Value = False
                .EndEdit()
            End With
        Loop
        Finally
            rdr.Close()
        End Try
        grdContracts.EndInit()
    End Sub

    ''' <summary>
    ''' Item type for cmbFirm. ToString returns Title so the combo shows the firm's name, and Owner
    ''' is used in the authority warning.
    ''' </summary>
    Private Class FirmData
        Public ID As Integer
        Public Title As String
        Public Owner As String

        Public Overrides Function ToString() As String
            Return Title

        End Function
    End Class

    Private Sub wipFirm_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipFirm.PageValidating
        If e.Direction = Direction.Forward Then
            If cmbFirm.SelectedIndex = -1 Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Не указано предприятие, по которому необходимо сформировать акт сверки"
                Exit Sub

            End If
            Dim firm As FirmData = cmbFirm.SelectedItem

            c_firm = firm.ID

            ' Without a valid authority for today, the doc_withoutauth right decides. If it is not
            ' "True" the page is blocked. Otherwise the user must confirm, and the warning names
            ' the firm's owner.
            If Not ManagersService.CurrentManager.HaveAuthority(c_firm, Today) Then
                If Rights.GetRight("doc_withoutauth") <> "True" Then
                    [Error](String.Format("У вас нет действующей доверенности от <b>{0}</b> на право подписи актов сверки.", firm.Title), Nothing)
                    e.Valid = False
                    Exit Sub
                End If
                If Not QuestionImportant(String.Format("У вас нет действующей доверенности от <b>{0}</b> на право подписи актов сверки. " &
                    "В случае формирования акта сверки без доверенности, он должен быть заверен руководителем <b>{1}</b> ({2})." & vbCrLf &
                    "Вы действительно хотите продолжить?", firm.Title, firm.Title, firm.Owner), Nothing) Then
                    e.Valid = False
                    Exit Sub
                End If
            End If

            ' Contracts are loaded only after the firm passes the authority check. If none are
            ' available, the wizard stays on this page.
            LoadContracts()
            If grdContracts.DataRows.Count = 0 Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Error
                e.ErrorText = "Нет достпных вам договоров для формирования акта сверки."

            Else

            End If
        Else
        End If

    End Sub

    Private Sub celldataRowTemplate2Column14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate2Column14.Click
        ' sender is late-bound, so this flips whatever Boolean the clicked cell holds.
        sender.Value = Not sender.Value

    End Sub

    Private Sub LoadDates()
        ' If the chosen contracts were last reconciled on different days, the period starts the
        ' day after the earliest one. Any exception here, such as having no date to convert, is
        ' caught by the caller and reported as "no period available".
        c_firstdate = Session.ExecuteScalar("select dateadd(day, 1, min(lastAct)) From dbo.contract_lastcompareact where lastCont in (" & c_conts & ")", False, Nothing)
        lblBegin.Text = c_firstdate.ToShortDateString
        calEnd.MinDate = c_firstdate
        ' The period may end no later than yesterday, and that is the default.
        calEnd.MaxDate = Today.AddDays(-1)
        calEnd.Value = calEnd.MaxDate
    End Sub

    Private Sub wipContract_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipContract.PageValidating
        If e.Direction = Direction.Forward Then
            Dim conts As String = ""
            c_contshuman = ""

            ' Builds two parallel lists from the checked rows: IDs for SQL, and text showing the
            ' internal number if present, else the ID, followed by " от " and the contract date.
            For Each row As Xceed.Grid.DataRow In grdContracts.DataRows
                If CBool(row.Cells("contCheck").Value) Then
                    conts = conts & If(conts = "", "", ", ") & row.Tag.ID
                    Dim cont As Contract = CType(row.Tag, Contract)
                    If cont.InNumber <> "" Then
                        c_contshuman &= If(c_contshuman = "", "", ", ") & cont.InNumber & " от " & cont.Date.ToShortDateString
                    Else
                        c_contshuman &= If(c_contshuman = "", "", ", ") & cont.ID & " от " & cont.Date.ToShortDateString
                    End If
                End If
            Next

            If conts = "" Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Не выбраны договора для формирования акта сверки"
                Exit Sub
            End If
            ' c_conts is replaced only when at least one contract is checked.
            c_conts = conts

            Try
                LoadDates()
            Catch ex As Exception
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Нет доступных периодов для сверки по выбранным договорам"
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub wipPeriod_PageValidating(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageValidatingEventArgs) Handles wipPeriod.PageValidating
        If e.Direction <> Direction.Forward Then Exit Sub
        ' An external act must be dated after the last day of the reconciliation period.
        If chkExternal.Checked Then
            If calDate.Value.Date <= calEnd.Value.Date Then
                e.Valid = False
                e.ErrorIconType = MessageBoxIcon.Exclamation
                e.ErrorText = "Дата акта не может быть внутри интервала сверки"
                Exit Sub
            End If
        End If

        Dim act As New ClientCompareActs(0, Nothing)
        Dim strSave As New Specialized.StringCollection()

        With act
            .Begin = c_firstdate.ToShortDateString
            ' Appending 23:59:59 includes the whole chosen end day in the period.
            .Ends = calEnd.Value.ToShortDateString & " 23:59:59"
            .Client = c_client
            .Devision = DevisionServices.CurrentDevision.ID
            .Shop = DevisionServices.CurrentDevision.Warehouse
            .Firm = c_firm
            .SetEx("humanconts", c_contshuman)

            If chkExternal.Checked Then
                .Date = calDate.Value
                .InNumber = txtInNumber.Text.Trim()
            Else
                ' An internal act is dated now and has no number of its own.
                .Date = Now()
                .InNumber = ""
            End If

            .Comment = txtComment.Text.Trim()

            strSave.Add(.SaveSQL)
        End With

        ' Reads @@identity, so this must run right after the act insert in the same collection. It
        ' links each chosen contract to the new act.
        strSave.Add("declare @actid int = @@identity" & vbCrLf &
                    "    insert into [dbo].[ClientCompareActEntry] ([cceAct], [cceContract])" & vbCrLf &
                    "    select @actid, contID from [dbo].[Contract] where contID in (" & c_conts & ")")


        ' On success the form closes with OK, then the newest act by the current SQL login is
        ' fetched and opened.
        If Session.ExecuteCollection(strSave, False) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()

            ' Finds the new act as the highest actID whose author is the current login.
            Dim id As Integer = Session.ExecuteScalar("select max(actID) from [dbo].[ClientCompareActs] where actAuthor = suser_sname()", False, Nothing)

            If id > 0 Then 'показываем созданный акт
                act = New ClientCompareActs(id, Nothing)
                act.Open
            End If
        Else
            ' On failure the wizard stays on this page and shows the session's last exception.
            e.Valid = False
            [Error](Session.LastException, Nothing)
        End If

    End Sub

    Private Sub chkExternal_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkExternal.CheckedChanged
        ' The date and number fields are active only for an external act, and only then does the
        ' save use them.
        calDate.Enabled = chkExternal.Checked
        txtInNumber.Enabled = chkExternal.Checked
    End Sub

End Class
