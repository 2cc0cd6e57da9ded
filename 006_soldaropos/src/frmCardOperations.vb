' Shows card operations in a grid, newest ID first, and lets the user add, edit, delete and filter
' them. Each change reloads the grid through LoadItems. The two-slot c_filter array is shared
' state: slot 0 holds the filter row's condition and slot 1 holds a warehouse restriction. Both
' slots go through GetFilter into the query text. On Load, the types are listed, the restriction
' is set, the grid is filled, and only then is the filter row attached.
Imports System.Data.SqlClient
Imports soldaro.exceed
Imports soldaro.services
Imports lordetra.ui

Public Class frmCardOperations

    Private Sub LoadTypes()
        ' Types are sorted by name, and each one is offered only when its right "bon_cop" plus its
        ' ID returns the string "True". The Tag keeps the operation object for the click handler.
        For Each oti As CardOperation In (From t As CardOperation In CardOperation.Types Select t Order By t.Name)
            If (Rights.GetRight("bon_cop" & oti.ID) = "True") Then btnAdd.DropDownItems.Add(oti.Name).Tag = oti
        Next
        ' The add button is hidden when no type passed the rights check.
        btnAdd.Visible = btnAdd.DropDownItems.Count > 0
    End Sub
    
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    
    Private Sub btnAdd_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles btnAdd.DropDownItemClicked
        Dim f As New frmCardSelect
        ' When SelectCard returns Nothing, no operation is created.
        Dim c As Cards = f.SelectCard
        If c IsNot Nothing Then
            Dim oti As CardOperation = e.ClickedItem.Tag
            ' The grid reloads only when Create reports success.
            If oti.Create(c.ID) Then LoadItems()
        End If
    End Sub

    Private WithEvents c_frow As FilterRow
    Private c_filter() As String = {"", ""}
    
    Private Sub frmCardOperations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadTypes()
        Dim d As New Devision(Program.CurrentDevision, Nothing)
        ' Without this right, slot 1 limits rows to the current division's warehouse. It is set
        ' before the first LoadItems, so even the first load is restricted.
        If Rights.GetRight("bon_operlavel") <> "True" Then c_filter(1) = "whId = " & d.Warehouse
        LoadItems()

        ' Each mapping ties a grid column to a query column expression. c_frow is declared
        ' WithEvents so that FilterUpdated reaches the handler below.
        c_frow = New FilterRow(grdOperations)
        With c_frow
            .AddDirectInteger("itmID", "[copID]")
            .AddRangeDate("itmDate", "[copDate]")
            .AddRangeDate("itmCreated", "[copCreated]")
            .AddDirectInteger("itmCard", "[copCard]")
            With .AddRangeDouble("itmSum", "[copSum]")
                .Min = -1000000.0 : .Max = 1000000.0
            End With
            .AddTextField("itmDescription", "[copDescription]")
            .AddTextField("itmAuthor", "mngName")
            .AddTextField("itmClient", "clName")
            .AddTextField("itmPhone", "clPhone")
            .AddRangeDate("itmCompleted", "[copCompleted]")
            .AddTextField("itmDev", "whName")
            .AddTextField("itmOtd", "otdName")
        End With

        btnDelete.Enabled = Rights.GetRight("bon_delete") = "True"
    End Sub
    
    Private Sub SetFilter()

    End Sub
    
    Private Sub LoadItems()
        SetFilter()

        ' Rows are read newest first, because copID is sorted in descending order.
        Dim rdr As SessionReader = Session.ExecuteReader("select * from dbo.cards_Operations " & GetFilter(c_filter) & " order by [copID] desc", False, Nothing)
        ' The Finally block closes the reader and ends grid initialisation even when a cast inside
        ' the loop throws.
        grdOperations.BeginInit()
        Try
        grdOperations.DataRows.Clear()
        Do While rdr.Read
            Dim itm As Xceed.Grid.DataRow = grdOperations.DataRows.AddNew
            ' The row Tag keeps copID so that Edit and Delete can find the record again.
            itm.Tag = rdr.Item("copID")
            itm.Cells("itmID").Value = CInt(rdr.Item("copID"))
            itm.Cells("itmDate").Value = CDate(rdr.Item("copDate"))
            itm.Cells("itmCreated").Value = CDate(rdr.Item("copCreated"))
            Dim oti As CardOperation = CardOperation.Types(CStr(rdr.Item("copType")))
            itm.Cells("itmType").Value = oti.Name
            itm.Cells("itmCard").Value = CInt(rdr.Item("copCard"))
            ' A zero sum leaves the cell empty instead of showing 0.
            If rdr.Item("copSum") <> 0 Then itm.Cells("itmSum").Value = CDbl(rdr.Item("copSum"))
            itm.Cells("itmDescription").Value = CStr(rdr.Item("copDescription"))
            itm.Cells("itmAuthor").Value = CStr(rdr.Item("mngName"))
            ' A null completion date leaves the cell blank, because CDate would fail on DBNull.
            If Not IsDBNull(rdr.Item("copCompleted")) Then itm.Cells("itmCompleted").Value = CDate(rdr.Item("copCompleted"))
            itm.Cells("itmClient").Value = CStr(rdr.Item("clName"))
            itm.Cells("itmPhone").Value = CStr(rdr.Item("clPhone"))
            itm.Cells("itmDev").Value = CStr(rdr.Item("whName"))
            itm.Cells("itmOtd").Value = CStr(rdr.Item("otdName"))
            itm.EndEdit()
        Loop
        Finally
            rdr.Close()
            grdOperations.EndInit()
        End Try
    End Sub
    
    Private Sub Edit(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, _
        celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, _
        celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, _
        celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column110.DoubleClick, _
        celldataRowTemplate1Column111.DoubleClick, celldataRowTemplate1Column112.DoubleClick
        ' sender is late-bound here, and its parent row's Tag is the copID stored by LoadItems.
        Dim item As New CardsOperations(CType(sender.ParentRow.Tag, Integer), Nothing)
        If item.GetDefinition().CanEdit Then
            If (item.Edit) Then LoadItems()
        End If
    End Sub
    
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim sid As String = ""
        Dim row As Object
        ' Only data rows contribute IDs, joined with commas; rows tagged 5 and 9 give "5,9".
        For Each row In grdOperations.SelectedRows
            If TypeOf row Is Xceed.Grid.DataRow Then
                sid = sid & If(sid = "", "", ",") & CInt(row.Tag)
            End If
        Next
        ' If no data row is selected, the user is not asked.
        If sid = "" Then Exit Sub
        If UI.Question("Вы действительно хотите удалить выбранные операции?", Nothing) Then
            Session.Execute("delete from [dbo].[CardsOperations] where [copID] in (" & sid & ")", False, Nothing)
            ' Success is judged by Session.LastException, since Execute's result is not checked.
            If Session.LastException Is Nothing Then
                LoadItems()
            Else
                UI.Error(Session.LastException, Nothing)
            End If
        End If
    End Sub

    Private Sub c_frow_FilterUpdated(ByVal sender As FilterRow) Handles c_frow.FilterUpdated
        ' Only slot 0 is replaced, so the warehouse restriction in slot 1 stays in force.
        c_filter(0) = c_frow.GetCurrentFilter
        LoadItems()
    End Sub

End Class
