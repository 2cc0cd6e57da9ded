' Dialog that lists managers in a tree grouped under their warehouse, lets the user pick one
' manager and a date range, then opens a per-worker report as an MDI child of the primary window.
' Load fills the tree, AfterSelect records the chosen manager and enables OK, and OK turns the
' dates and manager UID into report parameters. The last-month link fills both date pickers in one
' step.
Imports Soldaro.Services
Imports Soldaro.Services.Reporting
Imports lordetra.ui

Public Class frmServicePerWorker
    ''' <summary>
    ''' Only manager leaf nodes carry this in their Tag; warehouse nodes have none, which is how
    ''' AfterSelect tells the two apart.
    ''' </summary>
    Private Class ManagerData
        Public UID As String
        Public Name As String

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>
    ''' This is set only by AfterSelect and is Nothing while a warehouse node is selected.
    ''' </summary>
    Private c_selected As ManagerData

    Private Sub LoadManagers()
        ' currd starts at -1, so the first row opens a warehouse node unless its whID is -1.
        Dim currd As Integer = -1
        Dim currDv As TreeNode = Nothing
        pos.Program.Session.ExecuteReader( _
                "select * from [dbo].[Managers] inner join Devision on otdID = [mngOtdel] inner join Warehouse on whID = otdWarehouse " & _
                "where [mngRights] = 11 or [mngCanDoWorks] = 1 order by whName, [mngName]", _
                Sub(sqlRead As Session.ReaderArgs)
                    While sqlRead.Read
                        Dim mng As New ManagerData
                        mng.UID = sqlRead.Values("mngUID")
                        mng.Name = sqlRead.Values("mngName")
                        ' Rows come sorted by whName, so one warehouse's managers arrive together,
                        ' and a new parent node starts each time whID changes.
                        If sqlRead.Values("whID") <> currd Then
                            currd = sqlRead.Values("whID")
                            currDv = New TreeNode(sqlRead.Values("whName"))
                            treeUsers.Nodes.Add(currDv)
                        End If
                        currDv.Nodes.Add(New TreeNode(mng.Name) With {.Tag = mng})
                    End While
                End Sub, 60)
    End Sub

    Private Sub frmServicePerWorker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LoadManagers()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' This guard rejects the click if no manager is selected, even though AfterSelect already
        ' disables OK.
        If c_selected Is Nothing Then
            UI.Alert("Укажите сотрудника", Nothing)
            Return
        End If

        Me.Close()
        ' DoEvents handles pending messages so the closed dialog goes away before the report
        ' loads.
        Application.DoEvents()
        Dim rep As New frmReport
        Dim agrs As New Collection
        agrs.Add(New frmReport.ReportSettings.ReportParams("begin", CDate(calbegin.Value.ToShortDateString)))
        agrs.Add(New frmReport.ReportSettings.ReportParams("end", CDate(calEnd.Value.ToShortDateString + " 23:59:59")))
        ' The manager is passed by UID, not by display name.
        agrs.Add(New frmReport.ReportSettings.ReportParams("mng", c_selected.UID))

        With rep
            .LoadReport(".\reports\repReportWorksPerWorker.rpt", pos.Program.Session, agrs)
            .MdiParent = pos.Program.PrimaryWindow
            .Show()
        End With
    End Sub

    Private Sub treeUsers_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeUsers.AfterSelect
        If TypeOf e.Node.Tag Is ManagerData Then
            c_selected = e.Node.Tag
            btnOK.Enabled = True
        Else
            c_selected = Nothing
            btnOK.Enabled = False
        End If
    End Sub

    Private Sub lblLastMonth_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblLastMonth.LinkClicked
        ' For a date in May this gives the April bounds from Dates; on OK, calEnd's time is
        ' replaced by 23:59:59.
        calbegin.Value = Dates.GetMonthBegin(Today.AddMonths(-1))
        calEnd.Value = Dates.GetMonthEnd(Today.AddMonths(-1))
    End Sub

End Class
