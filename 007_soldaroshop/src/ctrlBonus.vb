' A user control that edits the list of bonus accounts attached to a contract and turns them into
' a discount on that contract. The list lives as "item" elements under the contract's "data/bonus"
' XML node. GetBonusData reads that list when the Contract property is set, and each entry becomes
' a grid row that carries its BonusData in Tag. Cell handlers edit those objects in place, and
' PreSave rewrites the XML from the grid rows. DiscountQuery reads the list back from the XML, so
' grid edits only take effect there once the contract has been saved.
Imports System.Xml
Imports lordetra.ui

Public Class ctrlBonus

    ''' <summary>
    ''' One bonus-account entry. Contract holds the bonus contract's ID, and the three Double fields
    ''' hold percentages, where zero means unset.
    ''' </summary>
    Public Class BonusData
        Public Title As String
        Public Contract As Integer = 0
        Public ByOut As Double = 0
        Public ByPay As Double = 0
        Public DirectOut As Double = 0
        Public BlockIfDrop As Boolean = False
        Public Active As Boolean = True

        ''' <summary>
        ''' Gives the title followed by the contract ID in brackets, e.g. "Shop (42)".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Title & " (" & Contract & ")"
        End Function

    End Class

    ''' <summary>
    ''' Adds up line totals only for goods whose type record has "canbonus" set to exactly "True".
    ''' Each line is rounded to cents before it is added, e.g. 3 × 1.337 = 4.011 counts as 4.01.
    ''' </summary>
    Public Shared Function GetBonusBase(ByVal ord As WareDocument) As Double
        Dim dbg As New DatabaseServices.DynamicDatabaseCollection(2)
        Dim r As Double = 0
        For Each ent As WareDocumentsEntry In ord.Items
            If dbg.Item(ent.GoodData.Type).GetEx("canbonus", "") = "True" Then
                r += Math.Round(ent.Count * ent.Price, 2, MidpointRounding.AwayFromZero)
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Works the same way as the document overload, but uses PayPrice instead of Price.
    ''' </summary>
    Public Shared Function GetBonusBase(ByVal ord As Order) As Double
        Dim dbg As New DatabaseServices.DynamicDatabaseCollection(2)
        Dim r As Double = 0
        For Each ent As OrderEntry In ord.Items
            If dbg.Item(ent.GoodData.Type).GetEx("canbonus", "") = "True" Then
                r += Math.Round(ent.Count * ent.PayPrice, 2, MidpointRounding.AwayFromZero)
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Creates an empty "bonus" node if it is missing, which changes the contract's XML. Values are
    ''' converted implicitly from attribute strings, so each child must be an element carrying all
    ''' seven attributes in the form PreSave writes them.
    ''' </summary>
    Public Shared Function GetBonusData(ByVal cont As Contract) As List(Of BonusData)
        If cont.Ex("data").Item("bonus") Is Nothing Then
            cont.Ex("data").AppendChild(cont.Ex.CreateElement("bonus"))
        End If
        Dim r As New List(Of BonusData)
        For Each node As Xml.XmlElement In cont.Ex("data").Item("bonus").ChildNodes
            Dim it As New BonusData
            With it
                .Title = node.GetAttribute("title")
                .Contract = node.GetAttribute("contract")
                .ByOut = node.GetAttribute("byout")
                .ByPay = node.GetAttribute("bypay")
                .DirectOut = node.GetAttribute("directout")
                .BlockIfDrop = node.GetAttribute("blockifdrop")
                .Active = node.GetAttribute("active")
            End With
            r.Add(it)
        Next
        Return r
    End Function

    ''' <summary>
    ''' Leaves the three percentage cells blank when their value is zero, which matches how the
    ''' EditLeft handlers display zero. EndEdit commits the values into the row.
    ''' </summary>
    Private Sub DrawRow(ByVal r As Xceed.Grid.DataRow)
        Dim data As BonusData = DirectCast(r.Tag, BonusData)
        With r
            .Cells("itmName").Value = data.Title
            .Cells("itmContract").Value = data.Contract
            If data.ByOut <> 0 Then
                .Cells("itmByOut").Value = data.ByOut
            End If
            If data.ByPay <> 0 Then
                .Cells("itmByPayment").Value = data.ByPay
            End If
            If data.DirectOut <> 0 Then
                .Cells("itmOut").Value = data.DirectOut
            End If
            .Cells("itmLockIfDrop").Value = data.BlockIfDrop
            .Cells("itmActive").Value = data.Active
            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' Adds one grid row per stored entry. The row's Tag keeps the BonusData so the handlers can
    ''' edit it later.
    ''' </summary>
    Private Sub LoadData()
        For Each it As BonusData In GetBonusData(c_contract)
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            r.Tag = it
            DrawRow(r)
        Next
    End Sub

    ''' <summary>
    ''' Declared WithEvents so that DiscountQuery and PreSave of the bound contract are handled
    ''' here.
    ''' </summary>
    Private WithEvents c_contract As Contract
    Public Property Contract() As Contract
        Get
            Return c_contract
        End Get
        Set(ByVal value As Contract)
            ' Rows load only at run time and only for a non-null contract.
            c_contract = value
            If Not Me.DesignMode Then
                If Not c_contract Is Nothing Then
                    LoadData()
                End If
            End If
        End Set
    End Property

    Private Sub lnkCreate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCreate.LinkClicked
        Dim dlg As New frmClientSelect
        ' Limits the client picker to the client types in mask &H1.
        dlg.SetAllowedClientTypes(&H1)
        Dim c As Client = dlg.SelectClient
        If Not c Is Nothing Then
            ' The new bonus account is a type 503 contract in which the chosen client is both
            ' client and getter. It takes RS from the bound contract, so Contract must be set
            ' before this link is used.
            Dim newCont As New Contract(0)
            With newCont
                .Type = 503
                .Client = c.ID
                .Getter = c.ID
                .Outputed = Now
                .RS = c_contract.RS
            End With
            ' If the user wants a division binding but cancels that picker, the method returns
            ' before anything is saved.
            If UI.Question("Привязать бонусный счет к подразделению?") Then
                Dim d As Object = Nothing
                Dim ddlg As New frmDevisionSelect
                d = ddlg.SelectAny(Nothing)
                If Not d Is Nothing Then
                    newCont.Assign = d.ID
                Else
                    Return
                End If
            End If
            ' A row is added only after the new contract saves. It stays in the grid alone until
            ' the owning contract's PreSave writes it to XML.
            If newCont.Save() Then
                newCont.SetSigned(False)
                Dim bd As New BonusData
                With bd
                    .Active = True
                    .BlockIfDrop = True
                    .ByOut = 0
                    .ByPay = 0
                    .DirectOut = 0
                    .Contract = newCont.ID
                    .Title = c.Name
                End With
                Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
                r.Tag = bd
                DrawRow(r)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums ByOut + ByPay over active entries. A sum strictly between 0 and 81 gives a negative
    ''' discount: for a sum of 10, 0.81/0.71 rounds to 1.1408, and the discount becomes -14.08.
    ''' </summary>
    Private Sub c_contract_DiscountQuery(ByVal cont As Contract, ByVal g As Good, ByRef e As Contract.Discounts) Handles c_contract.DiscountQuery
        Dim ret As Double = 0
        For Each it As BonusData In GetBonusData(cont)
            If it.Active Then
                ret = ret + it.ByOut + it.ByPay
            End If
        Next
        If ret > 0 AndAlso ret < 81 Then
            Dim db As Double = Math.Round(0.81 / ((0.81) - (ret / 100)), 4, MidpointRounding.AwayFromZero)
            Dim dp As Double = Math.Round((db - 1) * 100, 2)
            e.Values.Add(New Contract.Discounts.Discount With {.ID = "bonus", .Value = -dp})
        End If
    End Sub

    ''' <summary>
    ''' The grid is the source of truth here. The bonus node is cleared and rebuilt from every row,
    ''' so removed rows disappear from the XML on save.
    ''' </summary>
    Private Sub c_contract_PreSave(ByVal sender As Object, ByRef cancel As Boolean) Handles c_contract.PreSave
        Dim cont As Contract = DirectCast(sender, Contract)
        cont.Ex("data").Item("bonus").InnerXml = ""
        For Each r As Xceed.Grid.DataRow In grdItems.DataRows
            Dim data As BonusData = DirectCast(r.Tag, BonusData)
            Dim n As XmlElement = cont.Ex.CreateElement("item")
            With n
                .SetAttribute("title", data.Title)
                .SetAttribute("contract", data.Contract)
                .SetAttribute("byout", data.ByOut)
                .SetAttribute("bypay", data.ByPay)
                .SetAttribute("directout", data.DirectOut)
                .SetAttribute("blockifdrop", data.BlockIfDrop)
                .SetAttribute("active", data.Active)
            End With
            cont.Ex("data").Item("bonus").AppendChild(n)
        Next
    End Sub

    ''' <summary>
    ''' Offers only contracts of type 503 and rejects one whose ID is already listed in a row.
    ''' </summary>
    Private Sub lnkLinkTo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLinkTo.LinkClicked
        Dim dlg As New frmSelectContract
        dlg.SetCondition("contType = 503")
        dlg.NoFilters = True
        Dim cont As Contract = dlg.SelectContract
        If Not cont Is Nothing Then
            For Each row As Xceed.Grid.DataRow In grdItems.DataRows
                Dim data As BonusData = DirectCast(row.Tag, BonusData)
                If data.Contract = cont.ID Then
                    UI.Warning("Выбранный бонусный счет уже существует.")
                    Return
                End If
            Next
            Dim bd As New BonusData
            With bd
                .Active = True
                .BlockIfDrop = True
                .ByOut = 0
                .ByPay = 0
                .DirectOut = 0
                .Contract = cont.ID
                ' The row title is the name of the linked contract's client.
                Dim cl As New Client(cont.Client)
                .Title = cl.Name
            End With
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            r.Tag = bd
            DrawRow(r)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the Active cell and copies the new value into the row's BonusData. The sender is
    ''' late-bound.
    ''' </summary>
    Private Sub celldataRowTemplate1Column15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column15.Click
        Dim data As BonusData = sender.ParentRow.Tag
        sender.Value = Not (sender.Value)
        data.Active = sender.Value
    End Sub

    ''' <summary>
    ''' Toggles the block-if-drop cell in the same way as the Active cell.
    ''' </summary>
    Private Sub celldataRowTemplate1Column16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column16.Click
        Dim data As BonusData = sender.ParentRow.Tag
        sender.Value = Not (sender.Value)
        data.BlockIfDrop = sender.Value
    End Sub

    ''' <summary>
    ''' Handles the DirectOut cell. Negative input is reset to 0 with a warning, the value is
    ''' stored, and a zero is then shown as blank.
    ''' </summary>
    Private Sub celldataRowTemplate1Column14_EditLeft(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column14.EditLeft
        Dim data As BonusData = sender.ParentRow.Tag
        If sender.Value < 0 Then
            UI.Warning("Этот параметр не может быть меньше ноля")
            sender.Value = 0
        End If
        data.DirectOut = sender.Value
        If sender.Value = 0 Then
            sender.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Handles the ByPay cell with the same clamping and blank-for-zero rule as DirectOut.
    ''' </summary>
    Private Sub celldataRowTemplate1Column13_EditLeft(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column13.EditLeft
        Dim data As BonusData = sender.ParentRow.Tag
        If sender.Value < 0 Then
            UI.Warning("Этот параметр не может быть меньше ноля")
            sender.Value = 0
        End If
        data.ByPay = sender.Value
        If sender.Value = 0 Then
            sender.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Handles the ByOut cell with the same clamping and blank-for-zero rule as DirectOut.
    ''' </summary>
    Private Sub celldataRowTemplate1Column12_EditLeft(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column12.EditLeft
        Dim data As BonusData = sender.ParentRow.Tag
        If sender.Value < 0 Then
            UI.Warning("Этот параметр не может быть меньше ноля")
            sender.Value = 0
        End If
        data.ByOut = sender.Value
        If sender.Value = 0 Then
            sender.Value = Nothing
        End If
    End Sub

    Private Sub DeleteHook(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate1Column14.KeyUp, celldataRowTemplate1Column13.KeyUp, celldataRowTemplate1Column12.KeyUp, celldataRowTemplate1Column16.KeyUp, celldataRowTemplate1Column15.KeyUp, celldataRowTemplate1Column1.KeyUp, celldataRowTemplate1Column11.KeyUp
        ' The Delete key removes the row only outside cell editing and after the user confirms, so
        ' it does not collide with clearing text.
        If Not grdItems.CurrentCell.IsBeingEdited Then
            If e.KeyCode = Keys.Delete Then
                If UI.Question("Вы действительно хотите удалить бонусный счет из договора?") Then
                    sender.ParentRow.Remove()
                End If
            End If
        End If
    End Sub

    Private Sub ctrlBonus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' The whole control is enabled only when the user's "bonus_manage" right is "True".
            Me.Enabled = (pos.Rights.GetRight("bonus_manage") = "True")
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the contract cell loads that contract by ID. If it loads as new, the ID no
    ''' longer exists and an error is shown; otherwise its definition's Config is opened.
    ''' </summary>
    Private Sub OpenCont(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column11.DoubleClick
        Dim bonusContract As New Contract(CInt(sender.Value))
        If bonusContract.IsNew Then
            lordetra.ui.UI.Error("Выбранный договор удален")
        Else
            bonusContract.GetDefinition().Config(Nothing, bonusContract)
        End If
    End Sub
End Class
