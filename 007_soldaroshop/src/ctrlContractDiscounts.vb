' Edits the per-good-type discounts of a contract, kept as XML in a "discounts" element under the
' contract's "data" element. Setting Contract runs LoadData, which fills the grid, the price-mode
' combo and the link checkbox from that XML while c_loading is set. The cell and control handlers
' then write each change straight back into the same XML, under a child element named "g" plus the
' good's ID. The file also declares a vendor client type.
Imports DevExpress.XtraEditors
Imports Xceed.Grid
Imports System.Linq
Imports soldaro.pos

Public Class ctrlContractDiscounts

    ''' <summary>
    ''' True only while LoadData runs from the Contract setter, so change handlers fired by loading
    ''' don't write back the values just read.
    ''' </summary>
    Private c_loading As Boolean = False

    Private WithEvents c_contract As Contract
    Public Property Contract() As Contract
        Get
            Return c_contract
        End Get
        Set(ByVal value As Contract)
            c_contract = value
            If Not c_contract Is Nothing Then
                c_loading = True
                LoadData()
                c_loading = False
            Else
                ' Clearing the contract only locks the discount cells; grid rows and controls keep
                ' their old values.
                Me.itmDiscount.ReadOnly = True
            End If
        End Set
    End Property

    Private ReadOnly Property DiscountRoot() As System.Xml.XmlElement
        Get
            If c_contract Is Nothing Then Return Nothing
            ' Creates "discounts" on first access, so with a contract set callers always get an
            ' element; Nothing only when there is no contract.
            If c_contract.Ex("data")("discounts") Is Nothing Then c_contract.Ex("data").AppendChild(c_contract.Ex.CreateElement("discounts"))
            Return c_contract.Ex("data")("discounts")
        End Get
    End Property

    Private Sub LoadData()
        ' Without the "client_dicounts" right the whole control is disabled, whatever the stored
        ' link state.
        If Rights.GetRight("client_dicounts") <> "True" Then
            Me.Enabled = False
            Me.chkLinkToPaymentGraph.Enabled = False
        End If
        If Me.DiscountRoot Is Nothing Then
            c_contract.Ex("data").AppendChild(c_contract.Ex.CreateElement("discounts"))
        End If
        ' Only "1" selects index 1; any other value or a missing attribute selects index 0.
        If Me.DiscountRoot.GetAttribute("baseprice") = "1" Then
            Me.cmbPriceMode.SelectedIndex = 1
        Else
            Me.cmbPriceMode.SelectedIndex = 0
        End If
        If Me.DiscountRoot.GetAttribute("unlinked") = "True" Then
            Me.chkLinkToPaymentGraph.Checked = False
            If Rights.GetRight("client_dicounts") = "True" Then
                Me.itmDiscount.ReadOnly = False
                Me.cmbPriceMode.Enabled = True
            End If
        Else
            Me.chkLinkToPaymentGraph.Checked = True
        End If
        grdItems.DataRows.Clear()
        ' Only good types with UseContractDiscounts get a row, ordered by name; each row's Tag
        ' keeps the Good so handlers can build its element name.
        For Each gti As Good In From gt As Good In Program.GoodTypes.Cast(Of Object)() Where gt.UseContractDiscounts Order By gt.Name
            Dim r = grdItems.DataRows.AddNew
            r.Tag = gti
            r.Cells("itmType").Value = gti.Name
            ' For a good with ID 12 this reads the element "g12".
            Dim e As System.Xml.XmlElement = Me.DiscountRoot("g" & gti.ID)
            ' Rounding defaults to on; only an explicit round="False" turns it off.
            r.Cells("itmRound").Value = True
            If Not e Is Nothing Then
                ' A stored zero or empty value leaves the cell blank instead of showing 0.
                If e.InnerXml <> "" AndAlso e.InnerXml <> 0 Then r.Cells("itmDiscount").Value = CDbl(e.InnerText)
                If e.GetAttribute("round") = "False" Then r.Cells("itmRound").Value = False
            End If
            r.EndEdit()
        Next
    End Sub

    Private Sub EditPercent_EditLeft(ByVal sender As Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column11.EditLeft
        ' An emptied cell is saved as 0 rather than removing the element.
        If sender.Value Is Nothing Then
            sender.Value = 0.0
        End If
        Dim gk As String = "g" & sender.ParentRow.Tag.ID
        If Me.DiscountRoot(gk) Is Nothing Then
            Me.DiscountRoot.AppendChild(Me.DiscountRoot.OwnerDocument.CreateElement(gk))

        End If
        ' This runs when the cell loses edit focus, with no c_loading check, so each edit is saved
        ' at once.
        Me.DiscountRoot(gk).InnerText = sender.Value
    End Sub

    Private Sub EditRound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column12.Click
        Dim gk As String = "g" & sender.ParentRow.Tag.ID
        If Me.DiscountRoot(gk) Is Nothing Then
            Me.DiscountRoot.AppendChild(Me.DiscountRoot.OwnerDocument.CreateElement(gk))
        End If
        ' The cell value is stored as text, which LoadData compares with "False".
        Me.DiscountRoot(gk).SetAttribute("round", sender.Value)
    End Sub

    Private Sub cmbPriceMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPriceMode.SelectedIndexChanged
        If c_loading Then Exit Sub
        ' Stores the index itself, so index 1 is saved as "1", the value LoadData checks for.
        Me.DiscountRoot.SetAttribute("baseprice", cmbPriceMode.SelectedIndex)
    End Sub

    Private Sub chkLinkToPaymentGraph_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLinkToPaymentGraph.CheckedChanged
        ' Lock state is set even during loading; only the attribute write below is skipped.
        If chkLinkToPaymentGraph.Checked = True Then
            Me.itmDiscount.ReadOnly = True
            Me.cmbPriceMode.Enabled = False
        Else
            If Rights.GetRight("client_dicounts") = "True" Then
                Me.itmDiscount.ReadOnly = False
                Me.cmbPriceMode.Enabled = True
            End If
        End If
        If c_loading Then Exit Sub
        ' Saves the inverse of the checkbox, which LoadData compares with "True".
        Me.DiscountRoot.SetAttribute("unlinked", Not chkLinkToPaymentGraph.Checked)
    End Sub

    Private Sub ctrlContractDiscounts_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
    End Sub


End Class

''' <summary>
''' Client type that keeps ClientTypeUL's behaviour but has its own fixed ID 4 and display name.
''' </summary>
Public Class ClientTypeVendor
    Inherits ClientTypeUL

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 4
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Поставщик"
        End Get
    End Property

End Class
