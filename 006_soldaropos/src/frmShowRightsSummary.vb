''' <summary>
''' Shows a modal grid over the primary window with one row per record that the
''' dbo.security_rightstate procedure returns for a single right. ShowRightState stores the right in
''' c_right, fills the grid through LoadItems, then opens the dialog. LoadItems reads both the
''' right's ID and its Values list from that field.
''' </summary>
Public Class frmShowRightsSummary
    Private c_right As RightsDefinitions.RightGroup.Right

    Public Sub ShowRightState(ByVal r As RightsDefinitions.RightGroup.Right)
        ' Must be set before LoadItems, which reads this field.
        Me.c_right = r
        LoadItems()
        Me.ShowDialog(Program.PrimaryWindow)
    End Sub
    Private Sub LoadItems()
        ' Single quotes in the ID are doubled before the ID is placed inside the quoted literal.
        With Program.Session.ExecuteReader("exec dbo.security_rightstate '" & Replace(Convert.ToString(Me.c_right.ID), "'", "''") & "'", False, Nothing)
            Try
                Dim row As Xceed.Grid.DataRow
                While .Read
                    row = Me.grdItems.DataRows.AddNew
                    row.Cells("itmManager").Value = CStr(.Item("mngFullName"))
                    If Not IsDBNull(.Item("whName")) Then
                        row.Cells("itmDevision").Value = CStr(.Item("whName"))
                    Else : row.Cells("itmDevision").Value = "Любое"
                    End If

                    If Not IsDBNull(.Item("otdName")) Then
                        row.Cells("itmOtdel").Value = CStr(.Item("otdName"))
                    End If

                    If Not IsDBNull(.Item("secTitle")) Then
                        row.Cells("itmGroup").Value = .Item("secTitle")
                    End If


                    ' A resSource of 1 shows "Пользователь" (user); any other value shows "Группа"
                    ' (group).
                    row.Cells("itmSource").Value = If(.Item("resSource") = 1, "Пользователь", "Группа")
                    ' With no Values list the right is a yes/no flag, and any stored text other
                    ' than "True" shows "Нет" (no).
                    If Me.c_right.Values Is Nothing Then
                        If .Item("resValue") = "True" Then
                            row.Cells("itmRightSetting").Value = "Да"
                        Else : row.Cells("itmRightSetting").Value = "Нет"
                        End If
                    Else
                        Dim ok As Boolean = False
                        For Each v As RightsDefinitions.RightGroup.Right.RightValue In Me.c_right.Values
                            ' The first RightValue whose ID equals the stored value supplies the
                            ' displayed title.
                            If v.ID = .Item("resValue") Then
                                row.Cells("itmRightSetting").Value = v.Title
                                ok = True
                                Exit For
                            End If
                        Next

                        ' A stored value with no matching RightValue leaves the cell empty and
                        ' colours it orange-red.
                        If Not ok Then
                            row.Cells("itmRightSetting").BackColor = Color.OrangeRed
                        End If
                    End If

                    row.EndEdit()
                End While
            Finally
                ' Runs even if filling a row throws, so the reader is always closed.
                .Close()
            End Try
        End With
    End Sub
End Class
