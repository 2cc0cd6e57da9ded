''' <summary>
''' Lists the open contracts of a client (as payer; with AllowExtenedContracts also those where the
''' client only receives the goods) and lets the user pick or add one.
''' </summary>
Public Class ctrlContractSelect
    Public Event ContractSelected()
    Public Event ContractCreated(newcont As Contract)

    ''' <summary>
    ''' This is read on each LoadItems, so set it before SetClient; a later change shows only after
    ''' the next reload.
    ''' </summary>
    Public Property AllowExtenedContracts As Boolean = True
    ''' <summary>
    ''' This SQL text is ANDed into the filter as it stands, e.g. "[contType] = 401" from
    ''' frmCreateNaryadGarant.
    ''' </summary>
    Private c_condition As String = ""
    Private c_client As Client

    ''' <summary>
    ''' Call this once before loading: LoadItems adds cells in this column order, and a second call
    ''' would add the columns again.
    ''' </summary>
    Public Sub Init()
        grdItems.Columns.Add("itmNumber", "Договор")
        grdItems.Columns.Add("itmDate", "Дата")
        grdItems.Columns.Add("itmType", "Вид")
        grdItems.Columns.Add("itmClient", "Плательщик")
    End Sub

    Public Sub SetCondition(cond As String)
        c_condition = cond
    End Sub

    Public Sub SetClient(cl As Client)
        c_client = cl
        LoadItems()
    End Sub

    Public ReadOnly Property SelectedContract As Contract
        Get
            If grdItems.CurrentRow Is Nothing Then Return Nothing
            ' Tag holds the contID stored by LoadItems, and each read builds a new Contract from
            ' it.
            Return New Contract(CInt(grdItems.CurrentRow.Tag))
        End Get
    End Property

    ''' <summary>
    ''' This also runs when chkOnlyMyContracts toggles; with no client set, the grid is just
    ''' cleared.
    ''' </summary>
    Private Sub LoadItems() Handles chkOnlyMyContracts.CheckedChanged
        grdItems.Rows.Clear()
        If c_client Is Nothing Then Return
        ' Only open contracts are listed. @p0 is the client ID, and @p1, the current login, is
        ' always passed even when no filter uses it.
        Dim f As New List(Of String) From {"[contClosed] is null", If(AllowExtenedContracts, "([contClient] = @p0 or [contGetter] = @p0)", "[contClient] = @p0")}
        If c_condition <> "" Then f.Add(c_condition)
        If chkOnlyMyContracts.Checked Then f.Add("[contAuthor] = @p1")
        ' Example: with AllowExtenedContracts, the condition "[contType] = 401" and the check on,
        ' the filter becomes "[contClosed] is null and ([contClient] = @p0 or [contGetter] = @p0)
        ' and [contType] = 401 and [contAuthor] = @p1".
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[shop_Contracts] where " & String.Join(" and ", f) & " order by [contDate] desc", c_client.ID, PublicData.Session.CurrentLogin.Login)
        While r.Read
            Dim i = grdItems.Rows.Add(r("contTitle"), CDate(r("contDate")).ToShortDateString, soldaro.shop.Program.ContractTypes(CStr(r("contType"))).Name, r("clName"))
            grdItems.Rows(i).Tag = r("contID")
        End While
        r.Close()
    End Sub

    Private Sub grdItems_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdItems.CellDoubleClick
        If e.RowIndex >= 0 Then RaiseEvent ContractSelected()
    End Sub

    Private Sub btnAddContract_Click(sender As Object, e As EventArgs) Handles btnAddContract.Click
        If c_client Is Nothing Then Return
        ' A new contract starts with the client as both its Client and its Getter.
        Dim cont As New Contract(0, Nothing) With {.Client = c_client.ID, .Getter = c_client.ID}
        ' Only a confirmed edit reloads the list and raises ContractCreated.
        If cont.Edit() Then
            LoadItems()
            RaiseEvent ContractCreated(cont)
        End If
    End Sub
End Class
