' Describes a spare-parts good type whose order lines carry a supplier order number under "yorder"
' and a contract number under "cont". GetRenderHeight and Render lay out the same stack of text
' (bold title, then optional order and cash-desk lines), so the grid row height matches what is
' drawn. Editing goes through frmGoodJALSANIA. The constructor hooks two global order events:
' before completion, every line of this type must have a "yorder" value; on acceptance, each such
' line must carry a positive contract and yields a money record whose save SQL is added to the
' event's list.
Imports soldaro.core
''' <summary>
''' JALSANIA spare-part line. Extra values "yorder" (supplier order number) and "cont" (contract) are
''' stored on the entry.
''' </summary>
Public Class GoodJalsania
    Inherits Good
    ''' <summary>
    ''' Bold title font shared by the height calculation and the drawing, so both measure the first
    ''' line alike.
    ''' </summary>
    Private c_titlefont As New Font("Tahoma", 8, FontStyle.Bold)

    Public Overrides ReadOnly Property ID As Integer
        Get
            ' The event handlers below match order lines to this good type by comparing
            ' GoodData.Type with this value.
            Return 30
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Запчасти JALSANIA"
        End Get
    End Property

    Public Overrides ReadOnly Property NameEditMode As Good.NameEditModes
        Get
            Return Good.NameEditModes.external
        End Get
    End Property

    Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property EntryType As Good.EntryTypes
        Get
            Return EntryTypes.etGood
        End Get
    End Property

    Public Overrides ReadOnly Property ShowCode As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ShowArticul As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property UseContractDiscounts As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Height of one wrapped text block at width ew minus 4 (the 2-pixel side margins AddRender
    ''' uses), plus one pixel of spacing; empty text takes no space.
    ''' </summary>
    Private Function GetHeight(ew As Integer, g As Graphics, text As String, f As Font, top As Integer) As Integer
        If text = "" Then Return 0

        Return GraphicsServices.GetStringHeight(text, g, f, ew - 4) + 1
    End Function
    ''' <summary>
    ''' Mirrors Render step by step: 2 pixels of top padding, the title, then each nonempty extra
    ''' line, plus 2 pixels at the bottom. For example, a title measured at 14 pixels adds 15 and an
    ''' order line at 12 adds 13, so the result is 2 + 15 + 13 + 2 = 32.
    ''' </summary>
    Public Overrides Function GetRenderHeight(ew As Integer, g As System.Drawing.Graphics, oe As OrderEntry, deffont As Font) As Integer
        Dim r As Integer = 2
        r += GetHeight(ew, g, oe.Name, c_titlefont, r)

        Dim y_val As String = oe.GetEx("yorder", "")
        If y_val <> "" Then
            r += GetHeight(ew, g, "Заказ: " & y_val, deffont, r)
        End If

        Dim c_val As String = oe.GetEx("cont", "")
        If c_val <> "" Then
            r += GetHeight(ew, g, "Касса: " & c_val, deffont, r)
        End If

        Return r + 2
    End Function

    ''' <summary>
    ''' Draws one text block at offset top, wrapped to the cell width less 4, and returns the height
    ''' used by the same formula as GetHeight, keeping Render and GetRenderHeight in step; a null
    ''' font falls back to the cell's font.
    ''' </summary>
    Private Function AddRender(c As Xceed.Grid.Cell, g As System.Drawing.Graphics, _
                                   text As String, _
                                   p As Brush, _
                                   top As Integer, Optional fnt As Font = Nothing) As Integer
        If text = "" Then Return 0

        g.DrawString(text, If(fnt Is Nothing, c.Font, fnt), p, New RectangleF(2, top, c.Bounds.Width - 4, c.Bounds.Height))
        Return GraphicsServices.GetStringHeight(text, g, If(fnt Is Nothing, c.Font, fnt), c.Bounds.Width - 4) + 1
    End Function

    Public Overrides Sub Render(c As Xceed.Grid.Cell, g As System.Drawing.Graphics, oe As OrderEntry)
        Dim r As Integer = 2, is_sel As Boolean = False

        ' White text is used only when visual styles are off, the cell is not the current one and
        ' its row is selected; otherwise the title is black and the extra lines dim gray.
        If Not Application.RenderWithVisualStyles And Not c.IsCurrent And CType(c.ParentRow, Xceed.Grid.Row).IsSelected Then is_sel = True

        r += AddRender(c, g, oe.Name, If(is_sel, Brushes.White, Brushes.Black), r, c_titlefont)

        Dim y_val As String = oe.GetEx("yorder", "")
        If y_val <> "" Then
            r += AddRender(c, g, "Заказ: " & y_val, If(is_sel, Brushes.White, Brushes.DimGray), r, Nothing)
        End If

        Dim c_val As String = oe.GetEx("cont", "")
        If c_val <> "" Then
            r += AddRender(c, g, "Касса: " & c_val, If(is_sel, Brushes.White, Brushes.DimGray), r, Nothing)
        End If
    End Sub

    Public Overrides Function EditEntry(oe As OrderEntry) As Boolean
        Dim f As New frmGoodJALSANIA
        Return f.Edit(oe)
    End Function

    ''' <summary>
    ''' Each instance attaches its own pair of handlers to the global order events.
    ''' </summary>
    Public Sub New()
        ' The loop checks every line rather than stopping at the first, so a single cancellation
        ' reports each line of this type that lacks an order number.
        AddHandler GlobalEvents.OrderBeforeCompleted, Sub(ByRef e As GlobalEvents.OrderEventArgs)
                                                          For Each oe As OrderEntry In e.ord.Items
                                                              If oe.GoodData.Type = ID Then
                                                                  If oe.GetEx("yorder", "") = "" Then
                                                                      e.cancel = True
                                                                      e.exceptions.Add(New Exception(String.Format("Для позиции <b>{0}</b> не указан номер заказа JALSANIA", oe.Name)))
                                                                  End If
                                                              End If
                                                          Next
                                                      End Sub

        AddHandler GlobalEvents.OrderCompleteAccept, Sub(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
                                                         For Each oe As OrderEntry In e.order.Items
                                                             If oe.GoodData.Type = ID Then
                                                                 ' An empty or non-numeric "cont" leaves contr at
                                                                 ' 0, which the check below rejects.
                                                                 Dim contr As Integer = 0
                                                                 Integer.TryParse(oe.GetEx("cont", ""), contr)

                                                                 ' Throwing ends the loop at the first bad line;
                                                                 ' statements already added to e.sqls for earlier
                                                                 ' lines stay in the list.
                                                                 If contr <= 0 Then
                                                                     Throw New Exception(String.Format("Не верный договор для позиции: {0}", oe.Name))
                                                                 End If

                                                                 With New MoneyIO(0, Nothing)
                                                                     .Contract = contr
                                                                     ' A previously completed order keeps its first
                                                                     ' completion date; otherwise the current time is
                                                                     ' used, and PayDate copies it.
                                                                     .Date = If(e.order.FirstComplete = Nothing, Now, e.order.FirstComplete)
                                                                     .PayDate = .Date
                                                                     .Description = String.Format("Выдача запасных частей JALSANIA по заказу №{0} в реализации №{1} от {2:d}", oe.GetEx("yorder", ""), e.order.ID, e.order.Date)
                                                                     .Devision = e.order.Devision
                                                                     .Link = e.order.GUID
                                                                     .IsInput = True
                                                                     .State = MoneyIO.States.Executed
                                                                     ' Count times price, rounded to cents with halves
                                                                     ' away from zero; for example, 1 × 2.125 gives 2.13.
                                                                     .Sum = Math.Round(oe.Count * oe.Price, 2, MidpointRounding.AwayFromZero)
                                                                     .Type = DealType.dtNormal

                                                                     ' Only the save statement is collected here; nothing
                                                                     ' is written directly.
                                                                     e.sqls.Add(.SaveSQL)
                                                                 End With
                                                             End If
                                                         Next
                                                     End Sub
    End Sub
End Class
