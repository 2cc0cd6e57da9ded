''' <summary>
''' Adds one fixed good, 500014, to an order as a single unit priced from its good data. When
''' AddItem leaves the entry no longer new, it also writes a zero-sum money record and a cash
''' record, both linked to the entry's GUID.
''' </summary>
Public Class BrowseBuyedInShop
    Inherits GoodBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "shop_buyedgoods"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Магазин: Покупные товары"
        End Get
    End Property

    Public Overrides Sub Browse(ord As Order)

        ' Every call uses the same good, whose Name, Code, Ed, LowPrice and SalePrice fill the
        ' entry.
        Dim godt As New soldaro.shop.GoodData(500014)
        Dim oEntry As soldaro.shop.OrderEntry = Nothing

        If oEntry Is Nothing Then
            oEntry = New soldaro.shop.OrderEntry()
            With oEntry
                .Order = ord.ID
                .Parent = ord
                .GoodData = godt
                .Name = godt.Name
                .Code = godt.Code
                .Art = ""
                .Count = 1
                .Ed = godt.Ed
                .PrintVisible = True
                .Visible = True
                .Price = godt.LowPrice
                .SalePrice = godt.SalePrice
                ' DiscountedPrice starts equal to SalePrice, so no discount applies when the entry
                ' is added.
                .DiscountedPrice = godt.SalePrice
                .PayCoeficent = 1
                .WHMove = False
            End With

            ' CanAddItem decides whether the entry goes in; if it returns False, nothing is added
            ' or written.
            If ord.CanAddItem(oEntry) Then
                ord.AddItem(oEntry)
                ' The extra records are written only once the entry is no longer new, since both
                ' link to oEntry.GUID.
                If Not oEntry.IsNew Then
                    Dim sqls As New Specialized.StringCollection()
                    Dim ioMoney As New MoneyIO()
                    With ioMoney
                        .Contract = soldaro.shop.DevisionServices.CurrentDevision.SaleContract
                        .Sum = 0
                        .State = MoneyIO.States.Executed
                        .Devision = soldaro.shop.DevisionServices.CurrentDevice.Devision
                        .Link = oEntry.GUID
                        .Date = Now
                        .PayDate = .Date
                        .Description = "Покупной товар (магазин), Реализация №" & ord.ID
                        sqls.Add(.ScriptInsert)
                    End With

                    Dim inOutput As New CashOutputs
                    With inOutput
                        .Contract = soldaro.shop.DevisionServices.CurrentDevision.SaleContract
                        .Link = oEntry.GUID
                        .Type = 46
                        .Summ = 0
                        .Comment = "Реализация №" & ord.ID & " от " & ord.Date.ToShortDateString
                        sqls.Add(.SaveSQL())
                    End With

                    ' Both insert scripts run together through ExecuteCollection; on failure the
                    ' session's last exception is shown and the entry stays in the order.
                    If Not Program.Session.ExecuteCollection(sqls) Then
                        lordetra.ui.UI.Error(Program.Session.LastException)
                    End If
                End If


            End If


        End If

    End Sub

End Class
