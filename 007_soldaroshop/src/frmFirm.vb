' Edits one Organisation record in a modal dialog. Edit stores the record in c_frim, fills the
' good-type menu and the cash register list, copies the record into the controls, then shows the
' form. Save copies the controls back and persists through the record's own Save. Tax-rate rows
' are written to the database as soon as they are inserted, edited or deleted, whatever happens to
' OK. Director and accountant choices only change c_frim, so they persist only through Save. Every
' grid row keeps its domain object in Tag, which the cell handlers read back through ParentRow.
Imports soldaro.services
Imports lordetra.ui

Public Class frmFirm
    ''' <summary>
    ''' Pairs a numeric tax-mode code with its caption; ToString returns the caption so the combo
    ''' box displays it.
    ''' </summary>
    Private Class NalogMode
        Public ID As Integer
        Public Title As String
        Public Overrides Function ToString() As String
            Return Title
        End Function
        Public Sub New(i As Integer, t As String)
            ID = i
            Title = t
        End Sub
    End Class

    ''' <summary>
    ''' The organisation being edited. Edit sets it before any loading, and every other method reads
    ''' it.
    ''' </summary>
    Private c_frim As Organisation

    ''' <summary>
    ''' Returns True only when the dialog closes with OK, which btnOK_Click sets only after a
    ''' successful Save.
    ''' </summary>
    Public Function Edit(ByVal f As Organisation) As Boolean
        c_frim = f
        services.TextServices.AddTextServices(txtFullName)
        services.TextServices.AddTextServices(txtName)
        BuildNalog()
        LoadKKMs()
        LoadInfo()
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = System.Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadKKMs()
        ' Loads this firm's registers plus the row with kkmID 0, sorted by title, and preselects
        ' the one whose ID equals MainKKM.
        Program.Session.ExecuteReader("select * from [dbo].[Cash] where [kkmFirm] = " & c_frim.ID & " or kkmID = 0 order by [kkmTitle]",
            Sub(reader)
                While reader.Read
                    Dim k As New Cash(reader)
                    cmbKKM.Items.Add(k)
                    If k.ID = c_frim.MainKKM Then
                        cmbKKM.SelectedItem = k
                    End If
                End While
            End Sub, 60)

        ' With no match for MainKKM, for example MainKKM 5 absent from the list, the first
        ' register by title is chosen. Save then finds a selected item whenever the list is not
        ' empty.
        If cmbKKM.SelectedIndex = -1 And cmbKKM.Items.Count > 0 Then
            cmbKKM.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' One menu item per good type, sorted by name, with the Good in Tag for SetNalog to read back.
    ''' </summary>
    Private Sub BuildNalog()
        For Each gt In (From gti As Good In Program.GoodTypes
                        Order By gti.Name)
            ctxNalog.Items.Add(gt.Name).Tag = gt
        Next
    End Sub

    Private Sub LoadEDO()
        cmbEDO.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Copies name and number from the row's OrganisationRS and commits the row with EndEdit.
    ''' </summary>
    Private Sub DrawRSRow(ByVal r As Xceed.Grid.DataRow)
        Dim rs As OrganisationRS = r.Tag
        With r
            .Cells("itmName").Value = rs.Name
            .Cells("itmNumber").Value = rs.Number
            .EndEdit()
        End With
    End Sub

    Private Sub LoadRS()
        ' The inner join on bnkID = rsBIK hides accounts whose bank is absent from
        ' OrganisationBanks. The grid is cleared first because frmRS edits call this again.
        Dim rd = Program.Session.ExecuteReader("select * from OrganisationRS inner join dbo.OrganisationBanks on bnkID = rsBIK  where rsOrg = " & c_frim.ID, False, Nothing)
        grdRS.BeginInit()
        grdRS.DataRows.Clear()
        While rd.Read
            Dim rs As New OrganisationRS(rd)
            Dim r = grdRS.DataRows.AddNew
            r.Tag = rs
            r.Cells("itmBank").Value = CStr(rd("bnkName"))
            ' A null reClosed means the account is open; a past closing date greys the row.
            If Not IsDBNull(rd("reClosed")) Then
                If rd("reClosed") < Now() Then
                    r.ForeColor = Color.Gray
                End If
            End If
            DrawRSRow(r)
        End While
        rd.Close()
        grdRS.EndInit()
    End Sub

    Private Sub LoadNalogs()
        ' Try/Finally closes the reader and ends grid initialisation even if building a row
        ' throws.
        Dim rd = Program.Session.ExecuteReader("select * from dbo.OrganisationNalog where nalFirm = " & c_frim.ID, False, Nothing)
        Dim r As Xceed.Grid.DataRow
        grdNalogi.BeginInit()
        Try
        Do While rd.Read
            Dim n As New OrganisationNalog(rd)
            r = grdNalogi.DataRows.AddNew
            r.Tag = n
            If Not IsDBNull(rd("nalGoodType")) Then
                ' Program.GoodTypes is indexed by the stored good-type value converted to a
                ' string.
                Dim g As Good = Program.GoodTypes(CStr(rd("nalGoodType")))
                r.Cells("nalGoodType").Value = g.Name
            End If
            r.Cells("nalBegin").Value = n.Begin
            r.Cells("nalEnd").Value = n.End
            r.Cells("nalStavka").Value = n.Nalog
            r.EndEdit()
        Loop
        Finally
            rd.Close()
            grdNalogi.EndInit()
        End Try
    End Sub

    Private Sub LoadInfo()
        With c_frim
            ' The code can be typed only for a new record, because Save copies numCode into ID
            ' only when IsNew.
            numCode.Value = .ID

            If Not .IsNew Then
                numCode.ReadOnly = True
            End If

            txtName.Text = .Name
            txtFullName.Text = .FullName
            txtINN.Text = .INN
            txtKPP.Text = .KPP
            txtOGRN.Text = .OGRN
            calReg.Value = .RegDate
            txtOKPO.Text = .OKPO
            txtPrefix.Text = .Prefix

            ' A default Date of midnight means the organisation is not closed. calClosed then
            ' stays unchecked, and Save writes Nothing back, which is that same default.
            If Not (.Closed = #12:00:00 AM#) Then
                calClosed.Checked = True
                calClosed.Value = .Closed
            End If

            txtAddress.Text = .URAddress
            txtPAddress.Text = .FAddress
            txtOwner.Text = .Owner
            txtCondition.Text = .OwnCondition
            txtBuh.Text = .Buh
            chkDiscardNew.Checked = .DiscardNew

            ' The codes are 1 to 32 in powers of two, and a mode is selected only on an exact
            ' match. A stored NalogMode of 3 matches none, so ОСН (1) is selected and 1 is saved
            ' on OK.
            Dim nallist As New List(Of NalogMode)
            With nallist
                .Add(New NalogMode(1, "ОСН"))
                .Add(New NalogMode(2, "УСН доход"))
                .Add(New NalogMode(4, "УСН доход-расход"))
                .Add(New NalogMode(8, "ЕНВД"))
                .Add(New NalogMode(16, "ЕСН"))
                .Add(New NalogMode(32, "ПСН"))
            End With
            For Each nltm In nallist
                cmbNalogMode.Items.Add(nltm)
                If nltm.ID = c_frim.NalogMode Then
                    cmbNalogMode.SelectedItem = nltm
                End If
            Next
            If cmbNalogMode.SelectedIndex = -1 Then cmbNalogMode.SelectedIndex = 0

        End With
        LoadNalogs()
        LoadRS()
        RefreshDirector()
        RefreshBuh()
    End Sub

    ''' <summary>
    ''' Returns c_frim.Save's result as Object, which btnOK_Click uses as a Boolean. For a new
    ''' record it also hides the tax tab.
    ''' </summary>
    Private Function Save() As Object
        With c_frim
            If .IsNew Then
                .ID = numCode.Value
                tapNalog.TabVisible = False
            End If
            .Name = txtName.Text
            .FullName = txtFullName.Text
            .INN = txtINN.Text
            .KPP = txtKPP.Text
            .OGRN = txtOGRN.Text
            .RegDate = calReg.Value
            .OKPO = txtOKPO.Text
            .Prefix = txtPrefix.Text
            If calClosed.Checked Then
                .Closed = calClosed.Value
            Else
                .Closed = Nothing
            End If
            .URAddress = txtAddress.Text
            .FAddress = txtPAddress.Text
            .Owner = txtOwner.Text
            .OwnCondition = txtCondition.Text
            .Buh = txtBuh.Text
            .DiscardNew = chkDiscardNew.Checked
            ' Late-bound ID reads need a selected item in both combo boxes.
            .MainKKM = cmbKKM.SelectedItem.ID
            .NalogMode = cmbNalogMode.SelectedItem.ID
            Return c_frim.Save(Nothing)
        End With
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Save() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            UI.Warning("Не удалось сохранить внесенные изменения", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Builds a tax row for this firm from the insertion row's cells. The good type comes from the
    ''' cell Tag set by SetNalog, with -1 when none was chosen. An empty start defaults to today and
    ''' an empty end to today at 23:59:59. If the save fails, the row is removed and a warning
    ''' shown.
    ''' </summary>
    Private Sub InsertionRow1_RowInserted(ByVal sender As Object, ByVal e As Xceed.Grid.RowInsertedEventArgs) Handles InsertionRow1.RowInserted
        Dim r As Xceed.Grid.DataRow = e.DataRow
        Dim n As New OrganisationNalog(0, Nothing) With {.Firm = c_frim.ID}
        With r
            .Tag = n
            If .Cells("nalGoodType").Tag >= 0 Then
                n.GoodType = .Cells("nalGoodType").Tag
            Else
                n.GoodType = -1
            End If
            If .Cells("nalBegin").Value Is Nothing Then
                n.Begin = Today
            Else
                n.Begin = CDate(.Cells("nalBegin").Value)
            End If
            If .Cells("nalEnd").Value Is Nothing Then
                ' The end date is built by joining today's date text with a time and parsing it
                ' back, so it relies on the current culture round-tripping the date.
                n.End = CDate(Today & " 23:59:59")
            Else
                n.End = CDate(.Cells("nalEnd").Value)
            End If
            n.Nalog = CDbl(.Cells("nalStavka").Value)

            ' After a successful save the cells are rewritten from the object, which shows the
            ' values actually stored.
            If n.Save(Nothing) Then
                .Cells("nalBegin").Value = n.Begin
                .Cells("nalEnd").Value = n.End
                .Cells("nalStavka").Value = n.Nalog
            Else
                e.DataRow.Remove()
                UI.Warning("Не верные параметры записи", Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Leaving a start-date edit copies the value into the row's object and saves at once. A failed
    ''' save only warns; the object keeps the new value.
    ''' </summary>
    Private Sub EditBegin(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column1.EditLeft
        Dim n As OrganisationNalog = sender.ParentRow.Tag
        With n
            .Begin = sender.Value
            If Not .Save(Nothing) Then
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same immediate save as EditBegin, for the end date.
    ''' </summary>
    Private Sub EditEnd(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column11.EditLeft
        Dim n As OrganisationNalog = sender.ParentRow.Tag
        With n
            .End = sender.Value
            If Not .Save(Nothing) Then
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same immediate save as EditBegin, for the rate.
    ''' </summary>
    Private Sub EditStavka(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate2Column12.EditLeft
        Dim n As OrganisationNalog = sender.ParentRow.Tag
        With n
            .Nalog = sender.Value
            If Not .Save(Nothing) Then
                UI.Warning("Не удалось сохранить изменения", Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Double-clicking any cell of an account row opens frmRS on that row's object, and the grid
    ''' reloads when frmRS reports success.
    ''' </summary>
    Private Sub EditRS(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        Dim rs As OrganisationRS = sender.ParentRow.Tag
        Dim f As New frmRS
        If f.EditRS(rs) Then
            LoadRS()
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim f As New frmRS
        ' A new account starts with ID 0 and this firm's ID, and the grid reloads only when frmRS
        ' reports success.
        Dim rs As New OrganisationRS(0, Nothing) With {.Firm = c_frim.ID}
        If f.EditRS(rs) Then
            LoadRS()
        End If
    End Sub

    ''' <summary>
    ''' Subtracting the mouse offset within the cell and adding the row height puts the menu at the
    ''' cell's left edge, one row below its top. The clicked cell goes into the menu's Tag so
    ''' SetNalog knows its target.
    ''' </summary>
    Private Sub ShowContext(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles celldataRowTemplate2Column13.MouseUp, cellInsertionRow1Column1.MouseUp
        Dim np As Point = System.Windows.Forms.Cursor.Position
        np.X -= e.X
        np.Y -= (e.Y - sender.ParentRow.Height)
        With ctxNalog
            .Tag = sender
            .Show(np)
        End With
    End Sub

    ''' <summary>
    ''' For the insertion cell, the choice is only stored in the cell's Value and Tag (good ID, or
    ''' -1) until RowInserted reads it. For an existing row, the object is updated and saved at
    ''' once, and the name appears only if the save succeeds.
    ''' </summary>
    Private Sub SetNalog(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxNalog.ItemClicked
        Dim gt As Good = e.ClickedItem.Tag
        If TypeOf ctxNalog.Tag Is Xceed.Grid.InsertionCell Then
            Dim n As Xceed.Grid.InsertionCell = ctxNalog.Tag
            n.Value = If(gt Is Nothing, Nothing, gt.Name)
            If gt Is Nothing Then
                n.Tag = -1
            Else
                n.Tag = gt.ID
            End If
        ElseIf TypeOf ctxNalog.Tag Is Xceed.Grid.DataCell Then
            Dim n As Xceed.Grid.DataCell = ctxNalog.Tag
            With CType(n.ParentRow.Tag, OrganisationNalog)
                If gt Is Nothing Then
                    .GoodType = -1
                Else
                    .GoodType = gt.ID
                End If
                If Not .Save(Nothing) Then
                    UI.Error("Не удалось сохранить", Nothing)
                Else
                    n.Value = If(gt Is Nothing, Nothing, gt.Name)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' A positive DirectorID is looked up among managers; zero or less shows "не указан".
    ''' </summary>
    Private Sub RefreshDirector()
        If c_frim.DirectorID > 0 Then
            Dim dr = soldaro.pos.ManagersService.ManagerByID(c_frim.DirectorID)
            lnkDirector.Text = dr.FullName
        Else
            lnkDirector.Text = "не указан"
        End If
    End Sub

    Private Sub lnkDirector_Click(sender As System.Object, e As System.EventArgs) Handles lnkDirector.Click
        ' Cancelling the selection returns Nothing and clears the director to 0. The change stays
        ' in c_frim until Save.
        Dim dr = (New soldaro.pos.frmManagerSelect).SelectManager()
        If dr IsNot Nothing Then
            c_frim.DirectorID = dr.ID
        Else
            c_frim.DirectorID = 0
        End If
        RefreshDirector()
    End Sub

    ''' <summary>
    ''' Same lookup as RefreshDirector, for BuhID.
    ''' </summary>
    Private Sub RefreshBuh()
        If c_frim.BuhID > 0 Then
            Dim dr = soldaro.pos.ManagersService.ManagerByID(c_frim.BuhID)
            lnkBuh.Text = dr.FullName
        Else
            lnkBuh.Text = "не указан"
        End If
    End Sub

    Private Sub lnkBuh_Click(sender As System.Object, e As System.EventArgs) Handles lnkBuh.Click
        ' Same as lnkDirector_Click, for the accountant.
        Dim dr = (New soldaro.pos.frmManagerSelect).SelectManager()
        If dr IsNot Nothing Then
            c_frim.BuhID = dr.ID
        Else
            c_frim.BuhID = 0
        End If
        RefreshBuh()
    End Sub

    ''' <summary>
    ''' Delete in any cell of a tax row removes the row from the database by its object's ID,
    ''' without confirmation, then drops it from the grid.
    ''' </summary>
    Private Sub DeleteHandle(ByVal sender As Object, ByVal e As KeyEventArgs) Handles celldataRowTemplate2Column1.KeyUp, celldataRowTemplate2Column11.KeyUp, celldataRowTemplate2Column12.KeyUp, celldataRowTemplate2Column13.KeyUp
        If e.KeyCode = Keys.Delete Then
            Program.Session.Execute("delete from [dbo].[OrganisationNalog] where [nalID] = " & sender.ParentRow.Tag.ID, False, Nothing)
            sender.ParentRow.Remove()
        End If
    End Sub

End Class
