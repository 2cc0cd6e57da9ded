Imports soldaro.device.client
Imports soldaro.exceed
Imports DevExpress.Utils
Imports Xceed.Grid
Imports soldaro.services

Public Class frmAcquaringRecords
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Two SQL condition fragments combined by GetFilter: slot 0 holds the date range built by
    ''' SetFilter, and slot 1 holds the column conditions from the filter row.
    ''' </summary>
    Private c_filter() As String = {"", ""}
    Private Sub SetFilter()
        ' The end date gets " 23:59:59" so that records processed at any time on the last selected
        ' day are still in range. Both dates use the current culture's short date format.
        c_filter(0) = "[acqProcessed] between '" & _
            calBegin.Value.ToShortDateString() & "' and '" _
            & calEnd.Value.ToShortDateString() & " 23:59:59'"
    End Sub

    Private Sub LoadItems()
        Dim mRe As SessionReader
        ' The date slot is rebuilt before every query, so the calendars' current values always
        ' apply, even when only the column filter changed.
        SetFilter()

        mRe = Program.Session.ExecuteReader("select * from acquaring_Reestr " & _
                GetFilter(c_filter) & " order by [acqID] desc", False, Nothing)

        grdItems.BeginInit()
        ' The reader is closed and the grid's EndInit runs in Finally, so both happen even if
        ' reading a row throws.
        Try
        grdItems.DataRows.Clear()

        Dim nRow As DataRow

        Do While mRe.Read()
            nRow = grdItems.DataRows.AddNew
            nRow.Tag = mRe("acqID")
            nRow.Cells("itmID").Value = CType(mRe("acqID"), Integer)
            nRow.Cells("itmWH").Value = CType(mRe("whName"), String)
            nRow.Cells("itmDev").Value = CType(mRe("otdName"), String)
            nRow.Cells("itmDate").Value = CType(mRe("acqProcessed"), Date)
            ' A positive amount is income, and its commission is a percentage of it: 1000 at 2
            ' gives 20. A negative amount is shown as a positive value in itmSumm. Zero fills no
            ' sum column.
            If (mRe("acqAmount") > 0) Then
                nRow.Cells("itmSumIn").Value = CType(mRe("acqAmount"), Double)
                nRow.Cells("itmComission").Value = CType((mRe("acqAmount") * mRe("acqComission")) / 100.0, Double)
            Else
                If (mRe("acqAmount") < 0) Then nRow.Cells("itmSumm").Value = CType(-mRe("acqAmount"), Double)
            End If
            nRow.Cells("itmAuth").Value = CType(mRe("acqAuthCode"), String)
            nRow.Cells("itmCard").Value = CType(mRe("acqCard"), String)
            nRow.Cells("itmType").Value = CType(mRe("acqType"), String)
            nRow.Cells("itmHolder").Value = CType(mRe("acqOwner"), String)
            nRow.Cells("itmAuthor").Value = CType(mRe("mngName"), String)
            nRow.EndEdit()
        Loop

        Finally
            mRe.Close()

            grdItems.EndInit()
        End Try
    End Sub

    Private WithEvents c_row As FilterRow

    Private Sub frmAcquaringRecords_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each text field links a grid column to the database column used in the SQL condition.
        c_row = New FilterRow(grdItems)
        With c_row

            .BatchBegin()

            Call .AddTextField("itmAuth", "[acqAuthCode]")
            Call .AddTextField("itmCard", "[acqCard]")
            Call .AddTextField("itmType", "[acqType]")
            Call .AddTextField("itmHolder", "[acqOwner]")
            Call .BatchEnd(False)

        End With

        Call ExceedEx.SelectedSummaryRow.AddRow(grdItems, "itmSumIn,itmComission,itmSumm")

        LoadItems()
    End Sub

    Private Sub ShowSlip(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column13.DoubleClick, celldataRowTemplate1Column14.DoubleClick, celldataRowTemplate1Column15.DoubleClick, celldataRowTemplate1Column16.DoubleClick, celldataRowTemplate1Column17.DoubleClick, celldataRowTemplate1Column18.DoubleClick, celldataRowTemplate1Column19.DoubleClick, celldataRowTemplate1Column110.DoubleClick, celldataRowTemplate1Column111.DoubleClick, celldataRowTemplate1Column12.DoubleClick
        Dim frmSlip As New frmAcquaringSlip
        ' The row's Tag holds the acqID stored by LoadItems, which selects the slip.
        frmSlip.ShowSlip(sender.ParentRow.Tag)
    End Sub

    Private Sub c_row_FilterUpdated(ByVal sender As exceed.FilterRow) Handles c_row.FilterUpdated
        ' Only the column slot changes here, and LoadItems then rebuilds the date slot.
        c_filter(1) = c_row.GetCurrentFilter()
        LoadItems()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub
End Class
