Imports System.Xml

''' <summary>Contact persons of the contract's client: list, add (new contact of the contract), edit by double click.</summary>
Public Class ClientContacts
    Inherits UserControl
    ''' <summary>
    ''' The grid is read-only. Each row keeps its ContractContacts object in Tag for editing by
    ''' double click.
    ''' </summary>
    Private ReadOnly grdItems As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private ReadOnly tools As New ToolStrip
    ''' <summary>
    ''' Nothing until SetContract runs. EditContact and LoadItems return early while it is Nothing
    ''' or still new.
    ''' </summary>
    Private c_cont As Contract

    Public Sub New()
        grdItems.Columns.Add("itmFIO", "ФИО") : grdItems.Columns.Add("itmDolgn", "Должность")
        grdItems.Columns.Add("itmPhone", "Телефон") : grdItems.Columns.Add("itmEmail", "E-mail")
        ' The lambda reads c_cont at click time, so the new contact gets the ID of the contract
        ' set last. Its ID of 0 marks the contact as not yet saved.
        tools.Items.Add("Добавить", Nothing, Sub() EditContact(New ContractContacts(0, Nothing) With {.Contract = c_cont.ID}))
        Controls.AddRange({grdItems, tools})
        ' Clicks on the header row have RowIndex -1 and are ignored.
        AddHandler grdItems.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then EditContact(grdItems.Rows(e.RowIndex).Tag)
    End Sub

    Public Sub SetContract(c As Contract)
        c_cont = c
        ' The toolbar is disabled for an unsaved contract, since a contact needs the contract's
        ' ID.
        tools.Enabled = Not c.IsNew
        LoadItems()
    End Sub

    Private Sub EditContact(cc As ContractContacts)
        If c_cont Is Nothing OrElse c_cont.IsNew Then Return
        ' The grid is reloaded only when Edit reports a change.
        If cc.Edit(c_cont.Client) Then LoadItems()
    End Sub

    Private Sub LoadItems()
        grdItems.Rows.Clear()
        If c_cont Is Nothing OrElse c_cont.IsNew Then Return
        ' Only active contacts are listed, in cctIndex order.
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [ContractContacts] where cctContract = " & c_cont.ID & " and cctActive = 1 order by cctIndex", False, Nothing)
        If r Is Nothing Then Return
        While r.Read
            Dim cc As New ContractContacts(r)
            ' The phone column shows Mobile when it is not empty and Phone otherwise.
            grdItems.Rows(grdItems.Rows.Add(cc.FIO, cc.Dolgn, If(cc.Mobile <> "", cc.Mobile, cc.Phone), cc.Email)).Tag = cc
        End While
        r.Close()
    End Sub
End Class

''' <summary>
''' The contract's payment schedule: rows of days of deferral (and, with CanDated, a date from which
''' the row applies) with the discount they give, kept in the contract's data (paygraph) and
''' stored with the contract.
''' </summary>
Public Class ctrlPaymentGraph
    Inherits UserControl
    Private ReadOnly grdItems As New DataGridView With {.Dock = DockStyle.Fill, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private c_cont As Contract
    ''' <summary>
    ''' Set while SetContract fills the grid, so that the grid events do not make Store rewrite the
    ''' XML halfway through loading.
    ''' </summary>
    Private c_loading As Boolean
    Public Property CanDated As Boolean

    Public Sub New()
        grdItems.Columns.Add("itmDays", "Отсрочка, дней") : grdItems.Columns.Add("itmDiscount", "Скидка, %")
        grdItems.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "itmDate", .HeaderText = "Действует с"})
        Controls.Add(grdItems)
        ' Every finished cell edit and every deleted row rebuilds the whole paygraph element from
        ' the grid.
        AddHandler grdItems.CellEndEdit, Sub() Store()
        AddHandler grdItems.UserDeletedRow, Sub() Store()
    End Sub

    Private ReadOnly Property Root As XmlElement
        Get
            ' Creates the paygraph element on first access. Showing a contract's graph therefore
            ' adds an empty paygraph to its Ex even when nothing is edited.
            If c_cont.Ex("data")("paygraph") Is Nothing Then c_cont.Ex("data").AppendChild(c_cont.Ex.CreateElement("paygraph"))
            Return c_cont.Ex("data")("paygraph")
        End Get
    End Property

    Public Sub SetContract(c As Contract)
        c_cont = c
        c_loading = True
        ' CanDated must be set before SetContract, because the date column is shown or hidden only
        ' here.
        grdItems.Columns("itmDate").Visible = CanDated
        grdItems.Rows.Clear()
        For Each p As XmlElement In Root.ChildNodes
            grdItems.Rows.Add(p.GetAttribute("days"), p.GetAttribute("discount"), p.GetAttribute("date"))
        Next
        c_loading = False
    End Sub

    ''' <summary>
    ''' Rebuilds paygraph from scratch. Rows without a days value, and the grid's new-row line, are
    ''' skipped.
    ''' </summary>
    Private Sub Store()
        If c_loading OrElse c_cont Is Nothing Then Return
        Root.RemoveAll()
        For Each row As DataGridViewRow In grdItems.Rows
            If row.IsNewRow OrElse row.Cells("itmDays").Value Is Nothing Then Continue For
            Dim p = c_cont.Ex.CreateElement("p")
            ' Val reads the leading number and CInt makes it whole: "30 days" gives 30 and "abc"
            ' gives 0.
            p.SetAttribute("days", CStr(CInt(Val(row.Cells("itmDays").Value))))
            ' The comma is replaced before Val, which reads only '.' as a decimal separator: "2,5"
            ' gives 2.5. The replace after CStr keeps a dot even under a comma culture, so "2.5"
            ' is stored.
            p.SetAttribute("discount", CStr(Val(CStr(row.Cells("itmDiscount").Value).Replace(",", "."))).Replace(",", "."))
            ' The date is stored as the entered text, and only when dated rows are enabled.
            If CanDated AndAlso CStr(row.Cells("itmDate").Value) <> "" Then p.SetAttribute("date", CStr(row.Cells("itmDate").Value))
            Root.AppendChild(p)
        Next
    End Sub
End Class
