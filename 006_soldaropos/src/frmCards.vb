''' <summary>The journal of clients' bonus cards: search, and a card's movements on double-click.</summary>
Public Class frmCards
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        CardSelect1.DoSearch(txtSearch.Text)
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter runs the same search as the button, and the key press is suppressed so the text
        ' box does not handle it too.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : btnSearch.PerformClick()
    End Sub

    Private Sub frmCards_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' An empty search text fills the journal on first load.
        CardSelect1.DoSearch("")
    End Sub

    Private Sub CardSelect1_CardSelected(sender As Object, cardid As Integer) Handles CardSelect1.CardSelected
        ' The selected card's id opens its movements in a new frmCardsIO.
        Call New frmCardsIO().ShowMovings(cardid)
    End Sub
End Class
