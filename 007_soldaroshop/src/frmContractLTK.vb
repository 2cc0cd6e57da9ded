' A modal dialog edits a contract that is tied to an order, and a document type describes the act
' that is printed for such contracts. EditContract saves a new order first, passes the contract to
' the child controls, fills the form through LoadInfo and then shows the dialog. It returns True
' only when the save button stored the contract. The handover and signing buttons stamp the
' current time on the shared contract and save it at once, so each button's enabled state shows
' whether its date is still unset. DocumentTypeActLTK decides when the act may be created and
' builds its report from the document's id.
Imports System.Windows.Forms.LinkLabel
Imports lordetra.ui

Public Class frmContractLTK

    ''' <summary>
    ''' Every handler below uses this field, and LoadInfo dereferences it, so EditContract must set
    ''' it before the dialog is shown.
    ''' </summary>
    Private WithEvents c_con As Contract

    ''' <summary>
    ''' This may be Nothing, in which case LoadInfo leaves the begin and end calendars as the
    ''' contract data control set them.
    ''' </summary>
    Private WithEvents c_ord As Order
    Public Function EditContract(ByVal order As Order, ByVal cont As Contract) As Boolean

        ' A new order is saved before the contract is bound to it; if that save fails, the dialog
        ' is not shown and False is returned.
        If Not order Is Nothing AndAlso order.IsNew() Then
            If Not order.Save(Nothing) Then
                UI.Error("Не удалось сохранить ихменения в заказе", Nothing)
                Return False
            End If
        End If

        c_ord = order
        c_con = cont
        CtrlContractAttachments1.SetContract(c_con)
        ClientContacts1.SetContract(c_con)
        Call LoadInfo()
        ' The result is True only when btnSaveIt set DialogResult to OK, while closing through
        ' btnClose or the window gives False.
        Return ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With piPrimary
            .ContractData = c_con
            ' With an order present, the start date follows the order date and the end calendar is
            ' hidden.
            If Not c_ord Is Nothing Then
                .BeginCalendar.Value = c_ord.Date
                .EndCalendar.Visible = False
            End If
        End With

        ' The literal is the default Date value, so each button stays enabled only while its date
        ' is unset.
        If c_con.Outputed <> #12:00:00 AM# Then
            btnOuted.Enabled = False
        Else
            btnOuted.Enabled = True
        End If

        If c_con.Signed <> #12:00:00 AM# Then
            btnSign.Enabled = False
        Else
            btnSign.Enabled = True
        End If

        CtrlPaymentGraph1.SetContract(c_con)

    End Sub

    Private Sub btnSaveIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveIt.Click
        ' On invalid data the primary tab is brought forward so the fields to correct are visible,
        ' and nothing is saved.
        If Not piPrimary.CheckData() Then
            tabPrimary.SelectedTabPage = tapPrimary
            Return
        End If

        If c_con.Save(Nothing) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            UI.Error("Не удалось сохранить изменения в договоре", Nothing)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnOuted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOuted.Click
        With c_con
            ' In VB, comparing a Date with Nothing compares it with the default Date, which is the
            ' same test LoadInfo uses.
            If .Outputed <> Nothing Then
                UI.Alert("Договор уже передан клиенту.", Nothing)
                Return
            End If

            .Outputed = Now
            ' If the save fails, the date is reset to the default, so the in-memory contract again
            ' counts as not handed over and the button stays enabled.
            If .Save(Nothing) Then btnOuted.Enabled = False Else .Outputed = Nothing

        End With
    End Sub

    Private Sub btnSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSign.Click
        With c_con
            If .Signed <> Nothing Then
                UI.Error("Договор уже умеет отметку о подписи", Nothing)
                Return
            End If

            ' An unset handover date is filled with the current time, so the save below stores it
            ' together with the signing.
            If .Outputed = Nothing Then .Outputed = Now

            If .Save(Nothing) Then
                ' The signed mark is set through SetSigned only after the save succeeds; if
                ' SetSigned returns False, the button stays enabled.
                If Not .IsSigned Then

                    If Not .SetSigned(True) Then
                        Return
                    End If
                End If
                btnSign.Enabled = False

            End If
        End With
    End Sub


    Private Sub lnkDocument_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Because sender is late bound, its Tag must hold an Order; once that order is opened,
        ' this dialog closes.
        If sender.Tag Is Nothing Then Return
        Dim ord As Order = sender.Tag
        ord.OpenMe()
        Close()

    End Sub

    Private Sub HandleKey(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only the Delete key is acted on, and it is marked handled before the sender's parent row
        ' is removed through late binding.
        If e.KeyCode <> Keys.Delete Then Return
        e.Handled = True
        sender.ParentRow.Remove()

    End Sub
End Class


    Public Class DocumentTypeActLTK
        Inherits DocumentType

        Public Sub New()
        End Sub

        Public Overloads Overrides ReadOnly Property NeedAuthority() As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Creation requires a saved, completed order, a contract of the LTK type and at least one
        ''' added-service item, so a completed order with only ordinary goods returns False after
        ''' the loop.
        ''' </summary>
        Public Overloads Overrides Function CanCreate(ByRef ord As Order, ByVal cont As soldaro.shop.Contract) As Boolean
            If ord.IsNew Then Return False
            If Not ord.Completed Then Return False
            If cont.Type <> Contract.Types.LTK Then Return False

            ' The flag becomes True on the first added-service item, and the loop stops there.
            Dim f As Boolean = False
            For Each item As OrderEntry In ord.Items
                If item.GoodData.Type = Good.Types.AddedService Then
                    f = True
                    Exit For
                End If
            Next
            If Not f Then Return False

            If cont.Type = 401 Then Return False

            Return True
        End Function
        ''' <summary>
        ''' This overload, which takes no order, checks only the contract type.
        ''' </summary>
        Public Overrides Function CanCreate(cont As soldaro.shop.Contract) As Boolean
            Return cont.Type = Contract.Types.LTK
        End Function
        Public Overloads Overrides Function CanPrint(ByVal doc As OrderDocument) As Boolean
            Return True
        End Function

        Public Overrides ReadOnly Property ID() As Integer
            Get
                Return 17
            End Get
        End Property

        Protected Overrides Function LoadReport(ByVal doc As OrderDocument) As services.Reporting.frmReport
            Dim frm As New services.Reporting.frmReport
            Dim cont As New Contract(doc.Contract, Nothing)
            frm.Receivers.AddRange(cont.GetContacts(Nothing))
            ' For the listed type codes, the receivers loaded from the contract's contacts are
            ' marked as fixed in the report form.
            If cont.Type = 31 OrElse cont.Type = 200 OrElse cont.Type = 1 OrElse cont.Type = 400 OrElse cont.Type = 3 OrElse cont.Type = 4 OrElse cont.Type = 24 Then frm.ReceiversFixed = True

            Dim param As New Collection

            ' The report gets the document id under the name docid, and the report path is
            ' resolved against the current working directory.
            param.Add(New services.Reporting.frmReport.ReportSettings.ReportParams("docid", doc.ID))
            frm.LoadReport(".\reports\repDocumentLTKAct.rpt", Program.Session, param)

            Return frm
        End Function

        Public Overrides ReadOnly Property Name() As String
            Get
                Return "Акт выполненных работ (ЛТК)"
            End Get
        End Property

        Public Overrides ReadOnly Property NeedSign() As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property NumberScope() As DocumentType.NumberingScope
            Get
                Return NumberingScope.self
            End Get

        End Property


        Public Overrides ReadOnly Property NumerationScope() As DocumentType.NumerationScopes
            Get
                Return NumerationScopes.year
            End Get
        End Property


        Protected Overrides Function PrePrint(ByVal doc As OrderDocument) As Boolean

            Return True

        End Function

    End Class
