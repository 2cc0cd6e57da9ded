' Lists the quality-control call records for one linked item in an Xceed grid and lets the user
' play back a selected answered call. SetLink stores the link, enables the toolbar only when the
' link is not empty, shows the cause column only for the "sa" login, and then loads the rows.
' LoadItems filters the list by the link, orders it by start time and stores each record's ID in
' the row tag. The play button reads that tag back to open the call.
Imports System.Data.SqlClient
Imports soldaro.services
Imports taa.ui
Public Class ctrlQualityControlCalls
    Private c_link As System.Guid
    ''' <summary>
    ''' One-slot filter array: SetFilter overwrites slot 0 on each load, so conditions never pile
    ''' up.
    ''' </summary>
    Private c_filter() As String = New String() {""}

    Public Sub SetLink(link As System.Guid)
        c_link = link
        Me.toolPrimary.Enabled = Not c_link = System.Guid.Empty

        itmCause.Visible = Session.CurrentLogin.Login = "sa"

        LoadItems()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadItems()
    End Sub

    Private Sub SetFilter()
        ' The GUID text is quoted inside the condition, giving quacLink = '<guid>'.
        c_filter(0) = String.Format("quacLink = '{0}'", c_link.ToString)
    End Sub
    Public Sub LoadItems()
        ' With an empty link the grid is cleared and nothing is loaded.
        If c_link = Guid.Empty Then
            grdItems.DataRows.Clear()
            Exit Sub
        End If

        SetFilter()

        Dim rdr As SessionReader
        rdr = Session.ExecuteReader(String.Format("select * from dbo.qualitycall_List {0} order by [quacStart]", mdlSQL.GetFilter(c_filter)), False, Nothing)

        ' The clear and the refill happen between BeginInit and EndInit, so the grid updates as
        ' one batch.
        grdItems.BeginInit()
        grdItems.DataRows.Clear()

        Dim newRow As Xceed.Grid.DataRow

        Do While rdr.Read
            newRow = grdItems.DataRows.AddNew

            newRow.Tag = rdr.Item("quacID")
            newRow.Cells("itmID").Value = CInt(rdr.Item("quacID"))

            If Not IsDBNull(rdr.Item("mngName")) Then
                newRow.Cells("itmManager").Value = CStr(rdr.Item("mngName"))
            End If

            newRow.Cells("itmSource").Value = CStr(rdr.Item("quacFrom"))
            newRow.Cells("itmDestination").Value = CStr(rdr.Item("quacDest"))
            newRow.Cells("itmAs").Value = CStr(rdr.Item("quacAsNumber"))
            newRow.Cells("itmStart").Value = CDate(rdr.Item("quacStart"))
            newRow.Cells("itmRing").Value = CInt(rdr.Item("quacRinging"))

            ' A zero duration leaves the speak cell blank, which marks an unanswered call.
            If rdr.Item("quacDuration") > 0 Then newRow.Cells("itmSpeak").Value = CInt(rdr.Item("quacDuration"))
            newRow.Cells("itmCause").Value = CStr(rdr.Item("quacCause"))
            newRow.Cells("itmCauseDesc").Value = CStr(rdr.Item("qcrTitle"))

            ' Levels 1 and 3 get different icons, and any other level leaves the icon empty and
            ' greys the row.
            If rdr.Item("qcrLevel") = 1 Then
                newRow.Cells("itmOK").Value = My.Resources.Resources.bullet_valid_blue
            ElseIf rdr.Item("qcrLevel") = 3 Then
                newRow.Cells("itmOK").Value = My.Resources.Resources.bullet_valid_cent
            Else
                newRow.ForeColor = Color.Gray
            End If
            newRow.EndEdit()
        Loop
        rdr.Close()

        grdItems.EndInit()
    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        If grdItems.SelectedRows.Count = 0 Then
            UI.Warning("Не выбрано ни одного звонка", Nothing)
            Exit Sub
        End If

        ' Only the first selected row is used; its tag holds the quacID set in LoadItems.
        Dim quac As New soldaro.autoservice.QualityControlCalls(CInt(grdItems.SelectedRows(0).Tag), Nothing)

        ' A call with zero duration was not answered, so there is nothing to play.
        If quac.Duration = 0 Then
            UI.Warning("Выбранный звонок без ответа со стороны абонента. Прослушать можно только отвеченные звонки.", Nothing)
            Exit Sub
        End If

        Dim frm As New soldaro.autoservice.frmQualityCallPlay
        frm.Play(quac)
    End Sub

End Class
