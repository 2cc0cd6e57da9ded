''' <summary>
''' Base of the work-order types (plug-ins): each type makes its own "new order" button, opens and
''' closes its orders.
''' </summary>
Public MustInherit Class WorkNaryadType
    Public Class NaryadArgs
        Public ReadOnly Property Naryad As WorkNaryad
        ''' <summary>Statements run in the same batch as the closing/reopening of the order.</summary>
        Public ReadOnly Property SQL As New QueryBatch
        Public Sub New(n As WorkNaryad)
            Naryad = n
        End Sub
    End Class

    Public Shared Event NaryadComplete(e As NaryadArgs)
    Public Shared Event NaryadUnComplete(e As NaryadArgs)

    Private Shared c_types As Collection

    ''' <summary>The types found among the plug-ins, keyed by ID as text, in Position order.</summary>
    Public Shared ReadOnly Property Types As Collection
        Get
            If c_types Is Nothing Then
                c_types = New Collection
                For Each t As WorkNaryadType In From i As WorkNaryadType In Plugin.GetPluginsByType(GetType(WorkNaryadType)) Order By i.Position
                    c_types.Add(t, CStr(t.ID))
                Next
            End If
            Return c_types
        End Get
    End Property

    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String
    Public MustOverride Sub Open(n As WorkNaryad)
    ''' <summary>Runs the creation dialog; Nothing when no order was made.</summary>
    Public MustOverride Function CreateNaryad() As WorkNaryad

    Public Overridable ReadOnly Property Position As Integer
        Get
            Return 100
        End Get
    End Property

    Public Overridable ReadOnly Property LargeIcon As System.Drawing.Image
        Get
            Return My.Resources.small_car_blue_add32
        End Get
    End Property

    ''' <summary>The button starts a new block in the ribbon group.</summary>
    Public Overridable ReadOnly Property IsGrouped As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>The type adds its own control to the creation dialog.</summary>
    Public Overridable ReadOnly Property ExtendedCreate As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Function GetCreateExtender(car As Cars, cont As Contract, client As Client) As Control
        Return Nothing
    End Function

    Public Overrides Function ToString() As String
        Return Name
    End Function

    ''' <summary>
    ''' Closes the order into a sale (order type 3, one per work order GUID): each work that is not
    ''' discarded, then the materials the client pays for. Then stamps the completion, drops the
    ''' order's ware reserve and runs the handlers' statements, all in one batch.
    ''' </summary>
    Public Overridable Function Complete(n As WorkNaryad) As Boolean
        Dim orderId As Integer = CInt(PublicData.Session.QueryValue("select isnull(ordID, 0) from [dbo].[Orders] where [ordGUID] = @p0", n.GUID))
        Dim time As Date = If(n.FirstCompleted <> Nothing, n.FirstCompleted, Now)
        Dim ord As Order
        If orderId = 0 Then
            ord = New Order(0, Nothing) With {.Type = 3, .Date = time, .FirstComplete = time, .GUID = n.GUID}
        Else
            ord = New Order(orderId, Nothing)
            ord.Clear()
        End If
        With ord
            .SetEx("naryad", n.ID)
            .Contract = n.Contract
            .Client = n.Payer
            .Getter = n.Client
            .Car = n.Car
            .Comment = $"Закрытие наряд-заказа №{n.ID} от {n.Created.ToShortDateString}"
        End With
        If Not ord.Save(Nothing) Then Return False

        For Each w As WorkNaryadEntry In n.Works
            If w.IsDiscarded Then Continue For
            Dim price = If(w.Time > 0, Math.Round(w.FixedPrice * w.Time, 2, MidpointRounding.AwayFromZero), w.FixedPrice)
            Dim wrk As New OrderEntry(0, Nothing)
            With wrk
                .Order = ord.ID : .Parent = ord : .Ex.InnerXml = w.Ex.InnerXml
                .Code = 500002 : .GoodData = New GoodData(.Code) : .Name = w.Name : .Art = w.Code
                .Count = w.Count : .Ed = w.Ed : .SalePrice = price : .DiscountedPrice = price - w.Discount
                .Nalog = w.Nalog : .Bonuses = w.Bonuses
            End With
            ord.AddItem(wrk)
            w.FillMaterials()
            For Each m As WorkNaryadMaterials In w.Materials
                If m.Client Then Continue For
                Dim itm As New OrderEntry(0, Nothing)
                With itm
                    .Devision = m.Devision : .Order = ord.ID : .Parent = ord : .Ex.InnerXml = m.Ex.InnerXml
                    .Code = m.Code : .GoodData = New GoodData(.Code) : .Name = m.Name : .Art = m.Art
                    .Count = m.Count : .Price = m.Price : .Ed = m.Ed : .SalePrice = m.SalePrice
                    .DiscountedPrice = m.PayPrice : .Nalog = m.Nalog : .Bonuses = m.Bonuses
                End With
                ord.AddItem(itm)
            Next
        Next

        Dim e As New NaryadArgs(n)
        RaiseEvent NaryadComplete(e)
        If n.FirstCompleted = Nothing Then
            e.SQL.Add("update [dbo].[WorkNaryad] set [wknCompleted] = getdate(), [wknFirstCompleted] = getdate(), [wknCompleter] = suser_sname() where [wknID] = @p0", n.ID)
        Else
            e.SQL.Add("update [dbo].[WorkNaryad] set [wknCompleted] = @p0, [wknCompleter] = suser_sname() where [wknID] = @p1", time, n.ID)
        End If
        e.SQL.Add("delete from [dbo].[WareReserve] where [wresLink] = @p0", n.GUID)
        Return PublicData.Session.QueryCollection(e.SQL)
    End Function

    ''' <summary>Reopens a closed order unless its sale has been posted.</summary>
    Public Overridable Function UnComplete(n As WorkNaryad) As Boolean
        If Not IsDBNull(PublicData.Session.QueryValue("select [wknAcceptOrder] from [dbo].[WorkNaryad] where [wknID] = @p0", n.ID)) Then
            UI.Warning("Реализация по заказ-наряду проведена. Отмените проведение реализации.", Nothing)
            Return False
        End If
        Dim e As New NaryadArgs(n)
        RaiseEvent NaryadUnComplete(e)
        e.SQL.Add("update [dbo].[WorkNaryad] set [wknCompleted] = null, [wknCompleter] = null where [wknID] = @p0", n.ID)
        Return PublicData.Session.QueryCollection(e.SQL)
    End Function
End Class
