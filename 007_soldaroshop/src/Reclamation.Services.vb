''' <summary>Puts the goods of a vendor complaint into the documents that settle it: the return sale to the vendor and the ware document.</summary>
Public Module BrowseReclamation
    Private Function Count(r As Reclamations) As Double
        Return If(r.VendorCount > 0, r.VendorCount, r.Count)
    End Function
    Private Function Price(r As Reclamations) As Double
        Return If(r.VendorPrice > 0, r.VendorPrice, If(r.Entrys.Count > 0, r.Entrys(0).Price, r.Price))
    End Function

    Public Sub AddToOrder(ord As Order, r As Reclamations)
        Dim gd As New GoodData(r.Code)
        Dim oe As New OrderEntry(0) With {.Code = gd.Code, .Art = r.Art, .Name = r.Name, .Count = Count(r), .Ed = gd.Ed,
            .Price = Price(r), .SalePrice = Price(r), .DiscountedPrice = Price(r), .PayCoeficent = 1,
            .Visible = True, .PrintVisible = True, .WHMove = True, .Devision = ord.Devision, .GoodData = gd}
        oe.SetEx("reclamation", CStr(r.ID))
        If Not ord.AddItem(oe) Then Throw New Exception("Не удалось добавить в реализацию товар " & r.Code & ": " & Program.Session.LastException?.Message)
    End Sub

    Public Sub AddToWareDocument(wd As WareDocument, r As Reclamations)
        Dim de = wd.CreateItem(r.Code) : de.Devision = wd.Devision
        de.Count = Count(r)
        de.Price = Price(r)
        de.Name = r.Name
        If Not wd.AddItem(de) Then Throw New Exception("Не удалось добавить в документ товар " & r.Code & ": " & Program.Session.LastException?.Message)
    End Sub
End Module

''' <summary>Asks why complaints are annulled; an empty answer cancels.</summary>
Public Class frmReclamationNullReason
    Inherits frmInputDialog
    Private ReadOnly txtReason As TextBox = AddField(Of TextBox)("Причина:")
    Public Shared Function GetReason() As String
        Dim f As New frmReclamationNullReason
        If Not f.Run("Аннулирование рекламаций", Function() f.txtReason.Text.Trim <> "") Then Return ""
        Return f.txtReason.Text.Trim
    End Function
End Class

''' <summary>A kind of contact person of a contract (director, accountant ...), a plug-in type keyed by its ID as text.</summary>
Public MustInherit Class ContactType
    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String
    Private Shared c_types As Collection
    Public Shared ReadOnly Property ContactTypes As Collection
        Get
            If c_types Is Nothing Then
                c_types = New Collection
                For Each t As ContactType In Plugin.GetPluginsByType(GetType(ContactType))
                    c_types.Add(t, CStr(t.ID))
                Next
            End If
            Return c_types
        End Get
    End Property
End Class
