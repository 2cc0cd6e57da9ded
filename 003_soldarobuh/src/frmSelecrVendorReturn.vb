' Lets the user pick one vendor return link for a contract from a grid and hands back that row's
' details. SelectReturn puts the contract condition into c_filter, LoadItems fills the grid from
' dbo.ware_VendorReturnLinkSelect, and each row's Tag holds a ReturnInfo. The dialog is then shown
' modally. A double-click in any row cell runs SelectIt, which stores that row's ReturnInfo in
' c_selected, looks up the last KSF for its document and closes with OK. SelectReturn returns
' c_selected only when the dialog ends with OK, otherwise Nothing.
Imports soldaro.pos
Imports soldaro.services

Public Class frmSelecrVendorReturn

    Public Function SelectReturn(ByVal cont As Integer) As ReturnInfo
        ' Only the first filter slot is written, and the contract is appended as a bare number:
        ' cont 42 gives "wdcContract = 42".
        c_filter(0) = "wdcContract = " & cont
        LoadItems()

        ' c_selected is returned only on OK, which SelectIt sets after a row with a linked
        ' document is chosen.
        If ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_selected
        End If

        Return Nothing
    End Function

    Private Sub SetFilter()

    End Sub

    Private Sub LoadItems()
        SetFilter()
        ' The text built from c_filter goes between the view name and the order clause, so rows
        ' arrive newest first by wdcID.
        Dim reader As SessionReader = Database.Session.ExecuteReader( _
                    String.Format("select * from dbo.ware_VendorReturnLinkSelect {0} order by wdcID desc", _
                    mdlSQL.GetFilter(c_filter)), False, Nothing)

        With grdItems
            .BeginInit()
            .DataRows.Clear()

            Dim r As Xceed.Grid.DataRow

            While reader.Read
                r = .DataRows.AddNew
                ' The tag keeps the whole row's data so SelectIt can recover it without querying
                ' again.
                r.Tag = New ReturnInfo(reader)

                With r.Cells
                    .Item("itmID").Value = CInt(reader("wdcID"))
                    .Item("itmDate").Value = CDate(reader("wdcDate"))
                    .Item("itmSum").Value = CDbl(reader("wdcSumm"))
                    .Item("itmSrcDoc").Value = CInt(reader("srcID"))
                    .Item("intSrcNum").Value = CStr(reader("srcNumber"))
                    .Item("itnSrcDate").Value = CDate(reader("srcDate"))

                    ' Rows with no linked document leave the document cells blank and tint itmDoc
                    ' khaki; their ReturnInfo keeps an empty docguid, so SelectIt refuses them.
                    If Not IsDBNull(reader("indID")) Then
                        .Item("itmDoc").Value = CInt(reader("indID"))
                        .Item("itmDocNum").Value = CStr(reader("indNumber"))
                        .Item("itmDocDate").Value = CDate(reader("indDate"))
                    Else
                        .Item("itmDoc").BackColor = Color.Khaki
                    End If
                End With

                r.EndEdit()
            End While

            reader.Close()

            .EndInit()
        End With
    End Sub

    Private WithEvents c_filterrow As exceed.FilterRow
    Private Sub frmSelecrVendorReturn_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each grid cell name is paired with a view column; the keys must match the cell names
        ' used in LoadItems, spelling included.
        c_filterrow = New exceed.FilterRow(grdItems)

        With c_filterrow

            .AddDirectInteger("itmID", "wdcID")
            .AddRangeDate("itmDate", "wdcDate")
            .AddRangeDouble("itmSum", "wdcSumm")
            .AddDirectInteger("itmSrcDoc", "srcID")
            .AddTextField("intSrcNum", "srcNumber")
            .AddRangeDate("itnSrcDate", "srcDate")
            .AddDirectInteger("itmDoc", "indID")
            .AddTextField("itmDocNum", "indNumber")
            .AddRangeDate("itmDocDate", "indDate")

        End With

    End Sub

    Private c_selected As ReturnInfo = Nothing
    Private Sub SelectIt(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, _
                                                                   celldataRowTemplate1Column11.DoubleClick, _
                                                                   celldataRowTemplate1Column12.DoubleClick, _
                                                                   celldataRowTemplate1Column13.DoubleClick, _
                                                                   celldataRowTemplate1Column14.DoubleClick, _
                                                                   celldataRowTemplate1Column15.DoubleClick, _
                                                                   celldataRowTemplate1Column16.DoubleClick, _
                                                                   celldataRowTemplate1Column17.DoubleClick, _
                                                                   celldataRowTemplate1Column18.DoubleClick
        ' Every data cell in the row template routes here, and the row's Tag is the ReturnInfo
        ' built in LoadItems.
        c_selected = sender.ParentRow.Tag

        ' Without a linked document the user sees an error and the dialog stays open, so picking
        ' again or cancelling still works.
        If (c_selected.docguid <> System.Guid.Empty) Then
            ' The document GUID is embedded as quoted text, and the scalar result is cast straight
            ' to a Guid.
            c_selected.doclastksf = CType(Database.Session.ExecuteScalar(String.Format("select dbo.ksf_GetLastKSF('{0}')", c_selected.docguid), False, Nothing), System.Guid)
        Else
            taa.ui.UI.Error("Нельзя провести корректировочный счет-фактуру по приходу, к которому не проведен УПД", Nothing)
            Return
        End If


        ' Setting OK before Close is what makes ShowDialog in SelectReturn report OK.
        DialogResult = DialogResult.OK
        Close()
    End Sub


    Private c_filter As String() = {""}

    ''' <summary>
    ''' Holds one grid row; the document fields keep their defaults (0, empty GUID, "", today) when
    ''' indID is null.
    ''' </summary>
    Public Class ReturnInfo
        Public id As Integer = 0
        Public link As System.Guid = System.Guid.Empty
        Public contract As Integer = 0
        Public srcid As Integer = 0
        Public srcguid As System.Guid = System.Guid.Empty
        Public docid As Integer = 0
        Public docguid As System.Guid = System.Guid.Empty
        Public docnumber As String = ""
        Public docdate As Date = Today
        Public doclastksf As Guid = System.Guid.Empty

        Public Sub New(ByVal reader As SessionReader)
            id = reader("wdcID")
            link = CType(reader("wdcGUID"), System.Guid)
            contract = reader("wdcContract")
            srcid = reader("srcID")
            srcguid = CType(reader("srcGUID"), System.Guid)

            If Not IsDBNull(reader("indID")) Then
                docid = reader("indID")
                docguid = CType(reader("indGUID"), System.Guid)
                docnumber = reader("indNumber")
                docdate = reader("indDate")
            End If
        End Sub
    End Class
End Class
