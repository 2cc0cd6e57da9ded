''' <summary>
''' Picks one item of a list (double click or OK). The shop's selection dialogs (towns, partners,
''' insurance programmes, authorities) use it.
''' </summary>
Public Class frmListSelect
    Inherits Form
    ''' <summary>
    ''' IntegralHeight False lets the list fill the docked area exactly instead of snapping to whole
    ''' rows.
    ''' </summary>
    Private ReadOnly lstItems As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
    ''' <summary>
    ''' Because the button has a DialogResult, clicking it closes the modal form with that result,
    ''' and no click handler is needed.
    ''' </summary>
    Private ReadOnly btnOK As New Button With {.Text = "Выбрать", .Width = 90, .DialogResult = DialogResult.OK}
    Private ReadOnly btnCancel As New Button With {.Text = "Отмена", .Width = 90, .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Size = New Size(420, 480) : StartPosition = FormStartPosition.CenterParent
        ' Flowing right to left with Cancel added first puts Cancel at the right edge and OK to
        ' its left.
        Dim pnl As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        pnl.Controls.AddRange({btnCancel, btnOK})
        Controls.AddRange({lstItems, pnl})
        AcceptButton = btnOK : CancelButton = btnCancel
        ' A double click while nothing is selected does nothing.
        AddHandler lstItems.DoubleClick, Sub() If lstItems.SelectedItem IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Without a display function, the list shows each item's ToString; Towns overrides ToString to
    ''' give its Title. The result is T's default, Nothing for classes, on Cancel or when the list
    ''' is empty.
    ''' </summary>
    Protected Function SelectFrom(Of T)(title As String, items As IEnumerable(Of T), Optional display As Func(Of T, String) = Nothing) As T
        Text = title
        If display IsNot Nothing Then AddHandler lstItems.Format, Sub(s, e) e.Value = display(CType(e.ListItem, T))
        lstItems.Items.Clear()
        For Each i In items
            lstItems.Items.Add(i)
        Next
        ' The first item is preselected, so pressing Enter picks it at once.
        If lstItems.Items.Count > 0 Then lstItems.SelectedIndex = 0
        If ShowDialog(Program.PrimaryWindow) <> DialogResult.OK OrElse lstItems.SelectedItem Is Nothing Then Return Nothing
        Return CType(lstItems.SelectedItem, T)
    End Function

    ''' <summary>
    ''' Turns each row of the query into an item through make. A failed query yields an empty list,
    ''' and SelectFrom then returns Nothing.
    ''' </summary>
    Protected Shared Function Read(Of T)(sql As String, make As Func(Of SessionReader, T)) As List(Of T)
        Dim res As New List(Of T)
        Dim r As SessionReader = Program.Session.ExecuteReader(sql, False, Nothing)
        If r Is Nothing Then Return res
        While r.Read
            res.Add(make(r))
        End While
        r.Close()
        Return res
    End Function
End Class

Public Class frmTowns
    Inherits frmListSelect
    Public Function SelectTown() As Towns
        Return SelectFrom("Город", Read("select * from [Towns] order by townTitle", Function(r) New Towns(r)))
    End Function
End Class

Public Class frmInsuranceProgramSelect
    Inherits frmListSelect
    ''' <summary>Programmes of the insurers' contracts served through the given settlement account.</summary>
    Public Function SelectProgram(rs As Integer) As InsurancePrograms
        ' Only programmes whose contract has this contRS, and whose insTill is empty or not yet
        ' past, are offered, sorted by title.
        Return SelectFrom("Страховая программа", Read("select * from [InsurancePrograms] where insContract in (select contID from [Contract] where contRS = " & rs & ") and (insTill is null or insTill >= getdate()) order by insTitle",
                                                        Function(r) New InsurancePrograms(r)), Function(p) p.Title)
    End Function
End Class

Public Class frmClientAuthoritySelect
    Inherits frmListSelect
    ''' <summary>Powers of attorney of the contract valid on the given date.</summary>
    Public Function SelectAuthrority(contract As Integer, [date] As Date) As Authority
        ' The date is cut to the day and formatted by GetSQLLikeValue before being compared with
        ' autDate and autTill. The most recent power of attorney is listed first.
        Return SelectFrom("Доверенность", Read("select * from [Authority] where autContract = " & contract & " and " & soldaro.services.SQL.classSQLCollection.GetSQLLikeValue([date].Date) & " between autDate and autTill order by autDate desc",
                                               Function(r) New Authority(r)), Function(a) "№" & a.ExternalNumber & " до " & a.Till.ToShortDateString)
    End Function
End Class

Public Class frmQuickServiceParnerSelect
    Inherits frmListSelect
    ''' <summary>The active partners (with the given work, if any); with a division, also the division's own workers (ID 0).</summary>
    Public Function SelectPartner(devision As Integer, work As QuickServiceWorks) As QuickServicePartners
        ' Only the IDs are read here. Each partner is then loaded by its own constructor from its
        ' ID.
        Dim lst = Read("select qspID from [QuickServicePartners] where qspActive = 1" &
                       If(work Is Nothing, "", " and qspID in (select qspwPartner from [QuickServicePartnerWorks] where qspwWork = " & work.ID & ")") & " order by qspTitle",
                       Function(r) New QuickServicePartners(CInt(r("qspID")), Nothing))
        ' The ID-0 entry goes first, and only when devision is above zero.
        If devision > 0 Then lst.Insert(0, New QuickServicePartners(0, Nothing) With {.Title = "Собственными силами"})
        Return SelectFrom("Исполнитель", lst)
    End Function
End Class

''' <summary>A town of the Towns catalogue.</summary>
Public Class Towns
    Public Property ID As Integer
    Public Property Title As String = ""
    Public Sub New(r As SessionReader)
        ID = r("townID") : Title = r("townTitle")
    End Sub
    ''' <summary>
    ''' If no row has this ID, the object keeps ID 0 and an empty Title.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [Towns] where townID = " & id, False, connection)
        If r Is Nothing Then Return
        ' In the single-line If, both assignments run only when Read returns True.
        If r.Read Then Me.ID = r("townID") : Title = r("townTitle")
        r.Close()
    End Sub
    Public Overrides Function ToString() As String
        Return Title
    End Function
End Class
