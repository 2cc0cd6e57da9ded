' Writes off selected direct-order entries as a loss. DoDrops filters the id list to integers and,
' when the user's right is "tocont", requires one author across the entries and looks up that
' author's type-23 contract. FillData then loads the entries into c_data and totals c_sum; the
' dialog opens only if something was loaded. Confirming builds one batch of statements: a negative
' DirectIO row and a status update per entry, plus one MoneyIO for -c_sum, all sharing one Guid
' link.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.shop
Imports taa.ui

Public Class frmCloseAsDrop

    ''' <summary>
    ''' One row per loaded entry: its entry ID, order ID, rounded quantity and unit price.
    ''' </summary>
    Private Class DropData
        Public ID As Integer
        Public [Order] As Integer
        Public Count As Double = 0
        Public Price As Double = 0
    End Class

    ''' <summary>
    ''' Comma-separated integers from SafeIds, spliced directly into the IN clauses of both queries.
    ''' </summary>
    Private c_ids As String = ""
    Private c_data As New List(Of DropData)
    ''' <summary>
    ''' Sum of per-entry rounded Count*Price, set by FillData and posted negated in the MoneyIO
    ''' record.
    ''' </summary>
    Private c_sum As Double = 0
    Private c_cont As Contract

    ''' <summary>
    ''' Keeps only tokens Integer.TryParse accepts and rewrites them as plain integers, so "5, x,07"
    ''' becomes "5,7"; input with no valid tokens yields an empty string.
    ''' </summary>
    Private Shared Function SafeIds(ByVal ids As String) As String
        Dim res As New List(Of String)
        Dim n As Integer
        For Each s As String In Split(ids, ",")
            If Integer.TryParse(s, n) Then res.Add(n.ToString)
        Next
        Return String.Join(",", res)
    End Function

    Public Function DoDrops(ByVal ids As String) As Boolean
        c_ids = SafeIds(ids)
        If Rights.GetRight("direct_droptocont") = "tocont" Then
            ' Counts distinct authors among the selected entries; more than one stops the drop.
            Dim cnt As Integer = Session.ExecuteScalar(String.Format("select count(*) from (select distinct dioAuthor from direct_Journal where dieID in ({0})) src", c_ids))
            If cnt > 1 Then
                UI.Warning("Вы выбрали заказы принадлежащие разным сотрудникам")
                Return False
            End If

            ' The first id stands for all entries, since the check above guarantees a single
            ' author.
            Dim order As Integer = Split(c_ids, ",").First
            Dim dorder As New DirectOrder(order)
            ' Looks for a type-23 contract whose XML manager field equals the author; quotes are
            ' doubled to keep the literal intact.
            Dim cont As Object = Session.ExecuteScalar("select contID from Contracts where contType = 23 and contEx.value('(data/manager)[1]', 'varchar(15)') = '" & Replace(dorder.Author, "'", "''") & "'")
            If cont Is Nothing OrElse IsDBNull(cont) Then
                UI.Warning("У автора заказов нет договора в счет заработной платы")
                Return False
            End If
            c_cont = New Contract(CInt(cont))
            ' Disables manual contract choice so the looked-up contract is the one used.
            lnkContract.Enabled = False
        End If
        FillData()
        ' Empty means no selected id had a positive ioCount.
        If c_data.Count = 0 Then
            UI.Error("Среди выбранных заказов нет готовых к отгрузке, но не отгруженных")
            Return False
        Else
            Return Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
        End If
    End Function

    Private Sub FillData()
        ' Only entries with a positive ioCount are loaded, ordered by order and then entry.
        Dim src As SessionReader = Session.ExecuteReader(String.Format("Select * from direct_Journal where dieID In ({0}) And isnull([ioCount], 0) > 0 order by dioID, dieID", c_ids))
        Do While src.Read
            Dim c As New DropData
            With c
                .ID = src!dieID
                .Order = src!dioID
                .Count = Math.Round(src!ioCount, 2, MidpointRounding.AwayFromZero)
                .Price = src!diePayPrice
            End With
            c_data.Add(c)
        Loop
        src.Close()

        If c_data.Count > 0 Then
            Dim s As String = "Списание убытков по заказам "
            c_sum = 0
            Dim ids = ""
            For Each c As DropData In c_data
                ids = ids & If(ids = "", "", ", ") & c.ID
                ' Each line is rounded before adding, e.g. 2.5 * 1.25 = 3.125 becomes 3.13, so the
                ' total equals the sum of rounded lines.
                c_sum += Math.Round(c.Count * c.Price, 2, MidpointRounding.AwayFromZero)
            Next
            s = s & ids
            txtComment.Text = s
            lblSum.Text = FormatCurrency(c_sum, 2)
        End If
    End Sub

    Private Sub btnDrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrop.Click
        ' The contract comes from DoDrops or from lnkContract; without one nothing is written.
        If c_cont Is Nothing Then
            UI.Warning("Не выбран договор")
            Return
        End If

        Dim scol As New Specialized.StringCollection
        ' One Guid ties every DirectIO row of this drop to the MoneyIO record.
        Dim link As Guid = Guid.NewGuid

        For Each c As DropData In c_data
            Dim sql As New SQL.classSQLCollection
            With sql
                .Add("[diwLink]", link)
                .Add("[diwEntry]", c.ID)
                ' Count is negated so the quantity is written off.
                .Add("[diwCount]", -c.Count)
                .Add("[diwPrice]", c.Price)
                .Add("[diwClient]", False)
                ' Mid keeps at most the first 100 characters of the comment.
                .Add("[diwComment]", Mid("Списание убытка от " & Today.ToShortDateString + If(txtReason.Text <> "", ", " & txtReason.Text, ""), 1, 100))
            End With
            scol.Add("insert into [dbo].[DirectIO] " & sql.InsertData)
            scol.Add("update [dbo].[DirectOrderEntry] Set [dieStop] = getdate(), dieStatus = 14, [dieStatusDate] = getdate(), [dieStatusEx] = 'Списан в убыток' where dieID = " & c.ID)
        Next

        Dim mio As New MoneyIO(0, Nothing)
        With mio
            .Contract = c_cont.ID
            .Date = Today
            .PayDate = Today
            .Description = txtComment.Text
            .Sum = -c_sum
            .IsInput = True
            .State = MoneyIO.States.Ready
            .Link = link
            .IsManual = False
            .Devision = DevisionServices.CurrentDevision.ID
            .Type = MoneyIO.MoneyIOTypes.Drop
        End With
        scol.Add(mio.SaveSQL)

        ' All statements go in one ExecuteCollection call; on failure the dialog stays open and
        ' shows Session.LastException.
        If Session.ExecuteCollection(scol) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error(Session.LastException)
        End If
    End Sub

    Private Sub lnkContract_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkContract.Click
        Dim cont As Contract = New frmSelectContract().SelectContract
        If cont IsNot Nothing Then
            lnkContract.Text = cont.ID & " " & cont.Title & ", " & cont.GetDefinition.Name
            c_cont = cont
        End If
    End Sub
End Class
