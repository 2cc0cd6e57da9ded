' Records the write-off of an active as a loss. Edit checks access, fills the fields from the
' current stock remainder for a new entry or from the stored entry otherwise, and then shows the
' form modally. On OK, the entry's SQL is saved in one batch, together with an outgoing money
' record when a contract is linked. The contract link can be changed from the label before saving.
Imports System.Data.SqlClient

Public Class frmActiveDrop

    '---Поля
    Private WithEvents c_Entry As ActivesIO

    '---Процедуры
    Public Function Edit(ByVal e As ActivesIO) As Boolean
        ' Stored in the field so that LoadInfo, btnOK_Click and the link handler all work on the
        ' same entry.
        c_Entry = e

        Dim a As New Actives(e.Entry, Nothing)

        ' The required right depends on the active's type. Without it the form is never shown and
        ' Edit returns False.
        If Not soldaro.pos.Rights.GetRight("act_drop_" & a.Type) = "True" Then lordetra.ui.UI.Warning("Нет доступа", Nothing) : Return False

        numPrice.Enabled = soldaro.pos.Rights.GetRight("act_drop_priceany") = "True"

        If c_Entry.IsNew Then
            'Попробуем получить данные об остатке актива
            Dim ads As soldaro.services.SessionReader = Session.ExecuteReader("select * from [dbo].[active_ActivesEnds] where [aioEntry] = " & c_Entry.Entry, False, Nothing)
            Dim noActive As Boolean = False
            Try
            If ads.Read Then
                ' The value is clamped into the control's range, because assigning an out-of-range
                ' Value to a NumericUpDown throws.
                numPrice.Value = Math.Max(numPrice.Minimum, Math.Min(CDec(ads("aioPrice")), numPrice.Maximum))
                With numCount
                    .Maximum = CDbl(ads("aioEnds"))
                    .Value = CDbl(ads("aioEnds"))
                End With
                ' A zero or negative remainder means there is nothing left to write off. Otherwise
                ' the stored price is a total, so 100 over 4 units becomes 25 per unit.
                If ads("aioEnds") <= 0 Then
                    'Списание по нулям... Такое списание записывает по идее учет
                    'Тогда нечего выполнять и задавать стоимость и количество - и лучше сразу выйти
                    noActive = True
                Else
                    'Цена одной штуки актива
                    numPrice.Value = CDbl(ads("aioPrice") / ads("aioEnds"))
                    With numCount
                        .Value = CDbl(ads("aioEnds"))
                        .Maximum = CDbl(ads("aioEnds"))
                    End With
                End If
            Else
                noActive = True
            End If
            Finally
                ' Closing in Finally releases the reader even when one of the field conversions
                ' above throws.
                ads.Close()
            End Try
            If noActive Then
                lordetra.ui.UI.Warning("Выбранный актив отсутствует", Nothing)
                Return False
            End If
        Else
            ' An existing entry keeps its own saved values instead of the current remainder.
            LoadInfo()
        End If

        Return ShowDialog() = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_Entry
            ' A write-off's count is stored as a negative number, so it is flipped here for
            ' display. btnOK_Click flips it back.
            numCount.Value = -.Count
            numPrice.Value = .Price
            txtComment.Text = .Comment
        End With
        RefreshContract()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click

        ' A zero count or price is rejected before anything is written.
        If numCount.Value = 0 Then lordetra.ui.UI.Warning("Не верное количество", Nothing) : Exit Sub
        If numPrice.Value = 0 Then lordetra.ui.UI.Warning("Не верная стоимость", Nothing) : Exit Sub

        Dim sql As New Specialized.StringCollection

        With c_Entry
            .Count = -numCount.Value
            .Price = numPrice.Value
            .Comment = txtComment.Text
            sql.Add(.SaveSQL)
        End With

        ' An edited write-off updates its own money record; a new one gets a new record.
        Dim m As soldaro.shop.MoneyIO = If(soldaro.shop.MoneyIO.GetByLink(c_Entry.GUID), New soldaro.shop.MoneyIO(0, Nothing))
        ' A money record is written only when a contract is linked.
        If c_Entry.Link <> Nothing Then
            'Создадим запись о движении денег
            Dim doc As New soldaro.shop.Contract(c_Entry.Link, Nothing)
            With m
                .Contract = doc.ID
                ' The sum is the count times the unit price, negated as outgoing money and rounded
                ' to cents away from zero. For example, 3 units at 2.505 give -7.515, which is
                ' stored as -7.52.
                .Sum = Math.Round(-numCount.Value * numPrice.Value, 2, MidpointRounding.AwayFromZero)
                .IsInput = False
                .State = soldaro.shop.MoneyIO.States.Executed
                .Type = soldaro.shop.MoneyIO.Types.Unknown
                .Date = c_Entry.Date
                .PayDate = .Date
                ' Linking by the entry's GUID is what lets GetByLink find this record on a later
                ' edit.
                .Link = c_Entry.GUID
                Dim a As New Actives(c_Entry.Entry, Nothing)
                .Description = "Списание [" & a.Title & "] как убытка. " & c_Entry.Comment
            End With
            sql.Add(m.SaveSQL)
        End If

        'Сохраняем списание
        If Session.ExecuteCollection(sql, False) Then
            'Закрываем окно
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            lordetra.ui.UI.Error("Не удалось сохранить поступление: " & Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub RefreshContract()
        If c_Entry.Link <> Nothing Then
            Dim c As New soldaro.shop.Contract(c_Entry.Link, Nothing)
            Dim cl As New soldaro.shop.Client(c.Client, Nothing)
            ' The label shows the contract's kind, number, date and client name.
            lnkDocument.Text = c.GetDefinition.Name & " №" & c.ID & " от " & c.Date.ToShortDateString & " (" & cl.Name & ")"
        Else
            lnkDocument.Text = "не указан..."
        End If
    End Sub


    Private Sub lnkDocument_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkDocument.LinkClicked
        Dim sc = New soldaro.shop.frmSelectContract().SelectContract
        If sc IsNot Nothing Then
            ' Only the in-memory link changes here; it is saved when OK is pressed.
            c_Entry.Link = sc.GUID
            RefreshContract()
        End If
    End Sub
End Class
