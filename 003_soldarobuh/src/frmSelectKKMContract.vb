' Shows a modal grid of cash-register contracts and safes from dbo.buh_KKMConts and returns the
' one the user double-clicks. Each public Select method sets the caption and fills slots of
' c_filter, then calls SelectAny, which loads the grid through LoadItems and shows the dialog. The
' filter slots live on the instance, so SetCondition can add a caller's condition before a Select
' call. A double-click in SelectIt stores the chosen contract in c_res and closes with OK, which
' SelectAny then returns.
Imports soldaro.services
Imports soldaro.shop
Public Class frmSelectKKMContract
    Private c_res As Contract
    ''' <summary>
    ''' Four WHERE fragments combined by mdlSQL.GetFilter: slot 0 access rights, slot 1 contract
    ''' types, slot 2 caller condition, slot 3 positive balance; all start as empty strings.
    ''' </summary>
    Private c_filter As String()

    Public Sub New()
        c_filter = New String() {"", "", "", ""}
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Call before a Select method, because the slots are only read when LoadItems runs.
    ''' </summary>
    Public Sub SetCondition(condition As String)
        c_filter(2) = condition
    End Sub

    Private Sub SetFilter()

    End Sub

    ''' <summary>
    ''' Maps the kkm_opers_access right to slot 0. A value of 0 gives (1=2), which matches no row. A
    ''' value of 1 checks the department otdID against the group. A value of 2 or 3 checks the
    ''' warehouse whID when it is present and the department otherwise. Any other value leaves slot
    ''' 0 unchanged.
    ''' </summary>
    Public Sub SetKKMRights(groupid As Integer)
        If soldaro.pos.Rights.GetRight("kkm_opers_access") = "0" Then c_filter(0) = "(1=2)"
        If soldaro.pos.Rights.GetRight("kkm_opers_access") = "1" Then c_filter(0) = String.Format("(dbo.mgroup_haveaccesscurrent(otdID, {0}, getdate()) = 1)", groupid)
        If soldaro.pos.Rights.GetRight("kkm_opers_access") = "2" Or soldaro.pos.Rights.GetRight("kkm_opers_access") = "3" _
            Then c_filter(0) = String.Format("(case when whID is null then dbo.mgroup_haveaccesscurrent(otdID, {0}, getdate()) else dbo.mgroup_haveaccesscurrentWH(whID,{0}, getdate()) end = 1)", groupid)
    End Sub

    Public Overloads Function SelectKKM(withbalance As Boolean) As Contract
        Text = "Укажите кассовый договор"
        SetKKMRights(1)
        c_filter(1) = "contType in (0)"
        ' The positive-balance condition is added only when requested.
        If withbalance Then c_filter(3) = "pioBalance > 0"
        Return SelectAny()
    End Function

    Public Overloads Function SelectSafe(withbalance As Boolean) As Contract
        Text = "Укажите сейф"
        SetKKMRights(1)
        c_filter(1) = "contType in (144)"
        If withbalance Then c_filter(3) = "pioBalance > 0"
        Return SelectAny()
    End Function

    Public Overloads Function SelectKKMOrSafe(withbalance As Boolean) As Contract
        Text = "Укажите сейф или кассовый договор"
        SetKKMRights(1)
        c_filter(1) = "contType in (0, 144)"
        If withbalance Then c_filter(3) = "pioBalance > 0"
        Return SelectAny()
    End Function

    Public Function SelectBuhSafe() As Contract
        Text = "Укажите сейф или кассовый договор"
        ' The balance column is shown only with the buh_selkkmbuhbalance right; this method fills
        ' no access fragment in slot 0.
        itmBalance.Visible = soldaro.pos.Rights.GetRight("buh_selkkmbuhbalance") = "True"
        c_filter(1) = "contType in (147)"
        Return SelectAny()
    End Function

    ''' <summary>
    ''' Returns Nothing when the dialog ends with anything but OK, for example when it is closed
    ''' without a double-click.
    ''' </summary>
    Public Overloads Function SelectAny() As Contract
        LoadItems()
        If ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return c_res
        End If
        Return Nothing
    End Function

    Private Sub LoadItems()
        SetFilter()
        Dim sql As String = "select * from dbo.buh_KKMConts " & mdlSQL.GetFilter(c_filter) & " order by contTitle"
        Database.Session.ExecuteReader(sql, Sub(e)
                                                If e.IsOk Then
                                                    ' BeginInit and EndInit wrap the clear and refill so
                                                    ' the grid is rebuilt in one batch.
                                                    grdItems.BeginInit()
                                                    grdItems.DataRows.Clear()
                                                    Dim can_buhbal = (soldaro.pos.Rights.GetRight("buh_selkkmbuhbalance") = "True")
                                                    Dim can_cashbal = (soldaro.pos.Rights.GetRight("buh_selkkmcashbalance") = "True")
                                                    ' Hide the balance column when neither balance right
                                                    ' is held.
                                                    If Not can_buhbal And Not can_cashbal Then
                                                        itmBalance.Visible = False
                                                    End If

                                                    While e.Read
                                                        Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
                                                        ' Tag keeps contID so SelectIt can build the chosen
                                                        ' Contract.
                                                        row.Tag = e.Values("contID")
                                                        row.Cells("itmID").Value = CInt(e.Values("contID"))
                                                        row.Cells("itmTitle").Value = CStr(e.Values("contTitle"))
                                                        row.Cells("itmType").Value = CStr(e.Values("dscName"))
                                                        row.Cells("itmFirm").Value = CStr(e.Values("orgName"))
                                                        ' A balance is written only when the right matches
                                                        ' the type: 147 needs the buh right, while 0 or 144
                                                        ' needs the cash right. For example, a type 144 row
                                                        ' for a user holding only the buh right shows an
                                                        ' empty balance cell.
                                                        If {147}.Contains(CInt(e.Values("contType"))) AndAlso can_buhbal Then
                                                            row.Cells("itmBalance").Value = CDbl(e.Values("pioBalance"))
                                                        ElseIf {0, 144}.Contains(CInt(e.Values("contType"))) AndAlso can_cashbal Then
                                                            row.Cells("itmBalance").Value = CDbl(e.Values("pioBalance"))
                                                        End If

                                                        row.EndEdit()
                                                    End While
                                                    grdItems.EndInit()
                                                Else
                                                    ' On a failed query the grid keeps its previous rows
                                                    ' and the session's last exception is shown.
                                                    lordetra.ui.UI.Error(Database.Session.LastException, Nothing)
                                                End If
                                            End Sub, 60)
    End Sub

    Private Sub SelectIt(sender As Object, e As EventArgs) Handles _
        celldataRowTemplate1Column1.DoubleClick, _
        celldataRowTemplate1Column11.DoubleClick, _
        celldataRowTemplate1Column12.DoubleClick, _
        celldataRowTemplate1Column13.DoubleClick, _
        celldataRowTemplate1Column14.DoubleClick

        ' sender is late-bound, and its ParentRow.Tag holds the contID stored by LoadItems.
        c_res = New Contract(CInt(sender.ParentRow.Tag), Nothing)
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
