' Shows a modal grid of the finance links for one trade-in car. ShowMovings stores the car, fills
' the grid from dbo.tradein_FinanceLinks through LoadItems, then opens the form over the primary
' window.
Imports soldaro.shop
Imports soldaro.buh
Imports taa.ui.MessageBox

Public Class frmTradeInLinks
    ''' <summary>
    ''' Set by ShowMovings; LoadItems reads its ID, so it must be set first.
    ''' </summary>
    Private c_auto As TradeinAutomobile
    Public Sub ShowMovings(ByVal c As TradeinAutomobile)
        c_auto = c
        LoadItems()
        ShowDialog(pos.Program.PrimaryWindow)
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub LoadItems()
        program.Session.ExecuteReader(String.Format("exec dbo.tradein_FinanceLinks {0}", c_auto.ID), _
            Sub(e As soldaro.services.Session.ReaderArgs)
                ' If the call fails, the grid is left as it was.
                If e.IsOk Then
                    grdItems.BeginInit()
                    ' Clearing first keeps a reload from duplicating rows.
                    grdItems.DataRows.Clear()
                    Dim row As Xceed.Grid.DataRow
                    Do While (e.Read())
                        row = grdItems.DataRows.AddNew()
                        ' The link key rides in Tag rather than in a visible cell.
                        row.Tag = e.Reader("itmLink")
                        row.Cells("itmDate").Value = CDate(e.Reader("itmDate"))
                        row.Cells("itmSource").Value = CStr(e.Reader("itmEtap"))
                        ' When itmCont is zero or less, the contract and type cells stay empty.
                        If e.Reader("itmCont") > 0 Then
                            row.Cells("itmCont").Value = CInt(e.Reader("itmCont"))
                            row.Cells("itmType").Value = CStr(e.Reader("dscName"))
                        End If

                        row.Cells("itmSum").Value = CDbl(e.Reader("itmSum"))
                        row.Cells("itmDesc").Value = CStr(e.Reader("itmDescription"))
                        ' Only author and client are checked for DBNull; the other columns are
                        ' converted directly.
                        If Not IsDBNull(e.Reader("mngName")) Then row.Cells("itmAuthor").Value = CStr(e.Reader("mngName"))
                        If Not IsDBNull(e.Reader("clName")) Then row.Cells("clName").Value = CStr(e.Reader("clName"))
                        row.EndEdit()
                    Loop
                    grdItems.EndInit()
                End If
            End Sub, 60)
    End Sub
End Class
