' Edits per-warehouse logins and a price-to-discount table kept under a "data/autopiter" element
' of an XML collection item. Edit stores the item in c_ex, fills the login grid from the Warehouse
' table and the discount grid from the saved "pricegrid" entries, then shows the form modally. A
' login is written to the XML as soon as its cell edit is committed, while the discount table is
' rewritten only when OK is clicked.
Imports soldaro.shop
Imports soldaro.shop.DatabaseServices
Imports soldaro.services
Imports System.Xml
Imports Xceed.Grid
Public Class frmSettingAutopiter
    Private c_ex As DynamicDatabaseCollection.CollectionItem
    Private Function GetLogin(ByVal id As String) As String
        ' Creates the "autopiter" element on first use. SetLogin and SaveDiscountgrid index it
        ' without checking, so GetLogin or LoadDiscountGrid must run before them.
        If c_ex.Ex("data")("autopiter") Is Nothing Then
            c_ex.Ex("data").AppendChild(c_ex.Ex.CreateElement("autopiter"))
        End If
        If c_ex.Ex("data")("autopiter")("login" & id) IsNot Nothing Then Return c_ex.Ex("data")("autopiter")("login" & id).InnerText
        Return Nothing
    End Function
    Private Sub SetLogin(ByVal id As String, ByVal value As String)
        If c_ex.Ex("data")("autopiter")("login" & id) Is Nothing Then
            c_ex.Ex("data")("autopiter").AppendChild(c_ex.Ex.CreateElement("login" & id))
        End If

        c_ex.Ex("data")("autopiter")("login" & id).InnerText = value
    End Sub
    ''' <summary>
    ''' The element is created by the parent's own document, because .NET's AppendChild rejects a
    ''' node that belongs to a different document.
    ''' </summary>
    Public Overloads Function AddNode(ByVal parent As XmlElement, ByVal name As String) As XmlElement


        Dim newElem As XmlElement = parent.OwnerDocument.CreateElement(name)
        parent.AppendChild(newElem)

        Return newElem

    End Function
    Private Sub LoadLogins()
        Dim r As SessionReader = publicdata.Session.ExecuteReader("select * from [dbo].[Warehouse]", False, Nothing)
        While r.Read
            Dim w As New pos.Warehouse(r)
            ' Each row is tagged with its Warehouse so that EditLogin can get the ID back when the
            ' login cell changes.
            With grdLogins.DataRows.AddNew
                .Tag = w
                .Cells("itmPoint").Value = w.Name
                ' Returns Nothing when no login is stored, which leaves the cell empty.
                .Cells("itmLogin").Value = GetLogin(w.ID)
                .EndEdit()
            End With
        End While
        r.Close()
    End Sub
    ''' <summary>
    ''' Returns True only when OK was clicked, but committed login edits have already changed c_ex
    ''' by then.
    ''' </summary>
    Public Function Edit(ByVal xml As DynamicDatabaseCollection.CollectionItem) As Boolean
        c_ex = xml
        LoadLogins()
        LoadDiscountGrid()
        Return ShowDialog() = Windows.Forms.DialogResult.OK
    End Function

    Private Sub EditLogin(ByVal sender As Object, ByVal e As EditLeftEventArgs) Handles celldataRowTemplate2itmLogin.EditLeft
        ' The key is "login" plus the ID of the Warehouse tagged in LoadLogins, so the same
        ' warehouse always maps to the same element.
        If e.Commited Then SetLogin(sender.ParentRow.Tag.ID, sender.Value)
    End Sub

    Private Sub LoadDiscountGrid()
        If c_ex.Ex("data")("autopiter") Is Nothing Then
            c_ex.Ex("data").AppendChild(c_ex.Ex.CreateElement("autopiter"))
        End If
        If c_ex.Ex("data")("autopiter")("pricegrid") Is Nothing Then
            c_ex.Ex("data")("autopiter").AppendChild(c_ex.Ex.CreateElement("pricegrid"))
        End If
        For Each xn As XmlElement In c_ex.Ex("data")("autopiter")("pricegrid").ChildNodes
            With grdPrices.DataRows.AddNew
                ' Every child is expected to carry both attributes, and CDbl converts their text
                ' to numbers.
                .Cells("itmPrice").Value = CDbl(xn.GetAttribute("price"))
                .Cells("itmDiscount").Value = CDbl(xn.GetAttribute("discount"))
                .EndEdit()
            End With
        Next

    End Sub
    Private Sub SaveDiscountgrid()
        If c_ex.Ex("data")("autopiter")("pricegrid") Is Nothing Then
            c_ex.Ex("data")("autopiter").AppendChild(c_ex.Ex.CreateElement("pricegrid"))
        Else
            ' Clearing the element makes the save replace the stored list instead of adding to it.
            c_ex.Ex("data")("autopiter")("pricegrid").InnerXml = ""
        End If

        With c_ex.Ex("data")("autopiter")("pricegrid")
            ' Rows are stored by ascending price: entered as 500/5 then 100/3, they are saved as
            ' 100 first.
            For Each dr As DataRow In From r As DataRow In grdPrices.DataRows Order By r.Cells("itmPrice").Value
                ' Rows with a discount of zero or less are not saved, so they disappear on the
                ' next load.
                If dr.Cells("itmDiscount").Value > 0 Then
                    With AddNode(c_ex.Ex("data")("autopiter")("pricegrid"), "price")
                        .SetAttribute("price", dr.Cells("itmPrice").Value)
                        .SetAttribute("discount", dr.Cells("itmDiscount").Value)
                    End With
                End If
            Next
        End With


    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveDiscountgrid()
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

End Class
