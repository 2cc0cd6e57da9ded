' A modal dialog for building a cash collection package: the user counts banknotes by denomination
' and picks which pending cash outputs the package covers. CreateIncassation sets the row filter
' from the user's cash scope right and then opens the form. Load fills the grid with every row
' checked. Any count change or checkbox click recalculates both totals, and OK is enabled only
' when they match and are positive. OK saves a CashIncassation holding the note counts as XML,
' then stamps its ID onto the checked outputs.
Imports soldaro.services
Imports soldaro.exceed
Imports soldaro.pos
Imports Forms = System.Windows.Forms

Public Class frmIncassationBuild
    Private c_inca As CashIncassation
    ''' <summary>
    ''' Four WHERE clauses handed to mdlSQL.GetFilter; slot 2 starts empty and is the only one
    ''' SetFilter overwrites, while the other three stay fixed.
    ''' </summary>
    Private c_filter() As String = {"[outApply] is null", "[outtReal] = 1", "", "outIncassation is null"}

    ''' <summary>
    ''' Returns True after setting the filter, so CreateIncassation always opens the dialog.
    ''' </summary>
    Private Function CheckContracts() As Boolean
        SetFilter()
        Return True
    End Function

    ''' <summary>
    ''' создание инкассационного пакета при необходимости
    ''' </summary>
    Public Sub CreateIncassation()
        If CheckContracts() = True Then
            ' SetFilter has already run, so the Load handler's LoadItems query sees the scope
            ' clause.
            ShowDialog(soldaro.pos.Program.PrimaryWindow)
        End If
    End Sub

    ''' <summary>
    ''' Shows the subtotal for this denomination only; Reclac handles the same event to refresh the
    ''' grand total and the OK button.
    ''' </summary>
    Private Sub num5000_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num5000.ValueChanged
        lbl5000.Text = FormatNumber(num5000.Value * 5000)
    End Sub

    Private Sub num1000_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num1000.ValueChanged
        lbl1000.Text = FormatNumber(num1000.Value * 1000)
    End Sub

    Private Sub num500_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num500.ValueChanged
        lbl500.Text = FormatNumber(num500.Value * 500)
    End Sub

    Private Sub num100_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num100.ValueChanged
        lbl100.Text = FormatNumber(num100.Value * 100)
    End Sub

    Private Sub num50_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num50.ValueChanged
        lbl50.Text = FormatNumber(num50.Value * 50)
    End Sub

    Private Sub num10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num10.ValueChanged
        lbl10.Text = FormatNumber(num10.Value * 10)
    End Sub

    Private Sub num5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num5.ValueChanged
        lbl5.Text = FormatNumber(num5.Value * 5)
    End Sub

    Private Sub num1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num1.ValueChanged
        lbl1.Text = FormatNumber(num1.Value * 1)
    End Sub

    ''' <summary>
    ''' Bound to all ten count controls, including 200 and 2000, whose subtotal handlers sit at the
    ''' end of the class.
    ''' </summary>
    Private Sub Reclac(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    num5000.ValueChanged, num1000.ValueChanged, num500.ValueChanged, num100.ValueChanged, num50.ValueChanged, _
    num10.ValueChanged, num5.ValueChanged, num1.ValueChanged, num200.ValueChanged, num2000.ValueChanged

        lblItog.Text = FormatNumber(GetSumm(), 2)
        CheckApply()
    End Sub

    Private Sub CheckApply()
        Dim summ As Double = GetCheckedSumm()
        ' Both totals are rounded to two decimals before comparing. For example, 3 x 1000 + 2 x 50
        ' = 3100 matches checked rows worth 3100.00. With nothing checked the checked total is 0,
        ' which keeps OK disabled.
        btnOK.Enabled = Math.Round(GetSumm, 2) = Math.Round(summ, 2) And summ > 0
    End Sub

    ''' <summary>
    ''' Each of the ten denominations contributes count times face value; the order of the additions
    ''' does not change the result.
    ''' </summary>
    Private Function GetSumm() As Double
        Dim summ As Double = 0
        summ = summ + num5000.Value * 5000
        summ = summ + num2000.Value * 2000
        summ = summ + num500.Value * 500
        summ = summ + num200.Value * 200
        summ = summ + num50.Value * 50
        summ = summ + num5.Value * 5
        summ = summ + num1000.Value * 1000
        summ = summ + num100.Value * 100
        summ = summ + num10.Value * 10
        summ = summ + num1.Value

        Return summ
    End Function

    Private Function GetCheckedSumm() As Double
        Dim summ As Double = 0
        For Each row As Xceed.Grid.DataRow In grdItems.DataRows
            ' LoadItems sets itmCheck on every row it adds, and Check_Click toggles it, so the
            ' comparison always has a value to test.
            If row.Cells("itmCheck").Value = True Then
                summ += row.Cells("itmSumm").Value
            End If
        Next

        Return summ
    End Function

    Private Sub SetFilter()
        ' self limits rows to the current division and shop to its warehouse; my matches the
        ' author against the SQL login from suser_sname(); all adds no clause. Any other value
        ' gives "1=2", which matches nothing, so the grid stays empty and OK stays disabled.
        Dim scope As String = pos.Rights.GetRight("cash_scope")
        If scope = "self" Then
            Me.itmWarehouse.Visible = False
            Me.c_filter(2) = "otdID = " & soldaro.shop.DevisionServices.CurrentDevision.ID
        ElseIf scope = "shop" Then
            Me.itmWarehouse.Visible = False
            Me.c_filter(2) = "whID = " & soldaro.shop.DevisionServices.CurrentDevision.Warehouse
        ElseIf scope = "my" Then
            Me.c_filter(2) = "outAuthor = suser_sname()"
        ElseIf scope = "all" Then
            Me.c_filter(2) = ""
        Else
            Me.c_filter(2) = "1=2"
        End If
    End Sub

    Private Sub LoadItems()
        Me.itmCheck.Visible = True

        ' The reader is opened before Try, so the Finally block closes it even if a row conversion
        ' throws.
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from cash_Outputs " & mdlSQL.GetFilter(Me.c_filter) & " order by outCreated", False, Nothing)
        Try
        grdItems.DataRows.Clear()
        While r.Read()
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew
            ' The Tag keeps outID so btnOK_Click can build the IN list from it.
            row.Tag = r("outID")
            ' Every row starts checked, so the initial checked total is the sum of all loaded
            ' outputs.
            row.Cells("itmCheck").Value = True
            row.Cells("itmID").Value = CInt(r("outID"))
            row.Cells("itmDate").Value = CDate(r("outCreated"))
            ' Only the warehouse and division names are checked for DBNull; the other columns are
            ' converted directly.
            If Not IsDBNull(r("whName")) Then row.Cells("itmWarehouse").Value = CStr(r("whName"))
            If Not IsDBNull(r("otdName")) Then row.Cells("itmDevision").Value = CStr(r("otdName"))
            row.Cells("itmSumm").Value = CDbl(r("outSumm"))
            row.Cells("itmMode").Value = CStr(r("outtTitle"))
            row.Cells("itmComment").Value = CStr(r("outComment"))
            row.Cells("itmAuthor").Value = CStr(r("mngName"))
            row.EndEdit()
        End While
        Finally
            r.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rows must be loaded before CheckApply and the labels are computed, because both read
    ''' grdItems.
    ''' </summary>
    Private Sub frmIncassation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadItems()

        CheckApply()
        lblItog.Text = FormatNumber(GetSumm(), 2)
        lblSelectedSumm.Text = FormatNumber(GetCheckedSumm())
    End Sub

    Private Sub Check_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column18.Click
        ' sender is used late-bound as the clicked cell and flips its checked value.
        sender.Value = Not sender.Value
        lblSelectedSumm.Text = FormatNumber(GetCheckedSumm())
        CheckApply()
    End Sub
    ''' <summary>
    ''' Добавляет узел xml
    ''' </summary>
    ''' <param name="parent">Родительский узел</param>
    ''' <param name="name">Название узла</param>
    ''' <param name="value">Значение узла</param>
    Private Sub CreateNode(ByVal parent As System.Xml.XmlElement, _
                           ByVal name As String, ByVal value As String)
        ' The element is created through the parent's owner document and appended after any
        ' existing children.
        Dim node As System.Xml.XmlElement = parent.OwnerDocument.CreateElement(name)
        node.InnerText = value
        parent.AppendChild(node)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' готовим объект инкассации
        Dim inca As New CashIncassation(0, Nothing)
        ' The resulting XML has the form <data><cups><c5000>n</c5000>...</cups></data>, where each
        ' node holds a note count, not an amount.
        inca.Ex.LoadXml("<data><cups /></data>")
        Dim cups As System.Xml.XmlElement = inca.Ex("data")("cups")

        CreateNode(cups, "c5000", num5000.Value)
        CreateNode(cups, "c2000", num2000.Value)
        CreateNode(cups, "c1000", num1000.Value)
        CreateNode(cups, "c500", num500.Value)
        CreateNode(cups, "c200", num200.Value)
        CreateNode(cups, "c100", num100.Value)
        CreateNode(cups, "c50", num50.Value)
        CreateNode(cups, "c10", num10.Value)
        CreateNode(cups, "c5", num5.Value)
        CreateNode(cups, "c1", num1.Value)

        ' Because OK is enabled only when the totals match, this counted sum equals the checked
        ' outputs' total to two decimals.
        inca.Summ = Me.GetSumm
        If txtSafe.Text.Trim = "" Then
            ' Declining the confirmation exits before anything is saved.
            If Not taa.ui.UI.QuestionImportant("Вы действительно осуществляете инкассацию без сейф-пакета?", Nothing) Then Exit Sub
        End If
        inca.SafeID = txtSafe.Text.Trim
        ' A successful Save gives the package the ID that the update below writes into the
        ' outputs.
        If inca.Save(Nothing) Then
            ' крепим к инке операции
            Dim query As String
            query = ""
            For Each row As Xceed.Grid.DataRow In grdItems.DataRows
                If row.Cells("itmCheck").Value = True Then
                    ' Builds a comma-separated list of checked outIDs, for example "12,15,20".
                    query &= (If(query = "", "", ",") & row.Tag)
                End If
            Next

            Dim queries As New Specialized.StringCollection
            ' The null conditions leave alone any output that has since been applied or attached
            ' to another package.
            queries.Add("update [dbo].[CashOutputs] set [outIncassation] = " & inca.ID & " where [outIncassation] is null and [outApply] is null and [outID] in (" & query & ")")
            If Program.Session.ExecuteCollection(queries, False) Then
                taa.ui.UI.Alert("Инкассация успешно создана", Nothing)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' The package stays saved and the dialog stays open even though the outputs were
                ' not linked.
                taa.ui.UI.Error("Пакет инкассации успешно создан, но кассовые операции прикрепить не удалось", Nothing)
            End If
        Else
            taa.ui.UI.Error("Не удалось сформировать пакет инкассации", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Updates the 2000 subtotal; Reclac handles the grand total for this control too.
    ''' </summary>
    Private Sub num2000_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num2000.ValueChanged
        lbl2000.Text = FormatNumber(num2000.Value * 2000)
    End Sub

    Private Sub num200_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num200.ValueChanged
        lbl200.Text = FormatNumber(num200.Value * 200)
    End Sub
End Class
