' Edits a cash register record passed to Edit and saves it. The form copies the record's title,
' entry point, active flag, cashier and firm into controls, and fills a grid with its linked
' divisions from the database. The firm and cashier pickers write straight into the record. Title,
' URL and active flag are written only on OK, after the checks pass, and then Save runs. Add and
' Delete change link rows in the database at once, regardless of OK or Cancel, and then reload the
' grid.
Imports Windows = System.Windows
Imports lordetra.ui

Public Class frmKKM
    ''' <summary>
    ''' Set by Edit before the form is shown. Every handler reads it, and firm or cashier changes
    ''' made here stay on it even if the dialog is cancelled.
    ''' </summary>
    Private c_kkm As Cash

    Public Function Edit(ByVal kkm As Cash) As Boolean
        Me.c_kkm = kkm

        Me.LoadInfo()

        ' True only when btnOK saved the record and set DialogResult to OK. Any other way of
        ' closing returns False.
        Return (Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function

    Private Sub RefreshManager()
        ' An empty Manager string means no cashier is chosen. Otherwise it is used as the key into
        ' ManagersService.Managers.
        If Me.c_kkm.Manager = "" Then
            Me.lnkManager.Text = "не выбран"
        Else
            Me.lnkManager.Text = soldaro.pos.ManagersService.Managers(Me.c_kkm.Manager).Name
        End If
    End Sub
    Private Sub RefreshFirm()
        ' The caption comes from an Organisation built from the stored Firm id.
        Dim firm As New Organisation(Me.c_kkm.Firm)

        Me.lnkFirm.Text = firm.Name
    End Sub

    Private Sub LoadInfo()
        With Me.c_kkm
            Me.txtTitle.Text = .Title

            Me.txtURL.Text = .EntryPoint

            Me.chkActive.Checked = .IsActive

            Me.RefreshManager()
            Me.RefreshFirm()

            Me.LoadItems()
        End With
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If Me.txtTitle.Text.Trim() = "" Then
            UI.Warning("Не указано наименование фискального регистратора")
            Exit Sub
        End If

        If Me.txtURL.Text.Trim() = "" Then
            UI.Warning("Не указана точка подключения (URL) фискального регистратора")
            Exit Sub
        End If

        ' A Firm id of 0 is treated as no firm selected.
        If Me.c_kkm.Firm = 0 Then
            UI.Warning("Не выбрано предприятие")
            Exit Sub
        End If

        If Me.c_kkm.Manager = "" Then
            UI.Warning("Не выбран кассир")
            Exit Sub
        End If

        With Me.c_kkm
            .Title = Me.txtTitle.Text.Trim()

            .EntryPoint = Me.txtURL.Text.Trim()

            .IsActive = Me.chkActive.Checked

            ' If Save fails, the dialog stays open and shows Session.LastException.
            If .Save() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Program.Session.LastException)
            End If
        End With
    End Sub

    Private Sub lnkFirm_Click(sender As System.Object, e As System.EventArgs) Handles lnkFirm.Click
        Dim f As New frmFirms()
        Dim org As Organisation = f.SelectFirm()

        If Not org Is Nothing Then
            Me.lnkFirm.Text = org.Name
            Me.c_kkm.Firm = org.ID
        End If
    End Sub

    Private Sub lnkManager_Click(sender As System.Object, e As System.EventArgs) Handles lnkManager.Click
        Dim f As New soldaro.pos.frmManagerSelect()
        Dim manager As soldaro.pos.Manager = f.SelectManager()

        If Not manager Is Nothing Then
            ' A cashier with an empty INN is rejected, and the previous choice is kept.
            If manager.INN = "" Then
                UI.Error("У выбранного сотрудника не указан ИНН в профиле (Параметры / Сотрудники).")
                Exit Sub
            End If

            Me.lnkManager.Text = manager.Name
            Me.c_kkm.Manager = manager.UID
        End If
    End Sub

    Private Sub LoadItems()
        ' Lists the link rows for this register, sorted by whName and then otdName.
        Dim sql As String = String.Format("select * from dbo.buh_KKM2DevLinks where [cshlCash] = {0} order by whName, otdName", Me.c_kkm.ID)

        ' Rows are handled in ReaderCallback.
        Program.Session.ExecuteReader(sql, AddressOf Me.ReaderCallback, 60)
    End Sub
    Private Sub ReaderCallback(ByVal e As soldaro.services.Session.ReaderArgs)
        If e.IsOk Then
            ' The grid is cleared and refilled between BeginInit and EndInit. Each row's Tag holds
            ' cshlID, which btnDel uses.
            Me.grdItems.BeginInit()

            Me.grdItems.DataRows.Clear()

            While e.Read()
                With Me.grdItems.DataRows.AddNew()
                    .Tag = e.Reader("cshlID")

                    .Cells("itmWH").Value = CStr(e.Reader("whName"))
                    .Cells("itmDev").Value = CStr(e.Reader("otdName"))

                    .EndEdit()
                End With
            End While

            Me.grdItems.EndInit()
        Else
            UI.Error(Program.Session.LastException)
        End If
    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Dim f As New frmDevisionSelect()
        ' Passes filter expressions so that only active divisions and warehouses can be picked.
        Dim dev As Devision = f.SelectDevision("otdActive = 1", "whActive = 1")

        If dev Is Nothing Then Exit Sub

        Dim values As New soldaro.services.SQL.classSQLCollection()

        With values
            .Add("[cshlCash]", Me.c_kkm.ID)
            .Add("[cshlDev]", dev.ID)
        End With

        Dim sql As String = "insert into [dbo].[CashLinks]" + values.InsertData()

        Program.Session.Execute(sql)

        ' Success is judged only by LastException being Nothing after Execute.
        If Program.Session.LastException Is Nothing Then
            Me.LoadItems()
        Else
            UI.Error(Program.Session.LastException)
        End If
    End Sub
    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        Dim ids As String = ""

        ' Builds a comma-separated list from the Tags of selected data rows and skips other row
        ' types. For example, tags 5 and 9 give "5,9" for the IN clause.
        For Each item As Object In Me.grdItems.SelectedRows
            If TypeOf item Is Xceed.Grid.DataRow Then
                ids &= If(ids = "", "", ",") & item.Tag
            End If
        Next

        ' An empty list means no data row was selected, so a warning is shown instead.
        If ids <> "" Then
            If UI.Question("Вы действительно хотите удалить выбранные ссылки?", Nothing) Then
                Dim sql As String = "delete from [dbo].[CashLinks] where cshlID in (" + ids + ")"

                Program.Session.Execute(sql)

                If Program.Session.LastException Is Nothing Then
                    Me.LoadItems()
                Else
                    UI.Error(Program.Session.LastException)
                End If
            End If
        Else
            UI.Warning("Не выбраны ссылки для удаления")
        End If
    End Sub

End Class
