' Creates or edits a cash operation record of a given type. When that type moves money, it also
' writes a matching MoneyIO row. CreateNew and Edit both fill the shared record and type fields
' before showing the form modally, and Edit refuses records whose type is external. On OK, SetData
' validates the input and copies it into the record. btnOK_Click then gathers the record's save
' SQL plus an insert or update of the linked MoneyIO row and runs them in one call.
Imports System.Collections.Specialized

Public Class frmCashoutputCreate
    Private c_co As CashOutputs
    Private c_ct As CashOutputsType

    Public Function CreateNew(ByVal ct As CashOutputsType) As Boolean
        c_ct = ct
        ' The record starts with ID 0 and is bound to the current division and its sale contract,
        ' so a new operation has a valid contract unless the user changes it.
        c_co = New CashOutputs(0, Nothing)
        With c_co
            .Type = ct.ID
            .Contract = DevisionServices.CurrentDevision.SaleContract
            .Devision = DevisionServices.CurrentDevision.ID

        End With
        RefreshDev()
        lblTitle.Text = ct.Title

        Return Me.ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub RefreshDev()
        ' A contract of 0 means none is chosen, which SetData rejects.
        If c_co.Contract > 0 Then
            Dim c As New Contract(c_co.Contract, Nothing)
            Dim d As New Devision(c_co.Devision)
            lnkDevision.Text = d.Name & " / " & c.Title & " (" & c.ID & ")"

            Label5.Text = c.GetDefinition().Name & " №" & c.ID & " (" & c.Title & ")"
        Else
            lnkDevision.Text = "Не выбран"
            Label5.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Stays True until Load finishes, so the ValueChanged event raised while LoadInfo sets calDate
    ''' does not write the value back into the record.
    ''' </summary>
    Private c_loading As Boolean = True

    Public Function Edit(ByVal c As CashOutputs) As Boolean
        c_co = c
        Dim ct As New CashOutputsType(c_co.Type, Nothing)
        If ct.External Then
            lordetra.ui.UI.Warning("Эта запись сформирована автоматически, править ее не возможно. Найдите источник записи и попробуйте внести изменения оттуда.", Nothing)
            Return False
        End If

        LoadInfo()
        Return Me.ShowDialog(lordetra.ui.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function
    Private Sub LoadInfo()
        With c_co
            Dim ct As New CashOutputsType(.Type, Nothing)
            c_ct = ct
            lblTitle.Text = ct.Title
            RefreshDev()

            calDate.Value = .CreateDate
            numSumm.Value = .Summ
            txtDesc.Text = .Comment

            ' Once Apply is set, only the "sa" login may change the sum or comment or save the
            ' record.
            If Not .Apply = Nothing And Not Program.Session.CurrentLogin.Login = "sa" Then
                numSumm.Enabled = False
                txtDesc.ReadOnly = True
                btnOK.Enabled = False
            End If
        End With
    End Sub
    Private Function SetData() As Boolean
        Dim er As Boolean = False

        errProv.Clear()

        ' Types flagged for comments need at least 3 characters of text.
        If c_ct.Comment = True And txtDesc.TextLength < 3 Then
            errProv.SetError(txtDesc, "Данный вид операций должен быть прокомментирован")
            er = True
        End If

        If c_co.Contract = 0 Or c_co.Devision = 0 Then
            errProv.SetError(lnkDevision, "Не укзан кассовый договор (подразделение)")
            er = True
        End If
        ' Both checks run before returning, so the error provider marks every problem at once.
        If er Then Return False

        With c_co
            .Summ = CDbl(numSumm.Value)
            .Comment = txtDesc.Text

        End With

        Return True
    End Function
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not SetData() Then Exit Sub

        Dim sql As New StringCollection
        sql.Add(c_co.SaveSQL())

        If c_co.IsNew Then
            ' IO 0 creates no money movement. IO 1 stores the sum as positive and any other
            ' nonzero value stores it as negative, e.g. Summ 500 with IO 2 gives -500.
            If Not c_ct.IO = 0 Then
                Dim m As New MoneyIO(0, Nothing)
                With m
                    .Contract = c_co.Contract
                    .Sum = If(c_ct.IO = 1, c_co.Summ, -c_co.Summ)
                    .IsInput = True
                    .State = MoneyIO.States.Executed
                    .Devision = c_co.Devision
                    ' The record's GUID is stored as the link, and the edit branch finds the
                    ' MoneyIO row by this pioLink.
                    .Link = c_co.GUID
                    .Date = c_co.CreateDate
                    .PayDate = .Date
                    ' Mid keeps only the first 250 characters of the description.
                    .Description = Mid("Операция : " & c_ct.Title & " : " & c_co.Comment, 1, 250)
                    sql.Add(.ScriptInsert)
                End With
            End If
        Else
            If Not c_ct.IO = 0 Then
                Dim inst As New soldaro.services.SQL.classSQLCollection
                With inst
                    .Add("[pioDevision]", c_co.Devision, False)
                    .Add("pioDate", c_co.CreateDate, False)
                    .Add("pioPayDate", c_co.CreateDate, False)
                    .Add("pioContract", c_co.Contract, False)
                    .Add("[pioSum]", If(c_ct.IO = 1, c_co.Summ, -c_co.Summ), False)
                    .Add("pioIsInput", True, False)
                    .Add("pioState", 1, False)

                    ' Updates every MoneyIO row whose link matches the record's GUID. If no such
                    ' row exists, nothing is inserted.
                    sql.Add("update [dbo].[MoneyIO] " & inst.UpdateData & "where [pioLink] = '" & c_co.GUID.ToString & "'")
                End With
            End If
        End If

        ' All collected statements go through one call. Only on success does the dialog close with
        ' OK, otherwise it stays open for another attempt.
        If Program.Session.ExecuteCollection(sql, False) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        Else
            lordetra.ui.UI.Error("Не удалось сохранить", Nothing)
        End If

    End Sub

    Private Sub lnkDevision_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDevision.LinkClicked
        Dim frm As New frmDevisionSelect
        ' Slot 0 holds the scope filter set below. The other two limit the choice to active
        ' divisions that have a sale contract.
        Dim con() As String = {"", "otdSaleContract > 0", "otdActive = 1"}
        Select Case soldaro.pos.Rights.GetRight("cash_scope")
            Case "self", "my"
                lordetra.ui.UI.Error("Вы можете формировать операции только по своему отделу", Nothing)
                Exit Sub
            Case "shop"
                con(0) = "whID = " & DevisionServices.CurrentDevision.Warehouse
            Case "all"
                con(0) = ""
            Case Else
                ' An unknown scope gets "1=2", a condition that matches no division.
                con(0) = "1=2"
        End Select

        Dim d As Devision = frm.SelectDevision(con)
        If d Is Nothing Then Exit Sub

        c_co.Contract = d.SaleContract
        c_co.Devision = d.ID
        RefreshDev()
    End Sub

    Private Sub frmCashoutputCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The date is editable only when the cash_anydate right equals the string "True".
        Me.calDate.Enabled = soldaro.pos.Rights.GetRight("cash_anydate") = "True"
        c_loading = False
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Exit Sub
        c_co.CreateDate = calDate.Value
    End Sub
End Class
