''' <summary>One route scenario: goods of a queue going from a warehouse (or division) to another go through a division.</summary>
Public Class frmMoveChain
    ''' <summary>
    ''' The chain is changed in place: the link pickers write to it straight away, so those choices
    ''' stay on the caller's object even when the dialog is cancelled.
    ''' </summary>
    Private c_chain As WMSChains

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns True only when the chain was saved and the dialog closed with OK.
    ''' </summary>
    Public Function Edit(c As WMSChains) As Boolean
        c_chain = c
        ' The first entry stands for source 0 (any queue); OK maps any entry that is not a
        ' QueueSource back to 0.
        cmbType.Items.Add("Все")
        For Each q As ext.QueueSource In ext.QueueSource.Sources
            cmbType.Items.Add(q)
            If q.ID = c.Source Then cmbType.SelectedItem = q
        Next
        ' A Source that matches no queue source falls back to the first entry.
        If cmbType.SelectedIndex < 0 Then cmbType.SelectedIndex = 0
        numLength.Value = c.Length
        ' A Till equal to the default Date means the chain has no end date, and the checkbox
        ' mirrors that.
        chkTill.Checked = c.Till <> Nothing
        If chkTill.Checked Then calTill.Value = c.Till
        RefreshLinks()
        Return ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub RefreshLinks()
        With c_chain
            ' A warehouse of 0 means the end has not been chosen yet, so the link reads "выбрать".
            lnkSource.Text = If(.SourceWH > 0, frmMoveChains.PointName(.SourceWH, .SourceDevision), "выбрать")
            lnkDest.Text = If(.DestinationWH > 0, frmMoveChains.PointName(.DestinationWH, .DestinationDevision), "выбрать")
            ' Via holds a division ID; its warehouse comes from the division list, and an unknown
            ' ID shows as not chosen.
            Dim via = If(shop.DevisionModule.Devisions.ContainsKey(.Via), shop.DevisionModule.Devisions(.Via), Nothing)
            lnkVia.Text = If(via Is Nothing, "выбрать", frmMoveChains.PointName(via.Warehouse, via.ID))
        End With
        calTill.Enabled = chkTill.Checked
    End Sub

    Private Function PickDevision() As shop.Devision
        ' Only active divisions are offered; a cancelled pick gives Nothing, and the handlers then
        ' change nothing.
        Return New shop.frmDevisionSelect().SelectDevision({"otdActive = 1"})
    End Function

    Private Sub lnkSource_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSource.LinkClicked
        Dim d = PickDevision()
        If d Is Nothing Then Return
        ' Picking a division sets both the warehouse and the division of this chain end.
        c_chain.SourceWH = d.Warehouse : c_chain.SourceDevision = d.ID
        RefreshLinks()
    End Sub

    Private Sub lnkDest_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDest.LinkClicked
        Dim d = PickDevision()
        If d Is Nothing Then Return
        c_chain.DestinationWH = d.Warehouse : c_chain.DestinationDevision = d.ID
        RefreshLinks()
    End Sub

    Private Sub lnkVia_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkVia.LinkClicked
        Dim d = PickDevision()
        If d Is Nothing Then Return
        c_chain.Via = d.ID
        RefreshLinks()
    End Sub

    Private Sub chkTill_CheckedChanged(sender As Object, e As EventArgs) Handles chkTill.CheckedChanged
        calTill.Enabled = chkTill.Checked
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Source, destination and via are all required; nothing else is written to the chain until
        ' they are set.
        If c_chain.SourceWH = 0 OrElse c_chain.DestinationWH = 0 OrElse c_chain.Via = 0 Then taa.ui.UI.Warning("Укажите откуда, куда и через какое подразделение", Me) : Return
        c_chain.Source = If(TypeOf cmbType.SelectedItem Is ext.QueueSource, CType(cmbType.SelectedItem, ext.QueueSource).ID, 0)
        c_chain.Length = numLength.Value
        ' Only the date part is stored.
        c_chain.Till = If(chkTill.Checked, calTill.Value.Date, Nothing)
        ' When saving fails, the error is shown and the dialog stays open.
        If c_chain.Save() Then DialogResult = DialogResult.OK Else taa.ui.UI.Error(Program.Session.LastException, Me)
    End Sub
End Class
