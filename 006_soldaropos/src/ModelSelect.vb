' Implements a four-level car picker (mark, model, generation, modification) as a user control,
' where each level merges rows from the local database with items downloaded as XML from a catalog
' host. Startup must run first: it loads the car classes and fills the mark list. Each
' SelectedIndexChanged handler then clears and rebuilds the levels below it, with the c_loading
' flag silencing handlers during programmatic changes. CreatePath writes the chosen chain into the
' local tables and may assign the model a class from its body text. SetModification works upward
' from a modification ID using local tables only.
Imports System.Xml
Imports System.Net
Imports System.Text
Imports soldaro.services
Imports soldaro.services.SQL

Public Class ModelSelect

    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Appends the query to the mapped catalog base URL and parses the reply. A reply starting with
    ''' "ERROR:" is turned into an exception. Network, server and XML parse failures all end in the
    ''' catch, which stores the message in c_lasterror and returns Nothing, so every caller checks
    ''' for Nothing before reading x("data").
    ''' </summary>
    Private Function DownloadXML(ByVal query As String) As Xml.XmlDocument
        Dim c As WebClient = New WebClient
        c.Encoding = Encoding.UTF8
        Dim s As String = ""
        Dim r As Xml.XmlDocument = New Xml.XmlDocument
        Try
            s = c.DownloadString(WebHosts.Map("http://catalog.example/pos/catalog/") & query)
            If s.StartsWith("ERROR:") Then Throw New Exception(s)
            r.LoadXml(s)
        Catch ex As Exception
            c_lasterror = ex.Message
            Return Nothing
        End Try
        Return r
    End Function
    ''' <summary>
    ''' Starts True so that selection events raised while the designer-built combos initialise are
    ''' ignored until Startup finishes. It is also set around every programmatic SelectedItem or
    ''' SelectedIndex change, so the nested event returns at once.
    ''' </summary>
    Private c_loading As Boolean = True
    Private c_lasterror As String = ""

    ''' <summary>
    ''' Filled only by Startup. GetClassByBody and the modification handler iterate it, so Startup
    ''' must have run before either is reached.
    ''' </summary>
    Private c_classes As List(Of CarClass)
    ''' <summary>
    ''' Treats each class Filter as comma-separated fragments and searches src for them without
    ''' regard to case. The longest matching fragment across all classes wins, and ties keep the
    ''' first one found. Returns 0 when nothing matches. Example: with class 2 filtered by
    ''' "van,minivan" and src "MINIVAN 5D", "van" matches first (3 chars), then "minivan" (7 chars)
    ''' replaces it, so the result is 2. Empty fragments never win because they must be longer than
    ''' the current best, which starts empty.
    ''' </summary>
    Private Function GetClassByBody(ByVal src As String) As Integer
        Dim cls As Integer = 0
        Dim m As String = ""
        For Each c As CarClass In c_classes
            Dim ms() As String = Split(c.Filter, ",")
            For Each ss As String In ms
                If InStr(src, ss, CompareMethod.Text) > 0 AndAlso ss.Length > m.Length Then
                    cls = c.ID
                    m = ss
                End If
            Next
        Next
        Return cls
    End Function

    ''' <summary>
    ''' Persists each selected catalog item (Mark, Model, Variation, Modification) through its
    ''' SaveLocal, parent before child, and returns False at the first failure. Items that are
    ''' already local rows fail the TypeOf tests and are skipped. A model and a modification must
    ''' both be selected, because their IDs are read late-bound below.
    ''' </summary>
    Public Function CreatePath() As Boolean
        If TypeOf cmbMark.SelectedItem Is Mark Then
            Dim m As Mark = CType(cmbMark.SelectedItem, Mark)
            If m.SaveLocal() = False Then Return False
        End If
        If TypeOf cmbModel.SelectedItem Is Model Then
            Dim m As Model = CType(cmbModel.SelectedItem, Model)
            If m.SaveLocal() = False Then Return False
        End If
        If TypeOf cmbVariaion.SelectedItem Is Variation Then
            Dim m As Variation = CType(cmbVariaion.SelectedItem, Variation)
            If m.SaveLocal() = False Then Return False
        End If
        If TypeOf cmbMod.SelectedItem Is Modification Then
            Dim m As Modification = CType(cmbMod.SelectedItem, Modification)
            If m.SaveLocal() = False Then Return False
        End If

        ' The model and modification are rebuilt from the selected IDs after the saves above, so
        ' catalog selections have their rows written by this point.
        Dim localmodel As CarModels = New CarModels(cmbModel.SelectedItem.ID, Nothing)
        Dim localmodif As CarModification = New CarModification(cmbMod.SelectedItem.ID, Nothing)
        ' The class is derived only when the model has none and the class is not marked as fixed.
        ' `And` evaluates both operands, which is harmless here.
        If localmodel.Class = 0 And localmodel.ClassFix = False Then
            Dim cls As Integer = GetClassByBody(localmodif.Body)
            ' When no filter matches, cls is 0, equal to the current class, so nothing is saved. A
            ' failed save aborts with an alert and returns False.
            If cls <> localmodel.Class Then
                With localmodel
                    .Class = cls
                    If .Save(Nothing) = False Then
                        UI.Alert("Не удалось обновить класс автомобиля из-за ошибки.", Nothing)
                        Return False
                    End If
                End With
            End If
        End If

        Return True
    End Function

    Public Event ModelSelected(ByVal sender As Object, ByVal selected As Integer)
    Private c_setmodif As Boolean = False
    ''' <summary>
    ''' Rebuilds c_classes on every call. The mark combo is filled only while it is empty, so
    ''' calling Startup again does not duplicate marks.
    ''' </summary>
    Public Sub Startup()
        c_loading = True

        ' A VB Collection keyed by the ID, so Contains can tell whether a catalog mark already
        ' exists locally.
        Dim locals As New Collection
        ' загружаем локальные данные по маркам
        Dim reader As SessionReader = Session.ExecuteReader("select * from [dbo].[CarMarks]", False, Nothing)
        While reader.Read
            Dim mk As CarMarks = New CarMarks(reader)
            locals.Add(mk, mk.ID)
        End While : reader.Close()

        c_classes = New List(Of CarClass)
        reader = Session.ExecuteReader("select * from [dbo].[CarClass]", False, Nothing)
        While reader.Read
            c_classes.Add(New CarClass(reader))
        End While : reader.Close()

        ' подгружаем локальные данные по выбору пользователя
        If cmbMark.Items.Count = 0 Then
            ' An empty query asks the catalog for the top-level mark list. On failure only the
            ' local marks are shown.
            Dim x As Xml.XmlDocument = DownloadXML("")
            cmbMark.Items.Clear()
            ' только если удалось скачать xml
            If Not x Is Nothing Then
                For Each xe As XmlElement In x("data").ChildNodes
                    Dim m As New Mark
                    m.ID = xe.GetAttribute("id")
                    m.Title = xe.GetAttribute("title").ToUpper
                    ' On a duplicate ID the local CarMarks row is kept and the catalog entry is
                    ' dropped.
                    If Not locals.Contains(m.ID) Then locals.Add(m, m.ID)
                Next
            End If


            ' объединяем коллекции и сортируем
            For Each obj In From oi In locals Order By oi.Title
                ' Local CarMarks and catalog Mark objects are sorted together through late-bound
                ' Title, so both types must expose Title.
                cmbMark.Items.Add(obj)
            Next
        End If

        c_loading = False
    End Sub
    ''' <summary>
    ''' Clears and disables the three lower combos, loads the local models of the selected mark, and
    ''' then merges catalog models. DoEvents lets the disabled state repaint before the database and
    ''' network calls.
    ''' </summary>
    Private Sub cmbMark_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMark.SelectedIndexChanged
        ' игнорируем событие если оно стреляет при инициализации
        If c_loading Then Return

        cmbModel.Items.Clear()
        cmbVariaion.Items.Clear()
        cmbMod.Items.Clear()
        cmbVariaion.Enabled = False
        cmbMod.Enabled = False
        cmbModel.Enabled = False

        Application.DoEvents()

        Dim locals As Collection
        ' загружаем локальные данные по моделям
        Dim reader As SessionReader = Session.ExecuteReader("select * from [dbo].[CarModels] where [cmdMark] = " & cmbMark.SelectedItem.ID, False, Nothing)
        locals = New Collection
        While reader.Read
            Dim mk As CarModels = New CarModels(reader)
            locals.Add(mk, mk.ID)
        End While : reader.Close()

        ' подгружаем локальные данные по выбору пользователя,
        ' но только если пользователь выбрал марку
        If TypeOf cmbMark.SelectedItem Is Mark Or TypeOf cmbMark.SelectedItem Is CarMarks Then

            ' `Or` evaluates both sides, and the AndAlso inside the first side ensures Own is read
            ' only from a CarMarks. Catalog data is fetched for catalog marks and for local marks
            ' whose Own is False, so marks owned by the user are never sent to the catalog.
            If (TypeOf cmbMark.SelectedItem Is CarMarks AndAlso cmbMark.SelectedItem.Own = False) Or TypeOf cmbMark.SelectedItem Is Mark Then

                Dim x As XmlDocument = DownloadXML("?mark=" & cmbMark.SelectedItem.ID)
                ' добавляем новые данные, только, если удалось скачать
                If Not x Is Nothing Then
                    For Each xm As XmlElement In x("data").ChildNodes
                        Dim m As Model
                        m = New Model()
                        m.ID = xm.GetAttribute("id")
                        m.Title = xm.GetAttribute("title")
                        m.Mark = cmbMark.SelectedItem.ID
                        ' At the model level a local row always wins over a catalog row with the
                        ' same ID. The variation and modification levels instead replace rows
                        ' whose Own is False.
                        If Not locals.Contains(m.ID) Then locals.Add(m, m.ID)
                    Next
                End If
            End If

            ' объединяем коллекции и сортируем
            For Each obj In From oi In locals Order By oi.Title
                cmbModel.Items.Add(obj)
            Next

            ' The string placeholder must stay last. The model handler detects it by its String
            ' type and inserts new models at Count - 1, just before it.
            cmbModel.Items.Add("<Новая модель>")
            cmbModel.Enabled = True
        End If
    End Sub

    Public Event FullDataSet()
    ''' <summary>
    ''' Choosing the placeholder opens an editor for a new CarModels tied to the current mark. If
    ''' the user confirms, the model is inserted and selected, and loading continues with it. If the
    ''' user cancels, the selection is cleared and the handler stops. Every other choice clears the
    ''' lower levels and merges local and catalog generations.
    ''' </summary>
    Private Sub cmbModel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModel.SelectedIndexChanged
        ' игнорируем событие если оно стреляет при инициализации
        If c_loading Then Return

        If TypeOf cmbModel.SelectedItem Is String Then
            Dim newmodel As New CarModels(0, Nothing) With {.Mark = cmbMark.SelectedItem.ID}
            With newmodel
                If .Edit Then
                    cmbModel.Items.Insert(cmbModel.Items.Count - 1, newmodel)
                    ' Setting SelectedItem raises this handler again. c_loading makes that nested
                    ' call return at once, while this call carries on with the new model.
                    c_loading = True : cmbModel.SelectedItem = newmodel : c_loading = False
                Else
                    ' Clears the placeholder selection without re-entering the handler, so no
                    ' model stays selected after a cancel.
                    c_loading = True : cmbModel.SelectedIndex = -1 : c_loading = False
                    Return
                End If
            End With
        End If

        cmbVariaion.Items.Clear()
        cmbMod.Items.Clear()
        cmbVariaion.Enabled = False
        cmbMod.Enabled = False

        Application.DoEvents()

        Dim locals As Collection
        ' загружаем локальные данные по поколениям
        Dim reader As SessionReader = Session.ExecuteReader("select * from [dbo].[CarVariation] where [cvrModel] = " & cmbModel.SelectedItem.ID, False, Nothing)
        locals = New Collection
        While reader.Read
            Dim mk As CarVariation = New CarVariation(reader)
            locals.Add(mk, mk.ID)
        End While : reader.Close()

        ' подгружаем локальные данные по выбору пользователя,
        ' но только если пользователь выбрал модель
        If TypeOf cmbModel.SelectedItem Is Model Or TypeOf cmbModel.SelectedItem Is CarModels Then

            ' Raised before any download, so listeners learn about the model even when the catalog
            ' fetch fails.
            RaiseEvent ModelSelected(Me, cmbModel.SelectedItem.ID)

            If (TypeOf cmbModel.SelectedItem Is CarModels AndAlso cmbModel.SelectedItem.Own = False) Or TypeOf cmbModel.SelectedItem Is Model Then
                Dim x As XmlDocument = DownloadXML("?model=" & cmbModel.SelectedItem.ID)
                ' добавляем новые данные, только, если удалось скачать
                If Not x Is Nothing Then

                    For Each xv As XmlElement In x("data").ChildNodes

                        Dim v As Variation
                        v = New Variation()
                        v.ID = xv.GetAttribute("id")
                        v.Title = xv.GetAttribute("title").ToUpper
                        v.Years = xv.GetAttribute("years")
                        v.Model = cmbModel.SelectedItem.ID
                        ' A catalog generation whose ID is already listed replaces the local row
                        ' only when that row's Own is False. Example: local row 17 with Own False
                        ' is swapped for catalog item 17. On CreatePath, Variation.SaveLocal
                        ' inserts only when ID 17 is missing, so the stored row 17 itself stays
                        ' unchanged.
                        If Not locals.Contains(v.ID) Then
                            locals.Add(v, v.ID)
                        Else
                            ' ищем в коллекции элемент с таким же ключом, но из локалей, и если его нет, то
                            Dim lcv As CarVariation = CType(locals.Item(CStr(v.ID)), CarVariation)
                            If lcv.Own = False Then
                                locals.Remove(CStr(v.ID)) : locals.Add(v, v.ID)
                            End If
                        End If
                    Next
                End If
            End If
            ' объединяем коллекции и сортируем
            For Each obj In From oi In locals Order By oi.Title
                cmbVariaion.Items.Add(obj)
            Next

            cmbVariaion.Items.Add("<Новое поколение>")
            cmbVariaion.Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' Follows the same pattern as the model handler one level down. The placeholder creates a
    ''' CarVariation under the selected model. Otherwise the handler clears the modification list
    ''' and merges local and catalog modifications for the selected generation.
    ''' </summary>
    Private Sub cmbVariaion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVariaion.SelectedIndexChanged
        ' игнорируем событие если оно стреляет при инициализации
        If c_loading Then Return

        If TypeOf cmbVariaion.SelectedItem Is String Then
            Dim newvariation As New CarVariation(0, Nothing)
            With newvariation
                .Model = cmbModel.SelectedItem.ID
                If .Edit Then
                    cmbVariaion.Items.Insert(cmbVariaion.Items.Count - 1, newvariation)
                    c_loading = True : cmbVariaion.SelectedItem = newvariation : c_loading = False
                Else
                    c_loading = True : cmbVariaion.SelectedIndex = -1 : c_loading = False
                    Return
                End If
            End With
        End If

        cmbMod.Items.Clear()
        cmbMod.Enabled = False

        Application.DoEvents()

        Dim locals As Collection
        ' загружаем локальные данные по исполнениям
        Dim reader As SessionReader = Session.ExecuteReader("select * from [dbo].[CarModification] where [ccmVariation] = " & cmbVariaion.SelectedItem.ID, False, Nothing)
        locals = New Collection
        While reader.Read
            Dim mk As CarModification = New CarModification(reader)
            locals.Add(mk, mk.ID)
        End While : reader.Close()

        ' подгружаем локальные данные по выбору пользователя,
        ' но только если пользователь выбрал поколение
        If TypeOf cmbVariaion.SelectedItem Is Variation Or TypeOf cmbVariaion.SelectedItem Is CarVariation Then

            ' The catalog is queried with the generation ID under the "mod" parameter. Generations
            ' created by the user (Own True) get only their local modifications.
            If TypeOf cmbVariaion.SelectedItem Is Variation Or (TypeOf cmbVariaion.SelectedItem Is CarVariation AndAlso cmbVariaion.SelectedItem.Own = False) Then

                Dim x As XmlDocument = DownloadXML("?mod=" & cmbVariaion.SelectedItem.ID)
                ' добавляем новые данные, только, если удалось скачать
                If Not x Is Nothing Then

                    For Each xm As XmlElement In x("data").ChildNodes

                        Dim m As Modification
                        m = New Modification()
                        m.ID = xm.GetAttribute("id")
                        m.Title = xm.GetAttribute("title")
                        m.Years = xm.GetAttribute("years")
                        m.Carcass = xm.GetAttribute("body")
                        m.Power = xm.GetAttribute("pwr")
                        m.Volume = xm.GetAttribute("vol")
                        m.Variation = cmbVariaion.SelectedItem.ID
                        ' A non-own local modification with the same ID is replaced by the catalog
                        ' item. Because Modification.SaveLocal updates an existing row, saving
                        ' this choice through CreatePath overwrites the local values.
                        If Not locals.Contains(m.ID) Then
                            locals.Add(m, m.ID)
                        Else
                            ' ищем в коллекции элемент с таким же ключом, но из локалей, и если его нет, то
                            Dim lcv As CarModification = CType(locals.Item(CStr(m.ID)), CarModification)
                            If lcv.Own = False Then
                                locals.Remove(CStr(m.ID)) : locals.Add(m, m.ID)
                            End If
                        End If
                    Next
                End If
            End If

            ' объединяем коллекции и сортируем
            For Each obj In From oi In locals Order By oi.Title
                cmbMod.Items.Add(obj)
            Next
            ' Kept last so the modification handler can insert new rows just before it.
            cmbMod.Items.Add("<Новая вариация исполнения>")
            cmbMod.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the placeholder as the other levels do. It then shows the full item text as a
    ''' tooltip and previews the class the model would get in CreatePath, and finally raises
    ''' FullDataSet once all four levels are chosen.
    ''' </summary>
    Private Sub cmbMod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMod.SelectedIndexChanged
        ' игнорируем событие если оно стреляет при инициализации
        If c_loading Then Return

        If TypeOf cmbMod.SelectedItem Is String Then
            Dim mdl As New CarModification(0, Nothing)
            With mdl
                .Variation = cmbVariaion.SelectedItem.ID
                If .Edit Then
                    cmbMod.Items.Insert(cmbMod.Items.Count - 1, mdl)
                    c_loading = True : cmbMod.SelectedItem = mdl : c_loading = False
                Else
                    c_loading = True : cmbMod.SelectedIndex = -1 : c_loading = False
                    Return
                End If
            End With
        End If
        ' Modification display strings are long, so the tooltip shows what the narrow combo may
        ' cut off.
        ToolTip1.SetToolTip(cmbMod, cmbMod.SelectedItem.ToString)

        Dim localmodel As CarModels = New CarModels(cmbModel.SelectedItem.ID, Nothing)
        If localmodel.Class = 0 And localmodel.ClassFix = False Then
            ' The preview searches the item's display text rather than the stored body used by
            ' CreatePath. For a catalog Modification that text holds title, body, volume, power
            ' and years, so fragments can match any of them. lblClass is written only when
            ' c_classes holds a class with the resulting ID.
            Dim cls As Integer = GetClassByBody(cmbMod.SelectedItem.ToString)
            For Each c As CarClass In c_classes
                If c.ID = cls Then lblClass.Text = c.Title : Exit For
            Next
        End If


        RaiseEvent FullDataSet()
    End Sub
    Private Sub lnkHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkHelp.Click
        Help.ShowTopic(HelpTopic.P_CATALOG_USE)
    End Sub

    ''' <summary>
    ''' Only the modification combo is checked. Clearing upper levels also clears this one, so True
    ''' means a full chain was chosen unless SetModification filled it.
    ''' </summary>
    Public ReadOnly Property IsSelected() As Boolean
        Get
            Return If(cmbMod.SelectedIndex < 0, False, True)
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing when no item is selected. Otherwise the result can be a local row, a catalog
    ''' object or, at the lower levels, the placeholder string, hence the type Object.
    ''' </summary>
    Public ReadOnly Property SelectedMark() As Object
        Get
            Return If(cmbMark.SelectedIndex < 0, Nothing, cmbMark.SelectedItem)
        End Get
    End Property
    Public ReadOnly Property SelectedModel() As Object
        Get
            Return If(cmbModel.SelectedIndex < 0, Nothing, cmbModel.SelectedItem)
        End Get
    End Property
    Public ReadOnly Property SelectedVariation() As Object
        Get
            Return If(cmbVariaion.SelectedIndex < 0, Nothing, cmbVariaion.SelectedItem)
        End Get
    End Property
    Public ReadOnly Property SelectedModification() As Object
        Get
            Return If(cmbMod.SelectedIndex < 0, Nothing, cmbMod.SelectedItem)
        End Get
    End Property
    ''' <summary>
    ''' Restores the picker from a modification ID using local tables only, walking upward: sibling
    ''' modifications of that modification's generation, sibling generations of its model, sibling
    ''' models of its mark, then all marks. Each level runs only if the level below found its match.
    ''' Items are appended without clearing the combos, and all four are built as catalog classes
    ''' from local rows.
    ''' </summary>
    Public Sub SetModification(ByVal id As Integer)
        ' загружаем данные из локальной бд
        Dim mdf As Modification = Nothing
        Dim var As Variation = Nothing
        Dim mdl As Model = Nothing
        Dim mrk As Mark = Nothing

        ' c_loading stays True for the whole walk, so the selections set inside the callbacks do
        ' not trigger the handlers that would clear the lower combos. c_setmodif is set here and
        ' is not reset in this method.
        c_loading = True : c_setmodif = True
        ' модификация
        Session.ExecuteReader("select * from [dbo].[CarModification] where [ccmVariation] in (select [ccmVariation] from [dbo].[CarModification] where [ccmID] = " & id & ") order by [ccmTitle]",
                              Sub(e As soldaro.services.Session.ReaderArgs)
                                  ' The method reads mdf right after ExecuteReader returns, so it
                                  ' relies on the callback having run by then. A failed query
                                  ' leaves mdf Nothing and ends the walk with only c_loading
                                  ' reset.
                                  If e.IsOk = False Then Return
                                  While e.Reader.Read()
                                      Dim m As New Modification(e.Reader)
                                      cmbMod.Items.Add(m)
                                      If m.ID = id Then
                                          cmbMod.SelectedItem = m : cmbMod.Enabled = True
                                          mdf = m
                                      End If
                                  End While
                              End Sub, 60)
        ' mdf.Variation is the parent generation ID, used to select sibling generations and the
        ' current one.
        If mdf IsNot Nothing Then

            ' поколение
            Session.ExecuteReader("select * from [dbo].[CarVariation] where [cvrModel] in (select [cvrModel] from [dbo].[CarVariation] where [cvrID] = " & mdf.Variation & ") order by [cvrTitle]",
                                  Sub(e As soldaro.services.Session.ReaderArgs)
                                      If e.IsOk = False Then Return
                                      While e.Reader.Read()
                                          Dim m As New Variation(e.Reader)
                                          cmbVariaion.Items.Add(m)
                                          If m.ID = mdf.Variation Then
                                              cmbVariaion.SelectedItem = m : cmbVariaion.Enabled = True
                                              var = m
                                          End If
                                      End While
                                  End Sub, 60)
            ' var.Model links to the models query. mdl.Mark then picks the mark from the full,
            ' title-ordered mark list.
            If var IsNot Nothing Then
                ' модель
                Session.ExecuteReader("select * from [dbo].[CarModels] where [cmdMark] in (select [cmdMark] from [dbo].[CarModels] where [cmdID] = " & var.Model & ") order by [cmdTitle]",
                                      Sub(e As soldaro.services.Session.ReaderArgs)
                                          If e.IsOk = False Then Return
                                          While e.Reader.Read()
                                              Dim m As New Model(e.Reader)
                                              cmbModel.Items.Add(m)
                                              If m.ID = var.Model Then
                                                  cmbModel.SelectedItem = m : cmbModel.Enabled = True
                                                  mdl = m
                                              End If
                                          End While
                                      End Sub, 60)
                If mdl IsNot Nothing Then
                    ' марка
                    Session.ExecuteReader("select * from [dbo].[CarMarks] order by [cmkTitle]",
                                         Sub(e As soldaro.services.Session.ReaderArgs)
                                             If e.IsOk = False Then Return
                                             While e.Reader.Read()
                                                 Dim m As New Mark(e.Reader)
                                                 cmbMark.Items.Add(m)
                                                 If m.ID = mdl.Mark Then
                                                     cmbMark.SelectedItem = m : cmbMark.Enabled = True
                                                     mrk = m
                                                 End If
                                             End While
                                         End Sub, 60)
                End If
            End If
        End If

        c_loading = False
        ' Raised with the modification ID passed in, even when part of the chain could not be
        ' found.
        RaiseEvent ModelSelected(Me, id)
    End Sub

    ''' <summary>
    ''' A mark from the catalog XML or from a CarMarks row. ToString shows the title in upper case.
    ''' </summary>
    Public Class Mark
        Public ID As Integer
        Public Title As String
        Public Sub New()
        End Sub
        Public Sub New(ByVal reader As SessionReader)
            ID = reader.Item("cmkID")
            Title = reader.Item("cmkTitle")
        End Sub
        Public Overrides Function ToString() As String
            Return Title.ToUpper
        End Function
        ''' <summary>
        ''' Inserts only when no CarMarks row with this ID exists, so an existing local title is
        ''' never changed. The title is stored in upper case with a constant Updated value. Success
        ''' is judged solely by Session.LastException being Nothing after the call.
        ''' </summary>
        Public Function SaveLocal() As Boolean
            With New SQL.classSQLCollection
                .Add("[cmkTitle]", Title.ToUpper, False)
                .Add("[cmkID]", ID, False)
                .Add("[cmkUpdated]", "01.01.2000", False)
                Session.Execute("if not exists(select * from [dbo].[CarMarks] where cmkID = " & ID & ")
                            insert into [dbo].[CarMarks] " & .InsertData, False, Nothing)
            End With
            Return (Session.LastException Is Nothing)
        End Function
    End Class

    ''' <summary>
    ''' A model from the catalog XML or from a CarModels row. TypeOverride is 1 only when the object
    ''' is built from a database row.
    ''' </summary>
    Public Class Model
        Public ID As Integer
        Public Title As String
        Public Mark As Integer
        Public TypeOverride As Integer

        Public Sub New()
        End Sub
        Public Sub New(ByVal reader As SessionReader)
            ID = reader.Item("cmdID")
            Title = reader.Item("cmdTitle")
            Mark = reader.Item("cmdMark")
            TypeOverride = 1
        End Sub
        Public Overrides Function ToString() As String
            Return Title.ToUpper
        End Function
        ''' <summary>
        ''' Insert-if-absent, like Mark.SaveLocal. cmdOwn False marks the row as catalog-derived, so
        ''' selecting it later still triggers a catalog download of its generations.
        ''' </summary>
        Public Function SaveLocal() As Boolean
            With New classSQLCollection
                .Add("[cmdID]", ID, False)
                .Add("[cmdMark]", Mark, False)
                .Add("[cmdTitle]", Title.ToUpper, False)
                .Add("[cmdUpated]", "01.01.2000", False)
                .Add("[cmdOwn]", False, False)
                Session.Execute("if not exists(select * from [dbo].[CarModels] where [cmdID] = " & ID & ")
                            insert into [dbo].[CarModels] " & .InsertData, False, Nothing)
            End With
            Return (Session.LastException Is Nothing)
        End Function
    End Class

    ''' <summary>
    ''' A generation. When built from a database row, Years reads "begin - end", with "н/д" when the
    ''' end year is NULL or not positive.
    ''' </summary>
    Public Class Variation
        Public ID As Integer
        Public Model As Integer
        Public Title As String
        Public Years As String
        Public Overrides Function ToString() As String
            Return Title.ToUpper & " (" & Years & ")"
        End Function
        Public Sub New()
        End Sub
        Public Sub New(ByVal reader As SessionReader)
            ID = reader.Item("cvrID")
            Model = reader.Item("cvrModel")
            Title = reader.Item("cvrTitle")
            Years = reader.Item("cvrYearBegin") & " - "
            If Not IsDBNull(reader.Item("cvrYearEnd")) AndAlso reader.Item("cvrYearEnd") > 0 Then
                Years &= reader.Item("cvrYearEnd")
            Else
                Years &= "н/д"
            End If
        End Sub
        ''' <summary>
        ''' Parses Years back into two integers. " гг." is removed and the text is split on " - ",
        ''' and exactly two parts are required, otherwise both years stay 0. Each part is either
        ''' "MM.YYYY", where the text after the first dot must be 4 characters, or a bare
        ''' 4-character year. Examples: "09.2005 - 06.2010 гг." gives 2005 and 2010. "2012 - н.в."
        ''' gives 2012 and 0. "2005 - н/д" gives 2005 and 0, because "н/д" has no dot and is not 4
        ''' characters.
        ''' </summary>
        Public Function SaveLocal() As Boolean
            Dim ym() As String = Split(Years.Replace(" гг.", ""), " - ")
            Dim y1 As Integer = 0
            Dim y9 As Integer = 0
            If ym.Length = 2 Then
                If InStr(ym(0), ".") > 0 Then
                    Dim m() As String = Split(ym(0), ".", 2)
                    If m(1).Length = 4 Then y1 = m(1)
                ElseIf ym(0).Length = 4 Then
                    y1 = ym(0)
                End If
                If InStr(ym(1), "н.в.") > 0 Then
                    y9 = 0
                ElseIf InStr(ym(1), ".") > 0 Then
                    Dim m() As String = Split(ym(1), ".", 2)
                    If m(1).Length = 4 Then y9 = m(1)
                ElseIf ym(1).Length = 4 Then
                    y9 = ym(1)
                End If
            End If

            Dim sq As New SQL.classSQLCollection
            With sq
                .Add("[cvrID]", ID, False)
                .Add("[cvrModel]", Model, False)
                .Add("[cvrTitle]", Title, False)
                .Add("[cvrUpdated]", "01.01.2000", False)
                .Add("[cvrOwn]", False, False)
                .Add("[cvrYearBegin]", y1, False)
                ' A parsed end year of 0 is written as Nothing rather than 0.
                If y9 = 0 Then
                    .Add("[cvrYearEnd]", Nothing, False)
                Else
                    .Add("[cvrYearEnd]", y9, False)
                End If
            End With

            ' Insert-if-absent with cvrOwn False. An existing row with this ID keeps its old title
            ' and years.
            Session.Execute("if not exists(select * from [dbo].[CarVariation] where [cvrID] = " & ID & ")
                            insert into [dbo].[CarVariation] " & sq.InsertData, False, Nothing)
            Return (Session.LastException Is Nothing)
        End Function
    End Class

    ''' <summary>
    ''' A modification. When built from a database row, Power and Volume get unit suffixes and Years
    ''' follows the same "begin - end" or "н/д" form as Variation.
    ''' </summary>
    Public Class Modification

        Public ID As Integer
        Public Title As String
        Public Years As String
        Public Power As String
        Public Volume As String
        Public Carcass As String
        Public Variation As Integer

        Public Sub New()
        End Sub
        Public Sub New(ByVal reader As SessionReader)
            ID = reader.Item("ccmID")
            Title = reader.Item("ccmTitle")
            Years = reader.Item("ccmYearBegin") & " - "
            If Not IsDBNull(reader.Item("ccmYearEnd")) AndAlso reader.Item("ccmYearEnd") > 0 Then
                Years &= reader.Item("ccmYearEnd")
            Else
                Years &= "н/д"
            End If
            ' The suffixes are for display. SaveLocal strips them with Val, so "150 лс" is stored
            ' as 150.
            Power = reader.Item("ccmPower") & " лс"
            Volume = reader.Item("ccmVolume") & " см3"
            Variation = reader.Item("ccmVariation")
            Carcass = reader.Item("ccmBody")
        End Sub
        Public Overrides Function ToString() As String
            Return Title.ToUpper & " (" & Carcass & ", " & Volume & ", " & Power & ") " & Years
        End Function
        ''' <summary>
        ''' Parses Years exactly as Variation.SaveLocal does. Unlike the other SaveLocal methods, it
        ''' then builds an insert-or-update script and runs it in one Execute.
        ''' </summary>
        Public Function SaveLocal() As Boolean
            Dim ym() As String = Split(Years.Replace(" гг.", ""), " - ")
            Dim y1 As Integer = 0
            Dim y9 As Integer = 0
            If ym.Length = 2 Then
                If InStr(ym(0), ".") > 0 Then
                    Dim m() As String = Split(ym(0), ".", 2)
                    If m(1).Length = 4 Then y1 = m(1)
                ElseIf ym(0).Length = 4 Then
                    y1 = ym(0)
                End If
                If InStr(ym(1), "н.в.") > 0 Then
                    y9 = 0
                ElseIf InStr(ym(1), ".") > 0 Then
                    Dim m() As String = Split(ym(1), ".", 2)
                    If m(1).Length = 4 Then y9 = m(1)
                ElseIf ym(1).Length = 4 Then
                    y9 = ym(1)
                End If
            End If
            Dim script As String

            With New SQL.classSQLCollection
                .Add("[ccmID]", ID, False)
                .Add("[ccmVariation]", Variation, False)
                .Add("[ccmTitle]", Title, False)
                .Add("[ccmBody]", Carcass, False)
                ' Val reads the leading number and ignores the rest, so catalog values and
                ' suffixed database values both reduce to a number. Text with no leading digits
                ' gives 0.
                .Add("[ccmVolume]", Val(Volume), False)
                .Add("[ccmPower]", Val(Power), False)
                .Add("[ccmUpdated]", "01.01.2000", False)
                .Add("[ccmYearBegin]", y1, False)
                If y9 = 0 Then
                    .Add("[ccmYearEnd]", Nothing, False)
                Else
                    .Add("[ccmYearEnd]", y9, False)
                End If
                Dim upd As String = .UpdateData
                .Add("[ccmOwn]", False, False)
                ' This one is an upsert, not insert-only. An existing local version is overwritten
                ' with these values except its Own flag, and every car using it gets ToString as its new title.
                script = "if not exists(select * from [dbo].[CarModification] where [ccmID] = " & ID & ")
                                insert into [dbo].[CarModification] " & .InsertData & _
                             "
                             else 
                                begin
                                    update [dbo].[CarModification] " & upd & " where [ccmID] = " & ID & _
                                    "
                                    update [dbo].[Cars] set [carTitle] = " & SQL.classSQLCollection.GetSQLLikeValue(ToString) & " where [carModification] = " & ID & _
                                "
                                end"
            End With
            ' Success is judged only by Session.LastException being Nothing after the script runs.
            Session.Execute(script, False, Nothing)
            Return (Session.LastException Is Nothing)
        End Function
    End Class
End Class
