''' <summary>
''' Works out bonus points for each line of one order and raises BonusesChanged when they change.
''' The constructor, the Created event and the Saved event (only after the contract changes) call
''' InitSettings, which loads the scheme rows for the order's ID through
''' dbo.card_GetOrderBonusScheme and records the contract and its type. When the order raises
''' DiscountsRecalculated, each line's Bonuses is set by its good's BonusMode, reading the loaded
''' rows through GetPercent. The scheme list, c_nodiscount, c_conttype and c_lastcont are shared by
''' these steps, so the scheme must be loaded before recalculation can give nonzero percentages.
''' </summary>
Public Class BonusHelper
    Private WithEvents c_order As Order

    ''' <summary>
    ''' One scheme row: a percentage for a goods type under a contract type, read from the reader's
    ''' current row.
    ''' </summary>
    Private Class BonusSettings
        Public ReadOnly conttype As Integer
        Public ReadOnly goodtype As Integer
        Public ReadOnly value As Double = 0

        Public Sub New(reader As soldaro.services.SessionReader)
            goodtype = reader("casgGoodType")
            value = reader("casgValue")
            conttype = reader("casgContractType")
        End Sub

    End Class

    Public Event BonusesChanged()

    Private ReadOnly c_settings As New Generic.List(Of BonusSettings)

    Private c_nodiscount As Boolean = False
    Private c_conttype As Integer = 0
    ''' <summary>
    ''' Because of -1, an order that was still new at construction has nothing loaded, and its first
    ''' Saved event reloads unless its contract is -1.
    ''' </summary>
    Private c_lastcont As Integer = -1
    ''' <summary>
    ''' Loads nothing for unsaved orders. Once a scheme query returns no rows, c_nodiscount stays
    ''' True until the contract changes, so later calls for the same contract return at once and every line earns zero.
    ''' </summary>
    Private Sub InitSettings()
        If c_order.IsNew Then Return
        If c_nodiscount AndAlso c_order.Contract = c_lastcont Then Return

        ' Set before the query so that Saved can tell whether the contract changed since the last
        ' load.
        c_lastcont = c_order.Contract
        Dim cont As New Contract(c_lastcont)
        c_conttype = cont.Type

        Dim r As soldaro.services.SessionReader = Program.Session.ExecuteReader(String.Format("exec dbo.card_GetOrderBonusScheme {0}", c_order.ID), False)
        c_settings.Clear()
        Do While r.Read
            c_settings.Add(New BonusSettings(r))
        Loop
        r.Close()
        c_nodiscount = c_settings.Count = 0
    End Sub

    ''' <summary>
    ''' False for an unsaved order, or when the last scheme query returned no rows.
    ''' </summary>
    Public ReadOnly Property HaveBonuses As Boolean
        Get
            Return c_settings.Count > 0
        End Get
    End Property
    Private Function GetPercent(gt As Integer) As Double
        If c_nodiscount Then Return 0
        Dim pcnt As Double = 0
        ' The first row matching both goods type and contract type wins, so later duplicates are
        ' ignored; with no match the result is 0. A value of 7.5 gives 0.075.
        For Each bsi In c_settings.Where(Function(v) v.goodtype = gt And v.conttype = c_conttype)
            pcnt = bsi.value
            Exit For
        Next
        Return Math.Round(pcnt / 100, 4)
    End Function

    Private Sub c_order_DiscountsRecalculated() Handles c_order.DiscountsRecalculated
        ' Locked or completed orders keep the bonuses already stored on their lines.
        If c_order.Locked Or c_order.Completed Then Return

        Dim o As OrderEntry
        For Each o In c_order.Items
            If c_nodiscount Then
                o.Bonuses = 0
            Else
                ' Mode 0 uses the scheme (PayPrice 200 at 5% gives 10), mode 1 a fixed value, and
                ' mode 2 the good's own percentage (200 at 3 gives 6); any other mode leaves
                ' Bonuses unchanged.
                If o.GoodData.BonusMode = 0 Then
                    o.Bonuses = o.PayPrice * GetPercent(o.GoodData.Type)
                ElseIf o.GoodData.BonusMode = 1 Then
                    o.Bonuses = o.GoodData.BonusValue
                ElseIf o.GoodData.BonusMode = 2 Then
                    o.Bonuses = o.PayPrice * o.GoodData.BonusValue / 100
                End If
            End If
        Next

        RaiseEvent BonusesChanged()
    End Sub

    Private Sub c_order_Created(sender As Object) Handles c_order.Created
        InitSettings()
    End Sub

    Private Sub c_order_Saved(sender As Object) Handles c_order.Saved
        If c_order.Contract <> c_lastcont Then InitSettings()
    End Sub

    Public Sub New(order As Order)
        Dim d As Devision = DevisionModule.Devisions(order.Devision)
        c_order = order

        InitSettings()
    End Sub
End Class
