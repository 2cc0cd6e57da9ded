' Shows a modal dialog for picking orders under the cash operation's contract and importing their
' lines into that operation. DoImport stores the operation, fills the grid through
' dbo.order_gettop10 and FillOrders, then shows the dialog. On OK the checked order IDs go to
' dbo.buh_kkmimport, and AddImportedEntries turns each returned row into a KKMOperationEntry added
' to the operation's Entrys. Only that path returns True.
Imports soldaro.services
Imports soldaro.shop
Imports taa.ui

Public Class frmRealizationImport

#Region "Variables"
    Private c_cont As KKMOperations
#End Region

    Public Function DoImport(ByVal c As KKMOperations) As Boolean
        ' Both stored procedures take the contract ID, so an operation with contract 0 is refused
        ' before the dialog opens.
        If c.Contract = 0 Then
            UI.Error("У кассовой операции не выбран договор", Nothing)
            Return False
        End If
        ' c_cont must be set before LoadItems, which reads its Contract.
        c_cont = c
        LoadItems()
        If Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return True
        End If
        Return False
    End Function

#Region "Methods"
    Private Sub celldataRowTemplate1Column16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column16.Click
        ' Each click flips the check cell between True and False.
        sender.Value = Not sender.Value
    End Sub
    Private Sub LoadItems()
        ' Rows arrive in FillOrders; 60 is passed as the call's time limit.
        Database.Session.ExecuteReader(String.Format("exec dbo.order_gettop10 {0}", c_cont.Contract), New Session.ReaderCallback(AddressOf FillOrders), 60)
    End Sub
#End Region


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e1 As System.EventArgs) Handles btnOK.Click
        Dim checked As String = ""
        For Each r As Xceed.Grid.DataRow In Me.grdItems.DataRows
            If r.Cells("itmCheck").Value = True Then
                ' Tag holds the ordID set in FillOrders; the selected IDs are joined as "12,15,20" and
                ' passed to dbo.buh_kkmimport.
                checked &= If(checked = "", "", ",") & CType(r, Xceed.Grid.GridElement).Tag
            End If
        Next
        ' With nothing checked the dialog stays open and no import runs.
        If checked = "" Then
            UI.Warning("Не выбрано ни одной реализации для импорта", Nothing)
            Return
        End If
        ' The dialog closes only if AddImportedEntries runs to its end.
        Database.Session.ExecuteReader(String.Format("exec dbo.buh_kkmimport {0}, '{1}'", c_cont.Contract, checked), New Session.ReaderCallback(AddressOf AddImportedEntries), 60)
    End Sub

    Private Sub FillOrders(ByVal e As Session.ReaderArgs)
        ' On a failed query the error is shown and the grid stays as it was.
        If Not e.IsOk Then
            UI.Error(Database.Session.LastException, Nothing)
            Return
        End If
        grdItems.BeginInit()
        ' Clearing first means a reload never duplicates rows.
        grdItems.DataRows.Clear()
        While e.Read()
            Dim r As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            CType(r, Xceed.Grid.GridElement).Tag = e.Values("ordID")
            r.Cells("itmID").Value = CInt(e.Values("ordID"))
            r.Cells("itmDate").Value = CDate(e.Values("ordDate"))
            r.Cells("itmCheck").Value = False
            r.Cells("itmSum").Value = CDbl(e.Values("ordSumm"))
            r.Cells("itmType").Value = shop.Program.OrderTypes(CStr(e.Values("ordType"))).Name
            ' An order from the current division's warehouse shows the division name (otdName);
            ' others show the warehouse name.
            If DevisionServices.CurrentDevision.Warehouse = e.Values("whID") Then
                r.Cells("itmDevision").Value = CStr(e.Values("otdName"))
            Else
                r.Cells("itmDevision").Value = CStr(e.Values("whName"))
            End If
            r.Cells("itmComment").Value = CStr(e.Values("ordComment"))
            r.EndEdit()
        End While
        grdItems.EndInit()
    End Sub
    Private Sub AddImportedEntries(ByVal e As Session.ReaderArgs)
        If Not e.IsOk Then
            UI.Error(Database.Session.LastException, Nothing)
            Return
        End If
        While e.Read()
            Dim oe As New KKMOperationEntry(0)
            With oe
                .Name = CStr(e.Values("oreName"))
                .Count = CDbl(e.Values("oreCount"))
                .Price = CDbl(e.Values("orePayPrice"))
                .Devision = 0
                .Source = KKMOperationEntry.EntrySources.OrderEntry
                .Mode = KKMOperationEntry.EntryModes.QuickImport
                .Devision = 1
                ' Tax rate maps to a code: 20 becomes 6, 10 becomes 5, 0 becomes 4; any other rate
                ' leaves Nalog unset here.
                If e.Values("oreNalog") = 20 Then
                    .Nalog = 6
                ElseIf e.Values("oreNalog") = 10 Then
                    .Nalog = 5
                ElseIf e.Values("oreNalog") = 0 Then
                    .Nalog = 4
                End If
                ' Entry type 0 becomes 1 and 1 becomes 3; other values leave Type unset.
                If e.Values("oreEntryType") = 0 Then
                    .Type = 1
                ElseIf e.Values("oreEntryType") = 1 Then
                    .Type = 3
                End If

            End With
            c_cont.Entrys.Add(oe)
        End While
        ' Setting OK ends ShowDialog in DoImport, which then returns True.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
End Class
