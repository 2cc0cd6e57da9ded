Imports System.Net.Http
Imports System.Threading
Imports System.Threading.Tasks
Imports System.Web.Script.Serialization
Imports vm.catalog.shared
Imports vm.catalog.shared.Models
Imports vm.catalog.shared.Requests
Imports vm.catalog.shared.Responses

Namespace vm.catalogservice.client
    ''' <summary>The web catalogue service, at the address in the appSettings key "vm.catalog.server":
    ''' a request is POSTed as JSON to catalog/&lt;request type&gt;; the answer is {type, data}.</summary>
    Public NotInheritable Class API
        ''' <summary>
        ''' Read once from appSettings when the class is first used, and it may be replaced in code.
        ''' A missing or empty value makes every Execute report an error result instead of sending
        ''' anything.
        ''' </summary>
        Public Shared Property Server As String = System.Configuration.ConfigurationManager.AppSettings("vm.catalog.server")
        ''' <summary>
        ''' One HttpClient is shared by all requests of the process, so connections are reused
        ''' across calls.
        ''' </summary>
        Private Shared ReadOnly s_http As New HttpClient

        ''' <summary>
        ''' Posts the request and hands the outcome to callback once. Every failure other than
        ''' cancellation becomes a result carrying only the exception's message: no address, a
        ''' network error, a non-success status, unreadable JSON or a missing "type" key. An
        ''' OperationCanceledException passes the filter untouched, and so does the
        ''' TaskCanceledException that HttpClient raises on a cancelled token or a timeout. The
        ''' returned task then ends in that exception and callback is never called.
        ''' </summary>
        Public Shared Async Function Execute(request As Object, callback As Action(Of CatalogResult), token As CancellationToken) As Task
            Dim result As CatalogResult
            Try
                If String.IsNullOrEmpty(Server) Then Throw New InvalidOperationException("Не задан адрес каталога (vm.catalog.server)")
                Dim js As New JavaScriptSerializer
                Dim body As New StringContent(js.Serialize(request), Text.Encoding.UTF8, "application/json")
                Dim reply = Await s_http.PostAsync(Server.TrimEnd("/"c) & "/catalog/" & request.GetType().Name, body, token)
                reply.EnsureSuccessStatusCode()
                ' The data part is kept as the serializer's loose graph of dictionaries and
                ' arrays. CatalogResult.Deserialize turns it into a typed response only when the
                ' caller names the type it expects.
                Dim answer = js.Deserialize(Of Dictionary(Of String, Object))(Await reply.Content.ReadAsStringAsync())
                result = New CatalogResult(CStr(answer("type")), answer("data"), Nothing)
            Catch ex As Exception When Not TypeOf ex Is OperationCanceledException
                result = New CatalogResult(Nothing, Nothing, ex.Message)
            End Try
            ' This call sits outside the Try, so an exception thrown by the callback itself
            ' reaches the awaiting caller instead of becoming an error result.
            callback(result)
        End Function

        ''' <summary>Runs a request and hands back its response of type T, or throws with the catalogue's error.</summary>
        Friend Shared Async Function Ask(Of T)(request As Object) As Task(Of T)
            Dim r As CatalogResult = Nothing
            ' Execute calls the callback before its task completes, so r is set once the await
            ' returns. If Execute throws instead, the await rethrows and the lines below are not
            ' reached.
            Await Execute(request, Sub(x) r = x, CancellationToken.None)
            If r.IsOK Then Return r.Deserialize(Of T)()
            ' A CatalogError answer supplies its Description as the message; otherwise the failure
            ' was in transport and Error holds the text. After a transport failure the stored type
            ' is Nothing, which VB compares as "", so Is returns False.
            Throw New InvalidOperationException(If(r.Is(GetType(CatalogError)), r.Deserialize(Of CatalogError)().Description, r.Error))
        End Function
    End Class

    ''' <summary>Finds a vehicle by VIN in the catalogue; the customer's known vehicles are offered first.</summary>
    Public NotInheritable Class VehicleServices
        ''' <summary>
        ''' Shows a modal search dialog and returns the vehicle picked. It returns Nothing when the
        ''' dialog closes without OK or when nothing is selected.
        ''' </summary>
        Public Shared Function GetVehicle(cache As List(Of Vehicle), vin As String) As Vehicle
            Using f As New Form With {.Text = "Поиск автомобиля", .Size = New Size(560, 360), .StartPosition = FormStartPosition.CenterParent,
                                      .MinimizeBox = False, .ShowInTaskbar = False}
                Dim txt As New TextBox With {.Text = vin, .Dock = DockStyle.Fill}
                Dim find As New Button With {.Text = "Найти", .Dock = DockStyle.Right}
                Dim top As New Panel With {.Dock = DockStyle.Top, .Height = 24}
                top.Controls.AddRange({txt, find})
                Dim list As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "Title"}
                Dim ok As New Button With {.Text = "Выбрать", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                ' WinForms docks controls in reverse of their order in Controls. So ok takes the
                ' bottom, top takes the top edge, and list fills the rest; find and txt inside top
                ' work the same way. Reordering these arrays changes the layout.
                f.Controls.AddRange({list, top, ok})
                ' Enter confirms the current selection rather than searching. A search runs only
                ' from the button, or from Shown when the dialog opens.
                f.AcceptButton = ok
                For Each v In If(cache, New List(Of Vehicle))
                    list.Items.Add(v)
                Next
                ' The list is cleared only after a successful answer. On a failure, including a
                ' catalogue error raised by Ask, the previous entries stay and the message is
                ' shown over the dialog.
                AddHandler find.Click, Async Sub()
                                           Try
                                               Dim r = Await API.Ask(Of FindVehicleResult)(New FindVehicle With {.VIN = txt.Text.Trim()})
                                               list.Items.Clear()
                                               For Each v In r.Vehicles
                                                   list.Items.Add(v)
                                               Next
                                               If list.Items.Count > 0 Then list.SelectedIndex = 0
                                           Catch ex As Exception
                                               MessageBox.Show(f, ex.Message, f.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                           End Try
                                       End Sub
                AddHandler list.DoubleClick, Sub() If list.SelectedItem IsNot Nothing Then f.DialogResult = DialogResult.OK
                ' Searches automatically on opening only when no cached vehicles were given and a
                ' VIN was passed.
                AddHandler f.Shown, Sub() If list.Items.Count = 0 AndAlso txt.Text <> "" Then find.PerformClick()
                If f.ShowDialog(Form.ActiveForm) <> DialogResult.OK Then Return Nothing
                Return TryCast(list.SelectedItem, Vehicle)
            End Using
        End Function
    End Class

    ''' <summary>The unit categories of a vehicle; choosing one raises Selected.</summary>
    Public Class UnitCategoriesControl
        Inherits UserControl
        Public Delegate Sub SelectedHandler(vehicle As Vehicle, category As UnitCategory)
        Public Event Selected As SelectedHandler
        Private ReadOnly _list As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "Name"}
        Private _vehicle As Vehicle

        Public Sub New()
            Controls.Add(_list)
            ' Items.Clear in Assign can raise SelectedIndexChanged with no selection, and the
            ' check keeps Selected from firing with Nothing.
            AddHandler _list.SelectedIndexChanged, Sub() If _list.SelectedItem IsNot Nothing Then RaiseEvent Selected(_vehicle, CType(_list.SelectedItem, UnitCategory))
        End Sub

        ''' <summary>
        ''' As an Async Sub it returns to the caller at the first await and cannot be awaited, so it
        ''' reports its own failures in a message box. The vehicle is stored before loading so that
        ''' Selected reports the vehicle of the latest call.
        ''' </summary>
        Public Async Sub Assign(vehicle As Vehicle)
            _vehicle = vehicle
            _list.Items.Clear()
            Try
                For Each c In (Await API.Ask(Of UnitCategoriesResult)(New GetUnitCategories With {.VIN = vehicle.VIN})).Categories
                    _list.Items.Add(c)
                Next
            Catch ex As Exception
                MessageBox.Show(FindForm(), ex.Message, "Каталог", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End Sub
    End Class

    ''' <summary>The units of a category; choosing one raises Selected, double-clicking it ShowIllustration.</summary>
    Public Class UnitListControl
        Inherits DevExpress.XtraEditors.XtraUserControl
        Public Delegate Sub SelectedHandler(vehicle As Vehicle, category As UnitCategory, unit As Unit)
        Public Event Selected As SelectedHandler
        Public Event ShowIllustration As SelectedHandler
        Private ReadOnly _list As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "Name"}
        Private _vehicle As Vehicle, _category As UnitCategory

        Public Sub New()
            Controls.Add(_list)
            AddHandler _list.SelectedIndexChanged, Sub() If _list.SelectedItem IsNot Nothing Then RaiseEvent Selected(_vehicle, _category, CType(_list.SelectedItem, Unit))
            ' The first click of a double-click selects the item, so double-clicking a unit not
            ' yet selected raises Selected before ShowIllustration.
            AddHandler _list.DoubleClick, Sub() If _list.SelectedItem IsNot Nothing Then RaiseEvent ShowIllustration(_vehicle, _category, CType(_list.SelectedItem, Unit))
        End Sub

        ''' <summary>
        ''' Works like UnitCategoriesControl.Assign: it runs without being awaited, and the stored
        ''' keys are what both events pass on.
        ''' </summary>
        Public Async Sub LoadCategory(vehicle As Vehicle, category As UnitCategory)
            _vehicle = vehicle : _category = category
            _list.Items.Clear()
            Try
                For Each u In (Await API.Ask(Of UnitsResult)(New GetUnits With {.VIN = vehicle.VIN, .CategoryID = category.ID})).Units
                    _list.Items.Add(u)
                Next
            Catch ex As Exception
                MessageBox.Show(FindForm(), ex.Message, "Каталог", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End Sub
    End Class

    ''' <summary>The parts of a unit; double-clicking one raises Basket.</summary>
    Public Class DetailListControl
        Inherits UserControl
        Public Delegate Sub DetailtHandler(detail As Detail)
        Public Event Basket As DetailtHandler
        Private ReadOnly _list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}

        Public Sub New()
            _list.Columns.Add("Номер", 150) : _list.Columns.Add("Производитель", 120) : _list.Columns.Add("Наименование", 400)
            Controls.Add(_list)
            ' Each row's Tag holds its Detail, so Basket hands out the model object, not the
            ' displayed texts.
            AddHandler _list.DoubleClick, Sub() If _list.SelectedItems.Count > 0 Then RaiseEvent Basket(CType(_list.SelectedItems(0).Tag, Detail))
        End Sub

        Public Async Sub Assign(vehicle As Vehicle, unit As Unit)
            _list.Items.Clear()
            Try
                For Each d In (Await API.Ask(Of DetailsResult)(New GetDetails With {.VIN = vehicle.VIN, .UnitID = unit.ID})).Details
                    _list.Items.Add(New ListViewItem({d.OEM, d.Brand, d.Name}) With {.Tag = d})
                Next
            Catch ex As Exception
                MessageBox.Show(FindForm(), ex.Message, "Каталог", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End Sub
    End Class

    ''' <summary>A vehicle's description and attributes.</summary>
    Public Class frmVehicleInfo
        Inherits Form
        ''' <summary>
        ''' Builds the list when called: VIN and description come first, then one row per attribute
        ''' in the dictionary's order. The form is then shown modeless over owner.
        ''' </summary>
        Public Overloads Sub Show(vehicle As Vehicle, owner As IWin32Window)
            Text = vehicle.Title
            Size = New Size(480, 360)
            Dim list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details}
            list.Columns.Add("Параметр", 180) : list.Columns.Add("Значение", 260)
            list.Items.Add(New ListViewItem({"VIN", vehicle.VIN}))
            list.Items.Add(New ListViewItem({"Описание", vehicle.Description}))
            For Each a In vehicle.Attributes.Values
                list.Items.Add(New ListViewItem({a.Name, a.Value}))
            Next
            Controls.Add(list)
            MyBase.Show(owner)
        End Sub
    End Class

    ''' <summary>The illustration of a unit.</summary>
    Public Class frmIllustration
        Inherits Form
        Private ReadOnly _pic As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}

        Public Sub New()
            Size = New Size(640, 480)
            Controls.Add(_pic)
        End Sub

        Public Sub ShowIt(vehicle As Vehicle, category As UnitCategory, unit As Unit)
            ' The ?. lets category be Nothing, which leaves its part of the title empty.
            Text = $"{vehicle.Title}: {category?.Name} / {unit.Name}"
            ' The old picture is cleared first, so a unit without an illustration shows nothing
            ' rather than the previous image. LoadAsync fetches the address in the background.
            _pic.Image = Nothing
            If Not String.IsNullOrEmpty(unit.Image) Then _pic.LoadAsync(unit.Image)
        End Sub
    End Class
End Namespace
