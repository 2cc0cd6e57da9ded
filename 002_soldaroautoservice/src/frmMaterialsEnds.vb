''' <summary>
''' Lists a work order's goods for which the work_NaryadGoodsEndsCheck procedure returns rows.
''' CheckMaterials stores the order, fills the grid through LoadItems, then shows this form modally
''' and returns False if any rows came back, or True with no dialog when none did.
''' </summary>
Public Class frmMaterialsEnds

    Private c_nar As WorkNaryad

    Public Function CheckMaterials(ByVal n As WorkNaryad) As Boolean

        c_nar = n
        LoadItems()

        If Me.grdItems.DataRows.Count > 0 Then
            Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub LoadItems()
        Dim reader As soldaro.services.SessionReader
        Dim r As Xceed.Grid.DataRow

        reader = PublicData.Session.ExecuteReader(String.Format("exec work_NaryadGoodsEndsCheck {0}", c_nar.ID), False, Nothing)
        While reader.Read
            r = Me.grdItems.DataRows.AddNew
            r.Cells("itmCode").Value = CInt(reader("tvCode"))
            r.Cells("itmName").Value = CStr(reader("tvName"))
            r.Cells("itmDevision").Value = CStr(reader("otdName"))
            r.Cells("itmNeed").Value = CDbl(reader("count"))


            ' A zero remainder leaves the itmEnds cell blank.
            If reader("ends") <> 0 Then
                r.Cells("itmEnds").Value = CDbl(reader("ends"))
            End If

            ' Shortfall is needed minus remaining: count 5, ends 2 gives 3.
            r.Cells("itmLost").Value = CDbl(reader("count") - reader("ends"))
            r.EndEdit()
        End While
        reader.Close()

    End Sub
End Class
