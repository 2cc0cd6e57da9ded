' An editor window for one ActiveDocuments record that loads its fields into controls and writes
' each user edit straight back. Open stores the document, fills the controls through LoadInfo and
' then shows the form, and the form's Load handler then clears c_loading. Because of that order,
' control change events raised while filling are ignored. After that, each edit sets a document
' property and saves it. Completion is toggled through the document itself, and the
' CompletedChanged event it raises brings the buttons and locks up to date.
Imports soldaro.shop
Imports soldaro.services
Imports lordetra.UI

Public Class frmActiveDocumentTypeDrop
    ''' <summary>
    ''' Declared WithEvents so that the CompletedChanged handler below fires for whichever document
    ''' Open assigned.
    ''' </summary>
    Private WithEvents c_doc As ActiveDocuments

    Public ReadOnly Property Document() As ActiveDocuments
        Get
            Return Me.c_doc
        End Get
    End Property

    Public Sub Open(ByVal doc As ActiveDocuments)
        Me.c_doc = doc
        LoadInfo()

        ' Show raises the Load event, so c_loading turns False only after LoadInfo has filled the
        ' controls.
        Me.MdiParent = pos.PrimaryWindow
        Me.Show()
    End Sub

    ''' <summary>
    ''' Exactly one of the two buttons stays visible: Complete while Completed is Nothing,
    ''' Uncomplete otherwise. The number, date and contract link are locked while IsCompleted is
    ''' true.
    ''' </summary>
    Private Sub RefreshLockState()
        btnComplete.Visible = False
        btnUncomplete.Visible = False
        If Me.c_doc.Completed = Nothing Then
            btnComplete.Visible = True
        Else
            btnUncomplete.Visible = True
        End If
        txtNumber.ReadOnly = Me.c_doc.IsCompleted
        calDate.Enabled = Not Me.c_doc.IsCompleted
        lnkChangeCont.Enabled = Not Me.c_doc.IsCompleted
    End Sub

    Private Sub RefreshContract()
        ' A contract ID of 0 means the document has no contract, and both labels show the same
        ' text.
        If Me.c_doc.Contract = 0 Then
            Me.lnkCont.Text = "без договора"
            lblClinet.Text = "без договора"
        Else
            Dim cont As New Contract(Me.c_doc.Contract)
            Dim cl As New Client(cont.Client)
            ' For example, contract 15 dated 01.02 shows as its definition name followed by "№15
            ' от 01.02".
            Me.lnkCont.Text = cont.GetDefinition.Name + " №" + CStr(cont.ID) + " от " + cont.Date.ToShortDateString
            lblClinet.Text = cl.Name + " (ИНН: " + cl.INN + ")"
        End If
    End Sub

    Private Sub RefreshDev()
        ' A division ID of zero or less counts as unselected. Otherwise the division is looked up
        ' in Devisions by its ID as a string.
        If Me.c_doc.Devision > 0 Then
            Dim dev As Devision = Devisions(CStr(Me.c_doc.Devision))
            Dim w As New pos.Warehouse(dev.Warehouse)
            ' The name is shown only once when the warehouse and division share it, e.g. "Main"
            ' rather than "Main / Main".
            If dev.Name = w.Name Then
                lnkWare.Text = dev.Name
            Else
                lnkWare.Text = w.Name + " / " + dev.Name
            End If
        Else
            lnkWare.Text = "Не выбран"

        End If
    End Sub

    Private Sub LoadInfo()
        Me.Text = "Приходная накладная №" + CStr(Me.c_doc.ID)
        With c_doc
            txtNumber.Text = .InNumber
            calDate.Value = .Date
            txtComment.Text = .Comment

            Call .ReloadItems()
        End With

        RefreshContract()

        RefreshLockState()
        RefreshDev()

        Me.CtrlActiveDocumentEntry1.SetDocument(Me.c_doc)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts True so that edit handlers do nothing until the form's Load event has run.
    ''' </summary>
    Dim c_loading As Boolean = True
    Private Sub frmActiveDocumentTypeInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        c_loading = False
    End Sub

    Private Sub HyperlinkLabelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkChangeCont.Click
        Dim cont As shop.Contract = New frmSelectContract().SelectContract()
        If Not cont Is Nothing Then
            With c_doc
                .Contract = cont.ID
                If .Save Then
                    RefreshContract()

                End If
            End With
        Else
            With c_doc
                .Contract = 0
                If .Save Then
                    RefreshContract()
                End If
            End With
        End If
    End Sub

    Private Sub txtNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumber.TextChanged
        If c_loading Then
            Exit Sub
        End If
        With Me.c_doc
            .InNumber = Me.txtNumber.Text.Trim
            ' The trimmed number stays on the document even when Save fails, and the session's
            ' last exception is shown.
            If Not .Save Then
                UI.Error(publicdata.Session.LastException)
            End If
        End With
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading Then
            Exit Sub
        End If
        With Me.c_doc
            .Date = Me.calDate.Value
            If Not .Save Then
                UI.Error(publicdata.Session.LastException)
            End If
        End With
    End Sub

    Private Sub btnComplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComplete.Click
        c_doc.Complete()
    End Sub

    Private Sub btnUncomplete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUncomplete.Click
        c_doc.UnComplete()
    End Sub

    ''' <summary>
    ''' Raised by the document after Complete or UnComplete, so the buttons change without a reload.
    ''' </summary>
    Private Sub c_doc_CompletedChanged() Handles c_doc.CompletedChanged
        RefreshLockState()
    End Sub

    Private Sub lnkCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkCont.Click
        If Me.c_doc.Contract > 0 Then
            Dim c As New shop.Contract(Me.c_doc.Contract)
            c.Open()
        End If
    End Sub

    Private Sub txtComment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        If c_loading Then
            Exit Sub
        End If
        ' The comment is written with its own update of only the actdComment column for this
        ' actdID, rather than through Save.
        Me.c_doc.Comment = txtComment.Text.Trim

        With New SQL.classSQLCollection
            .Add("actdComment", txtComment.Text.Trim)
            publicdata.Session.Execute("update ActiveDocuments " + .UpdateData + _
                                       " where actdID = " + CStr(c_doc.ID))
        End With

    End Sub

    Private Sub lnkWare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkWare.Click
        Dim dev As shop.Devision = New shop.frmDevisionSelect().SelectDevision()
        ' Cancelling the division picker leaves the current division unchanged.
        If Not dev Is Nothing Then
            With c_doc
                .Devision = dev.ID
                If Not .Save() Then
                    UI.Error(publicdata.Session.LastException)
                Else
                    RefreshDev()
                End If
            End With
        End If
    End Sub
End Class
