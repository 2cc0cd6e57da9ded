' Shows the trade-in warehouse journal in a grid, loaded from dbo.tradein_WareJournal with a WHERE
' clause built from a three-slot filter array. The load handler builds the filter row, whose
' FilterUpdated event writes the grid filter into slot 1. SetFilter writes a warehouse condition
' into slot 2 unless the user's tin_scope right is "all". c_loading blocks reloads while the
' filter row is being set up, so Load runs the first query once at its end. Double-clicking one of
' the listed cells opens the warehouse document whose ID sits in the row's Tag.
Imports System.Data.SqlClient
Imports soldaro.shop
Imports soldaro.services
Imports soldaro.exceed
Imports taa.ui

Public Class frmWareJournalTradeIn

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stays True until Load has built the filter row and run the first query.
    ''' </summary>
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Slot 1 holds the filter row's condition and slot 2 the warehouse condition; slot 0 is not
    ''' set in this form.
    ''' </summary>
    Private c_filter() As String = {"", "", ""}

    Private Sub SetFilter()
        ' Any value other than "all", including empty, limits rows to the current division's
        ' warehouse; this is rerun before every query.
        If pos.Rights.GetRight("tin_scope") <> "all" Then
            c_filter(2) = "whID = " & shop.DevisionServices.CurrentDevision.Warehouse
        Else
            c_filter(2) = ""
        End If
    End Sub

    Private Sub LoadItems()

        SetFilter()

        ' Rows come newest ID first, and the callback rebuilds the grid from the reader or reports
        ' the failure.
        Session.ExecuteReader(String.Format("select * from dbo.tradein_WareJournal {0} order by wdcID desc", services.mdlSQL.GetFilter(c_filter)), Sub(e)
                                         If e.IsOk Then
                                             With grdItems
                                                 .BeginInit()
                                                 ' Old rows are cleared first, so a refresh replaces
                                                 ' the list instead of adding to it.
                                                 .DataRows.Clear()
                                                 While e.Reader.Read
                                                     Dim row = .DataRows.AddNew()
                                                     ' OpenDoc reads this Tag to find which document to
                                                     ' open.
                                                     row.Tag = e.Reader!wdcID

                                                     row.Cells("itmID").Value = CInt(e.Reader!wdcID)
                                                     row.Cells("itmTiaID").Value = CInt(e.Reader!tiaID)
                                                     row.Cells("itmDate").Value = CDate(e.Reader!wdcDate)
                                                     ' A NULL completion date leaves the cell empty.
                                                     If Not IsDBNull(e.Reader!wdcCompleted) Then
                                                         row.Cells("itmCompleted").Value = CDate(e.Reader!wdcCompleted)
                                                     End If
                                                     row.Cells("itmSum").Value = CDbl(e.Reader!wdcSumm)
                                                     row.Cells("itmClient").Value = CStr(e.Reader!clName)
                                                     row.Cells("itmComment").Value = CStr(e.Reader!wdcComment)
                                                     row.Cells("itmAuthor").Value = CStr(e.Reader!mngName)
                                                     row.Cells("itmWH").Value = CStr(e.Reader!whName)

                                                     row.EndEdit()
                                                 End While
                                                 .EndInit()
                                             End With
                                         Else
                                             UI.Error(Session.LastException, Nothing)
                                         End If
                                     End Sub, 60)
    End Sub

    WithEvents c_frow As FilterRow

    Private Sub frmWareJournalTradeIn_Load(sender As Object, e As EventArgs) Handles Me.Load
        c_frow = New FilterRow(grdItems)

        With c_frow
            .AddDirectInteger("itmID", "wdcID")
            .AddDirectInteger("itmTiaID", "tiaID")
            ' By default the date filter starts one month before today, with no upper bound; the
            ' maximum is preset to the end of today in case the user enables it.
            With .AddRangeDate("itmDate", "wdcDate")
                .HaveMin = True
                .ValueMin = Today.AddMonths(-1)
                .HaveMax = False
                .ValueMax = CDate(Today.ToShortDateString & " 23:59:59")
            End With
            .AddRangeDate("itmCompleted", "wdcCompleted")
            .AddTextField("itmClient", "clName")
            .AddTextField("itmComment", "wdcComment")
            .AddTextField("itmAuthor", "mngName")
            .AddTextField("itmWH", "whName")
            ' Events raised while the filter row is set up only store the filter, because
            ' c_loading is still True.
            .ChangeDate("itmDate")
        End With

        LoadItems()

        c_loading = False
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub OpenDoc(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick
        ' sender is late-bound, and its ParentRow.Tag holds the wdcID set in LoadItems.
        Dim ddoc As New soldaro.shop.WareDocument(CInt(sender.ParentRow.Tag), Nothing)
        ddoc.OpenMe()
    End Sub

    Private Sub c_frow_FilterUpdated(sender As FilterRow) Handles c_frow.FilterUpdated
        ' The filter is stored even during loading, so the first LoadItems call in Load already
        ' uses the default date range.
        c_filter(1) = sender.GetCurrentFilter

        If Not c_loading Then
            LoadItems()
        End If
    End Sub
End Class
