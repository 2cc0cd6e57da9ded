' A modal dialog edits an insurance contract. EditContract binds the Contract, LoadInfo fills the
' labels, number and dates, and the call returns True only after a successful save. Client and
' organisation are picked through link labels that open selection forms and write IDs straight
' into the contract. The number is copied on every keystroke, but the dates are copied only in the
' contract's PreSave handler. For a contract that is not new, a programs tab lists its insurance
' programs read straight from the database, with add, edit by double-click and delete.
Imports System.Windows.Forms
Imports soldaro.pos
Imports soldaro.services
Imports lordetra.ui

Public Class frmContractClientInsurance
    Private WithEvents c_cont As Contract
    Public Function EditContract(ByVal c As Contract) As Boolean
        c_cont = c
        LoadInfo()
        ' Only btnSave sets OK; closing with btnClose gives Cancel, so the caller gets False even
        ' though client, organisation and number changes are already on the contract object.
        Return (Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function


    Private Sub RefreshClient()
        ' A client ID of 0 or less means no client is set, and the label shows a "not specified"
        ' text instead.
        If c_cont.Client > 0 Then
            Dim client As New Client(c_cont.Client, Nothing)
            lblClient.Text = client.Name
        Else
            lblClient.Text = "не указан"
        End If
    End Sub
    Private Sub RefreshOrg()
        If c_cont.RS > 0 Then
            ' The stored RS ID is resolved to its organisation through rs.Firm, and the label
            ' shows that organisation's name.
            Dim rs As New OrganisationRS(c_cont.RS, Nothing)
            Dim org As New Organisation(rs.Firm, Nothing)
            lblOrg.Text = org.Name
        Else
            lblOrg.Text = "не указано"
        End If
    End Sub
    Private Sub LoadInfo()
        RefreshClient()
        RefreshOrg()
        ' A new contract has no ID for programs to reference, so the programs tab is removed.
        If c_cont.IsNew Then
            tabPrimary.TabPages.Remove(tapPrograms)
        End If
        txtInNumber.Text = c_cont.InNumber
        calBegin.Value = c_cont.Date
        ' An EndDate equal to the default date means there is no end date, and the picker's
        ' checkbox shows whether one is set.
        If c_cont.EndDate <> Nothing Then
            calEnd.Checked = True
            calEnd.Value = c_cont.EndDate
        Else
            calEnd.Checked = False
        End If
        LoadPrograms()
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If c_cont.Save(Nothing) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub lblClient_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblClient.LinkClicked
        Dim client As Client = New frmClientList().SelectClient()
        If Not client Is Nothing Then
            c_cont.Client = client.ID
            ' Choosing a client also sets Getter to the same ID.
            c_cont.Getter = client.ID
            RefreshClient()
        End If
    End Sub

    Private Sub lblOrg_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblOrg.LinkClicked
        Dim rs As OrganisationRS = New frmFirms().SelectRS()
        If Not rs Is Nothing Then
            c_cont.RS = rs.ID
            RefreshOrg()
        End If
    End Sub

    Private Sub txtInNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInNumber.TextChanged
        c_cont.InNumber = txtInNumber.Text
    End Sub

    ''' <summary>
    ''' Copies the date pickers into the contract when it raises PreSave; an unchecked end picker
    ''' clears EndDate, and cancel is left unchanged.
    ''' </summary>
    Private Sub c_cont_PreSave(ByVal sender As Object, ByRef cancel As Boolean) Handles c_cont.PreSave
        c_cont.Date = calBegin.Value
        If calEnd.Checked Then
            c_cont.EndDate = calEnd.Value
        Else
            c_cont.EndDate = Nothing
        End If
    End Sub

#Region "Программы страхования"
    Private Sub LoadPrograms()
        If c_cont.IsNew Then
            Return
        End If
        ' Each grid row's Tag holds insID, which the edit and delete handlers read back.
        Dim res As SessionReader = Program.Session.ExecuteReader("select * from [dbo].[InsurancePrograms] where [insContract] = " & c_cont.ID, False, Nothing)
        grdPrograms.DataRows.Clear()
        While res.Read
            Dim newrow As Xceed.Grid.DataRow
            newrow = grdPrograms.DataRows.AddNew
            newrow.Tag = res("insID")
            newrow.Cells("itmName").Value = CStr(res("insTitle"))
            newrow.Cells("itmStartup").Value = CDate(res("insBegin"))
            ' insTill may be NULL, and then the cell stays empty.
            If Not IsDBNull(res("insTill")) Then
                newrow.Cells("itmTill").Value = CDate(res("insTill"))
            End If
            ' insType is an index into InsuranceModes and gives the shown type text.
            newrow.Cells("itmType").Value = InsurancePrograms.InsuranceModes(CInt(res("insType")))
            newrow.EndEdit()
        End While
        res.Close()
    End Sub
    Private Sub btnAddProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddProgram.Click
        ' Creates a program with ID 0, tied to this contract, and reloads the grid only if the
        ' editor reports success.
        Dim ip As New InsurancePrograms(0, Nothing) With {.Contract = c_cont.ID}
        Dim f As frmInsuranceProgram = New frmInsuranceProgram
        If f.Edit(ip) Then
            LoadPrograms()
        End If
    End Sub

    Private Sub EditPrograms(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        ' sender is the double-clicked cell, and its parent row's Tag gives the program ID.
        Dim ip As New InsurancePrograms(CInt(sender.ParentRow.Tag), Nothing)
        Dim f As frmInsuranceProgram = New frmInsuranceProgram
        If f.Edit(ip) Then
            LoadPrograms()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim str$ = ""
        For Each s As Xceed.Grid.DataRow In grdPrograms.SelectedRows
            ' Joins the selected rows' Tags with commas, so tags 5 and 9 give "5,9".
            str &= (If(str = "", "", ",") & s.Tag)
        Next
        If str <> "" Then
            If Not UI.QuestionImportant("Вы действительно хотите удалить программу? Это может повредить связанные с программой проводки.", Nothing) Then Return
            Program.Session.Execute("delete from [dbo].[InsurancePrograms] where insID in (" & str & ")", False, Nothing)
            ' Success is judged by Session.LastException, not by a return value.
            If Program.Session.LastException Is Nothing Then
                LoadPrograms()
            Else
                UI.Error("Не удалось удалить выбранные программы", Nothing)
            End If


        End If
    End Sub

#End Region

End Class
