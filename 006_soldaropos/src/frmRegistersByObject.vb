' Shows the register history for one object id in a modal grid dialog. The shared entry point
' creates the form, disposes it once the dialog closes, and passes the id to ShowRegister.
' ShowRegister stores the id, fills the grid from a stored-procedure reader, and only then shows
' the dialog, because ShowDialog blocks until the user closes it.
Imports soldaro.services

Public Class frmRegistersByObject

    Private c_obj As Guid

    Public Shared Sub ShowRegisterByObject(ByVal id As Guid)
        Using frm As New frmRegistersByObject
            frm.ShowRegister(id)
        End Using
    End Sub

    Public Sub ShowRegister(ByVal id As Guid)
        c_obj = id
        LoadItems()
        ShowDialog(Program.PrimaryWindow)
    End Sub

    Private Sub LoadItems()
        Dim st As String
        ' The Guid is placed into the exec text in its hyphenated ToString form, inside quotes.
        st = "exec dbo.register_ShowHistory '" & c_obj.ToString & "'"

        Dim rdr As SessionReader = Program.Session.ExecuteReader(st, False, Nothing)
        grdItems.BeginInit()
        ' Clearing first means each load replaces earlier rows instead of appending to them.
        grdItems.DataRows.Clear()
        Dim row As Xceed.Grid.DataRow
        While rdr.Read
            row = Me.grdItems.DataRows.AddNew
            row.Cells("itmDate").Value = CDate(rdr("regDate"))
            row.Cells("itmCreated").Value = CDate(rdr("regCreated"))
            row.Cells("itmYear").Value = CInt(rdr("regYear"))
            row.Cells("itmQuater").Value = CInt(rdr("regQuater"))
            row.Cells("itmMonth").Value = CInt(rdr("regMonth"))

            Dim schet As String = CType(rdr("regSchet"), String)
            ' Sub-parts equal to two spaces are skipped, so schet "60", regSub "1" and regSub1 "2
            ' " give "60.1.2"; only regSub1 is trimmed.
            If rdr("regSub") <> "  " Then schet = schet & "." & rdr("regSub")
            If rdr("regSub1") <> "  " Then schet = schet & "." & CType(rdr("regSub1"), String).Trim
            row.Cells("itmSchet").Value = schet

            ' Zero or negative amounts leave the debit or credit cell empty.
            If rdr("regDebt") > 0 Then row.Cells("itmDeb").Value = CType(rdr("regDebt"), Double)
            If rdr("regCredit") > 0 Then row.Cells("itmCred").Value = CType(rdr("regCredit"), Double)
            row.Cells("itmDescription").Value = CType(rdr("regDescription"), String)
            ' Only contID and clName are checked for DBNull before conversion.
            If Not IsDBNull(rdr("contID")) Then row.Cells("itmCont").Value = CType(rdr("contID"), Integer)
            If Not IsDBNull(rdr("clName")) Then row.Cells("itmClient").Value = CType(rdr("clName"), String)
            row.Cells("itmFirm").Value = CType(rdr("orgName"), String)
            row.Cells("itmAuthor").Value = CType(rdr("mngName"), String)
            row.EndEdit()
        End While
        rdr.Close()
        grdItems.EndInit()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
