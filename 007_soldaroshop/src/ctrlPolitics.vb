' Edits which closer invoice actions a contract allows and whom each one notifies, stored as child
' elements of an "invoicepolitics" node under the contract's "data" element. Setting Contract
' fills the grid from that XML. The contract's PreSave event then rebuilds the node from the grid
' rows, so grid edits reach the contract only when it is saved.
Imports soldaro.core
Public Class ctrlPolitics
    Private WithEvents c_cont As Contract

    Public Property Contract() As Contract
        Get
            Return c_cont
        End Get
        Set(ByVal value As Contract)
            c_cont = value
            ' Assigning Nothing leaves the grid's existing rows in place.
            If Not c_cont Is Nothing Then LoadData()
        End Set
    End Property

    Private ReadOnly Property RootElement() As Xml.XmlElement
        Get
            Return GetRoot(c_cont)
        End Get
    End Property
    Private Shared Function GetRoot(ByVal cont As Contract) As Xml.XmlElement
        ' Creates the node on first access, so even the shared read-only lookups add it to the
        ' contract's XML.
        If cont.Ex("data")("invoicepolitics") Is Nothing Then cont.Ex("data").AppendChild(cont.Ex.CreateElement("invoicepolitics"))
        Return cont.Ex("data")("invoicepolitics")
    End Function

    Public Shared Function NotofyTo(ByVal cont As Contract, ByVal action As CloserInvoiceAction) As String
        If GetRoot(cont).Item(action.ID) IsNot Nothing Then _
            Return GetRoot(cont).Item(action.ID).GetAttribute("notify") Else Return ""
    End Function
    Public Shared Function Allowed(ByVal cont As Contract, ByVal action As CloserInvoiceAction) As Boolean
        ' A missing element gives False, and "active" must be exactly "True", the text PreSave
        ' writes from a Boolean cell.
        If GetRoot(cont).Item(action.ID) IsNot Nothing Then _
            Return (GetRoot(cont).Item(action.ID).GetAttribute("active") = "True") Else Return False
    End Function
    Private Sub LoadData()
        grdItems.DataRows.Clear()
        ' Adds one row per known action, sorted by name, and keeps the action in Tag for PreSave.
        For Each cti As CloserInvoiceAction In From act As CloserInvoiceAction In CloserInvoiceAction.Actions Order By act.Name
            Dim clw = grdItems.DataRows.AddNew
            clw.Tag = cti
            clw.Cells("itmScope").Value = cti.Scope
            clw.Cells("itmName").Value = cti.Name
            clw.Cells("itmAllow").Value = Allowed(c_cont, cti)
            clw.Cells("itmNotify").Value = NotofyTo(c_cont, cti)
            clw.EndEdit()
        Next
    End Sub

    Private Sub c_cont_PreSave(ByVal sender As Object, ByRef cancel As Boolean) Handles c_cont.PreSave
        ' Clearing first stops elements from repeating on each save and drops actions that are no
        ' longer listed.
        RootElement.InnerXml = ""
        For Each clw As Xceed.Grid.DataRow In grdItems.DataRows
            Dim cti As CloserInvoiceAction = clw.Tag
            Dim ctiel = c_cont.Ex.CreateElement(cti.ID)
            ctiel.SetAttribute("active", clw.Cells("itmAllow").Value)
            ctiel.SetAttribute("notify", clw.Cells("itmNotify").Value)
            RootElement.AppendChild(ctiel)
        Next
    End Sub

    Private Sub celldataRowTemplate1Column11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column11.Click
        ' Flips the clicked cell's Boolean value through late binding.
        sender.Value = Not sender.Value
    End Sub
End Class
