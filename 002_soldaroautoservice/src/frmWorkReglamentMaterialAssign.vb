''' <summary>
''' Modal picker that shows goods in ctrlGoods and returns the id the user picks. Callers can set a
''' name filter, a contract and a division before calling SelectGood, which applies the filter,
''' falls back to the current division and shows the dialog. The InsertGood handler records the pick
''' and closes the form with OK; any other close makes SelectGood return 0.
''' </summary>
Public Class frmWorkReglamentMaterialAssign
    Private c_havecondition As Boolean = False
    Private c_selected As Integer = 0
    Private c_devision As Integer = 0
    Private c_selectedprice As Double = 0
    Private c_devisionoverridden As Boolean = False

    Public Sub SetNameCondition(ByVal filter As String)
        Me.ctrlGoods.SetHardNameCondition(filter)
        c_havecondition = True
    End Sub

    Public Sub OverrideDevision(ByVal dev As shop.Devision)
        Me.ctrlGoods.OverrrideDevision = dev
        c_devisionoverridden = True
    End Sub

    Public Function SelectGood() As Integer
        If c_havecondition Then
            ' The filter was already handed to ctrlGoods by SetNameCondition, so an empty string
            ' is passed here.
            Me.ctrlGoods.ShowByCondition("")
        End If
        ' Set to the current division unless OverrideDevision was called earlier.
        If Not c_devisionoverridden Then
            Me.ctrlGoods.OverrrideDevision = shop.DevisionServices.CurrentDevision
        End If
        If Me.ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK Then
            Return c_selected
        Else
            Return 0
        End If
    End Function

    Public Sub SetContract(ByVal cont As shop.Contract)
        Me.ctrlGoods.Contract = cont
    End Sub

    Private Sub ctrlGoods_InsertGood(ByVal goodid As Integer, ByVal count As Integer, ByVal devision As Integer, ByVal forcenew As Boolean, ByVal price As Double, ByVal eInfo As shop.ExtInsertGoodInformation) Handles ctrlGoods.InsertGood
        c_selected = goodid
        c_devision = devision
        c_selectedprice = price
        ' Setting OK here is what makes SelectGood return c_selected instead of 0.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmWorkReglamentMaterialAssign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs when ShowDialog first displays the form, so the manager is set after
        ' SelectGood's filter and division steps.
        Me.ctrlGoods.Manager = pos.Program.PrimaryWindow.mngPrimary
    End Sub
End Class
