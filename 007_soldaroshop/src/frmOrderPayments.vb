' Shows a modal list of the payments recorded against one order. ShowPayments stores the order,
' fills both popup menus with one button per payment type, then loads the order's payments into
' the grid and opens the dialog over the primary window. LoadItems builds its query from the
' stored order's ID, so the order must be set before the grid is loaded.
Imports soldaro.core
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.store

Public Class frmOrderPayments

    ''' <summary>
    ''' Order whose payments are listed. It is set only by ShowPayments.
    ''' </summary>
    Private c_o As Order = Nothing

    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refills the grid from order_PaymentsList for the current order, sorted by orpID. The grid is
    ''' cleared and refilled only when the reader reports success; otherwise the existing rows stay.
    ''' </summary>
    Private Sub LoadItems()
        Program.Session.ExecuteReader(
            String.Format("select * from dbo.order_PaymentsList where orpOrder = {0} order by orpID", c_o.ID),
            Sub(ByVal e As soldaro.services.Session.ReaderArgs)
                If e.IsOk Then
                    grdItems.BeginInit()
                    grdItems.DataRows.Clear()
                    While e.Reader.Read
                        Dim row = grdItems.DataRows.AddNew
                        row.Tag = e.Reader("orpID")
                        row.Cells("itmID").Value = CInt(e.Reader("orpID"))
                        ' A payment from the current division's own warehouse shows just the
                        ' department name. Any other payment shows the warehouse too, as "whName /
                        ' otdName".
                        If e.Reader("whID") = DevisionServices.CurrentDevision.Warehouse Then
                            row.Cells("itmDevision").Value = CStr(e.Reader("otdName"))
                        Else
                            row.Cells("itmDevision").Value = CStr(e.Reader("whName") & " / " & e.Reader("otdName"))
                        End If
                        ' The contract cell stays empty unless the contract number is positive.
                        If e.Reader("orpContract") > 0 Then row.Cells("itmContract").Value = CInt(e.Reader("orpContract"))
                        ' Positive sums fill the incoming column. Zero or negative sums fill the
                        ' outgoing column with the sign flipped, so -250 shows as 250 out and 0
                        ' shows as 0 out.
                        If e.Reader("orpSum") > 0 Then
                            row.Cells("itmIn").Value = CDbl(e.Reader("orpSum"))
                        Else
                            row.Cells("itmOut").Value = CDbl(-e.Reader("orpSum"))
                        End If
                        row.Cells("itmDescription").Value = CStr(e.Reader("orpDescription"))
                        row.Cells("itmAuthor").Value = CStr(e.Reader("mngName"))
                        row.Cells("itmDate").Value = CDate(e.Reader("orpCreated"))
                        row.EndEdit()
                        row = Nothing
                    End While
                    grdItems.EndInit()
                End If
            End Sub, 60)
    End Sub

    ''' <summary>
    ''' Each payment type gets a button in both popup menus, and the PaymentType object is kept in
    ''' the button's Tag.
    ''' </summary>
    Private Sub LoadTypes()
        For Each tp As PaymentType In PaymentType.Types
            Dim bMenu = PopupMenu1.AddItem(New DevExpress.XtraBars.BarButtonItem)
            bMenu.Item.Caption = tp.Name
            bMenu.Item.Tag = tp
            bMenu = Nothing

            bMenu = PopupMenu2.AddItem(New DevExpress.XtraBars.BarButtonItem)
            bMenu.Item.Caption = tp.Name
            bMenu.Item.Tag = tp
            bMenu = Nothing
        Next

    End Sub

    Public Sub ShowPayments(ByVal o As Order)
        Me.c_o = o
        LoadTypes()
        LoadItems()
        Me.ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub

    Private Sub mnuAdd_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub
End Class
