' Lists goods with stock above zero, tvLocked set to 1, and at least one warehouse entry under the
' order's supplier contract, showing each good's remaining quantity and a price. Browse keeps the
' order, builds its contract, fills the grid through LoadItems, then shows the dialog modally over
' the primary window. LoadItems depends on c_cont being set first.
Imports System.Windows.Forms
Imports soldaro.tasks
Imports soldaro.robot.command

''' <summary>Форма отбора товаров, представленных к возврату</summary>
Public Class frmBrowseDroppedGoods
    ''' <summary>Заявка</summary>
    Dim c_order As Order
    ''' <summary>Контракт поставщика</summary>
    Dim c_cont As Contract
    Public Sub Browse(ord As Order)
        c_order = ord
        ' The contract's ID fills both {0} placeholders in the query.
        c_cont = New Contract(c_order.Contract, Nothing)
        LoadItems()
        ShowDialog(soldaro.pos.Program.PrimaryWindow)
    End Sub
    Private Sub LoadItems()
        Dim sr As soldaro.services.SessionReader
        ' For each good code, the subquery takes the largest wdeID among this contract's entries,
        ' and wdePrice comes from that entry.
        sr = Program.Session.ExecuteReader(String.Format(<sql>
                select tvCode, tvArt, tvName, tvLowPrice, tvSalePrice, ge.totEnd, manName, manShot, de.wdePrice from Goods
inner join shop_GoodEndsTotal ge on tvCode = ge.totGood and ge.totEnd > 0
left outer join Manufacturer on manID = tvManufacturer
inner join (select wdeCode [lastCode], max(wdeID) [lastID] from WareDocumentsEntry de
				 inner join WareDocuments on wdcID = wdeDocument
				 where wdcContract = {0}
				 group by wdeCode) [lastEntry] on lastEntry.lastCode = tvCode
inner join WareDocumentsEntry de on de.wdeID = lastID
where tvLocked = 1 and tvCode in (select wdeCode from WareDocumentsEntry de
				 inner join WareDocuments on wdcID = wdeDocument
				 where wdcContract = {0})
            </sql>.Value, c_cont.ID), False, Nothing)
        With grdItems
            .BeginInit()
            ' Clearing first means each load replaces the earlier rows instead of adding to them.
            .DataRows.Clear()
            Dim r As Xceed.Grid.DataRow
            While sr.Read
                r = .DataRows.AddNew()
                r.Tag = sr("tvCode")
                r.Cells("itmCode").Value = sr("tvCode")
                r.Cells("itmArt").Value = sr("tvArt")
                r.Cells("itmName").Value = sr("tvName")
                ' A good with no manufacturer row shows a blank short name.
                r.Cells("itmManuf").Value = DatabaseServices.IsNull(sr("manShot"), "")
                r.Cells("itmCount").Value = sr("totEnd")
                ' The price shown is the one the checked option names: retail, purchase or the last receipt's.
                r.Cells("itmPrice").Value = If(rbtSale.Checked, sr("tvSalePrice"), If(RadioButton1.Checked, sr("tvLowPrice"), sr("wdePrice")))
                r.EndEdit()
            End While
            sr.Close()
            .EndInit()
        End With
    End Sub
End Class
