' Edits one external document that serves as a returns invoice: it binds the document's number,
' date, comment, EDO flag, apply date and contract to form controls, and it keeps a list of
' attached reclamations. Edit stores the document, fills the controls, then clears c_loading so
' that the change handlers start writing values back, and finally shows the form modally. Button
' and field availability is recomputed from the accepted flag and user rights after every document
' IsChanged, Locked or UnLocked event. The nested Links class keeps each reclamation twice, as a
' Link object and as an "item" element under data/reclamations in the document's ExData XML, and
' its Add and Remove update both.
Imports soldaro.shop
Imports soldaro.pos
Imports System.Xml
Public Class frmExternalSFReturn
    ''' <summary>
    ''' Declared WithEvents so the handlers below can react to the document's ObjectCreated,
    ''' PreSave, IsChanged, Locked and UnLocked events.
    ''' </summary>
    Private WithEvents c_doc As ExternalDocuments
    ''' <summary>
    ''' Built in LoadInfo from c_doc; the contract link refuses to change the contract while this
    ''' list has items.
    ''' </summary>
    Private c_links As Links
    ''' <summary>
    ''' Stays True while Edit fills the controls, so the control change handlers do not write the
    ''' loaded values straight back into the document.
    ''' </summary>
    Private c_loading As Boolean = True

#Region " Основные свойства и методы "
    ''' <summary>
    ''' Returns True only when the dialog ends with OK, which btnSave_Click sets after a successful
    ''' save.
    ''' </summary>
    Public Function Edit(ByVal doc As ExternalDocuments) As Boolean
        c_doc = doc
        LoadInfo()
        RefreshContract()
        RefreshLockstate()
        ctrlNalogs.LoadDocument(c_doc)
        CtrlExternalAttachments1.SetDoc(c_doc)
        c_loading = False
        Return ShowDialog() = System.Windows.Forms.DialogResult.OK
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub c_doc_ObjectCreated(ByVal sender As Object) Handles c_doc.ObjectCreated
        ' LoadInfo sets the title only for documents that are not new, so this handler supplies it
        ' once the document raises ObjectCreated.
        Me.Text = "Счет-фактура по возвратам №" & c_doc.ID
    End Sub

    Private Sub c_doc_PreSave(ByRef cancel As Boolean) Handles c_doc.PreSave
        ' Moving focus away and pumping messages lets a control that is still being edited commit
        ' its value before the tax data is read.
        txtIN.Focus()
        System.Windows.Forms.Application.DoEvents()
        If Not ctrlNalogs.SetData() Then
            taa.ui.UI.Error(ctrlNalogs.LastError, Nothing)
            ' Setting cancel stops the save whenever the tax control rejects its data.
            cancel = True
            Exit Sub
        End If
        If calApply.Checked Then c_doc.ApplyDate = calApply.Value Else c_doc.ApplyDate = Nothing
    End Sub

    Private Sub RefreshLockstate()
        ' Accept needs a non-empty number, a positive sum and a contract, e.g. number "12" with
        ' Summ 0 leaves it disabled.
        btnAccept.Enabled = (c_doc.Number <> "") And (c_doc.Summ > 0) And (c_doc.Contract > 0)
        btnAccept.Visible = Not (c_doc.IsAccepted)
        btnUnAccept.Visible = c_doc.IsAccepted
        btnSave.Enabled = Not c_doc.IsAccepted
        btnUnAccept.Enabled = (Rights.GetRight("buh_ext_return") = "True")
        txtIN.ReadOnly = c_doc.IsAccepted
        calDate.Enabled = Not c_doc.IsAccepted
        chkEDO.Enabled = Not c_doc.IsAccepted
        lnkContract.Enabled = Not c_doc.IsAccepted
        txtComment.ReadOnly = c_doc.IsAccepted
        calApply.Enabled = Not c_doc.IsAccepted

        ' The rights checks below can only disable what the accepted-state rules above enabled,
        ' never enable anything.
        If Rights.GetRight("buh_sfret_primaryinfo") <> "True" Then
            btnAccept.Enabled = False
            btnUnAccept.Enabled = False
            ctrlNalogs.Enabled = False
            calApply.Enabled = False
        End If
        If Rights.GetRight("buh_sfret_changelinks") <> "True" Then
            lnkContract.Enabled = False
            txtIN.ReadOnly = True
            calDate.Enabled = False
        End If

        RefreshLinksState()
    End Sub

    Private Sub RefreshContract()
        ' Builds text such as "ID (InNumber) от date, client, ИНН: inn"; the bracketed part is
        ' left out when InNumber is empty, and a contract of zero or less shows the placeholder.
        If c_doc.Contract > 0 Then
            Dim r As Contract = New Contract(c_doc.Contract, Nothing)
            Dim cl As Client = New Client(r.Client, Nothing)
            lnkContract.Text = r.ID & If(r.InNumber <> "", " (" & r.InNumber & ")", "") & " от " & r.Date.ToShortDateString & ", " & cl.Name & ", ИНН: " & cl.INN
        Else
            lnkContract.Text = "Не указан"
        End If
    End Sub

    Private Sub LoadInfo()
        Dim r As ExternalDocuments = c_doc
        If Not r.IsNew Then Me.Text = "Счет-фактура по возвратам №" & r.ID
        txtIN.Text = r.Number
        calDate.Text = r.Date
        txtComment.Text = r.Comment
        chkEDO.Checked = r.IsEDO
        ' An ApplyDate equal to Nothing, the default date, means no apply date, so the checkbox
        ' stays unchecked.
        If r.ApplyDate <> Nothing Then
            calApply.Value = r.ApplyDate
            calApply.Checked = True
        Else
            calApply.Checked = False
        End If

        ' Constructing Links may add an empty reclamations element to ExData.
        c_links = New Links(c_doc)
        LoadLinks()
    End Sub

    Private Sub lnkContract_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContract.LinkClicked
        ' Reclamations are chosen per contract (see btnAddReclamation_Click), so the contract is
        ' frozen while any are attached.
        If c_links.Items.Count > 0 Then
            taa.ui.UI.Warning("Нельзя сменить договор при наличии прикрепленных рекламаций. Очистите список рекламаций перед сменой договора.", Nothing)
            Exit Sub
        End If
        ' Collects the IDs of customer contract types as a comma-separated list, or "NULL" when
        ' there are none.
        Dim ct As String = ""
        For Each t As ContractType In soldaro.shop.Program.ContractTypes
            If t.ContractApplication = ContractType.ContractApplications.Customer Then ct = ct & If(ct = "", "", ",") & t.ID
        Next
        If ct = "" Then ct = "NULL"
        Dim r As Contract = New frmSelectContract().SelectContract
        ' Nothing means the selection was cancelled, and the document is left unchanged.
        If r IsNot Nothing Then
            c_doc.Contract = r.ID
            RefreshContract()
            RefreshLockstate()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If c_doc.Save(Nothing) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' On failure the session's last exception message is shown and the dialog stays open.
            taa.ui.UI.Error(Database.Session.LastException.Message, Nothing)
        End If
    End Sub

    Private Sub txtIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIN.TextChanged
        If c_loading Then Exit Sub
        c_doc.Number = txtIN.Text
        ' Lock state is re-evaluated because the Accept button depends on the number being
        ' non-empty.
        RefreshLockstate()
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then Exit Sub
        c_doc.Date = calDate.Value
    End Sub

    Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        If c_loading Then Exit Sub
        c_doc.Comment = txtComment.Text
    End Sub

    Private Sub chkEDO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEDO.CheckedChanged
        If c_loading Then Exit Sub
        c_doc.IsEDO = chkEDO.Checked
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        ' Accepts only after a successful save, which PreSave can cancel.
        If c_doc.Save(Nothing) Then c_doc.Accept()
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        c_doc.UnAccept()
    End Sub

    Private Sub c_doc_IsChanged(ByVal sender As Object, ByVal prop As String) Handles c_doc.IsChanged
        RefreshLockstate()
    End Sub

    Private Sub c_doc_Locked() Handles c_doc.Locked
        RefreshLockstate()
    End Sub

    Private Sub c_doc_UnLocked() Handles c_doc.UnLocked
        RefreshLockstate()
    End Sub

#End Region

#Region " Список рекламаций "

    Private Sub RefreshLinksState()
        ' The link toolbar and comment column stay editable only when the user holds the
        ' changelinks right and the document is not accepted.
        toolLinks.Enabled = True
        itmComment.ReadOnly = False
        If Rights.GetRight("buh_sfret_changelinks") = "True" Then
            If c_doc.IsAccepted Then
                toolLinks.Enabled = False
                itmComment.ReadOnly = True
            End If
        Else
            toolLinks.Enabled = False
            itmComment.ReadOnly = True
        End If
    End Sub

    Private Sub LoadLinks()
        ' Rebuilds the grid from c_links every time; each row's Tag holds its Link so delete and
        ' comment edits can reach it.
        grdLinks.DataRows.Clear()
        For Each l As Links.Link In c_links.Items
            Dim dr As Xceed.Grid.DataRow = grdLinks.DataRows.AddNew
            dr.Tag = l
            dr.Cells("itmID").Value = l.ID
            dr.Cells("itmName").Value = l.Name
            dr.Cells("itmDev").Value = l.Devision
            dr.Cells("itmSumm").Value = l.Summ
            dr.Cells("itmComment").Value = l.Comment
            dr.EndEdit()
        Next
    End Sub

    Private Sub btnAddReclamation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReclamation.Click
        ' Reclamations are picked for the current contract, so one must be set first.
        If c_doc.Contract = 0 Then
            taa.ui.UI.Warning("Не указан договор", Nothing)
            Exit Sub
        End If
        Dim r As Reclamations = New frmBrowseReclamation().SelectReclamation(c_doc.Contract)
        If r IsNot Nothing Then
            ' Duplicates are detected by reclamation ID.
            For Each l As Links.Link In c_links.Items
                If l.ID = r.ID Then
                    taa.ui.UI.Error("Выбранная рекламация уже присутствует в списке", Nothing)
                    Exit Sub
                End If
            Next
            Dim d As Links.Link = New Links.Link
            With d
                .ID = r.ID
                .Name = r.Name

                Dim dev As soldaro.shop.Devision = New soldaro.shop.Devision(r.Devision, Nothing)
                Dim sk As soldaro.pos.Warehouse = New soldaro.pos.Warehouse(dev.Warehouse, Nothing)
                .DevisionID = r.Devision
                ' The division label reads "warehouse name / division name".
                .Devision = sk.Name & " / " & dev.Name

                .Summ = r.GetEntrySumm
                Dim g As GoodData = New GoodData(r.Code)
                ' System goods take the price stored on the reclamation, others the good's current
                ' sale price; Count 3 at 100.5 gives 301.5.
                If g.IsSystem Then
                    .SaleSumm = r.SalePrice * r.Count
                Else
                    .SaleSumm = g.SalePrice * r.Count
                End If
            End With
            c_links.Add(d)
            LoadLinks()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Each selected row's Link is removed from both the list and the XML, then the grid is
        ' rebuilds.
        For Each dr As Xceed.Grid.DataRow In grdLinks.SelectedRows
            Dim l As Links.Link = dr.Tag
            c_links.Remove(l)
        Next
        LoadLinks()
    End Sub

    Private Sub EditComment(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column14.EditLeft
        ' The edited comment goes into both the XML attribute and the Link field; Nothing becomes
        ' an empty string.
        Dim l As Links.Link = sender.ParentRow.Tag
        Dim s As String = sender.Value
        If s = Nothing Then s = ""
        l.RAW.SetAttribute("comment", s)
        l.Comment = s
    End Sub

    ''' <summary>
    ''' Keeps Items and the document's data/reclamations XML element in step; callers must use Add
    ''' and Remove rather than Items directly.
    ''' </summary>
    Public Class Links
        Public Property Document As ExternalDocuments
        Public Property Items As List(Of Link)

        Public Function LinksSumm() As Double
            Dim r As Double = 0
            For Each l As Link In Items
                ' Each sum is rounded to two decimals away from zero before adding, e.g. 10.125
                ' and 0.125 give 10.13 + 0.13 = 10.26.
                r = r + System.Math.Round(l.Summ, 2, MidpointRounding.AwayFromZero)
            Next
            Return r
        End Function

        Public Function LinksSaleSumm() As Double
            Dim r As Double = 0
            For Each l As Link In Items
                r = r + System.Math.Round(l.SaleSumm, 2, MidpointRounding.AwayFromZero)
            Next
            Return r
        End Function

        Public Sub Remove(ByVal l As Link)
            ' The XML element is removed only when the Link really was in Items, using RAW to find
            ' it.
            If Me.Items.Remove(l) Then
                Document.ExData("data")("reclamations").RemoveChild(l.RAW)
            End If
        End Sub

        Public Sub Add(ByVal l As Link)
            Items.Add(l)
            ' The new element holds the rounded sums, and RAW is set afterwards so later Remove
            ' and comment edits find it; a new Link's comment defaults to "".
            Dim el As XmlElement = Me.Document.ExData.CreateElement("item")
            With el
                .SetAttribute("recid", l.ID)
                .SetAttribute("devname", l.Devision)
                .SetAttribute("devid", l.DevisionID)
                .SetAttribute("name", l.Name)
                .SetAttribute("summ", Math.Round(l.Summ, 2, MidpointRounding.AwayFromZero))
                .SetAttribute("salesumm", Math.Round(l.SaleSumm, 2, MidpointRounding.AwayFromZero))
                .SetAttribute("comment", l.Comment)
            End With
            Document.ExData("data")("reclamations").AppendChild(el)
            l.RAW = el
        End Sub

        Public Sub New(ByVal doc As ExternalDocuments)
            Items = New List(Of Link)
            Document = doc
            ' Requires ExData to contain a "data" element; the reclamations child is created when
            ' absent so Add and Remove can rely on it.
            If doc.ExData("data")("reclamations") Is Nothing Then doc.ExData("data").AppendChild(doc.ExData.CreateElement("reclamations"))
            Items.Clear()
            For Each el As XmlElement In doc.ExData("data")("reclamations").ChildNodes
                ' Attributes recid, devid, summ and salesumm must parse as numbers, otherwise CInt
                ' or CDbl throws; the sums are written and read using the current culture.
                Dim l As Link = New Link(el)
                Items.Add(l)
            Next
        End Sub

        ''' <summary>
        ''' One attached reclamation, with RAW pointing to the XML element that stores it.
        ''' </summary>
        Public Class Link
            Public ID As Integer
            Public Name As String
            Public Devision As String
            Public DevisionID As Integer
            Public Summ As Double = 0
            Public SaleSumm As Double = 0
            Public Comment As String = ""
            Public RAW As XmlElement
            Public Sub New(ByVal el As XmlElement)
                RAW = el
                ID = CInt(el.GetAttribute("recid"))
                Devision = el.GetAttribute("devname")
                DevisionID = CInt(el.GetAttribute("devid"))
                Name = el.GetAttribute("name")
                Summ = CDbl(el.GetAttribute("summ"))
                SaleSumm = CDbl(el.GetAttribute("salesumm"))
                Comment = el.GetAttribute("comment")
            End Sub
            ''' <summary>
            ''' Used for a link that is being built in code; its element and RAW are created later
            ''' by Links.Add.
            ''' </summary>
            Public Sub New()
            End Sub
        End Class
    End Class

#End Region

End Class
