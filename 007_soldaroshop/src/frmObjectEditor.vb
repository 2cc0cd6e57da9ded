''' <summary>
''' Edits the public properties of one record in a property grid and stores it with OK. The small
''' record editors of the shop (bank document, insurance programme, contact, order lines of the
''' service goods, document print data, new works contract) use it.
''' </summary>
Public Class frmObjectEditor
    Inherits Form
    ''' <summary>
    ''' The grid edits the given object in place. Cancel therefore skips saving but does not undo
    ''' changes already made to the object in memory.
    ''' </summary>
    Protected ReadOnly grdProps As New PropertyGrid With {.Dock = DockStyle.Fill, .ToolbarVisible = False, .HelpVisible = False}
    ''' <summary>
    ''' OK has no DialogResult, so the form stays open until c_save succeeds.
    ''' </summary>
    Friend ReadOnly btnOK As New Button With {.Text = "OK", .Width = 90}
    Private ReadOnly btnCancel As New Button With {.Text = "Отмена", .Width = 90, .DialogResult = DialogResult.Cancel}
    Private c_save As Func(Of Boolean)

    Public Sub New()
        Size = New Size(520, 560) : StartPosition = FormStartPosition.CenterParent
        Dim pnl As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        pnl.Controls.AddRange({btnCancel, btnOK})
        Controls.AddRange({grdProps, pnl})
        AcceptButton = btnOK : CancelButton = btnCancel
        ' When saving fails, the dialog stays open and shows the session's last exception, so the
        ' user can correct the values and retry.
        AddHandler btnOK.Click, Sub()
                                    If c_save() Then
                                        DialogResult = DialogResult.OK
                                    Else
                                        UI.Error(Program.Session.LastException)
                                    End If
                                End Sub
    End Sub

    Protected Function EditObject(title As String, obj As Object, save As Func(Of Boolean)) As Boolean
        Text = title : grdProps.SelectedObject = obj : c_save = save
        ' True means the user pressed OK and the save delegate returned True.
        Return ShowDialog(Program.PrimaryWindow) = DialogResult.OK
    End Function

    ''' <summary>An order line is stored through its order, so the order's rules and events apply.</summary>
    Protected Function EditEntry(title As String, oe As OrderEntry) As Boolean
        ' With a parent order, AndAlso skips ChangeItem when CanChangeItem refuses, and the OK
        ' press then fails. Without a parent, the line saves itself.
        Return EditObject(title, oe, Function() If(oe.Parent IsNot Nothing, oe.Parent.CanChangeItem(oe) AndAlso oe.Parent.ChangeItem(oe), oe.Save()))
    End Function
End Class

Public Class frmBankIOSimpleForm
    Inherits frmObjectEditor
    Public Function Edit(bio As BankIO) As Boolean
        ' The title is the definition's name, or "Документ" when there is none, followed by " №"
        ' and the ID for a stored document.
        Return EditObject(If(bio.GetDefinition Is Nothing, "Документ", bio.GetDefinition.Name) & If(bio.IsNew, "", " №" & bio.ID), bio, Function() bio.Save(Nothing))
    End Function
End Class

Public Class frmInsuranceProgram
    Inherits frmObjectEditor
    Public Function Edit(ip As InsurancePrograms) As Boolean
        Return EditObject("Страховая программа", ip, Function() ip.Save(Nothing))
    End Function
End Class

Public Class frmContact
    Inherits frmObjectEditor
    Public Function Edit(c As ContractContacts, client As Integer) As Boolean
        Return EditObject("Контакт", c, Function() c.Save(Nothing))
    End Function
End Class

Public Class frmGoodBuyedInService
    Inherits frmObjectEditor
    Public Function Edit(oe As OrderEntry) As Boolean
        Return EditEntry("Товар, купленный в сервисе", oe)
    End Function
End Class

Public Class frmGoodBuyedInShop
    Inherits frmObjectEditor
    Public Function Edit(oe As OrderEntry) As Boolean
        Return EditEntry("Товар, купленный в магазине", oe)
    End Function
End Class

Public Class frmGoodOcencaSpravkaEntryEdit
    Inherits frmObjectEditor
    Public Function Edit(oe As OrderEntry) As Boolean
        Return EditEntry("Справка об оценке", oe)
    End Function
End Class

Public Class frmGoodAutoOrderEntry
    Inherits frmObjectEditor
    ''' <summary>
    ''' Exposes the property grid under this name, typed only as Control.
    ''' </summary>
    Friend ReadOnly Property grdActions As Control
        Get
            Return grdProps
        End Get
    End Property
    Public Function Edit(oe As OrderEntry) As Boolean
        Return EditEntry("Автомобиль", oe)
    End Function
End Class

Public Class frmDocumentTypeM15
    Inherits frmObjectEditor
    Public Function PrePrint(doc As OrderDocument) As Boolean
        ' The document's print data is saved before printing. True tells the caller it may go on
        ' to print.
        Return EditObject("Накладная М-15", doc, Function() doc.Save(Nothing))
    End Function
End Class

Public Class frmDocumentTypeTORG12
    Inherits frmObjectEditor
    Public Function PrePrint(doc As OrderDocument) As Boolean
        Return EditObject("ТОРГ-12", doc, Function() doc.Save(Nothing))
    End Function
End Class

Public Class frmDocumentTypeAutoSaleTradeIn
    Inherits frmObjectEditor
    Public Function Edit(doc As OrderDocument) As Boolean
        Return EditObject("Договор купли-продажи (трейд-ин)", doc, Function() doc.Save(Nothing))
    End Function
End Class

Public Class frmContractTypeWorks
    Inherits frmObjectEditor
    Public Function EditContract(ord As Order, cont As Contract) As Boolean
        ' Only the contract object is shown and saved here.
        Return EditObject("Договор на работы", cont, Function() cont.Save(Nothing))
    End Function
End Class
