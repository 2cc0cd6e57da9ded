''' <summary>
''' Defines a good type with the fixed ID 18 whose order-entry names cannot be edited. It also keeps
''' a database flag in step with ware-document acceptance. The constructor subscribes the instance
''' to the global accept and unaccept events. On each event, the handler scans the document's items.
''' At the first item whose GoodData.Type equals this ID, it adds one SQL update to e.sql, then
''' stops, so a document gets at most one statement. Accepting stamps iouAccepted with the server
''' time, and unaccepting sets it to NULL, for rows whose iouLink matches the document GUID.
''' CreateReturn copies a ware-document entry into a new line on the return order and always returns
''' True. The copied name gets the vendor code in brackets, so "Bolt" with vendor code "A1" becomes
''' "Bolt [A1]". The entry price fills all four price fields.
''' </summary>
Public Class GoodTypeIndividual
    Inherits Good

    Public Overrides Function AllowEditName(ByVal ore As OrderEntry) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 18
        End Get
    End Property

    Public Overrides ReadOnly Property NameEditMode() As soldaro.shop.Good.NameEditModes
        Get
            Return NameEditModes.none
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Индивидуальные поставки"
        End Get
    End Property

    Sub New()
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf WDocAccept
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf WDocUnAccept
    End Sub

    Public Overrides Function CreateReturn(ByVal src As WareDocument, ByVal wde As WareDocumentsEntry, ByVal count As Double, ByVal returnorder As Order) As Boolean
        Dim oe As New OrderEntry(0, Nothing)
        With oe
            .Order = returnorder.ID
            .Code = wde.Code
            .GoodData = New GoodData(.Code)
            .Ex = wde.Ex
            .Art = ""
            .Name = wde.Name
            If wde.ExGet("vendorcode", "") <> "" Then
                .Name &= " [" & wde.ExGet("vendorcode", "") & "]"
            End If
            .Ex = wde.Ex
            .Devision = wde.Devision
            .Count = count
            .Price = wde.Price
            .SalePrice = .Price
            .DiscountedPrice = .Price
            .NaturalLowPrice = .Price
        End With

        returnorder.AddItem(oe)
        Return True
    End Function

    Private Sub WDocAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)

        For Each wde As WareDocumentsEntry In e.document.Items
            If wde.GoodData.Type = ID Then
                e.sql.Add("update [outvoice].dbo.IndividualWareDocuments set iouAccepted = getdate() where iouLink = '" & e.document.GUID.ToString & "'")
                Exit For
            End If
        Next

    End Sub

    Private Sub WDocUnAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)

        For Each wde As WareDocumentsEntry In e.document.Items
            If wde.GoodData.Type = ID Then
                e.sql.Add("update [outvoice].dbo.IndividualWareDocuments set iouAccepted = NULL where iouLink = '" & e.document.GUID.ToString & "'")
                Exit For
            End If
        Next

    End Sub

End Class
