Imports System.Xml
Imports System.Data.SqlClient
Imports System.Collections.Specialized

''' <summary>
''' One row of the Orders table (a realisation) with its entries (OrderEntry) and discounts
''' (OrderDiscounts). Posting and unposting belong to its OrderType (GetDefinition).
''' </summary>
Public Class Order
    Public Enum OrderType
        standart = 0
        quicksale = 1
        recall = 2
    End Enum
    Public Enum AcutalizeResult
        nochange
        changedprice
        haserror
    End Enum

    ''' <summary>
    ''' Shared by the checks and the OnInclude handlers of one inclusion. Any of them may clear
    ''' allow and add to errors. Handlers may also add statements to sqls, which IncludeTo runs
    ''' before its own.
    ''' </summary>
    Public Class IncludeArgs
        Public destination As Order
        Public order As Order
        Public cont As Contract
        Public sqls As New StringCollection
        Public allow As Boolean = True
        Public errors As New List(Of Exception)
    End Class

    ''' <summary>
    ''' Shared, so its handlers see the inclusion of every order.
    ''' </summary>
    Public Shared Event OnInclude(e As IncludeArgs)
    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)
    Public Event OnBeforeSave(s As Order)
    Public Event OnItemAdded(oe As OrderEntry)
    Public Event OnItemChanged(oe As OrderEntry)
    Public Event OnItemRemoved(oe As OrderEntry)
    Public Event OnOrderItemsRefill(s As Order)
    Public Event SumChanged(sender As Order)
    Public Event DiscountsRecalculated()
    Public Event OnOrderCompleteChanged()

    Private c_IsNew As Boolean
    ''' <summary>
    ''' Set by SetEx and cleared by loading or saving. Changed also counts changed entries.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' Nesting depth of BeginBatch. While it is above zero, ItemsChanged postpones the discount
    ''' recount.
    ''' </summary>
    Private c_batch As Integer
    ''' <summary>
    ''' Entries keyed by their oreID as text. AddItem, FillItems and RemoveItem rely on that key.
    ''' </summary>
    Private c_items As New Collection
    Private c_filled As Boolean
    Private c_discounts As New List(Of OrderDiscounts)
    ''' <summary>
    ''' Set only from ordCompleted when the row is loaded; nothing in this class posts the order.
    ''' </summary>
    Private c_completed As Date = Nothing

    Public Property ID As Integer
    Public Property GUID As Guid = Guid.NewGuid()
    Public Property [Date] As Date = Now
    Public Property Type As Integer
    Public Property Contract As Integer
    Public Property Client As Integer
    Public Property Getter As Integer
    Public Property Card As Integer
    Public Property Car As Integer
    Public Property Devision As Integer = DevisionServices.CurrentDevision.ID
    Public Property Comment As String = ""
    Public Property FirstComplete As Date = Nothing
    Public Property LockLevel As Integer
    Public Property IncludedIn As Integer
    Public Property IncludedSumm As Double
    Public Property CachedSumm As Double
    Public Property IsDeleted As Boolean
    Public Property Reserved As Date = Nothing
    Public Property IsProtected As Boolean
    Public Property OrderCreated As Date = Now
    ''' <summary>
    ''' Nothing until a constructor or Load sets it. Every path through the constructors leaves a
    ''' document with a &lt;data&gt; root.
    ''' </summary>
    Public Property Ex As XmlDocument
    ''' <summary>
    ''' The ordSaveVersion read with the header. ActualizePrices updates the sum only while the
    ''' stored version still equals it.
    ''' </summary>
    Private c_saveversion As Integer

    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property Changed As Boolean
        Get
            Return c_Changed OrElse Entries.Any(Function(i) i.Changed)
        End Get
    End Property
    Public ReadOnly Property Completed As Boolean
        Get
            Return c_completed <> Nothing
        End Get
    End Property
    Public ReadOnly Property CompleteDate As Date
        Get
            Return c_completed
        End Get
    End Property
    Public ReadOnly Property Locked As Boolean
        Get
            Return LockLevel > 0
        End Get
    End Property
    Public ReadOnly Property IsIncluded As Boolean
        Get
            Return IncludedIn > 0
        End Get
    End Property
    Public ReadOnly Property IsReserved As Boolean
        Get
            Return Reserved <> Nothing
        End Get
    End Property
    Public ReadOnly Property Num As Integer
        Get
            Return ID
        End Get
    End Property
    ' <summary>The entries keyed by their ID as text; a saved order's are read on first use.</summary>
    Public ReadOnly Property Items As Collection
        Get
            ' Items are read lazily, once, and only for a saved order whose collection is empty.
            If Not c_filled AndAlso Not IsNew AndAlso c_items.Count = 0 Then FillItems()
            Return c_items
        End Get
    End Property
    ''' <summary>
    ''' Entries reads c_items directly and never calls FillItems. Sums and checks built on it cover
    ''' only the entries already loaded.
    ''' </summary>
    Private ReadOnly Property Entries As IEnumerable(Of OrderEntry)
        Get
            Return c_items.Cast(Of OrderEntry)()
        End Get
    End Property
    Public ReadOnly Property Discounts As List(Of OrderDiscounts)
        Get
            Return c_discounts
        End Get
    End Property
    ''' <summary>Prices of an order linked to an invoice stay as invoiced.</summary>
    Public ReadOnly Property PriceIsFixedByInvoice As Boolean
        Get
            ' True only when the stored text is exactly "True".
            Return GetEx("fixedbyinvoice", "False") = "True"
        End Get
    End Property

    Public Sub New(reader As SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            Ex = New XmlDocument : Ex.LoadXml("<data />")
        Else
            Load("ordID = " & id, connection)
        End If
    End Sub
    Public Sub New(id As Guid, Optional connection As SqlConnection = Nothing)
        If id = Guid.Empty Then
            c_IsNew = True
            Ex = New XmlDocument : Ex.LoadXml("<data />")
        Else
            Load("ordGUID = '" & id.ToString & "'", connection)
        End If
    End Sub

    Private Sub Load(where As String, connection As SqlConnection)
        Dim r As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Orders] WHERE " & where, False, connection)
        ' When no row is found, c_IsNew becomes (ID = 0). A fresh object therefore turns into a
        ' new order, while an object that already had an ID stays marked as saved.
        If r IsNot Nothing AndAlso r.Read Then LoadInfo(r) Else c_IsNew = ID = 0
        If r IsNot Nothing Then r.Close()
        If Ex Is Nothing Then Ex = New XmlDocument : Ex.LoadXml("<data />")
    End Sub

    Private Shared Function Nz(v As Object, def As Object) As Object
        Return If(IsDBNull(v) OrElse v Is Nothing, def, v)
    End Function

    Private Sub LoadInfo(r As SessionReader)
        ' The old state is captured before the fields are overwritten, so OnOrderCompleteChanged
        ' fires only when a load, including QuickReload, changes the completed state.
        Dim wasCompleted As Boolean = Completed
        ID = r("ordID")
        GUID = r("ordGUID")
        [Date] = r("ordDate")
        Type = Nz(r("ordType"), 0)
        Contract = Nz(r("ordContract"), 0)
        Client = Nz(r("ordClient"), 0)
        Getter = Nz(r("ordGetter"), 0)
        Card = Nz(r("ordCard"), 0)
        Car = Nz(r("ordCar"), 0)
        Devision = Nz(r("ordDevision"), 0)
        Comment = Nz(r("ordComment"), "")
        c_completed = Nz(r("ordCompleted"), Nothing)
        FirstComplete = Nz(r("ordFirstComplete"), Nothing)
        LockLevel = Nz(r("ordLockLevel"), 0)
        IncludedIn = Nz(r("ordIncluded"), 0)
        IncludedSumm = Nz(r("ordIncludedSumm"), 0)
        CachedSumm = Nz(r("ordSumm"), 0)
        ' Any value in ordDeleted marks the order deleted.
        IsDeleted = Not IsDBNull(r("ordDeleted"))
        Reserved = Nz(r("ordReserved"), Nothing)
        IsProtected = Nz(r("ordProtected"), False)
        ' A null creation time falls back to the order date just read.
        OrderCreated = Nz(r("ordCreated"), [Date])
        c_saveversion = Nz(r("ordSaveVersion"), 0)
        Ex = New XmlDocument
        Ex.LoadXml(Nz(r("ordEx"), "<data />"))
        c_IsNew = False
        c_Changed = False
        If wasCompleted <> Completed Then RaiseEvent OnOrderCompleteChanged()
    End Sub

    ''' <summary>Rereads the header only; the items stay as loaded.</summary>
    Public Sub QuickReload()
        If IsNew Then Return
        Load("ordID = " & ID, Nothing)
    End Sub

    Public Sub OpenMe()
        Dim ot As soldaro.shop.OrderType = GetDefinition()
        If ot IsNot Nothing Then ot.OpenOrder(Me)
    End Sub

    Public Function GetDefinition() As soldaro.shop.OrderType
        For Each ot As soldaro.shop.OrderType In Program.OrderTypes
            If ot.ID = Type Then Return ot
        Next
        Return Nothing
    End Function

    Public Sub SetEx(name As String, value As String)
        If Ex("data")(name) Is Nothing Then Ex("data").AppendChild(Ex.CreateElement(name))
        Ex("data")(name).InnerText = value
        c_Changed = True
    End Sub
    Public Function GetEx(name As String, Optional def As String = "") As String
        If Ex("data")(name) Is Nothing Then Return def
        Return Ex("data")(name).InnerText
    End Function

    Public Function GetSumm() As Double
        ' The sum is rounded away from zero: a total of 0.125 gives 0.13.
        Return Math.Round(Entries.Sum(Function(i) i.Sum), 2, MidpointRounding.AwayFromZero)
    End Function
    Public Function GetNalogSumm() As Double
        Return Math.Round(Entries.Sum(Function(i) i.NalogSumm), 2, MidpointRounding.AwayFromZero)
    End Function
    ''' <summary>What the client pays: the sum less the part already covered by included orders.</summary>
    Public Function GetOrderPayment() As Double
        ' A sum of 1500.00 with 400.50 already covered by included orders gives 1099.5.
        Return Math.Round(GetSumm() - IncludedSumm, 2, MidpointRounding.AwayFromZero)
    End Function

    Public Function SaveSQL() As String
        Dim v As New soldaro.services.SQL.classSQLCollection
        With v
            .Add("ordGUID", GUID)
            .Add("ordDate", [Date])
            .Add("ordType", Type)
            .Add("ordContract", Contract)
            .Add("ordClient", Client)
            .Add("ordGetter", Getter)
            .Add("ordCard", Card)
            .Add("ordCar", Car)
            .Add("ordDevision", Devision)
            .Add("ordComment", Comment)
            .Add("ordIncludedSumm", Math.Round(IncludedSumm, 2))
            .Add("ordSumm", GetSumm())
            .Add("ordEx", Ex.InnerXml)
            ' For an existing row, every save sets ordSaveVersion + 1, which advances the version
            ' that ActualizePrices checks.
            If Not c_IsNew Then .Add("ordSaveVersion", "ordSaveVersion + 1", True)
        End With
        ' The insert and "select @@identity" run as one batch, so Save receives the new ordID as
        ' the scalar.
        If c_IsNew Then Return "INSERT INTO [Orders] " & v.InsertData() & vbNewLine & "select @@identity"
        Return "UPDATE [Orders] " & v.UpdateData() & " WHERE ordID = " & ID
    End Function

    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        ' Raised before the statement is built, so handlers can still change fields that will be
        ' stored.
        RaiseEvent OnBeforeSave(Me)
        If c_IsNew Then
            Dim nid = Program.Session.ExecuteScalar(SaveSQL(), False, connection)
            If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
            ID = CInt(nid)
            c_IsNew = False
            c_Changed = False
            ' After the insert, each entry gets the new order ID and the new or changed ones are
            ' saved. Their results are not checked.
            For Each oe As OrderEntry In c_items
                oe.Order = ID
                If oe.Changed OrElse oe.IsNew Then oe.Save(connection)
            Next
            RaiseEvent Created(Me)
            Return True
        End If
        Program.Session.Execute(SaveSQL(), False, connection)
        If Program.Session.LastException IsNot Nothing Then Return False
        ' CachedSumm is refreshed only after an update; after an insert it keeps its old value.
        CachedSumm = GetSumm()
        c_Changed = False
        RaiseEvent Saved(Me)
        Return True
    End Function

    Public Function FillItems() As Boolean
        ' Set before reading, so calling Items from an OnOrderItemsRefill handler does not start
        ' another fill.
        c_filled = True
        c_items.Clear()
        If IsNew Then Return True
        Dim ok As Boolean = True
        ' Entries are added in oreID order under their ID as text. Each gets this order as Parent.
        Program.Session.ExecuteReader("SELECT * FROM interf_OrderEntry2 WHERE oreOrder = " & ID & " ORDER BY oreID",
                                      Sub(r As soldaro.services.Session.ReaderArgs)
                                          While r.Read
                                              Dim oe As New OrderEntry(r) With {.Parent = Me}
                                                  c_items.Add(oe, CStr(oe.ID))
                                          End While
                                      End Sub, 60)
        ok = Program.Session.LastException Is Nothing
        ' Each line's discount shares, which its pay price and sum subtract.
        Dim d As SessionReader = Program.Session.QueryReader("select * from [OrderDiscountsEntrys] where odeEntry in (select oreID from [OrderEntry] where oreOrder = @p0)", ID)
        ' Each discount share is attached to its entry by looking up odeEntry as the collection
        ' key.
        While d.Read : CType(c_items(CStr(d("odeEntry"))), OrderEntry).Discounts.Add(New OrderDiscountsEntrys(d)) : End While
        d.Close()
        RaiseEvent OnOrderItemsRefill(Me)
        Return ok
    End Function

    Public Function FillDiscounts() As Boolean
        c_discounts.Clear()
        If IsNew Then Return True
        Dim r As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [OrderDiscounts] WHERE ordisOrder = " & ID, False, Nothing)
        If r Is Nothing Then Return False
        While r.Read
            c_discounts.Add(New OrderDiscounts(r))
        End While
        r.Close()
        Return True
    End Function

    Public Function Clear() As Boolean
        ' Discount shares are deleted before the entries they point to, in one batch. The
        ' OrderDiscounts rows of the order are not touched.
        Program.Session.Execute("delete from [OrderDiscountsEntrys] where odeEntry in (select oreID from [OrderEntry] where oreOrder = " & ID & ")" & vbNewLine &
                                "delete from [OrderEntry] where oreOrder = " & ID, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then Return False
        c_items.Clear()
        RaiseEvent OnOrderItemsRefill(Me)
        RaiseEvent SumChanged(Me)
        Return True
    End Function

    Private Function GoodTypeOf(oe As OrderEntry) As Good
        If oe.GoodData Is Nothing OrElse Not Program.GoodTypes.Contains(CStr(oe.GoodData.Type)) Then Return Nothing
        Return Program.GoodTypes(CStr(oe.GoodData.Type))
    End Function

    ''' <summary>
    ''' A locked, deleted or protected order allows no change. A completed one allows change only
    ''' for lines whose good type sets EditInCompletedOrder, so a line of unknown type cannot change
    ''' once the order is completed.
    ''' </summary>
    Private Function Editable(oe As OrderEntry) As Boolean
        If Locked OrElse IsDeleted OrElse IsProtected Then Return False
        If Completed Then
            Dim gt = GoodTypeOf(oe)
            Return gt IsNot Nothing AndAlso gt.EditInCompletedOrder
        End If
        Return True
    End Function

    Public Function CanAddItem(oe As OrderEntry) As Boolean
        If Not Editable(oe) Then Return False
        Dim gt = GoodTypeOf(oe)
        ' A line of unknown good type may be added whenever the order is editable.
        Return gt Is Nothing OrElse gt.CanAddToo(Me)
    End Function
    Public Function CanChangeItem(oe As OrderEntry) As Boolean
        Return Editable(oe) AndAlso oe.Locked = 0
    End Function
    Public Function CanRemoveItem(oe As OrderEntry) As Boolean
        Return Editable(oe) AndAlso oe.Locked = 0
    End Function

    Public Function AddItem(oe As OrderEntry) As Boolean
        ' A new order is saved first so that the entry can be stored with a real order ID.
        If c_IsNew AndAlso Not Save() Then Return False
        oe.Order = ID
        oe.Parent = Me
        ' An entry without its own division takes the order's.
        If oe.Devision = 0 Then oe.Devision = Devision
        If Not oe.Save() Then Return False
        ' The entry joins the collection only after its own save, so its key is the ID from the
        ' database.
        c_items.Add(oe, CStr(oe.ID))
        RaiseEvent OnItemAdded(oe)
        ItemsChanged()
        Return True
    End Function

    Public Function ChangeItem(oe As OrderEntry) As Boolean
        If Not oe.Save() Then Return False
        ' Every other line's good type may adjust its line to the changed one, then the changed
        ' line's own type refreshes it.
        For Each i As OrderEntry In c_items
            Dim gt = GoodTypeOf(i)
            If i IsNot oe AndAlso gt IsNot Nothing Then gt.RefreshLinked(i, oe)
        Next
        Dim own = GoodTypeOf(oe)
        If own IsNot Nothing Then own.RefreshChanged(oe)
        RaiseEvent OnItemChanged(oe)
        ItemsChanged()
        Return True
    End Function

    Public Function RemoveItem(oe As OrderEntry) As Boolean
        ' The entry is removed from the database first. The loop then runs over a copy of the
        ' list, so the refresh handlers may change the collection.
        If Not oe.RemoveMe() Then Return False
        c_items.Remove(CStr(oe.ID))
        For Each i In Entries.ToList
            Dim gt = GoodTypeOf(i)
            If gt IsNot Nothing Then gt.RefreshByRemoved(i, oe)
        Next
        RaiseEvent OnItemRemoved(oe)
        ItemsChanged()
        Return True
    End Function

    ''' <summary>
    ''' Batches nest. The discount recount and SumChanged run once, when the outermost EndBatch
    ''' brings the depth back to zero.
    ''' </summary>
    Public Sub BeginBatch()
        c_batch += 1
    End Sub
    Public Sub EndBatch()
        ' EndBatch without a matching BeginBatch keeps the depth at zero and still triggers the
        ' recount.
        If c_batch > 0 Then c_batch -= 1
        If c_batch = 0 Then ItemsChanged()
    End Sub

    Private Sub ItemsChanged()
        If c_batch > 0 Then Return
        UpdateDiscounts(True)
        RaiseEvent SumChanged(Me)
    End Sub

    Public Function GetDiscount(id As Integer) As OrderDiscounts
        Return c_discounts.FirstOrDefault(Function(d) d.ID = id)
    End Function

    Public Function GetDiscountsEntrysByType(type As Integer) As List(Of OrderDiscountsEntrys)
        Dim ids = c_discounts.Where(Function(d) d.Type = type).Select(Function(d) d.ID).ToList
        ' Collects the discount shares, across all loaded lines, whose Parent is one of the order
        ' discounts of the given type.
        Return Entries.SelectMany(Function(i) i.Discounts).Where(Function(e) ids.Contains(e.Parent)).ToList
    End Function

    Public Sub AddDiscount(d As OrderDiscounts)
        ' The recount saves at once, so the new discount is stored with its shares.
        c_discounts.Add(d)
        UpdateDiscounts(True)
    End Sub

    Public Function RemoveDiscount(d As OrderDiscounts, update As Boolean) As Boolean
        ' Locked discounts cannot be removed. The shares are taken off the lines before the header
        ' row is deleted.
        If d.Locked Then Return False
        For Each i As OrderEntry In c_items
            i.RemoveDiscount(d)
        Next
        Program.Session.Execute("delete from [OrderDiscounts] where ordisID = " & d.ID, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then Return False
        c_discounts.Remove(d)
        ' With update False the caller can remove several discounts and recount once afterwards.
        If update Then UpdateDiscounts(True)
        Return True
    End Function

    ''' <summary>Lets every discount's type recount it from zero over the current items (and the listeners
    ''' their points); saving stores each line with its discount shares and points, and the order's sum.</summary>
    Public Sub UpdateDiscounts(save As Boolean)
        ' Discounts are handled in ascending Priority; one whose type has no definition counts as
        ' 0. Each discount's shares are stripped from all lines before its type recounts it, so
        ' every pass starts from zero. A discount is saved only when its type reports it updated.
        For Each d In c_discounts.OrderBy(Function(x) If(x.GetDefinition Is Nothing, 0, x.GetDefinition.Priority)).ToList
            Dim dt = d.GetDefinition
            For Each i As OrderEntry In c_items : i.RemoveDiscount(d) : Next
            If dt IsNot Nothing AndAlso dt.UpdateDiscount(Me, d) AndAlso save Then d.Save(Nothing)
        Next
        RaiseEvent DiscountsRecalculated()
        If save Then
            For Each i As OrderEntry In c_items
                ' Each line's shares are saved before the line itself, then the order's sum is
                ' written with a parameterised query.
                i.Discounts.ForEach(Sub(x) x.Save())
                i.Save()
            Next
            Program.Session.QueryExecute("update [Orders] set ordSumm = @p0 where ordID = @p1", GetSumm(), ID)
            CachedSumm = GetSumm()
        End If
    End Sub

    Private Function ActualPrice(c As Contract, oe As OrderEntry) As Double
        ' The contract's price for the good, rounded to two places away from zero.
        Return Math.Round(c.GetPrice(oe.GoodData.LowPrice, oe.GoodData.SalePrice, oe.GoodData.Type), 2, MidpointRounding.AwayFromZero)
    End Function
    Private Function PriceChecked(oe As OrderEntry) As Boolean
        ' Only goods with catalogue data are checked, and none at all when the order type sets
        ' DontCheckPrices.
        Return oe.GoodData IsNot Nothing AndAlso oe.EntryType = OrderEntry.EntryTypes.etGood AndAlso Not (GetDefinition() IsNot Nothing AndAlso GetDefinition().DontCheckPrices)
    End Function

    Public Function PricesIsActual() As Boolean
        ' An order whose prices were fixed by an invoice always counts as actual.
        If PriceIsFixedByInvoice Then Return True
        Dim c As New Contract(Contract, Nothing)
        Return Entries.Where(AddressOf PriceChecked).All(Function(i) Math.Round(i.Price, 2) = ActualPrice(c, i))
    End Function

    ''' <summary>Sets each good's price to what the order's contract gives now.</summary>
    Public Function RecalcPrices() As Boolean
        ' Every change goes through ChangeItem, so each line is saved and linked lines are
        ' refreshed. The batch makes the discount recount run once, at the end. Lines that cannot
        ' be changed keep their price.
        Dim c As New Contract(Contract, Nothing)
        Dim changedAny As Boolean = False
        BeginBatch()
        For Each i In Entries.Where(AddressOf PriceChecked).ToList
            Dim p = ActualPrice(c, i)
            If Math.Round(i.Price, 2) <> p AndAlso CanChangeItem(i) Then
                i.Price = p : i.DiscountedPrice = p
                If ChangeItem(i) Then changedAny = True
            End If
        Next
        EndBatch()
        Return changedAny
    End Function

    ''' <summary>
    ''' Unlike RecalcPrices, this checks no locks and raises no item events. The changed lines and
    ''' the order sum are written in one collection of statements.
    ''' </summary>
    Public Function ActualizePrices() As AcutalizeResult
        Dim c As New Contract(Contract, Nothing)
        Dim sqls As New StringCollection
        For Each i In Entries.Where(AddressOf PriceChecked)
            Dim p = ActualPrice(c, i)
            If Math.Round(i.Price, 2) <> p Then
                i.Price = p : i.DiscountedPrice = p
                sqls.Add(i.SaveSQL())
            End If
        Next
        If sqls.Count = 0 Then Return AcutalizeResult.nochange
        ' The sum is written with the invariant culture so that it has a decimal point. The WHERE
        ' on the read version means that, if another save advanced ordSaveVersion in the meantime,
        ' the statement matches no row and the stored sum stays.
        sqls.Add("update [Orders] set ordSumm = " & GetSumm().ToString(Globalization.CultureInfo.InvariantCulture) & ", ordSaveVersion = ordSaveVersion + 1 where ordID = " & ID & " and ordSaveVersion = " & c_saveversion)
        If Not Program.Session.ExecuteCollection(sqls) Then Return AcutalizeResult.haserror
        ' The header and items are read again, which replaces the entry objects held so far.
        QuickReload()
        FillItems()
        Return AcutalizeResult.changedprice
    End Function

    Public Function ProctectOrder(gui As Boolean) As Boolean
        Return SetProtected(True, gui)
    End Function
    Public Function UnProctectOrder(Optional gui As Boolean = True) As Boolean
        Return SetProtected(False, gui)
    End Function
    Private Function SetProtected(value As Boolean, gui As Boolean) As Boolean
        ' Protection changes also advance the save version.
        Program.Session.Execute("update [Orders] set ordProtected = " & If(value, 1, 0) & ", ordSaveVersion = ordSaveVersion + 1 where ordID = " & ID, False, Nothing)
        If Program.Session.LastException IsNot Nothing Then
            If gui Then UI.Error(Program.Session.LastException)
            Return False
        End If
        IsProtected = value
        Return True
    End Function

    ''' <summary>Holds the order for this workstation while it is open; Closed releases it.</summary>
    Public Sub Lock()
        ' Locks go by order ID, so a new order is neither locked nor released.
        If Not IsNew Then pos.Lock.LockIt(pos.Lock.LockObjectType.Orders, ID)
    End Sub
    Public Sub Closed()
        If Not IsNew Then pos.Lock.UnLock(pos.Lock.LockObjectType.Orders, ID)
    End Sub

    ''' <summary>Checks (and lets the handlers of OnInclude check) whether e.order may go into e.destination.</summary>
    Public Sub IncludeToBatch(e As IncludeArgs)
        ' e.order is set to this order so that the handlers know what is being included.
        e.order = Me
        If IsDeleted Then e.allow = False : e.errors.Add(New Exception("Реализация №" & ID & " удалена"))
        ' An order already included in this very destination passes. Every failed check adds its
        ' own error, so all of them can be shown together.
        If IsIncluded AndAlso IncludedIn <> e.destination.ID Then e.allow = False : e.errors.Add(New Exception("Реализация №" & ID & " уже вложена"))
        If e.destination.ID = ID Then e.allow = False : e.errors.Add(New Exception("Реализацию нельзя вложить в саму себя"))
        ' Handlers run only when the checks above allowed the inclusion.
        If e.allow Then RaiseEvent OnInclude(e)
    End Sub

    Public Function IncludeTo(destination As Integer, gui As Boolean) As Boolean
        Dim dest As New Order(destination, Nothing)
        Dim e As New IncludeArgs With {.destination = dest, .cont = New Contract(dest.Contract, Nothing)}
        IncludeToBatch(e)
        If Not e.allow Then
            If gui Then frmCompleteErrors.ShowErrors(e.errors)
            Return False
        End If
        ' The included order takes lock level 1 when the destination is locked, and 0 otherwise.
        e.sqls.Add("update [Orders] set ordIncluded = " & destination & ", ordLockLevel = " & If(dest.Locked, 1, 0) & " where ordID = " & ID)
        ' Recomputes the destination's covered sum from shop_OrderIncludedSumm, rounded to two
        ' places. It is 0 when the view has no row for the destination.
        e.sqls.Add("declare @summ money = 0 
                    select @summ = isnull(inc.incSumm, 0) from shop_OrderIncludedSumm inc where inc.incOrder = " & destination & "
                    update Orders set ordIncludedSumm = round(@summ, 2) where ordID = " & destination)
        ' The handlers' statements run first, then the two above, in one collection.
        If Not Program.Session.ExecuteCollection(e.sqls) Then Return False
        ' QuickReload picks up the new IncludedIn and LockLevel values.
        QuickReload()
        Return True
    End Function

    Public Function HaveOfficialDocuments() As Boolean
        Return HaveOfficialDocuments(ID)
    End Function
    Public Shared Function HaveOfficialDocuments(id As Integer) As Boolean
        Return HaveOfficialDocuments(CStr(id))
    End Function
    Public Shared Function HaveOfficialDocuments(ids As String) As Boolean
        Dim types = DocumentType.GetPrimayIDs()
        ' With no primary document types there is nothing to look for, so the query is skipped.
        If types = "" Then Return False
        ' ids is a comma-separated list of order IDs used directly in the IN clause.
        Return CInt(Program.Session.ExecuteScalar("select count(*) from [OrderDocumentLinks] l join [OrderDocuments] d on d.oddID = l.odlDocument where l.odlOrder in (" & ids & ") and d.oddType in (" & types & ")")) > 0
    End Function

    Public Shared Function HaveMarkedItems(ord As Order) As Boolean
        ' Checks only the entries already loaded into ord.
        Return ord.Entries.Any(Function(i) i.MarkID <> 0)
    End Function
    ''' <summary>Codes of the marked goods in the given orders, comma-separated ("" when none).</summary>
    Public Shared Function HaveMarkedItems(ids As String) As String
        Dim res As String = ""
        Dim r As SessionReader = Program.Session.ExecuteReader("select distinct oreCode from [OrderEntry] where oreOrder in (" & ids & ") and isnull(oreMarkID, 0) <> 0", False, Nothing)
        If r Is Nothing Then Return res
        While r.Read
            ' A run with codes 101 and 205 gives "101, 205".
            res &= If(res = "", "", ", ") & CStr(r("oreCode"))
        End While
        r.Close()
        Return res
    End Function
End Class
