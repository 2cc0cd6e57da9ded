''' <summary>
''' Treats a car as an order item. It stores the promotional actions chosen for each order entry in
''' that entry's XML data, recomputes the entry's discounted price from them, and draws a multi-line
''' description in a grid cell. The constructor subscribes to global stock-document and order
''' events. On those events it appends SQL to the caller's batch that updates the car's row in the
''' Autos table: the acceptance price and document GUID, then sale links, total discount,
''' reimbursement and money records, and the undo handlers reverse them by GUID. Before an order
''' completes, it checks quantities, open work orders by VIN and the car's sold or accepted state,
''' and cancels the event on any failure.
''' </summary>
Public Class GoodAutomobile
    Inherits Good

    ''' <summary>
    ''' Wraps one OrderEntry and keeps per-action data as child elements named "act" plus the action
    ''' id under data/autoactions. The element's presence means the action is selected, its inner
    ''' text holds the action parameter, and its attributes hold a comment and a return amount.
    ''' </summary>
    Public Class ActionData
        Private ReadOnly c_ore As OrderEntry

        Public ReadOnly Property Entry As OrderEntry
            Get
                Return c_ore
            End Get
        End Property

        ''' <summary>
        ''' Creates the autoactions container when it is absent, so every later Root lookup finds
        ''' it. This relies on the entry's data element already existing. The entry reference is
        ''' only stored, never reassigned.
        ''' </summary>
        Public Sub New(ByRef ore As OrderEntry)
            c_ore = ore
            If (Root Is Nothing) Then
                c_ore.Ex("data").AppendChild(c_ore.Ex.CreateElement("autoactions"))
            End If

        End Sub

        ''' <summary>
        ''' Looked up on every access instead of cached, so it always reflects the entry's current
        ''' XML.
        ''' </summary>
        Private ReadOnly Property Root As System.Xml.XmlElement
            Get
                Return c_ore.Ex("data")("autoactions")
            End Get
        End Property
        ''' <summary>
        ''' Selection is only the presence of the element, e.g. id 7 checks for a child named act7.
        ''' </summary>
        Public Function IsSelected(ByVal id As Integer) As Boolean
            Return (Not (Root("act" & id) Is Nothing))
        End Function

        ''' <summary>
        ''' Removing an action that is not selected does nothing.
        ''' </summary>
        Public Sub RemoveAction(ByVal id As Integer)
            If IsSelected(id) Then
                Root.RemoveChild(Root("act" & id))
            End If
        End Sub

        ''' <summary>
        ''' Returns Nothing for an unselected action, but an empty string for a selected action that
        ''' has no comment attribute.
        ''' </summary>
        Public Function GetComment(ByVal id As Integer) As String
            If IsSelected(id) Then
                Return Root("act" & id).GetAttribute("comment")
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' The comment is kept only for an action that is already selected, so AddAction must run
        ''' first or the value is silently dropped.
        ''' </summary>
        Public Sub AddComment(ByVal id As Integer, ByVal data As String)
            If IsSelected(id) Then
                Root("act" & id).SetAttribute("comment", data)
            End If
        End Sub

        ''' <summary>
        ''' An unselected action and a missing attribute both give 0. Val reads a period as the
        ''' decimal separator in every culture, which matches the invariant text AddReturn writes,
        ''' e.g. "12.5" gives 12.5.
        ''' </summary>
        Public Function GetReturn(ByVal id As Integer) As Double
            If IsSelected(id) Then
                If (Root("act" & id).GetAttribute("return") = "") Then
                    Return 0
                Else
                    Return Val(Root("act" & id).GetAttribute("return"))
                End If
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' Writing with the invariant culture lets GetReturn's Val read the value back, e.g.
        ''' 1500.75 is stored as "1500.75" rather than "1500,75".
        ''' </summary>
        Public Sub AddReturn(ByVal id As Integer, ByVal data As Double)
            If IsSelected(id) Then
                Root("act" & id).SetAttribute("return", data.ToString(System.Globalization.CultureInfo.InvariantCulture))
            End If
        End Sub
        ''' <summary>
        ''' For a new id this creates the element and its actionid attribute, then calls itself
        ''' once. The second call finds the action selected and sets the parameter, so the recursion
        ''' is only one level deep.
        ''' </summary>
        Public Sub AddAction(ByVal id As Integer, ByVal param As Double)
            If IsSelected(id) Then
                ' The Double becomes text through the current culture, and GetAction converts it
                ' back the same way, unlike the invariant return attribute.
                Root("act" & id).InnerText = param
            Else
                Root.AppendChild(Root.OwnerDocument.CreateElement("act" & id))
                Root("act" & id).SetAttribute("actionid", id)
                AddAction(id, param)
            End If
        End Sub
        ''' <summary>
        ''' An unselected action returns 0, which cannot be told apart from a selected action whose
        ''' parameter is 0.
        ''' </summary>
        Public Function GetAction(ByVal id As Integer) As Double

            If IsSelected(id) Then
                Return CType(Root("act" & id).InnerText, Double)
            Else
                Return 0
            End If
        End Function


    End Class
    Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' The event handlers compare this value with each line's GoodData.Type to pick out car lines
    ''' in mixed documents.
    ''' </summary>
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 4
        End Get
    End Property
    Public Overrides ReadOnly Property ShowCode As Boolean
        Get
            Return (False)
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Автомобиль"
        End Get
    End Property


    Public Overrides ReadOnly Property NameEditMode As Good.NameEditModes
        Get
            Return NameEditModes.external
        End Get
    End Property

    ''' <summary>
    ''' The dialog's result is what decides whether the edit counts.
    ''' </summary>
    Public Overrides Function EditEntry(oe As OrderEntry) As Boolean
        Dim frm As New frmGoodAutoOrderEntry
        Return frm.Edit(oe)
    End Function

    ''' <summary>
    ''' Removing another entry has no effect on a car entry.
    ''' </summary>
    Public Overrides Sub RefreshByRemoved(this As OrderEntry, removed As OrderEntry)

    End Sub

    Public Overrides Function RemoveOrderEntry(oe As OrderEntry) As Boolean
        ' Only releases the reservation of a linked car. Removal is refused when the update fails.
        Dim AutoID As Integer = oe.GetEx("autoid", 0)
        ' An entry without a linked car has autoid 0, so there is no reservation to release.
        If (AutoID > 0) Then
            Session.Execute("update [dbo].[Autos] set [autoReserve] = null where [autoID] = " & AutoID, False, Nothing)
            ' Success is judged only by whether the session recorded an exception during the
            ' Execute call just before.
            If (Session.LastException Is Nothing) Then Return True
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Loads the car by autoid, then its equipment set, then the actions valid on the parent
    ''' order's date for that model, equipment set and year. It adds up the discounts of the
    ''' selected actions and sets DiscountedPrice to SalePrice minus that total. Example: SalePrice
    ''' 1,000,000 with selected discounts of 30,000 and 20,000 gives 950,000, and autoactionname
    ''' lists both titles, each with its amount in the current culture's currency format.
    ''' </summary>
    Public Overrides Sub RefreshChanged(changed As OrderEntry)
        Dim a As New Autos(CType(changed.GetEx("autoid", 0), Integer), Nothing)
        Dim c As New AutoComplects(a.Complect, Nothing)
        Dim acts As Collection = AutoActions.GetActions(changed.Parent.Date, c.Model, c.ID, a.Year)
        ' Creating ActionData here also makes sure the autoactions node exists on the entry.
        Dim acta As New ActionData(changed)
        Dim sum As Double = 0
        Dim s As String = ""
        For Each act As AutoActions In acts
            If acta.IsSelected(act.ID) Then
                Dim s1 As Double = act.GetDiscount(acta)
                sum += s1
                s = s & If(s = "", "", ", ") & act.Title & " (" & FormatCurrency(s1, 2) & ")"
            End If
        Next
        changed.SetEx("autoactionname", s)
        changed.DiscountedPrice = changed.SalePrice - sum
    End Sub

    ''' <summary>
    ''' The before-complete subscription is an empty handler, so it never blocks completion.
    ''' </summary>
    Private Sub CreateWaredocumentHandlers()
        AddHandler GlobalEvents.WareDocumentBeforeComplete, Sub(ByRef e As GlobalEvents.WareDocumentEventArgs)
                                                            End Sub
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf WareDocumentCompleteAccept
        AddHandler GlobalEvents.WareDocumentBeforeUnComplete, AddressOf WareDocumentBeforeUncomplete
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf WareDocumentUnCompleteAccept
    End Sub

    ''' <summary>
    ''' Each construction adds a fresh set of subscriptions to the global events.
    ''' </summary>
    Public Sub New()
        CreateWaredocumentHandlers()
        CreateOrdersHandlers()
    End Sub

    ''' <summary>
    ''' One bold font is used both to measure and to draw the title, so the measured height matches
    ''' the drawn text.
    ''' </summary>
    Private ReadOnly c_titlefont As New Font("Tahoma", 8, System.Drawing.FontStyle.Bold)

    ''' <summary>
    ''' Measures at width ew - 4 to match the 2-pixel side margins AddRender uses, and adds 1 pixel
    ''' of spacing. Empty text takes no height, and top is not used.
    ''' </summary>
    Private Function GetHeight(ew As Integer, g As System.Drawing.Graphics, text As String, f As Font, top As Integer) As Integer

        If (text = "") Then Return 0
        Return GraphicsServices.GetStringHeight(text, g, f, ew - 4) + 1
    End Function
    ''' <summary>
    ''' Must match Render line by line: the same fields, order, prefixes and fonts. Otherwise rows
    ''' clip or leave gaps. Height starts at 2 and gets 2 of bottom padding; e.g. a 14-pixel title
    ''' and a 13-pixel VIN line give 2 + 15 + 14 + 2 = 33.
    ''' </summary>
    Public Overrides Function GetRenderHeight(ew As Integer, g As System.Drawing.Graphics, oe As OrderEntry, deffont As Font) As Integer


        Dim h As Integer = 2

        h += GetHeight(ew, g, oe.GetEx("title", ""), c_titlefont, h)
        Dim VIN As String = oe.GetEx("VIN", "")
        If (VIN <> "") Then
            VIN = soldaro.pos.AutomobileServices.VINView(VIN)
            h += GetHeight(ew, g, "VIN: " & VIN, deffont, h)
        End If
        Dim engine As String = oe.GetEx("engine", "")
        If (engine <> "") Then
            h += GetHeight(ew, g, "Двигатель: " & engine, deffont, h)
        End If
        Dim color As String = oe.GetEx("color", "")
        If (color <> "") Then
            Dim s As String = "Цвет: " & color
            ' The colour surcharge appears only when it parses to a positive number; a missing
            ' value defaults to "0".
            If (CType(oe.GetEx("colorprice", "0"), Double)) > 0 Then
                s = s & " (+" & FormatCurrency(CType(oe.GetEx("colorprice", "0"), Double), 2) & ")"
            End If
            h += GetHeight(ew, g, s, deffont, h)
        End If
        Dim an As String = oe.GetEx("autoactionname", "")
        If (an <> "") Then
            h += GetHeight(ew, g, "Акция: " & an, deffont, h)
        End If

        Return h + 2
    End Function

    ''' <summary>
    ''' Draws at x = 2 in a rectangle 4 pixels narrower than the cell, using the cell's font unless
    ''' one is given. It returns the measured height plus 1, so the caller can move the next line
    ''' down.
    ''' </summary>
    Private Function AddRender(c As Xceed.Grid.Cell, g As System.Drawing.Graphics, text As String, p As System.Drawing.Brush, top As Integer, Optional fnt As Font = Nothing) As Integer
        If (text = "") Then Return 0

        g.DrawString(text, If(fnt Is Nothing, c.Font, fnt), p, New RectangleF(2, top, CType(c.Bounds.Width - 4, Single), CType(c.Bounds.Height, Single)))

        Return GraphicsServices.GetStringHeight(text, g, If(fnt Is Nothing, c.Font, fnt), c.Bounds.Width - 4) + 1
    End Function


    Public Overrides Sub Render(c As Xceed.Grid.Cell, g As System.Drawing.Graphics, oe As OrderEntry)
        Dim h As Integer = 2
        Dim selected As Boolean = False
        ' Text is drawn white only when visual styles are off and the row is selected but this
        ' cell is not the current one.
        If (Not Application.RenderWithVisualStyles) And ((Not c.IsCurrent) And CType(c.ParentRow, Xceed.Grid.Row).IsSelected) Then
            selected = True
        End If

        h += AddRender(c, g, oe.GetEx("title", ""), If(selected, System.Drawing.Brushes.White, System.Drawing.Brushes.Black), h, c_titlefont)

        Dim VIN As String = oe.GetEx("VIN", "")
        If (VIN <> "") Then
            VIN = soldaro.pos.AutomobileServices.VINView(VIN)
            h += AddRender(c, g, "VIN: " & VIN, If(selected, System.Drawing.Brushes.White, System.Drawing.Brushes.DimGray), h)
        End If
        Dim engine As String = oe.GetEx("engine", "")
        If (engine <> "") Then
            h += AddRender(c, g, "Двигатель: " & engine, If(selected, System.Drawing.Brushes.White, System.Drawing.Brushes.DimGray), h)
        End If
        Dim color As String = oe.GetEx("color", "")
        If (color <> "") Then
            Dim s As String = "Цвет: " & color
            If (CType(oe.GetEx("colorprice", "0"), Double)) > 0 Then
                s = s & " (+" & FormatCurrency(CType(oe.GetEx("colorprice", "0"), Double), 2) & ")"
            End If
            h += AddRender(c, g, s, If(selected, System.Drawing.Brushes.White, System.Drawing.Brushes.DimGray), h)
        End If
        Dim an As String = oe.GetEx("autoactionname", "")
        If (an <> "") Then
            h += AddRender(c, g, "Акция: " & an, If(selected, System.Drawing.Brushes.White, System.Drawing.Brushes.RoyalBlue), h)
        End If
    End Sub


    Private Sub CreateOrdersHandlers()

        AddHandler GlobalEvents.OrderBeforeCompleted, AddressOf OrderBeforeCompleted
        AddHandler GlobalEvents.OrderCompleteAccept, AddressOf OrderCompleteAccept
        AddHandler GlobalEvents.OrderUnCompleteAccept, AddressOf OrderUncompleteAccept
    End Sub


    ''' <summary>
    ''' For each car line, queues an update that records the line price and links the car to this
    ''' document's GUID. That link is what the order checks treat as "accepted".
    ''' </summary>
    Private Sub WareDocumentCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)

        Dim autoids As String = ""
        For Each wdw As WareDocumentsEntry In e.document.Items
            If (wdw.GoodData.Type = ID) Then
                Dim sc As New soldaro.services.SQL.classSQLCollection

                With sc
                    .Add("autoPrice", wdw.Price, False)
                    .Add("autoAcceptLink", e.document.GUID, False)
                End With

                e.sql.Add("update [dbo].[Autos] " & sc.UpdateData() & " where [autoID] = " & wdw.ExGet("autoid", 0))

            End If
        Next

    End Sub


    ''' <summary>
    ''' Cancels undoing the document when any car line has a quantity other than 1, adding one
    ''' message per offending line.
    ''' </summary>
    Private Sub WareDocumentBeforeUncomplete(ByRef e As GlobalEvents.WareDocumentEventArgs)
        Dim autoids As String = ""
        Dim haveAutomobiles As Boolean = False
        For Each wdw As WareDocumentsEntry In e.document.Items
            If (wdw.GoodData.Type = ID) Then
                If (wdw.Count <> 1) Then
                    e.cancel = True
                    e.exceptions.Add(New Exception("Все автомобили должны быть в единственном количестве"))
                End If

                autoids = autoids & If(autoids = "", "", ",") & wdw.ExGet("autoid", 0)

                haveAutomobiles = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the acceptance link by this document's GUID rather than by car id, and only when the
    ''' document holds at least one car line.
    ''' </summary>
    Private Sub WareDocumentUnCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        Dim autoids As String = ""
        For Each wdw As WareDocumentsEntry In e.document.Items
            If (wdw.GoodData.Type = ID) Then
                autoids = autoids & If(autoids = "", "", ", ") & wdw.ExGet("autoid", 0)


            End If
        Next

        If (autoids <> "") Then
            e.sql.Add("update [dbo].[Autos] set [autoAcceptLink] = NULL where [autoAcceptLink]='" & e.document.GUID.ToString & "'")
        End If
    End Sub

    ''' <summary>
    ''' Validates every car line before the order completes. Each quantity must be 1, the VIN must
    ''' have no open work order, and the cars must be accepted into stock but not yet sold.
    ''' </summary>
    Private Sub OrderBeforeCompleted(ByRef e As GlobalEvents.OrderEventArgs)
        Dim autoids As String = ""
        For Each ore As OrderEntry In e.ord.Items
            If (ore.GoodData.Type = ID) Then
                If (ore.Count <> 1) Then
                    e.cancel = True
                    e.exceptions.Add(New Exception("Все автомобили должны быть в единственном количестве"))
                End If
                autoids = autoids & If(autoids = "", "", ",") & ore.GetEx("autoid", 0)
                ' exs is the same list as e.exceptions, so the reader callback reports each open
                ' work order straight to the event.
                Dim exs As List(Of Exception) = e.exceptions
                ' Single quotes in the VIN are doubled before going into the query text, and the
                ' query's timeout is 60.
                Session.ExecuteReader(String.Format("exec dbo.naryad_checkvin '{0}'", Replace(ore.GetEx("VIN", ""), "'", "''")),
                                      Sub(r As soldaro.services.Session.ReaderArgs)
                                          While r.Read()
                                              exs.Add(New Exception(String.Format("Имеется незакрытый наряд №{0} (мастер {1}) необходимо провести или аннулировать наряд перед проведением автомобиля", r.Values("wknID"), r.Values("mngName"))))
                                          End While
                                      End Sub, 60)
                ' Because exs is the event's list, any earlier message, such as a quantity error,
                ' also makes this cancel.
                If (exs.Count > 0) Then e.cancel = True
            End If
        Next

        ' autoids is a comma-separated list of integers, so it can go straight into the IN clause.
        If (autoids <> "") Then
            If (Session.ExecuteScalar("select count(*) from [dbo].[Autos] where [autoID] in (" & autoids & ") and [autoSaleLink] is not null", False, Nothing) > 0) Then
                e.cancel = True
                e.exceptions.Add(New Exception("В документе присутствуют автомобили, которые были реализованы ранее"))

            End If
            If (Session.ExecuteScalar("select count(*) from [dbo].[Autos] where [autoID] in (" & autoids & ") and [autoAcceptLink] is null", False, Nothing) > 0) Then
                e.cancel = True
                e.exceptions.Add(New Exception("В документе присутствуют автомобили, которые еще не оприходованы"))

            End If
        End If
    End Sub

    ''' <summary>
    ''' For each car line, the discounts of the selected actions are summed into sum. Selected
    ''' actions with a reimbursement contract also queue a money record and add to ret. Finally, a
    ''' row update stores the sale prices, the links to the entry, sum and ret, and clears the
    ''' reservation.
    ''' </summary>
    Private Sub OrderCompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)
        For Each ore As OrderEntry In e.order.Items
            If (ore.GoodData.Type = ID) Then
                Dim aid As New Autos(CType(ore.GetEx("autoid", 0), Integer), Nothing)
                Dim ac As New AutoComplects(aid.Complect, Nothing)
                Dim acts As Collection = AutoActions.GetActions(e.order.Date, ac.Model, ac.ID, aid.Year)
                Dim acta As New ActionData(ore)
                Dim sum As Double = 0
                Dim ret As Double = 0

                For Each act As AutoActions In acts
                    If acta.IsSelected(act.ID) Then
                        sum += act.GetDiscount(acta)
                    End If
                    If ((act.RetContract > 0) And (acta.IsSelected(act.ID))) Then
                        Dim m As New MoneyIO(0, Nothing)
                        With m
                            .Link = ore.GUID
                            ' The record's sum is negative while ret grows by its absolute value,
                            ' e.g. a return of 25,000 gives Sum -25,000 and ret +25,000.
                            .Sum = -act.GetReturnSum(acta)
                            Dim cr = e.order.GetEx("creditKD", "")
                            Dim vcl As New Client(e.order.Getter, Nothing)
                            ret += Math.Abs(.Sum)
                            .Contract = act.RetContract
                            .State = MoneyIO.States.Failed
                            .IsInput = True
                            .Devision = e.order.Devision
                            ' The description combines the order id, the optional credit contract
                            ' number, the entry name and the client's name.
                            .Description = "Возмещение скидки (реализ. " & e.order.ID & If(cr <> "", ", кредитный договор " & cr, "") & ") " & ore.Name & " (" & vcl.Name & ")"
                            .Date = e.order.Date
                            .PayDate = e.order.Date
                            e.sqls.Add(.ScriptInsert())

                        End With
                    End If
                Next
                Dim s2 As New soldaro.services.SQL.classSQLCollection
                With s2
                    .Add("autoSalePrice", ore.SalePrice, False)
                    .Add("autoPayPrice", ore.PayPrice, False)
                    .Add("autoSaleLink", ore.GUID, False)
                    .Add("autoSaleEntry", ore.ID, False)
                    .Add("autoDrop", sum, False)
                    .Add("autoReturn", ret, False)
                    ' Passing Nothing clears the reservation that OrderUncompleteAccept sets when
                    ' a sale is undone.
                    .Add("[autoReserve]", Nothing, False)
                End With
                e.sqls.Add("update [dbo].[Autos] " & s2.UpdateData() & " where [autoID] = " & ore.GetEx("autoid", 0))

            End If
        Next
    End Sub

    ''' <summary>
    ''' Reverses OrderCompleteAccept for each car line. Rows are matched by the entry GUID stored as
    ''' the sale link, and the money records inserted with that GUID as their link are deleted.
    ''' </summary>
    Private Sub OrderUncompleteAccept(ByRef e As GlobalEvents.OrderCompleteAcceptEventArgs)

        For Each ore As OrderEntry In e.order.Items
            If (ore.GoodData.Type = ID) Then
                ' The reservation goes back to this order's id, so the car stays held by the order
                ' until RemoveOrderEntry releases it.
                e.sqls.Add("update [dbo].[Autos] set autoReserve = " & e.order.ID & ", [autoSaleLink] = NULL, autoSaleEntry = NULL, autoSalePrice = NULL, autoPayPrice = NULL, autoDrop = 0, autoReturn = 0  where [autoSaleLink]='" & ore.GUID.ToString & "'")
                e.sqls.Add("delete from [dbo].[MoneyIO] where [pioLink] = '" & ore.GUID.ToString & "'")
            End If
        Next

    End Sub
End Class
