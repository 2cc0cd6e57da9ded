' Hosts the editing screen for one WorkNaryad: SetNaryad hands the object to the child controls,
' builds the documents menu and fills the labels, and the handlers then edit and save c_nar
' directly, one field at a time. Lifecycle buttons move it from not run, to run (RunInWork), to
' closed (Complete), and then to an accepted Order found by the naryad GUID, with matching steps
' back. RefreshLockState recomputes which controls are visible and enabled after every such
' change, either called directly or through events raised by c_nar. c_loading keeps the change
' handlers from saving while SetNaryad fills the controls. Closing the form releases the Naryads
' lock for the shown ID.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports soldaro.pos.GlobalBarcode
Imports System.Windows.Forms
Imports soldaro.services.Reporting
Imports System.Drawing.Printing
Imports soldaro.pos.Lock
Imports soldaro.shop
Imports soldaro.pos
Imports soldaro.services
Imports taa.ui

''' <summary>
''' SetNaryad must run before the form is used, because the handlers that touch c_nar or c_cont use
''' them without a null check.
''' </summary>
Public Class frmWorkNaradTypeDefault

  ''' <summary>
  ''' Declared WithEvents so that RunnedInWork, NaryadClosed, NaryadOpen, WorkInserted and
  ''' WorkRemoved reach the handlers below, each of which calls RefreshLockState.
  ''' </summary>
  Private WithEvents c_nar As WorkNaryad
  ''' <summary>
  ''' Cached contract used by RefreshBalance, RefreshLockState, the contract context menu, contract
  ''' printing and the PKO button. It is built in SetNaryad and replaced only by the two
  ''' contract-switch handlers. RefreshConrtact and BuildDocumentsTypes load their own copy from
  ''' c_nar.Contract instead.
  ''' </summary>
  Private c_cont As Contract
  ''' <summary>
  ''' Stays True until the end of SetNaryad, so the checkbox, combo and comment handlers skip Save
  ''' while LoadInfo fills the controls. Nothing sets it back to True.
  ''' </summary>
  Private c_loading As Boolean = True
  ''' <summary>
  ''' Icon for document menu items whose type has no linked document yet. BuildDocumentsTypes uses
  ''' this field, while ReBuildDocuments reads My.Resources.bullet_add directly.
  ''' </summary>
  Private c_adddocumentimage As Image = My.Resources.bullet_add
  ''' <summary>
  ''' Re-entry guard for btnCloseNaryad_Click. Every early exit and the normal end set it back to
  ''' False.
  ''' </summary>
  Private c_skip As Boolean = False

  Private Delegate Sub OnBarcodeCallback(ByVal bd As BarcodeDataEventArgs)

  ''' <summary>
  ''' Returns 0 when no naryad has been set yet.
  ''' </summary>
  Public ReadOnly Property NaryadID As Integer
    Get
      If Not c_nar Is Nothing Then
        Return c_nar.ID
      Else
        Return 0
      End If
    End Get
  End Property

  ''' <summary>
  ''' Only barcodes of exactly 8 characters starting with "DC" are claimed. Everything else is left
  ''' unhandled for other listeners. The card number is the text from the 3rd character on, so
  ''' "DC012345" gives 12345. A non-numeric tail is ignored.
  ''' </summary>
  Public Sub OnBarcode(ByVal bd As BarcodeDataEventArgs)
    ' Barcode events can arrive off the UI thread. Invoke is synchronous, so a Handled flag set
    ' during the marshalled call is already visible to the caller when Invoke returns.
    If InvokeRequired Then
      Invoke(New OnBarcodeCallback(AddressOf OnBarcode), New Object() {bd})
    Else
      ' A closed naryad ignores every barcode and leaves it unhandled for other listeners.
      If c_nar.Completed <> Nothing Then Exit Sub
      If bd.Barcode.StartsWith("DC") And bd.Barcode.Length = 8 Then
        ' Handled is set before the number is validated, so a matching barcode that fails to
        ' parse, or whose card is blocked or not issued, is still consumed and stops here.
        bd.Handled = True

        'проверка на правильность введеных данных
        Dim card_number As Integer
        If Not Integer.TryParse(Mid(bd.Barcode, 3), card_number) Then Exit Sub

        ' Statuses other than the three listed fall through with no message and no change.
        Select Case pos.Cards.GetStatus(card_number)
          Case Cards.NumberStatus.Blocked
            UI.Error(String.Format("Карта <b>{0}</b> заблокирована и не может быть использована", bd.Barcode), Nothing)
            Exit Sub
          Case Cards.NumberStatus.NotSalled
            UI.Error(String.Format("Карта <b>{0}</b> не выдавалась клиенту и не может быть использована", bd.Barcode), Nothing)
            Exit Sub
          Case Cards.NumberStatus.Saled
            Dim card As pos.Cards
            card = pos.Cards.ByCardNumber(card_number)
            With c_nar
              ' Scanning the card already on the naryad does nothing, so no Save is issued.
              If c_nar.Card <> card.ID Then
                .Card = card.ID
                ' Client and payer are taken from the card only while Client equals 100000. The
                ' labels are refreshed before Save, so they show the card owner even if the save
                ' then fails.
                If .Client = 100000 Then
                  .Client = card.Client
                  .Payer = card.Client
                  RefreshGetter()
                  RefreshPayer()
                End If
                If .Save(Nothing) Then
                  ' The bonus card control is updated only after the card is stored.
                  BonusCardControl1.SetCard(card.ID)
                Else
                  UI.Error(PublicData.Session.LastException, Nothing)
                End If
              End If
            End With
            Exit Sub
        End Select
      End If
    End If
  End Sub

  ''' <summary>
  ''' The order of steps matters. The child controls and the documents menu must exist before
  ''' LoadInfo, because RefreshLockState (reached through LoadInfo) toggles the DocumentType menu
  ''' items that BuildDocumentsTypes creates. c_loading is cleared last, so filling the controls
  ''' never triggers a save.
  ''' </summary>
  Public Sub SetNaryad(ByVal n As WorkNaryad)


    c_nar = n
    ' RefreshBalance, called a few steps later, depends on this contract.
    c_cont = New soldaro.shop.Contract(n.Contract, Nothing)

    ctrlWorks.SetNarayd(c_nar)
    ctrlRequests.SetNaryad(c_nar)
    ctrlInvoice.SetNaryad(c_nar)
    ctrlRecomends.SetNaryad(c_nar)
    CtrlCallbacks1.SetNaryad(c_nar)

    BonusCardControl1.SetCard(c_nar.Card)
    BuildDocumentsTypes()
    RefreshBalance()

    LoadInfo()
    c_loading = False

  End Sub

  ''' <summary>
  ''' Priority is the registered car first, then a bare CarModification shown with the
  ''' "Предварительно" prefix, then the "не указан" text.
  ''' </summary>
  Private Sub RefreshCar()
    If c_nar.Car > 0 Then
      Dim car As cars
      car = New pos.Cars(c_nar.Car, Nothing)
      lnkCar.Text = car.Title
    Else
      If c_nar.CarModification > 0 Then
        Dim carMod As CarModification
        carMod = New CarModification(c_nar.CarModification, Nothing)
        lnkCar.Text = String.Format("Предварительно - {0}", carMod.ToString)
      Else
        lnkCar.Text = "не указан"
      End If
    End If
  End Sub

  ''' <summary>
  ''' The right key is built from the contract type, so type 3 looks up "contbalance_3". Any value
  ''' other than the exact string "True" leaves the label as it was. The left joins together with
  ''' isnull give 0 for a contract that has no balance rows.
  ''' </summary>
  Private Sub RefreshBalance()
    If Rights.GetRight(String.Format("contbalance_{0}", c_cont.Type)) = "True" Then
      Dim sr As SessionReader = PublicData.Session.ExecuteReader(String.Format("select contID, isnull(cb.pioBalance, 0) as [docs], isnull(cib.iioSumm, 0) as [reals] from Contract 
left outer join shop_ContractBalance cb on cb.pioContract = contID
left outer join contract_InternalBalance cib on cib.iioContract	= contID
where contID = {0}", c_cont.ID), False, Nothing)

      Dim doc As Double = 0
      Dim real As Double = 0
      ' If the contract row is missing, no row is read and both amounts stay 0, which prints the
      ' "ноль" wording twice.
      If sr.Read Then
        doc = CDbl(sr("docs"))
        real = CDbl(sr("reals"))
      End If
      sr.Close()
      Dim docT, realT As String
      docT = ""
      ' A positive amount is a prepayment shown in green, and a negative one is a debt shown in
      ' red with its sign removed. For example, doc = -1500 gives the debt text with
      ' FormatCurrency(1500, 2).
      If doc > 0 Then
        docT = String.Format("Предоплата по документам: <b><color=green>{0}</color></b>", FormatCurrency(doc, 2))
      ElseIf doc < 0 Then
        docT = String.Format("Долг по документам: <b><color=red>{0}</color></b>", FormatCurrency(-doc, 2))
      Else
        docT = String.Format("По документам: <b>ноль</b>")
      End If
      If real > 0 Then
        realT = String.Format(", фактически - предоплата <b><color=green>{0}</color></b>", FormatCurrency(real, 2))
      ElseIf real < 0 Then
        realT = String.Format(", фактически - долг <b><color=red>{0}</color></b>", FormatCurrency(-real, 2))
      Else
        realT = String.Format(", фактически - <b>ноль</b>")
      End If
      lnkBalance.Text = String.Format("{0}{1}", docT, realT)
    End If
  End Sub

  ''' <summary>
  ''' The client is loaded again from its ID on each call. The phone is appended only when it is
  ''' non-empty, which gives "Name (тел.: phone)".
  ''' </summary>
  Private Sub RefreshGetter()
    If c_nar.Client > 0 Then
      Dim cl As soldaro.shop.Client
      cl = New soldaro.shop.Client(c_nar.Client, Nothing)
      lnkZak.Text = cl.Name
      If cl.Phone <> "" Then lnkZak.Text &= String.Format(" (тел.: {0})", cl.Phone)
    Else
      lnkZak.Text = "не указан"
    End If
  End Sub

  Private Sub RefreshPayer()
    If c_nar.Payer > 0 Then
      Dim cl As soldaro.shop.Client
      cl = New soldaro.shop.Client(c_nar.Payer, Nothing)
      lnkPayer.Text = cl.Name
      If cl.Phone <> "" Then lnkPayer.Text &= String.Format(" (тел.: {0})", cl.Phone)
    Else
      lnkPayer.Text = "не указан"
    End If
  End Sub

  ''' <summary>
  ''' The division is loaded first, because the warehouse is looked up through Dev.Warehouse. The
  ''' label reads "warehouse / division".
  ''' </summary>
  Private Sub RefreshWorkAt()
    Dim Dev As shop.Devision = New shop.Devision(c_nar.WorkAt, Nothing)
    Dim wrh As Warehouse = New Warehouse(Dev.Warehouse, Nothing)
    lblWorkAt.Text = String.Format("{0} / {1}", wrh.Name, Dev.Name)
  End Sub

  ''' <summary>
  ''' Every call first resets the controls to restrictive defaults and then opens them up according
  ''' to state: not run, run and open, or closed (with the Order's state on top of that). Later
  ''' assignments override earlier ones, so the order of statements is part of the logic. Because of
  ''' this reset, one call fits the UI to any state change.
  ''' </summary>
  Private Sub RefreshLockState()
    btnToCom.Visible = False

    ' When Car is 0 this line leaves the link alone. The works check further down can still enable
    ' it.
    If c_nar.Car > 0 Then lnkChangeCar.Enabled = False 'запрещаем менять автомобиль если он уже указан
    lnkChangeCont.Enabled = False 'запрещаем смену договора?

    'запрещаем смену акива если только один не создан
    If Not c_nar.Payer = 100000 Then lnkChangePayer.Enabled = False
    If Not c_nar.Client = 100000 Then lnkChangeGetter.Enabled = False

    ' The convert button appears only for Type 4 naryads that are running and not yet closed.
    If c_nar.Type = 4 Then
      If c_nar.IsRunned And c_nar.Completed = Nothing Then 'конвертация ТО-ТРЦ в коммерческий
        btnToCom.Visible = True
      End If
    End If

    ' Reset block. Every button and field below starts hidden or disabled and is reopened by the
    ' state branches.
    btnCloseNaryad.Visible = False 'закрытие наряд-заказа
    btnRealAccept.Visible = False
    btnRealUnAccept.Visible = False
    btnOpenNaryad.Visible = False 'открытие закрытого наряд-заказа
    btnInvoice.Visible = True
    sepInvoice.Visible = True

    lnkShedule.Enabled = False
    chkClientWait.Enabled = False
    cmbChangesFix.Enabled = False
    chkBackReplaced.Enabled = False
    ToolStripSeparator3.Visible = True

    btnWareList.Enabled = False 'доступность ведомости по материалам
    btnWorkPlan.Enabled = False 'доступность плана работ
    For Each c As Object In mnuDocuments.DropDownItems
      If TypeOf c.Tag Is DocumentType Then
        c.Enabled = False 'Запрещаем формировать любые документы по незапущенному наряду.
      End If
    Next

    btnRepInputAct.Enabled = False 'акт приема-передачи
    btnRequestList.Enabled = False 'печатная форма наряд-заказа
    btnInWork.Visible = False 'запускаем в работу наряд-заказ
    lnkChangeWorkAt.Enabled = False
    ' With no works, the car can be changed in every state, including closed. With a car set and
    ' works present, the link stays disabled.
    If c_nar.Works.Count = 0 Then lnkChangeCar.Enabled = True
    BonusCardControl1.Enabled = False

    ' Not run yet: scheduling, card, run button, division, flags and contract, payer and getter
    ' changes are all open. The run button is shown but enabled only with the naryad_run right.
    If Not c_nar.IsRunned Then
      lnkShedule.Enabled = True
      BonusCardControl1.Enabled = True
      btnInWork.Visible = True
      btnInWork.Enabled = Rights.GetRight("naryad_run") = "True"
      lnkChangeWorkAt.Enabled = True
      chkClientWait.Enabled = True
      ' This call comes after the checkbox is enabled, so a planned duration of a day or more, or
      ' of over two hours, can still disable it.
      RefreshDuration()
      cmbChangesFix.Enabled = True
      chkBackReplaced.Enabled = True
      lnkChangeCont.Enabled = True 'разрешаем смену договора
      lnkChangePayer.Enabled = True 'разрешаем смену активов
      lnkChangeGetter.Enabled = True
    Else
      btnRequestList.Enabled = True 'разрешаем доступ к печатной форме наряд-заказа
      btnRepInputAct.Enabled = True 'разрешаем доступ к акту приема-передачи

      btnWareList.Enabled = True 'доступность ведомости по материалам
      btnWorkPlan.Enabled = True 'доступность плана работ

      For Each c As Object In mnuDocuments.DropDownItems
        If TypeOf c.Tag Is DocumentType Then
          c.Enabled = True 'Разрешаем формировать любые документы по запущеному наряду.
        End If
      Next

      ' Completed compared with Nothing means the default Date, which is treated as not closed.
      If c_nar.Completed = Nothing Then 'условия доступа только для незакрытого наряда
        BonusCardControl1.Enabled = True
        lnkShedule.Enabled = True

        btnCloseNaryad.Visible = True
        btnCloseNaryad.Enabled = Rights.GetRight("naryad_close") = "True"

        'смена активов
        lnkChangeCont.Enabled = True 'разрешаем смену договора?
        lnkChangePayer.Enabled = True 'разрешаем смену активов
        lnkChangeGetter.Enabled = True
      Else
        ' Hidden while the order is closed. The reset at the top of this method shows them again
        ' once the order is reopened.
        btnInvoice.Visible = False
        sepInvoice.Visible = False
        For Each c As Object In mnuDocuments.DropDownItems
          If TypeOf c.Tag Is DocumentType Then
            c.Enabled = True 'Разрешаем формировать любые документы по закрытому наряду.
          End If
        Next

        Dim ord As Order
        ' The Order is looked up by the naryad's GUID. IsNew means no such order exists, and the
        ' error is shown on every refresh until that is resolved.
        ord = New Order(c_nar.GUID, Nothing)
        If ord.IsNew Then
          UI.Error("Удалена реализация содержащая результаты закрытия наряд-заказа. Обратитесь к амдинистратору.", Nothing)
        Else
          ' Accepted order: only the un-accept button is offered, and document items are disabled
          ' again when the order IsIncluded.
          If ord.Completed Then
            ToolStripSeparator3.Visible = False
            btnRealUnAccept.Visible = True

            If ord.IsIncluded Then
              For Each c As Object In mnuDocuments.DropDownItems
                If TypeOf c.Tag Is DocumentType Then
                  c.Enabled = False 'Запрещаем формировать любые документы по проведому наряду.
                End If
              Next
            End If

          Else
            ' Closed but not accepted: accept (gated by the naryad_apply right) and reopen are
            ' offered.
            btnRealAccept.Visible = True
            btnRealAccept.Enabled = Rights.GetRight("naryad_apply") = "True"

            btnOpenNaryad.Visible = True

          End If
        End If
        ord = Nothing
      End If
    End If

    ' The contract definition can only narrow access here. A link that is already disabled is
    ' never enabled by these checks.
    If lnkChangeGetter.Enabled Then lnkChangeGetter.Enabled = c_cont.GetDefinition.AllowSwithGetter
    If lnkChangePayer.Enabled Then lnkChangePayer.Enabled = c_cont.GetDefinition.AllowSwithPayer
  End Sub

  ''' <summary>
  ''' Items are removed from the end backwards, so RemoveAt never shifts an index that is still to
  ''' be visited. Only items with a Tag are removed, and items without one stay in the menu.
  ''' </summary>
  Private Sub BuildDocumentsTypes()
    Dim i As Integer
    Dim c As Object
    For i = mnuDocuments.DropDownItems.Count - 1 To 0 Step -1
      c = mnuDocuments.DropDownItems.Item(i)
      If c.tag Is Nothing Then Continue For
      mnuDocuments.DropDownItems.RemoveAt(i)
    Next

    'Смотрим допустимые типы документов
    Dim types As Integer()
    ' Called only from SetNaryad, so the menu reflects the contract present at load time. A
    ' contract switched later through this form does not rebuild it.
    Dim cnt As Contract = New soldaro.shop.Contract(c_nar.Contract, Nothing)
    ' The "docmode" extended value "1" selects the first list of type IDs, and any other value
    ' selects the second.
    If cnt.GetEx("docmode", "") = "1" Then
      '1 - только кассовый документ
      types = New Integer() {6, 1, 14, 22}
    Else
      types = New Integer() {7, 2, 1, 14, 22}
    End If

    ' Each registered type is cast with DirectCast and sorted by ShowIndex. Menu order follows
    ' ShowIndex, not the order of the ID array.
    For Each dt As shop.DocumentType In From item In shop.Program.DocumentTypes().Cast(Of Object)() Select docType = DirectCast(item, shop.DocumentType) Order By docType.ShowIndex
      If types.Contains(dt.ID) Then
        Dim btnDocument As New ToolStripMenuItem(dt.Name)
        btnDocument.Tag = dt
        btnDocument.Image = c_adddocumentimage
        ' New items start disabled, and RefreshLockState decides which ones become available.
        btnDocument.Enabled = False
        btnDocument.ImageScaling = ToolStripItemImageScaling.None
        mnuDocuments.DropDownItems.Add(btnDocument)
      End If
    Next


  End Sub

  ''' <summary>
  ''' Runs each time the menu opens. Items whose DocumentType already has a document linked to this
  ''' naryad's Order lose their add icon, and all other items get it.
  ''' </summary>
  Private Sub ReBuildDocuments(ByVal ord As Order)
    Dim rs As SessionReader = PublicData.Session.ExecuteReader(String.Format("select oddID, oddType, oddDate from dbo.OrderDocuments 
                                                                        inner join dbo.OrderDocumentLinks on oddID = odlDocument
                                                                        inner join Orders on ordID = odlOrder and ordGUID = '{0}'", c_nar.GUID.ToString), False, Nothing)

    Dim docs As New Microsoft.VisualBasic.Collection
    Dim do1 As DocumentLink

    Do While rs.Read
      do1 = New DocumentLink(rs)
      ' Collection keys must be strings, so the type ID is converted with CStr. When a type has
      ' several documents, only the first row read is kept.
      If docs.Contains(CStr(do1.Type)) = False Then
        docs.Add(do1, CStr(do1.Type))
      End If
    Loop
    rs.Close()

    For Each c As Object In mnuDocuments.DropDownItems
      If TypeOf c.Tag Is DocumentType Then
        ' Tag.ID is late-bound here. The TypeOf check above ensures the Tag is a DocumentType.
        If docs.Contains(CStr(c.Tag.ID)) Then
          c.Image = Nothing
        Else
          c.Image = My.Resources.bullet_add
        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' One row of the document query. Only Type is used in this form, as the key for
  ''' ReBuildDocuments.
  ''' </summary>
  Private Class DocumentLink
    Public ID, Type As Integer
    Public DocumentDate As Date
    Private Sub FillData(ByVal reader As SessionReader)

      ID = CInt(reader("oddID"))
      Type = CInt(reader("oddType"))
      DocumentDate = CDate(reader("oddDate"))

    End Sub

    Public Sub New(ByVal reader As SessionReader)
      MyBase.New()
      FillData(reader)
    End Sub
  End Class

  ''' <summary>
  ''' Builds "definition name №", then either InNumber with the registration ID or just the ID, then
  ''' the title. For example, InNumber "15/7" and ID 42 give "… №15/7 (рег. №42), title".
  ''' </summary>
  Private Sub RefreshConrtact()
    If c_nar.Contract > 0 Then
      Dim ct As shop.Contract
      ct = New shop.Contract(c_nar.Contract, Nothing)
      lnkContract.Text = ct.GetDefinition.Name & " №"
      If ct.InNumber <> "" Then
        lnkContract.Text &= String.Format("{0} (рег. №{1})", ct.InNumber, ct.ID)
      Else
        lnkContract.Text &= ct.ID
      End If
      lnkContract.Text &= ", " & ct.Title
    Else
      lnkContract.Text = "не указан"
    End If
  End Sub

  ''' <summary>
  ''' The control values are set while c_loading is still True, so none of the change handlers save
  ''' anything here.
  ''' </summary>
  Private Sub LoadInfo()
    Me.Text = String.Format("Наряд-заказ №{0}", c_nar.ID)
    With c_nar
      DrawShedule()
      RefreshDuration()

      ' ClientWait is assigned after RefreshDuration, so the stored flag is shown even for a long
      ' job. For a naryad that is not run, RefreshLockState runs RefreshDuration again and can
      ' clear it, still without saving.
      chkClientWait.Checked = .ClientWait
      ' The mode is stored as the combo's index, so the order of the combo items defines what each
      ' stored value means.
      cmbChangesFix.SelectedIndex = .ChagesFixMode
      ' Only 1 shows as checked. The handler writes back only 1 or 0, so any other stored value is
      ' replaced on the first toggle.
      chkBackReplaced.Checked = (.ReplacedPartsTo = 1) '1, 2  - установка замененных запчастей

      txtComment.Text = .Comment
    End With

    RefreshCar()
    RefreshGetter()
    RefreshPayer()
    RefreshConrtact()
    RefreshWorkAt()
    RefreshLockState()

  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' The selector is opened first, and nothing changes if it returns Nothing or the same contract.
  ''' Prices are recalculated before saving, and each failure path restores the fields it changed.
  ''' </summary>
  Private Sub lnkChangeCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeCont.Click
    Dim cs As New frmSelectContract
    Dim c As soldaro.shop.Contract
    c = cs.SelectContract()
    Dim old_cont As Integer = c_nar.Contract
    If Not c Is Nothing Then 'выбрали договор
      'проверка  что мы выбрали другой договор, отличный от текущего
      If c_nar.Contract <> c.ID Then
        ' The history event is written only after RecalcPrices and Save succeed.
        With c_nar
          .Contract = c.ID
          ' If RecalcPrices fails, only Contract needs restoring, because payer, client and c_cont
          ' have not been touched yet.
          If c_nar.RecalcPrices Then
            Dim old_c As soldaro.shop.Contract = c_cont
            Dim old_payer As Integer = .Payer
            Dim old_client As Integer = .Client
            c_cont = c
            ' A Retail contract keeps the current payer and client. Any other contract type takes
            ' them from the contract's Client and Getter.
            If c.Type <> Contract.Types.Retail Then
              .Payer = c.Client
              .Client = c.Getter
            End If
            If .Save(Nothing) Then
              HistoryActions.HistoryEvent(c_nar.GUID, 253, HistoryActions.HistoryMarks.Project_Set, DevisionServices.CurrentDevision.ID, String.Format("Смена договора с {0} на {1}", old_cont, c.ID))
              c_cont = c
              ' After a successful save, bonuses are updated and the works list is reloaded, so
              ' the displayed prices follow the new contract.
              .UpdateBonuses()
              ctrlWorks.ReloadItems()
              RefreshConrtact()
              RefreshPayer()
              RefreshGetter()
              RefreshLockState()
            Else
              ' On a failed save, the cached contract and the three naryad fields are put back to
              ' the values captured before the switch.
              c_cont = old_c
              .Payer = old_payer
              .Client = old_client
              .Contract = old_cont
              UI.Error(PublicData.Session.LastException, Nothing)
            End If
          Else
            c_nar.Contract = old_cont
            UI.Error("Операция отменена из-за ошибки при актуализации цен", Nothing)
          End If
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' When works exist, the selector is limited to the current CarModification through both the
  ''' filter string and FixedModification.
  ''' </summary>
  Private Sub lnkChangeCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeCar.Click
    Dim carSel As pos.frmCarSelect
    carSel = New pos.frmCarSelect
    'формируем условия для селекта 
    Dim carFilter As String = ""
    If c_nar.Works.Count > 0 Then
      carFilter = String.Format("[carModification] = {0}", c_nar.CarModification)
      carSel.FixedModification = New CarModification(c_nar.CarModification, Nothing)
    End If
    'вызываем форму
    Dim car As pos.Cars
    car = carSel.SelectCar(carFilter)

    If Not car Is Nothing Then 'выбрали автомобиль
      'проверка  что мы выбрали другой автомобилей, отличный от текущего
      If c_nar.Car <> car.ID Then
        Dim old_car As soldaro.pos.Cars = New pos.Cars(c_nar.Car, Nothing)
        ' Unlike the contract switch, the history entry is written before Save and stays even if
        ' the save fails.
        HistoryActions.HistoryEvent(c_nar.GUID, 253, HistoryActions.HistoryMarks.Project_Set, DevisionServices.CurrentDevision.ID, String.Format("Смена автомобиля с {0} на {1}", String.Format("{0} {1}", old_car.DocName, old_car.GosNumber), String.Format("{0} {1}", car.DocName, car.GosNumber)))
        With c_nar
          .Car = car.ID
          ' The modification is copied from the chosen car, so the two fields stay consistent.
          .CarModification = car.Modification
          If .Save(Nothing) Then
            RefreshCar()
          End If
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Data for each tab is loaded on demand as the page is about to change. Invoice, callbacks and
  ''' materials receive the naryad again on every visit.
  ''' </summary>
  Private Sub tabPrimary_SelectedPageChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles tabPrimary.SelectedPageChanging
    If e.Page Is tapRequest Then
      ctrlRequests.LoadRequests()
    ElseIf e.Page Is tapRecomends Then
      ctrlRecomends.LoadItems()
    ElseIf e.Page Is tapIn Then
      ctrlInvoice.SetNaryad(c_nar)
    ElseIf e.Page Is tapRecomends Then
      ctrlRecomends.SetNaryad(c_nar)
    ElseIf e.Page Is tapCallbacs Then
      CtrlCallbacks1.SetNaryad(c_nar)
    ElseIf e.Page Is tapMaterials Then
      CtrlNaryadMaterials1.SetNaryad(c_nar)
    ElseIf e.Page Is tapHistory Then
      CtrlHistory1.setObject(c_nar.GUID)
      CtrlHistory1.LoadHistory()
    End If
  End Sub

  ''' <summary>
  ''' Saves on every toggle once loading is over. This includes the unchecking that RefreshDuration
  ''' does for long jobs after load.
  ''' </summary>
  Private Sub chkClientWait_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClientWait.CheckedChanged
    If c_loading Then Exit Sub 'Нужно для инициализации состояния
    With c_nar
      .ClientWait = chkClientWait.Checked
      If Not .Save(Nothing) Then UI.Error("Не удалось сохранить флаг ожидания клиента", Nothing)
    End With
  End Sub

  ''' <summary>
  ''' The planned span in minutes plus 15 is split into days, hours and minutes. For example, 26h30
  ''' gives 1590 + 15 = 1605, which is 1 day with 165 left, then 2 hours with 45 left, so the text
  ''' is "1д. 2ч. 45мин." and the checkbox is locked. With both dates unset the span is 0, which
  ''' gives "15мин.".
  ''' </summary>
  Private Sub RefreshDuration()
    'расчеты рабочих часов 
    Dim dur As Integer
    dur = DateDiff(DateInterval.Minute, c_nar.DocBegin, c_nar.DocEnds) + 15 'выдача 15 минут

    ' The checkbox is re-enabled on each call and locked again only for one day or more, or for
    ' more than two hours. 2h45 keeps it usable, while 3h00 locks it.
    chkClientWait.Enabled = True
    Dim durT As String = ""
    Dim var As Integer = dur \ 1440
    If var > 0 Then
      chkClientWait.Checked = False
      chkClientWait.Enabled = False
      durT = String.Format("{0}д.", var)
      ' Removes whole days, since var * 60 * 24 equals var * 1440 minutes.
      dur -= var * 60 * 24
    End If
    ' Integer division truncates toward zero, so a negative span (end before begin) produces no
    ' parts and leaves only the "(вкл. выдачу)" suffix.
    var = dur \ 60
    If var > 0 Then
      If var > 2 Then
        chkClientWait.Checked = False
        chkClientWait.Enabled = False
      End If
      durT &= String.Format("{0}{1}ч.", If(durT = "", "", " "), var)
      dur -= var * 60
    End If
    If dur > 0 Then
      durT &= String.Format("{0}{1}мин.", If(durT = "", "", " "), dur)
    End If
    lblDuration.Text = String.Format("{0} (вкл. выдачу)", durT)
  End Sub

  ''' <summary>
  ''' Saves the new index immediately. c_loading stops the assignment made in LoadInfo from saving.
  ''' </summary>
  Private Sub cmbChangesFix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChangesFix.SelectedIndexChanged
    If c_loading Then Exit Sub 'Нужно для инициализации состояния
    With c_nar
      .ChagesFixMode = cmbChangesFix.SelectedIndex
      If Not .Save(Nothing) Then UI.Error("Не удалось сохранить изменения", Nothing)
    End With
  End Sub

  ''' <summary>
  ''' Stores 1 for checked and 0 for unchecked.
  ''' </summary>
  Private Sub chkBackReplaced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackReplaced.CheckedChanged
    If c_loading Then Exit Sub 'Нужно для инициализации состояния
    With c_nar
      .ReplacedPartsTo = If(chkBackReplaced.Checked, 1, 0)
      If Not .Save(Nothing) Then UI.Error("Не удалось сохранить изменения", Nothing)
    End With
  End Sub

  ''' <summary>
  ''' All report buttons follow the same pattern: the naryad ID as the "id" parameter, the
  ''' contract's contacts as receivers, and a fixed receiver list for the listed contract types.
  ''' This one takes its template through Brandings.GetDocumentTemplate, falling back to the named
  ''' file.
  ''' </summary>
  Private Sub btnRequestList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRequestList.Click
    Dim rpt As soldaro.services.Reporting.frmReport
    rpt = New soldaro.services.Reporting.frmReport
    Dim par As Collection
    par = New Collection
    par.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))

    'получаем список адресатов для рассылки
    Dim ct As soldaro.shop.Contract
    ct = New soldaro.shop.Contract(c_nar.Contract, Nothing)

    rpt.Receivers.AddRange(ct.GetContacts(Nothing))
    ' For these contract types the receiver list can't be edited in the report window.
    If {31, 200, 1, 400, 3, 4, 24}.Contains(ct.Type) Then rpt.ReceiversFixed = True

    With rpt
      .LoadReport(String.Format(".\reports\{0}", soldaro.pos.Brandings.GetDocumentTemplate(c_nar.Branding, c_nar.Created, 5, "repWorksNaryadRequests.rpt")), PublicData.Session, par)
      .Text = String.Format("Заявка на ремонт №{0}", c_nar.ID)
      .MdiParent = pos.Program.PrimaryWindow
      .Show()
    End With
  End Sub

  ''' <summary>
  ''' RunInWork raises this event, so the lock state is refreshed once the run succeeds.
  ''' </summary>
  Private Sub c_nar_RunnedInWork() Handles c_nar.RunnedInWork
    RefreshLockState()
  End Sub

  ''' <summary>
  ''' Reloads first so that every check works on stored data. The checks run in order: a car is
  ''' registered, the naryad is not running, at least one request exists, at least one work exists,
  ''' then the acceptance data. Only then is RunInWork called.
  ''' </summary>
  Private Sub btnInWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInWork.Click
    c_nar.Reload()
    If c_nar.Car = 0 Then
      UI.Error("Необходимо зарегистрировать автомобиль клиента для начала выполнения работ.", Nothing)
      Exit Sub
    End If

    ' If another session has already run it, the form is only brought in line with that state.
    If c_nar.IsRunned Then
      UI.Warning("Наряд-заказ уже запущен в работу.", Nothing)
      RefreshLockState()
    Else

      ' проверка наличия заявки
      Dim c As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0}", c_nar.ID), False, Nothing)
      If c = 0 Then
        tabPrimary.SelectedTabPage = tapRequest
        UI.Warning("Не указаны причины обращения клиента.", Nothing)
        Exit Sub
      End If
      'проверка наличия работ
      If c_nar.Works.Count = 0 Then
        UI.Warning("Для запуска заказ-наряда в работу необходимо добавить в него хотябы одну работу", Nothing)
        tabPrimary.SelectedTabPage = tapEntry
        Exit Sub
      End If
      'проверка наличия причин
      If PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0}", c_nar.ID), False, Nothing) = 0 Then
        UI.Warning("Не указана причина обращения", Nothing)
        tabPrimary.SelectedTabPage = tapRequest
        Exit Sub
      End If


      ' проверка, что приемка оформлена
      Dim last_runned As Integer = Cars.GetRunningByNarayds(c_nar.Car, c_nar.ID)
      ' Acceptance counts as done only when CarRunned is at least the value returned by
      ' GetRunningByNarayds for this car and CarFuel is non-zero.
      If c_nar.CarRunned < last_runned Or c_nar.CarFuel = 0 Then
        UI.Warning("Нельзя запустить заказ-наряд в работу без процедуры приемки транспортного средства", Nothing)
        Exit Sub
      End If

      c_nar.RunInWork()
    End If
  End Sub

  ''' <summary>
  ''' Same report pattern as the request list, with a fixed template path and the report's own
  ''' title.
  ''' </summary>
  Private Sub btnRepInputAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepInputAct.Click
    Dim rpt As soldaro.services.Reporting.frmReport
    rpt = New soldaro.services.Reporting.frmReport
    Dim par As Collection
    par = New Collection
    par.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
    'получаем список адресатов для рассылки
    Dim ct As soldaro.shop.Contract
    ct = New soldaro.shop.Contract(c_nar.Contract, Nothing)

    rpt.Receivers.AddRange(ct.GetContacts(Nothing))
    If {31, 200, 1, 400, 3, 4, 24}.Contains(ct.Type) Then rpt.ReceiversFixed = True

    With rpt
      .LoadReport(".\reports\repWorksNaryadActInput.rpt", PublicData.Session, par)
      .MdiParent = pos.Program.PrimaryWindow
      .Show()
    End With
  End Sub

  ''' <summary>
  ''' Only divisions matching "otdType = 3" and "otdActive = 1" are offered. On a failed save the
  ''' label keeps the old division and the exception message is shown.
  ''' </summary>
  Private Sub HyperlinkLabelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeWorkAt.Click
    Dim Dvs As shop.frmDevisionSelect = New shop.frmDevisionSelect
    Dim Dv As shop.Devision = Dvs.SelectDevision(New String() {"otdType = 3", "otdActive = 1"})
    If Not Dv Is Nothing Then
      With c_nar
        .WorkAt = Dv.ID
        If .Save(Nothing) Then 'пробуем сохранить наряд
          RefreshWorkAt() 'Отображаем изменения
        Else
          UI.Error(PublicData.Session.LastException.Message, Nothing)
        End If
      End With
    End If
  End Sub

  ''' <summary>
  ''' c_skip drops repeated clicks while the checks and dialogs run. The naryad is reloaded so that
  ''' the run and closed checks use stored state.
  ''' </summary>
  Private Sub btnCloseNaryad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseNaryad.Click
    If c_skip Then Exit Sub
    c_skip = True
    c_nar.Reload()

    If c_nar.Runned = Nothing Then
      UI.Warning("Нельзя закрывать заказ-наряд, который не был запущен в работу", Nothing)
      RefreshLockState()
      c_skip = False
      Exit Sub
    End If

    If c_nar.Completed <> Nothing Then
      UI.Warning("Заказ-наряд уже закрыт", Nothing)
      RefreshLockState()
      c_skip = False
      Exit Sub
    End If

    'смотрим наличие незавершенных работ
    Dim c As Integer = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadEntry] where [wneNaryad] = {0} and wneDiscarded is null and [wneEnds] is null", c_nar.ID), False, Nothing)
    If c > 0 Then
      UI.Warning(String.Format("Имеется <b>{0}</b> не завершенных работ. Закрытие заказ-наряда с незавершенными работами не возможно.", c), Nothing)
      c_skip = False
      Exit Sub
    End If
    'смотрим на несоотвествии количества материалов по работам
    c = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadEntry] where [wneNaryad] = {0} and wneDiscarded is null and [wneMaterialsMode] = 2 and [wneID] not in (select [wnmWork] from [dbo].[WorkNaryadMaterials])", c_nar.ID), False, Nothing)
    If c > 0 Then
      UI.Warning(String.Format("Для <b>{0}</b> работ не указаны необходимые материалы.", c), Nothing)
      c_skip = False
      Exit Sub
    End If

    'проверка наличия отзыва на все заявки
    c = PublicData.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[WorkNaryadRequests] where [wrqNaryadID] = {0} and [wrqFeedback] is null and [wrqLocked] = 0", c_nar.ID), False, Nothing)
    If c > 0 Then
      UI.Warning(String.Format("Не оставлены отзывы мастера по <b>{0}</b> заявкам (причинам обращения) клиента.", c), Nothing)
      c_skip = False
      Exit Sub
    End If

    'запускаем форму ввода параметров закрытия
    Dim frm_c As frmMaterialsEnds
    frm_c = New frmMaterialsEnds
    ' The materials dialog can cancel the close. Complete runs only after it reports success.
    If Not frm_c.CheckMaterials(c_nar) Then
      c_skip = False
      Exit Sub
    End If

    ' The UI is refreshed through the NaryadClosed event rather than here.
    c_nar.Complete(True)
    c_skip = False
  End Sub

  Private Sub c_nar_NaryadClosed(ByVal n As autoservice.WorkNaryad) Handles c_nar.NaryadClosed
    RefreshLockState()
  End Sub

  ''' <summary>
  ''' Puts a red marker on the tab while any recommendations exist.
  ''' </summary>
  Private Sub ctrlRecomends_RecomendCountChanged() Handles ctrlRecomends.RecomendCountChanged
    If ctrlRecomends.RecomendsCount > 0 Then
      tapRecomends.Image = My.Resources.bullet_red_7
    Else
      tapRecomends.Image = Nothing
    End If
  End Sub

  ''' <summary>
  ''' Opens the Order linked to the naryad GUID. When none is found, the naryad is reloaded and the
  ''' buttons are recomputed before the error is shown.
  ''' </summary>
  Private Sub btnOpenRealis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    'ищем id реализации по закрытию наряд-заказа
    Dim c As Integer = PublicData.Session.ExecuteScalar(String.Format("select isnull(ordID, 0) from [dbo].[Orders] where [ordGUID] = '{0}'", c_nar.GUID.ToString), False, Nothing)
    If c > 0 Then
      Dim o As soldaro.shop.Order
      o = New Order(c, Nothing)
      o.OpenMe()

    Else
      c_nar.Reload()
      RefreshLockState()
      UI.Error("Реализация закрытия наряд-заказа не найдена. Возможно она была удалена", Nothing)
    End If
  End Sub

  ''' <summary>
  ''' Acceptance needs an existing Order, i.e. a closed naryad. An order that is already accepted
  ''' only refreshes the buttons.
  ''' </summary>
  Private Sub btnRealAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRealAccept.Click
    'проверка если реализация уже создана тогда ее редактируем
    Dim Ord As soldaro.shop.Order = New soldaro.shop.Order(c_nar.GUID, Nothing)
    If Ord.IsNew Then
      UI.Error("Наряд-заказ перед проведением необходимо закрыть", Nothing)
      c_nar.Reload()
      RefreshLockState()
      Exit Sub
    End If

    If Ord.Completed Then
      RefreshLockState()
      Exit Sub
    End If

    ' Completion is delegated to the order type's definition. On any result other than ok, its
    ' exceptions are listed and the form stays unchanged.
    Dim rs As soldaro.shop.OrderType.CompleteResult = Ord.GetDefinition.CompleteDocument(Ord, True)
    If rs.ResultCode <> soldaro.shop.OrderType.CompleteResult.Results.ok Then
      pos.frmCompleteErrors.ShowErrors(rs.Exceptions)
      Exit Sub
    End If

    ' The order is reloaded to pick up a contract that may have been changed during completion.
    ' The naryad's Contract is then saved to match it, while c_cont stays as before.
    Ord.QuickReload()

    'обновляем договор если в рализации был выбран договор другой
    If Ord.Contract <> c_nar.Contract Then
      With c_nar
        .Contract = Ord.Contract
        If .Save(Nothing) Then
          RefreshConrtact()
        End If
      End With
    End If

    RefreshLockState()
  End Sub

  ''' <summary>
  ''' The reverse of acceptance, with the same guards: the order must exist and must be accepted.
  ''' </summary>
  Private Sub btnRealUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRealUnAccept.Click
    'Проверки и снятие реализации обертки
    Dim Ord As soldaro.shop.Order = New soldaro.shop.Order(c_nar.GUID, Nothing)
    If Ord.IsNew Then
      UI.Error("Не найдена реализация закрытия наряд-заказа.", Nothing)
      c_nar.Reload()
      RefreshLockState()
      Exit Sub
    End If
    If Not Ord.Completed Then
      RefreshLockState()
      Exit Sub
    End If

    Dim rs As soldaro.shop.OrderType.CompleteResult = Ord.GetDefinition.UncompleteDocument(Ord, True)

    If rs.ResultCode <> soldaro.shop.OrderType.CompleteResult.Results.ok Then
      pos.frmCompleteErrors.ShowErrors(rs.Exceptions)
      Exit Sub
    End If

    RefreshLockState()
  End Sub

  ''' <summary>
  ''' Reopening is allowed only while the order exists and is not accepted. The form is refreshed
  ''' through the NaryadOpen event.
  ''' </summary>
  Private Sub btnOpenNaryad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenNaryad.Click
    'проверки перед открытием наряд-заказа
    Dim Ord As soldaro.shop.Order = New soldaro.shop.Order(c_nar.GUID, Nothing)
    If Ord.IsNew Then
      UI.Error("Не найдена реализация закрытия наряд-заказа.", Nothing)
      c_nar.Reload()
      RefreshLockState()
      Exit Sub
    End If

    If Ord.Completed Then
      UI.Error("Реализация закрытия наряд-заказа проведена. Снимните с проведения наряд-заказ и повторите поперацию.", Nothing)
      c_nar.Reload()
      RefreshLockState()
      Exit Sub
    End If

    c_nar.UnComplete()
  End Sub

  ''' <summary>
  ''' The icons are rebuilt on each opening, so they reflect documents created since the last time.
  ''' </summary>
  Private Sub mnuDocuments_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocuments.DropDownOpening
    ReBuildDocuments(Nothing)
  End Sub

  ''' <summary>
  ''' The drop-down is closed and pending messages are processed first, so the menu is gone before a
  ''' possibly long database step or dialog.
  ''' </summary>
  Private Sub mnuDocuments_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocuments.DropDownItemClicked
    mnuDocuments.HideDropDown()
    Application.DoEvents()

    ' The handler is declared with EventArgs, so the arguments are cast to reach ClickedItem.
    Dim clicked As ToolStripItemClickedEventArgs = CType(e, ToolStripItemClickedEventArgs)
    If Not TypeOf clicked.ClickedItem.Tag Is shop.DocumentType Then Exit Sub

    'запрещаем формировать любые документы по незакрытому наряду.
    Dim ord As Order = New Order(c_nar.GUID, Nothing)
    If ord.IsNew Then
      RefreshLockState()
      UI.Error("Невозможно сформировать документ для не закрытого наряд-заказа", Nothing)
      Exit Sub
    End If

    Dim clickedDocType As DocumentType = CType(clicked.ClickedItem.Tag, DocumentType)
    ' An existing document of the clicked type is reopened, and a new one is created only when
    ' none exists.
    Dim docID As Integer = PublicData.Session.ExecuteScalar(String.Format("select isnull(oddID, 0) from [dbo].[OrderDocuments]
                                                        inner join [dbo].[OrderDocumentLinks] on odlDocument = oddID
                                                        where odlOrder = {0} and oddType = {1}", ord.ID, clickedDocType.ID), False, Nothing)
    If docID > 0 Then
      Dim doc As OrderDocument = New OrderDocument(docID, Nothing)
      If doc.TypeDefinition.CanPrint(doc) Then
        doc.TypeDefinition.Show(doc)
      Else
        UI.Warning("Данная операция с выбранным документом не допустима, возможно необходимы указать дополнительные параметры или провести все связанные документы.", Nothing)
      End If
    Else
      ' Creation requires the "doc_acccess_{type ID}" right to equal "create" exactly.
      If Rights.GetRight(String.Format("doc_acccess_{0}", clickedDocType.ID)) <> "create" Then
        UI.Warning(String.Format("У вас нет доступа на создание нового документа {0}", clickedDocType.Name), Nothing)
        Exit Sub
      End If

      Dim con As Contract = New Contract(c_nar.Contract, Nothing)
      If con.GetEx("nodocuments", "") = "True" Then
        UI.Warning("Установлен запрет на формирование любых документов по данному договору.", Nothing)
        Exit Sub
      End If

      ' Types that need authority are checked unless the contract sets "allownoauth" to "True".
      ' Either a valid authority for today or the doc_withoutauth right lets the user pass.
      If clickedDocType.NeedAuthority And con.GetEx("allownoauth", "") <> "True" Then
        If Not pos.ManagersService.CurrentManager.HaveAuthorityByContract(con.ID, Today) And Rights.GetRight("doc_withoutauth") <> "True" Then
          UI.Warning("У вас нет действующей доверенности для формирования документов данного типа.", Nothing)
          Exit Sub
        End If
      End If

      ' The document is saved before AddLink, so a failed save leaves no link. The naryad ID is
      ' kept in its "naryad" extended value.
      Dim newdoc As New OrderDocument(con)
      With newdoc
        .Author = PublicData.Session.CurrentLogin.Login
        .Type = clickedDocType.ID
        .GUID = System.Guid.NewGuid()
        .Date = Today
        .SetEx("naryad", c_nar.ID)
        .Branding = c_nar.Branding
        If .Save(Nothing) Then
          .AddLink(ord)
          If newdoc.TypeDefinition.CanPrint(newdoc) Then
            newdoc.TypeDefinition.Show(newdoc)
          Else
            UI.Warning("Документ успешно создан, но данная операция с выбранным документом не допустима, возможно необходимы указать дополнительные параметры или провести все связанные документы.", Nothing)
          End If
        Else
          UI.Error(PublicData.Session.LastException, Nothing)
        End If
      End With
    End If
  End Sub

  ''' <summary>
  ''' Saves on every text change, which means once per keystroke after loading.
  ''' </summary>
  Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
    If c_loading Then Exit Sub 'Нужно для инициализации состояния
    With c_nar
      .Comment = txtComment.Text
      If Not .Save(Nothing) Then UI.Error(PublicData.Session.LastException, Nothing)
    End With
  End Sub

  ''' <summary>
  ''' Material list report with the same parameter and receiver setup as the other reports.
  ''' </summary>
  Private Sub btnWareList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWareList.Click
    Dim rpt As soldaro.services.Reporting.frmReport
    rpt = New soldaro.services.Reporting.frmReport
    Dim par As Collection
    par = New Collection
    par.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))
    'получаем список адресатов для рассылки
    Dim ct As soldaro.shop.Contract
    ct = New soldaro.shop.Contract(c_nar.Contract, Nothing)

    rpt.Receivers.AddRange(ct.GetContacts(Nothing))
    If {31, 200, 1, 400, 3, 4, 24}.Contains(ct.Type) Then rpt.ReceiversFixed = True

    With rpt
      .LoadReport(".\reports\repWorksNaryadMaterialList.rpt", PublicData.Session, par)
      .MdiParent = pos.Program.PrimaryWindow
      .Show()
    End With
  End Sub

  'План выполнения работ
  Private Sub btnWorkPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWorkPlan.Click
    Dim rpt As soldaro.services.Reporting.frmReport
    rpt = New soldaro.services.Reporting.frmReport
    Dim par As Collection
    par = New Collection
    par.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))

    'получаем список адресатов для рассылки
    Dim ct As soldaro.shop.Contract
    ct = New soldaro.shop.Contract(c_nar.Contract, Nothing)

    rpt.Receivers.AddRange(ct.GetContacts(Nothing))
    If {31, 200, 1, 400, 3, 4, 24}.Contains(ct.Type) Then rpt.ReceiversFixed = True

    With rpt
      .LoadReport(".\reports\repWorksNaryadWorkPlan.rpt", PublicData.Session, par)
      .MdiParent = pos.Program.PrimaryWindow
      .Show()
    End With
  End Sub

  ''' <summary>
  ''' The number of works decides whether the car can be changed, so the lock state follows inserts
  ''' and removals.
  ''' </summary>
  Private Sub c_nar_WorkInserted(ByVal we As autoservice.WorkNaryadEntry) Handles c_nar.WorkInserted
    RefreshLockState()
  End Sub

  Private Sub c_nar_WorkRemoved(ByVal we As autoservice.WorkNaryadEntry) Handles c_nar.WorkRemoved
    RefreshLockState()
  End Sub

  ''' <summary>
  ''' The history entry is written before Save. A failed save leaves the label and lock state
  ''' unchanged, with no message.
  ''' </summary>
  Private Sub lnkChangePayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangePayer.Click
    Dim cs As soldaro.shop.frmClientSelect = New soldaro.shop.frmClientSelect
    Dim c_pay As soldaro.shop.Client = cs.SelectClient
    If Not c_pay Is Nothing Then
      If c_nar.Payer <> c_pay.ID Then
        'записываем в журнал смену плательщика
        Dim oldPayer As soldaro.shop.Client = New soldaro.shop.Client(c_nar.Payer, Nothing)
        HistoryActions.HistoryEvent(c_nar.GUID, 253, HistoryActions.HistoryMarks.Project_Set, DevisionServices.CurrentDevision.ID, String.Format("Смена плательщика с {0} на {1}", oldPayer.Name, c_pay.Name))
        'пробуем сохранить основание
        With c_nar
          .Payer = c_pay.ID
          If .Save(Nothing) Then
            RefreshPayer()
            RefreshLockState()
          End If
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same flow as the payer change, applied to Client.
  ''' </summary>
  Private Sub lnkChangeGetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeGetter.Click
    Dim cs As soldaro.shop.frmClientSelect = New soldaro.shop.frmClientSelect
    Dim c_zak As soldaro.shop.Client = cs.SelectClient
    If Not c_zak Is Nothing Then
      If c_nar.Client <> c_zak.ID Then
        'записываем в журнал смену заказчика
        Dim old_client As soldaro.shop.Client = New soldaro.shop.Client(c_nar.Client, Nothing)
        HistoryActions.HistoryEvent(c_nar.GUID, 253, HistoryActions.HistoryMarks.Project_Set, DevisionServices.CurrentDevision.ID, String.Format("Смена заказчика с {0} на {1}", old_client.Name, c_zak.Name))

        'пробуем сохранить основание
        With c_nar
          .Client = c_zak.ID
          If .Save(Nothing) Then
            RefreshGetter()
            RefreshLockState()
          End If
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Opens the client editor. After an edit the label shows FullName, while RefreshPayer shows Name
  ''' and phone.
  ''' </summary>
  Private Sub lnkPayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkPayer.Click
    If c_nar.Payer <= 0 Then Exit Sub
    Dim cl As soldaro.shop.Client
    cl = New soldaro.shop.Client(c_nar.Payer, Nothing)
    If cl.Edit() Then
      lnkPayer.Text = cl.FullName
    End If
  End Sub

  Private Sub lnkZak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkZak.Click
    If c_nar.Client <= 0 Then Exit Sub
    Dim cl As soldaro.shop.Client
    cl = New soldaro.shop.Client(c_nar.Client, Nothing)
    If cl.Edit() Then
      lnkZak.Text = cl.FullName
    End If
  End Sub

  ''' <summary>
  ''' The balance is computed only in SetNaryad and when this link is clicked.
  ''' </summary>
  Private Sub lnkBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkBalance.Click
    RefreshBalance()
  End Sub

  ''' <summary>
  ''' Invoice report. RefreshLockState hides this entry while the naryad is closed.
  ''' </summary>
  Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoice.Click
    Dim rpt As soldaro.services.Reporting.frmReport
    rpt = New soldaro.services.Reporting.frmReport
    Dim par As Collection
    par = New Collection
    par.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("id", c_nar.ID))

    'получаем список адресатов для рассылки
    Dim ct As soldaro.shop.Contract
    ct = New soldaro.shop.Contract(c_nar.Contract, Nothing)

    rpt.Receivers.AddRange(ct.GetContacts(Nothing))
    If {31, 200, 1, 400, 3, 4, 24}.Contains(ct.Type) Then rpt.ReceiversFixed = True

    With rpt
      .LoadReport(".\reports\repWorksNaryadInvoice.rpt", PublicData.Session, par)
      .Text = String.Format("Счет №{0}", c_nar.ID)
      .MdiParent = pos.Program.PrimaryWindow
      .Show()
    End With
  End Sub

  ''' <summary>
  ''' A right click places the menu at the label's bottom-left corner plus 2 pixels. For example,
  ''' cursor (500,300), click offset (20,5) and height 16 give (480,313).
  ''' </summary>
  Private Sub lnkCar_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lnkCar.MouseUp
    If c_nar.Car <= 0 Then Exit Sub
    If e.Button = Windows.Forms.MouseButtons.Right Then
      Dim loc As New Point
      loc = Cursor.Position
      loc.X -= e.X
      loc.Y -= e.Y - lnkCar.Height - 2
      ctxCar.Show(loc)
    ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
      ' A left click edits the car and saves its ID and modification again, since the edit may
      ' have changed the modification.
      Dim cl As soldaro.pos.Cars = New pos.Cars(c_nar.Car, Nothing)
      If cl.Edit() Then
        With c_nar
          .Car = cl.ID
          .CarModification = cl.Modification
          If Not .Save(Nothing) Then
            UI.Error("Не удалось обновить модификацию автомобиля для заказ-наряда", Nothing)
          Else
            RefreshCar()
          End If
        End With
      End If
    End If
  End Sub

  ''' <summary>
  ''' Opens the journal filtered to all naryads of this car.
  ''' </summary>
  Private Sub btnCarHsitory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarHsitory.Click
    Dim j As frmJournal = New frmJournal
    With j
      .MdiParent = pos.Program.PrimaryWindow
      Dim c As cars = New pos.Cars(c_nar.Car, Nothing)
      .Text = String.Format("История обслуживания {0} / {1}", c.DocName, c.GosNumber)
      .SetCondition(String.Format("wknCar = {0}", c_nar.Car))
      .Show()
    End With
  End Sub

  Private Sub lnkCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkCar.Click
  End Sub

  ''' <summary>
  ''' A right click shows the contract menu under the label. Any other button opens the contract's
  ''' configuration and refreshes the label if that returns True.
  ''' </summary>
  Private Sub lnkContract_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lnkContract.MouseUp
    If e.Button = Windows.Forms.MouseButtons.Right Then
      Dim loc As New Point
      loc = Cursor.Position
      loc.X -= e.X
      loc.Y -= e.Y - lnkContract.Height
      With ctxContract
        .Show(loc)
      End With
    Else
      Dim con As soldaro.shop.Contract
      con = New soldaro.shop.Contract(c_nar.Contract, Nothing)
      If con.GetDefinition.Config(Nothing, con) Then RefreshConrtact()
    End If
  End Sub

  ''' <summary>
  ''' Both entries are available only when the current contract is not Retail.
  ''' </summary>
  Private Sub ctxContract_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxContract.Opening
    If c_cont.Type <> Contract.Types.Retail Then
      btnToSaleContract.Enabled = True
    Else
      btnToSaleContract.Enabled = False
    End If
    btnCreatePKO.Enabled = (c_cont.Type <> Contract.Types.Retail)
  End Sub

  ''' <summary>
  ''' Switches to the current division's SaleContract. Unlike the selector-based switch, it keeps
  ''' payer and client, writes no history entry and does not call RefreshLockState.
  ''' </summary>
  Private Sub btnToSaleContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToSaleContract.Click
    c_nar.Reload()
    If c_nar.Completed <> Nothing Then
      UI.Warning("Не допустима смена договора в закрытом заказ-наряде", Nothing)
      Exit Sub
    End If
    Dim last_cont As Integer = c_nar.Contract
    With c_nar
      .Contract = DevisionServices.CurrentDevision.SaleContract
      ' If RecalcPrices fails, only Contract is restored. If Save fails, c_cont is restored too.
      If c_nar.RecalcPrices Then
        Dim last_c As soldaro.shop.Contract = c_cont
        c_cont = New soldaro.shop.Contract(.Contract, Nothing)
        If .Save(Nothing) Then
          ctrlWorks.ReloadItems()
          RefreshConrtact()
          RefreshPayer()
          RefreshGetter()
        Else
          c_cont = last_c
          .Contract = last_cont
          UI.Error(PublicData.Session.LastException, Nothing)
        End If
      Else
        c_nar.Contract = last_cont
        UI.Error("Операция отменена из-за ошибки при актуализации цен", Nothing)
      End If
    End With
  End Sub

  Private Sub btnPrintContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintContract.Click
    ' PrePrint can cancel printing, and LoadReport may return Nothing.
    If c_cont.GetDefinition.PrePrint(c_cont) Then
      Dim r As soldaro.services.Reporting.frmReport    'контейнер под отчет
      r = c_cont.GetDefinition.LoadReport(c_cont)
      If Not r Is Nothing Then
        r.MdiParent = pos.Program.PrimaryWindow
        r.Show()
      End If
    End If
  End Sub

  'Создание приходного кассового ордера
  Private Sub btnCreatePKO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreatePKO.Click

    ' A new cash document is created against the division's SaleContract. The naryad's own
    ' contract ID goes into the "pkocont" extended value, and the amount comes from GetSumm.
    Dim pko As CashOutputs = New CashOutputs(0, Nothing)
    pko.Type = 45
    pko.Contract = DevisionServices.CurrentDevision.SaleContract
    pko.SetEx("pkocont", c_cont.ID)
    pko.Comment = String.Format("Оплата по заказ-наряду {0} от {1}", c_nar.ID, c_nar.Created.ToShortDateString)
    pko.Summ = c_nar.GetSumm()

    ' When the naryad has exactly one work, its name is appended to the comment.
    If c_nar.Works.Count = 1 Then
      pko.Comment &= String.Format(". {0}", c_nar.Works(0).Name)
    End If

    CashEx.CashExTypes("1").Edit(pko)
  End Sub

  ''' <summary>
  ''' Keeps the duration label 10 pixels to the right of the schedule link as the link's text width
  ''' changes.
  ''' </summary>
  Private Sub lnkShedule_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkShedule.SizeChanged
    lblDuration.Left = lnkShedule.Left + lnkShedule.Width + 10
  End Sub

  Private Sub DrawShedule()
    Dim t As String = ""
    ' The "не запланировано" text appears only when both dates are unset. If only one is set, the
    ' other is printed as its default date.
    If c_nar.DocBegin = Nothing And c_nar.DocEnds = Nothing Then
      t = "не запланировано"
    Else
      t = String.Format("{0} {1} - {2} {3}", c_nar.DocBegin.ToShortDateString, c_nar.DocBegin.ToShortTimeString, c_nar.DocEnds.ToShortDateString, c_nar.DocEnds.ToShortTimeString)
    End If
    lnkShedule.Text = t
  End Sub

  Private Sub lnkShedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkShedule.Click

    Dim frm As frmShedule = New frmShedule
    ' A running naryad can't have its start moved.
    If c_nar.IsRunned Then
      frm.CtrlShedule1.AllowSwitchBegin = False
    End If
    If frm.Shedule(c_nar.ID, c_nar.WorkAt, c_nar.Manager, c_nar.DocBegin, c_nar.DocEnds) Then
      ' History entries are written before Save and only for dates whose text form changed.
      If c_nar.DocBegin.ToString <> frm.Begins.ToString Then 'Нужно совпвдать до секунд
        HistoryActions.HistoryEvent(c_nar.GUID, 253, HistoryActions.HistoryMarks.Project_Set, DevisionServices.CurrentDevision.ID, String.Format("Перепланировка приемки с {0} на {1}", c_nar.DocBegin, frm.Begins))
      End If
      If c_nar.DocEnds.ToString <> frm.Ends.ToString Then 'Нужно совпвдать до секунд
        HistoryActions.HistoryEvent(c_nar.GUID, 253, HistoryActions.HistoryMarks.Project_Set, DevisionServices.CurrentDevision.ID, String.Format("Перепланировка выдачи с {0} на {1}", c_nar.DocEnds, frm.Ends))
      End If
      'Записываем план работ
      With c_nar
        .DocBegin = frm.Begins
        .DocEnds = frm.Ends
        If .Save(Nothing) Then
          DrawShedule()
          RefreshDuration()
        Else
          UI.Error(PublicData.Session.LastException, Nothing)
        End If
      End With
    End If

  End Sub

  Private Sub CtrlCallbacks1_RecomendCountChanged() Handles CtrlCallbacks1.RecomendCountChanged
    If CtrlCallbacks1.RecomendsCount > 0 Then
      tapCallbacs.Image = My.Resources.bullet_red_7
    Else
      tapCallbacs.Image = Nothing
    End If
  End Sub

  ''' <summary>
  ''' The works and invoice tabs are shown only while at least one request exists.
  ''' </summary>
  Private Sub ctrlRequests_RequestsChanged() Handles ctrlRequests.RequestsChanged
    tapEntry.PageVisible = ctrlRequests.Requests.Count > 0
    tapIn.PageVisible = ctrlRequests.Requests.Count > 0
  End Sub

  ''' <summary>
  ''' After confirmation the only result is the "Нет доступа" message, and the naryad is not
  ''' changed.
  ''' </summary>
  Private Sub BtnToCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToCom.Click
    If UI.Question("Вы действительно хотите конвертировать данный заказ-наряд в коммерческий?", Nothing) Then
      UI.Error("Нет доступа", Nothing)
    End If
  End Sub

  ''' <summary>
  ''' Releases the Naryads lock held under this naryad's ID.
  ''' </summary>
  Private Sub frmWorkNaryadTypeTO_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    UnLock(LockObjectType.Naryads, c_nar.ID)
  End Sub

  ''' <summary>
  ''' There is no c_loading check here, unlike the other change handlers, so every card change
  ''' reported by the control is saved immediately.
  ''' </summary>
  Private Sub BonusCardControl1_CardChanged(ByVal newid As Integer) Handles BonusCardControl1.CardChanged
    With c_nar
      .Card = newid
      If Not .Save(Nothing) Then
        UI.Error(PublicData.Session.LastException, Nothing)
      End If
    End With
  End Sub

  Private Sub c_nar_NaryadOpen() Handles c_nar.NaryadOpen
    RefreshLockState()
  End Sub

  ''' <summary>
  ''' Provides the client's phone when the bonus control asks for it. An empty phone leaves the
  ''' request unchanged.
  ''' </summary>
  Private Sub BonusCardControl1_PhoneRequest(ByVal phone As pos.BonusCardControl.PhoneArgs) Handles BonusCardControl1.PhoneRequest
    Dim CL = New soldaro.shop.Client(c_nar.Client, Nothing)
    If CL.Phone <> "" Then
      phone.Phone = CL.Phone
    End If
  End Sub
End Class
