' Loads every CardSettingsSegment row into the grid when the form opens, keeping each row's cssID
' in the grid row's Tag. Save turns each grid row into one UPDATE of the four value columns keyed
' by that Tag and sends them all as a single batch.
Imports Xceed.Grid
Imports soldaro.services
Imports soldaro.services.SQL

Public Class frmSegSettings
    Private Sub frmSegSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadItems()
    End Sub
    Private Sub LoadItems()
        Dim sqlText As String = "
             SELECT [cssID]
                  ,[cssParamName]
                  ,[cssParamValue1]
                  ,[cssParamValue2]
                  ,[cssParamValue3]
                  ,[cssParamValue4]
              FROM [de].[dbo].[CardSettingsSegment]
            "
        Dim dr As SessionReader = Program.Session.ExecuteReader(sqlText, False, Nothing)
        grdItems.BeginInit()
        ' Clearing first means a reload replaces the grid's rows instead of adding duplicates.
        grdItems.DataRows.Clear()
        GC.Collect()
        Do While dr.Read
            Dim row As DataRow = grdItems.DataRows.AddNew
            ' btnSave_Click reads this Tag back as the cssID in each where clause.
            row.Tag = dr("cssID")
            With row
                .Cells("itmParamName").Value = CStr(dr("cssParamName"))
                ' CInt throws on a NULL or non-numeric column, which stops the load partway
                ' through.
                .Cells("itm1").Value = CInt(dr("cssParamValue1"))
                .Cells("itm2").Value = CInt(dr("cssParamValue2"))
                .Cells("itm3").Value = CInt(dr("cssParamValue3"))
                .Cells("itm4").Value = CInt(dr("cssParamValue4"))
            End With
        Loop
        dr.Close()

        grdItems.EndInit()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sqlText As String = ""
        For Each row As DataRow In grdItems.DataRows
            With row
                Dim sqlClause As New classSQLCollection
                sqlClause.Add("cssParamValue1", .Cells("itm1").Value, False)
                sqlClause.Add("cssParamValue2", .Cells("itm2").Value, False)
                sqlClause.Add("cssParamValue3", .Cells("itm3").Value, False)
                sqlClause.Add("cssParamValue4", .Cells("itm4").Value, False)

                ' Only the four value columns are written; cssParamName is never saved. Two grid
                ' rows give two update lines, each separated by CrLf.
                sqlText &= vbCrLf & String.Format("update [dbo].[CardSettingsSegment] {0} where cssID = {1}", sqlClause.UpdateData(), .Tag)
            End With
        Next
        ' With no grid rows, an empty string is still sent.
        Program.Session.Execute(sqlText, False, Nothing)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
