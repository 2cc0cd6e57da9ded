' Lists organisations in an Xceed grid and lets the user edit one, pick one, or pick one of its
' OrganisationRS records from a detail grid under each row. Filters are kept as four-slot string
' arrays passed to mdlSQL.GetFilter. Callers can fill slots through SetCondition, SetActiveOnly
' and SetRSCondition before showing the form. SelectFirm and SelectRS set the mode before
' ShowDialog, so the LoadItems call in the Load handler already sees it. The double-click handlers
' then branch on that mode and store the choice in c_selected.
Imports soldaro.services
Imports System.Data.SqlClient
Imports soldaro.pos

Public Class frmFirms

    Enum ViewMode
        viewonly
        orgselect
        rsselect
    End Enum

    ''' <summary>
    ''' Slot 0 is set by SetActiveOnly and slot 1 by SetCondition; slots 2 and 3 are set by
    ''' LoadItems only outside viewonly mode.
    ''' </summary>
    Private c_filter() As String = New String() {"", "", "", ""}
    Private c_selectionmode As ViewMode = ViewMode.viewonly
    ''' <summary>
    ''' Holds an Organisation in orgselect mode and an OrganisationRS in rsselect mode; SelectFirm
    ''' or SelectRS returns it when the dialog result is OK.
    ''' </summary>
    Private c_selected As Object
    ''' <summary>
    ''' Slot 0 comes from SetRSCondition; slots 1 to 3 are rewritten each time a detail grid
    ''' expands.
    ''' </summary>
    Private c_rsfilter() As String = New String() {"", "", "", ""}

    Public Sub SetCondition(Cond As String)
        c_filter(1) = Cond
    End Sub

    Private Sub RedrawRow(r As Xceed.Grid.DataRow)
        Dim firm As Organisation = r.Tag
        With r
            .Cells("itmID").Value = firm.ID
            .Cells("itmName").Value = firm.Name
            .Cells("itmPrefix").Value = firm.Prefix
            .Cells("itmINN").Value = firm.INN
            .Cells("itmOpen").Value = firm.RegDate
            .Cells("itmClose").Value = firm.Closed
        End With
    End Sub

    Public Sub SetActiveOnly(fordate As Date)
        ' Open organisations have a null orgClosed, which isnull replaces with the server's
        ' current date, so they match any date from registration up to today.
        c_filter(0) = String.Format("'{0}' between [orgRegDate] and isnull([orgClosed], getdate())", fordate.ToShortDateString)
    End Sub

    Private Sub LoadItems()
        ' In either selection mode, closed organisations are hidden. Without the cont_anylink
        ' right, only organisations with an OrganisationRS record linked to the current division's
        ' ID remain.
        If Not (c_selectionmode = ViewMode.viewonly) Then
            c_filter(2) = "[orgClosed] is null"
            If Not (RIGHTS.GetRight("cont_anylink") = "True") Then c_filter(3) = String.Format("[orgID] in (select [rsOrg] from [dbo].[OrganisationRSLink]" + vbCrLf +
                "inner join [dbo].[OrganisationRS] on [rsID] = [orslRS]" + vbCrLf +
                "where [orslDev] = {0})", DevisionServices.CurrentDevision.ID)
        End If

        Dim sdr As SessionReader = PROGRAM.Session.ExecuteReader("select * from Organisations " & mdlSQL.GetFilter(c_filter) & " order by orgName")
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        Do While sdr.Read
            Dim R As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            Try
                R.Tag = New Organisation(sdr)
            Catch ex As Exception
                mdlError.RaiseDebugger(ex)
            End Try
            RedrawRow(R)
        Loop
        sdr.Close()
        grdItems.EndInit()
    End Sub

    ''' <summary>
    ''' The Add button appears only when the sh_orgsdic right is the string "True".
    ''' </summary>
    Private Sub frmFirms_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnAdd.Visible = RIGHTS.GetRight("sh_orgsdic") = "True"
        LoadItems()
    End Sub

    Public Function SelectFirm() As Organisation
        dataRowTemplate1.ShowPlusMinus = Xceed.Grid.ShowPlusMinus.Always
        c_selectionmode = ViewMode.orgselect
        ' The mode is set before ShowDialog so that LoadItems, run from Load, applies the
        ' selection filters.
        If ShowDialog(PROGRAM.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub EditFirm(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column1.DoubleClick
        If c_selectionmode = ViewMode.viewonly Then
            Dim F As frmFirm = New frmFirm
            If F.Edit(sender.ParentRow.Tag) Then
                RedrawRow(sender.ParentRow)
            End If
        ElseIf c_selectionmode = ViewMode.rsselect Then
            ' In rsselect mode a double-click on an organisation expands its first detail grid
            ' rather than closing the form; the user then picks a record there.
            CType(sender.ParentRow, Xceed.Grid.DataRow).DetailGrids(0).Expand()
        Else
            ' In orgselect mode a new Organisation is built from the row's ID cell instead of
            ' reusing the row's Tag object.
            c_selected = New Organisation(CInt(sender.ParentRow.Cells("itmID").Value))
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Public Sub SetRSCondition(c As String)
        c_rsfilter(0) = c
    End Sub

    Private Sub detailGridTemplate1_CollapsedChanged(sender As Object, e As EventArgs) Handles detailGridTemplate1.CollapsedChanged
        Dim dg As Xceed.Grid.DetailGrid = sender
        ' Collapsing also raises this event, and nothing is reloaded then.
        If dg.Collapsed Then Exit Sub
        dg.BeginInit()
        dg.DataRows.Clear()
        ' Slot 1 is overwritten with this parent row's ID on every expand, so each detail grid
        ' queries only its own organisation's records.
        c_rsfilter(1) = "rsOrg = " & dg.ParentDataRow.Cells("itmID").Value
        If Not (c_selectionmode = ViewMode.viewonly) Then
            c_rsfilter(2) = "[reClosed] is null"
            If Not (RIGHTS.GetRight("cont_anylink") = "True") Then c_rsfilter(3) = String.Format("[rsID] in (select [orslRS] from [dbo].[OrganisationRSLink] where [orslDev] = {0})", DevisionServices.CurrentDevision.ID)
        Else
            ' In viewonly mode closed records are not filtered out, yet the Closed column is
            ' hidden.
            Me.itmClosed.Visible = False
        End If
        Dim sdr As SessionReader = PROGRAM.Session.ExecuteReader("select * from shop_OrganisationRS " & mdlSQL.GetFilter(c_rsfilter) & " order by rsName")
        Do While sdr.Read
            Dim CR As Xceed.Grid.DataRow = dg.DataRows.AddNew
            Dim RS As OrganisationRS = New OrganisationRS(sdr)
            CR.Tag = RS
            CR.Cells("rsName").Value = CStr(sdr("rsName"))
            CR.Cells("rsBank").Value = CStr(sdr("bnkName"))
            CR.Cells("rsID").Value = CStr(sdr("rsNumber"))
            CR.Cells("rsOpen").Value = CDate(sdr("rsOpen"))
            ' reClosed may be null, so it is checked before CDate and the cell stays empty for
            ' open records.
            If Not IsDBNull(sdr("reClosed")) Then
                CR.Cells("itmClosed").Value = CDate(sdr("reClosed"))
            End If
            CR.EndEdit()
        Loop
        sdr.Close()
        dg.EndInit()
    End Sub

    Public Function SelectRS() As OrganisationRS
        c_selectionmode = ViewMode.rsselect
        If ShowDialog(PROGRAM.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        Else
            Return Nothing
        End If
    End Function

    Private Sub SelectRS(sender As Object, e As EventArgs) Handles celldataRowTemplate2Column1.DoubleClick, celldataRowTemplate2Column11.DoubleClick, celldataRowTemplate2Column12.DoubleClick, celldataRowTemplate2Column13.DoubleClick, celldataRowTemplate2Column14.DoubleClick
        ' This handler acts only in rsselect mode; the returned object is the OrganisationRS
        ' stored in the Tag during expansion.
        If c_selectionmode = ViewMode.rsselect Then
            c_selected = sender.ParentRow.tag
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim f As Organisation = New Organisation
        Dim frm As frmFirm = New frmFirm
        ' The whole grid is reloaded only when Edit returns True.
        If frm.Edit(f) Then LoadItems()
    End Sub
End Class
