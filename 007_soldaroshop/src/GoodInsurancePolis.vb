''' <summary>
''' Defines an insurance-policy good. Order lines of this type are edited in a dedicated form, drawn
''' in a grid cell as a bold title with the validity period and insured sum, and reset to quantity
''' one on refresh. The constructor subscribes three handlers to global order events, so each new
''' instance adds its own set of subscriptions. Before an order completes, a policy line missing its
''' program or number cancels completion. Accepted completion queues SQL for money movements tied to
''' each line's GUID, and un-completion queues deletion of those rows.
''' </summary>
Public Class GoodInsurancePolis
    Inherits Good
    ''' <summary>
    ''' Shared by GetRenderHeight and Render so the measured title height matches the drawn one.
    ''' </summary>
    Private c_titlefont As New Font("Tahoma", 8, FontStyle.Bold)

    Public Overrides Function AllowEditName(ByVal ore As OrderEntry) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 25
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Страховой полис"
        End Get
    End Property

    Public Overrides Function EditEntry(ByVal oe As OrderEntry) As Boolean
        Dim f As New frmGoodInsurancePolis
        Return f.Edit(oe)
    End Function

    Public Overrides ReadOnly Property NameEditMode() As Good.NameEditModes
        Get
            Return NameEditModes.external
        End Get
    End Property

    Public Overrides ReadOnly Property ShowArticul() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ShowCode() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Whatever quantity was entered, a refresh puts it back to one.
    ''' </summary>
    Public Overrides Sub RefreshChanged(ByVal changed As OrderEntry)
        changed.Count = 1
    End Sub

    ''' <summary>
    ''' Measures text wrapped to the width minus the 2-pixel margins on each side, plus 1 pixel of
    ''' spacing; empty text takes no height.
    ''' </summary>
    Private Function GetHeight(ByVal g As Graphics, ByVal text As String, ByVal f As Font, ByVal top As Integer, ByVal width As Integer) As Integer
        If text = "" Then Return 0
        Return GraphicsServices.GetStringHeight(text, g, f, width - 4) + 1
    End Function

    ''' <summary>
    ''' Mirrors Render line for line: start at 2, add each line's height, then add 2 for the bottom
    ''' margin. If text changes in one method, change it in the other or rows will clip or leave
    ''' gaps.
    ''' </summary>
    Public Overrides Function GetRenderHeight(ByVal ew As Integer, ByVal g As System.Drawing.Graphics, ByVal oe As OrderEntry, ByVal deffont As System.Drawing.Font) As Integer
        Dim top As Integer = 2
        top += GetHeight(g, oe.Name, c_titlefont, top, ew)

        ' The "insebgin" and "insend" keys must match the keys Render reads.
        Dim text As String = "Срок действия: " & oe.GetEx("insebgin", "") & " - " & oe.GetEx("insend", "")
        top += GetHeight(g, text, deffont, top, ew)

        ' A missing sum defaults to "0" and shows with two decimals; the separators follow the
        ' current culture.
        text = "Страховая сумма: " & FormatNumber(oe.GetEx("inssumm", "0"), 2)
        top += GetHeight(g, text, deffont, top, ew)
        Return top + 2
    End Function

    ''' <summary>
    ''' Draws inside a rectangle inset 2 pixels on each side, falling back to the cell font, and
    ''' returns the height consumed with the same formula as GetHeight.
    ''' </summary>
    Private Function AddRender(ByVal c As Xceed.Grid.Cell, ByVal g As System.Drawing.Graphics, ByVal text As String, ByVal p As Brush, ByVal top As Integer, Optional ByVal fnt As Font = Nothing) As Integer
        If text = "" Then Return 0
        g.DrawString(text, If(fnt Is Nothing, c.Font, fnt), p, New RectangleF(2, top, c.Bounds.Width - 4, c.Bounds.Height))
        Return GraphicsServices.GetStringHeight(text, g, If(fnt Is Nothing, c.Font, fnt), c.Bounds.Width - 4) + 1
    End Function

    Public Overrides Sub Render(ByVal c As Xceed.Grid.Cell, ByVal g As System.Drawing.Graphics, ByVal oe As OrderEntry)
        Dim top As Integer = 2

        Dim selected As Boolean = False
        ' Text switches to white only when visual styles are off, the row is selected and this
        ' cell is not the current one.
        If Not Application.RenderWithVisualStyles And Not c.IsCurrent And c.ParentRow.IsSelected Then selected = True

        top += AddRender(c, g, oe.Name, If(selected, Brushes.White, Brushes.Black), top, c_titlefont)

        Dim p As Brush = Brushes.DimGray
        Dim text As String = "Срок действия: " & oe.GetEx("insebgin", "") & " - " & oe.GetEx("insend", "")
        top += AddRender(c, g, text, If(selected, Brushes.White, p), top)

        p = Brushes.DimGray
        text = "Страховая сумма: " & FormatNumber(oe.GetEx("inssumm", "0"), 2)
        top += AddRender(c, g, text, If(selected, Brushes.White, p), top)
    End Sub

    Private Sub OrderHanlders()
        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf Me.OrderBeforeCompleted
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf Me.OrderCompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf Me.OrderUnCompleteAccept
    End Sub

    Public Sub New()
        OrderHanlders()
    End Sub

    ''' <summary>
    ''' Stops at the first failing policy line, so at most one exception is added per call. The
    ''' ByRef argument lets the caller see the cancel flag.
    ''' </summary>
    Private Sub OrderBeforeCompleted(ByRef e As GlobalEvents.OrderEventArgs)
        For Each oe As OrderEntry In e.ord.Items
            If oe.GoodData.Type <> ID Then Continue For
            ' A missing program reads as 0, the same as an explicit 0, and both count as not
            ' specified.
            If CInt(oe.GetEx("insprogram", CStr(0))) = 0 Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указана программа страхования по которой оформлен полис."))
                Return
            End If
            ' A number made only of spaces is treated as empty.
            If Trim(oe.GetEx("insnumber", "")) = "" Then
                e.cancel = True
                e.exceptions.Add(New Exception("Не указана номер страхового полиса."))
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only appends statements to e.sqls; executing them is left to the event's raiser.
    ''' </summary>
    Private Sub OrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        Dim client As Client = Nothing
        For Each oe As OrderEntry In e.order.Items
            If oe.GoodData.Type <> ID Then Continue For
            ' The client is loaded once, from the order's Getter, and only if the order contains a
            ' policy line.
            If client Is Nothing Then client = New Client(e.order.Getter, Nothing)
            Dim cip As New InsurancePrograms(CInt(oe.GetEx("insprogram", CStr(0))), Nothing)
            ' With a receipt value there is one full-sum movement on the program's contract.
            ' Without one, a zero-sum movement on the program's contract records the amount in its
            ' description, and the full sum is booked on the order's contract.
            If oe.GetEx("inskvit", "") <> "" Then
                Dim mio As New MoneyIO(0, Nothing)
                With mio
                    .Contract = cip.Contract
                    .IsInput = True
                    .State = MoneyIO.States.Executed
                    .Link = oe.GUID
                    .Date = oe.Parent.Date
                    .Type = 0
                    .Description = oe.Name & ", полис №" & oe.GetEx("insnumber", "") & ", " & client.Name & ", реализация №" & oe.Order
                    ' For example, PayPrice 1500 and Count 1 give a sum of 1500.
                    .Sum = oe.PayPrice * oe.Count
                End With
                e.sqls.Add(mio.SaveSQL)
            Else
                Dim mio As New MoneyIO(0, Nothing)
                With mio
                    .Contract = cip.Contract
                    .IsInput = True
                    .State = MoneyIO.States.Executed
                    .Link = oe.GUID
                    .Date = oe.Parent.Date
                    .Type = 0
                    .Description = "Перечисление (" & FormatNumber(oe.PayPrice * oe.Count, 2) & "): " & oe.Name & ", полис №" & oe.GetEx("insnumber", "") & ", " & client.Name & ", реализация №" & oe.Order
                    .Sum = 0
                End With
                e.sqls.Add(mio.SaveSQL)

                mio = New MoneyIO(0, Nothing)
                With mio
                    .Contract = e.order.Contract
                    .IsInput = True
                    .State = MoneyIO.States.Executed
                    .Link = oe.GUID
                    .Date = oe.Parent.Date
                    .Type = 0
                    .Description = "Гашение стоимости полиса (перечисление напрямую в СК): " & oe.Name & ", полис №" & oe.GetEx("insnumber", "") & ", " & client.Name & ", реализация №" & oe.Order
                    .Sum = oe.PayPrice * oe.Count
                End With
                e.sqls.Add(mio.SaveSQL)

            End If
            ' Mode 1 takes a fixed amount per unit, and mode 2 takes a percentage of PayPrice.
            ' Either result is negated and then multiplied by the quantity.
            If CInt(cip.GetEx("bonusmode", CStr(0))) > 0 Then
                Dim mio As New MoneyIO(0, Nothing)
                With mio
                    ' If "bonuscontract" is not set, the bonus goes to the program's own contract.
                    .Contract = CInt(cip.GetEx("bonuscontract", CStr(cip.Contract)))
                    .IsInput = True
                    .State = MoneyIO.States.Executed
                    .Link = oe.GUID
                    .Date = oe.Parent.Date
                    .Type = 0

                    Select Case CInt(cip.GetEx("bonusmode", CStr(0)))
                        Case 1
                            .Sum = -CDbl(cip.GetEx("bonusvalue", CStr(0)))
                        Case 2
                            ' For example, PayPrice 2000 and bonusvalue 15 give -300.00; halves
                            ' round away from zero before the sign is applied.
                            .Sum = -Math.Round(oe.PayPrice * CDbl(cip.GetEx("bonusvalue", CStr(0))) / 100, 2, MidpointRounding.AwayFromZero)
                    End Select
                    .Sum *= oe.Count

                    .Description = oe.Name & ", полис №" & oe.GetEx("insnumber", "") & ", " & client.Name & ", реализация №" & oe.Order
                End With
                e.sqls.Add(mio.SaveSQL)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes every MoneyIO row linked to a policy line's GUID, which covers the receipt, transfer
    ''' and bonus rows added on completion. No statement is queued when the order has no policy
    ''' lines.
    ''' </summary>
    Private Sub OrderUnCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        Dim io As String = ""
        For Each oe As OrderEntry In e.order.Items
            If oe.GoodData.Type <> ID Then Continue For
            ' Builds a quoted, comma-separated list such as 'g1', 'g2' for the IN clause.
            io &= If(io = "", "", ", ") & "'" & oe.GUID.ToString & "'"
        Next
        If io <> "" Then e.sqls.Add("delete from MoneyIO where pioLink in (" & io & ")")
    End Sub

End Class
