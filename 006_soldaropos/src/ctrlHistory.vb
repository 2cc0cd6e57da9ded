''' <summary>
''' Shows an object's history in a grid. A caller stores the object's Guid with setObject and then
''' calls LoadHistory, which passes it to dbo.history_get and rebuilds the grid from the returned
''' rows.
''' </summary>
Public Class ctrlHistory
    ''' <summary>
    ''' Read by LoadHistory, so setObject must run before it.
    ''' </summary>
    Dim c_object As Guid

    Public Sub setObject(ByVal gUID As Guid)
        c_object = gUID
    End Sub

    Public Sub LoadHistory()
        Program.Session.ExecuteReader(String.Format("exec dbo.history_get '{0}'", c_object), _
            Sub(sqlRead)
                Me.grdItems.BeginInit()
                ' Clearing first makes each call replace the grid's rows rather than append to
                ' them.
                Me.grdItems.DataRows.Clear()
                While sqlRead.Read()
                    Dim i_row = grdItems.DataRows.AddNew()
                    i_row.Tag = sqlRead.Values("histID")
                    i_row.Cells("itmDate").Value = CDate(sqlRead.Values("histDate"))
                    i_row.Cells("itmManager").Value = CStr(sqlRead.Values("mngName"))
                    ' Joins the two name columns with " / ", so "A" and "B" give "A / B".
                    i_row.Cells("itmDevision").Value = CStr(sqlRead.Values("whName") & " / " & sqlRead.Values("otdName"))
                    i_row.Cells("itmDescription").Value = CStr(sqlRead.Values("histDescription"))
                    ' A histMark of 1 or 2 picks a bullet icon; any other value leaves the flag
                    ' cell empty.
                    If sqlRead.Values("histMark") = 1 Then
                        i_row.Cells("itmFlag").Value = My.Resources.bullet_error
                    ElseIf sqlRead.Values("histMark") = 2 Then
                        i_row.Cells("itmFlag").Value = My.Resources.bullet_red
                    End If
                    i_row.Cells("itmGroup").Value = CStr(sqlRead.Values("histgTitle"))
                    i_row.Cells("itmType").Value = CStr(sqlRead.Values("hisstTitle"))

                    i_row.EndEdit()
                End While
                ' Closes the BeginInit batch that was opened before the rows were cleared.
                Me.grdItems.EndInit()
            End Sub, _
            60)
    End Sub
End Class
