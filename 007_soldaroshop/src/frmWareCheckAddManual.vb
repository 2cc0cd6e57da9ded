' Dialog that lets the user pick a good and add it to a warehouse check as a new entry with zero
' count. AddItem stores the check, points the embedded good browser at the current division, and
' shows the form modally over the primary window. The browser's InsertGood event saves a
' WareCheckEntry for that check and closes the dialog with OK when the save succeeds.
Imports lordetra.ui

Public Class frmWareCheckAddManual
    Inherits System.Windows.Forms.Form
    Private c_check As WareCheck

    Public Function AddItem(ByVal c As WareCheck) As Boolean
        c_check = c
        goodBrowse.OverrrideDevision = DevisionServices.CurrentDevision
        Return ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmWareCheckAddManual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        goodBrowse.itmDevCount.Visible = False
        goodBrowse.itmCountNet.Visible = False
        goodBrowse.itmCountMag.Visible = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' Only the good id is used; the count, division, price and extra information passed by the
    ''' browser are not read, and the new entry always starts at zero.
    ''' </summary>
    Private Sub goodBrowse_InsertGood(ByVal goodid As Integer, ByVal count As Integer, ByVal devision As Integer, ByVal forcenew As Boolean, ByVal price As Double, ByVal eInfo As ExtInsertGoodInformation) Handles goodBrowse.InsertGood
        Dim gd As New GoodData(goodid)
        With New WareCheckEntry(0)
            .Document = c_check.ID
            .Code = gd.Code
            .Name = gd.Name
            .Count = 0
            If .Save Then
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                UI.Error("Ошибка: " & Program.Session.LastException.Message)
            End If
        End With
    End Sub
End Class
