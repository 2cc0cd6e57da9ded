Option Explicit On

Imports DevExpress
Imports DevExpress.XtraEditors
Imports soldaro.shop
Imports Xceed.Grid
Imports soldaro.services
Imports taa.ui

Public Class ctrlDirectBrowser
    Private c_loading As Boolean = True
    ''' <summary>
    ''' Three filter parts passed together to GetFilter: slot 0 holds the search-text condition,
    ''' slot 1 the contract or division condition, and slot 2 the caller's extra condition from
    ''' SetCondition.
    ''' </summary>
    Private c_filter() As String = New String() {"", "", ""}

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Event InsertItem(de As DirectOrderEntry)

    Property Contract As Integer
    ''' <summary>
    ''' Rebuilds slot 1 on every load, so a changed Contract or current division applies on the next
    ''' reload. A Contract of zero or less filters by the current division's ID instead of by
    ''' contract.
    ''' </summary>
    Private Sub SetFilter()
        If (Contract > 0) Then
            Dim con As New shop.Contract(Contract, Nothing)
            ' Retail and card contracts list journal rows of both the division's sale contract and
            ' its equaring contract, not the given contract itself.
            If con.Type = shop.Contract.Types.Retail Or con.Type = shop.Contract.Types.Cards Then
                c_filter(1) = "dioContract in (" & DevisionServices.CurrentDevision.SaleContract & ", " & DevisionServices.CurrentDevision.Equaring & ")"
            Else
                c_filter(1) = "dioContract = " & Contract
            End If
        Else
            c_filter(1) = "[dioDevision] = " & DevisionServices.CurrentDevision.ID & " "
        End If
    End Sub

    Public Sub SetCondition(cond As String)
        c_filter(2) = cond
    End Sub

    ''' <summary>
    ''' Empty text clears only the search part. Other parts stay, and the list reloads either way.
    ''' </summary>
    Public Sub DoSearch(txt As String)
        If txt = "" Then
            c_filter(0) = ""
        Else
            c_filter(0) = GetSearchConditionByMultyField(txt, "[dieArt],[dieName],[dieOrder],[dieID],[dioContract]")
        End If
        LoadItems()
    End Sub
    Public Sub ReloadItems()
        LoadItems()
    End Sub
    ''' <summary>
    ''' Clears the grid and refills it from direct_Journal ordered by dioID. Each row's Tag keeps
    ''' dieID so a double-click can identify the entry.
    ''' </summary>
    Private Sub LoadItems()
        SetFilter()
        Dim datasrc As services.SessionReader = Session.ExecuteReader("select * from direct_Journal " & GetFilter(c_filter) & " order by [dioID]", False, Nothing)
        Dim gv As GoodVendor
        grdItems.BeginInit()
        grdItems.DataRows.Clear()
        While datasrc.Read

            gv = GoodVendors(CStr(datasrc("dieSource")))

            With grdItems.DataRows.AddNew
                .Tag = datasrc("dieID")
                .Cells("itmSource").Value = gv.Name
                .Cells("itmArt").Value = CStr(datasrc("dieArt"))
                .Cells("itmName").Value = CStr(datasrc("dieName"))
                .Cells("itmCount").Value = CDbl(datasrc("dieCount"))

                ' ioCount is shown only when it is non-null and nonzero. For example, 3 is colored
                ' YellowGreen and -2 is colored OrangeRed.
                If Not IsDBNull(datasrc("ioCount")) AndAlso (datasrc("ioCount") <> 0) Then
                    With .Cells("itmOutputed")
                        .Value = CDbl(datasrc("ioCount"))
                        If .Value > 0 Then
                            .BackColor = Drawing.Color.YellowGreen
                        Else
                            .BackColor = Drawing.Color.OrangeRed
                        End If
                    End With
                End If

                ' cioCount uses the same non-null and nonzero rule, with no coloring.
                If Not IsDBNull(datasrc("cioCount")) AndAlso (datasrc("cioCount") <> 0) Then
                    With .Cells("itmOuted")
                        .Value = CDbl(datasrc("cioCount"))
                    End With
                End If

                .Cells("itmPrice").Value = CDbl(datasrc("diePayPrice"))

                .Cells("itmContType").Value = CStr(datasrc("contTypeName"))
                .Cells("itmShipment").Value = CInt(datasrc("dieShipment"))

                .Cells("itmOrder").Value = CInt(datasrc("dieOrder"))
                .Cells("itmRunned").Value = CDate(datasrc("dioCreateDate"))

                .EndEdit()
            End With
        End While
        datasrc.Close()
        grdItems.EndInit()
    End Sub

 
    ''' <summary>
    ''' Only these four cells react to a double-click. Each raises InsertItem with an entry built
    ''' from the row's stored dieID.
    ''' </summary>
    Private Sub InsertInDoc(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        RaiseEvent InsertItem(New DirectOrderEntry(CInt(sender.ParentRow.Tag), Nothing))
    End Sub
End Class
