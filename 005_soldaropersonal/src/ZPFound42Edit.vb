' Edits a table of integer time thresholds and their costs, which is stored as "item" elements
' under data/grid in the record's Ex XML. SetZPI stores the record and fills the grid. The
' record's PreSave event later rewrites the XML from the grid rows. SetZPI must run first, because
' LoadGrid creates the grid element that PreSave writes into. The Delete key removes single rows,
' and Copy/Paste carry the whole table through the clipboard as a serializable object.
Imports taa.ui
Imports Xceed.Grid

Public Class ZPFound42Edit
    Dim c_loading As Boolean = True

#Region "формы"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets c_zpi_PreSave attach automatically whenever a record is assigned.
    ''' </summary>
    Private WithEvents c_zpi As FinanceZP
    Friend Sub SetZPI(ByVal zpi As FinanceZP)
        c_zpi = zpi
        LoadGrid()
    End Sub

#End Region


#Region "лоадинг/сейвинг"
    Private Sub LoadGrid()
        ' This creates the grid element on first use, so the loop below and PreSave never meet a
        ' missing element. The data element itself must already exist.
        If c_zpi.Ex("data").Item("grid") Is Nothing Then c_zpi.Ex("data").AppendChild(c_zpi.Ex.CreateElement("grid"))
        For Each xe As Xml.XmlElement In c_zpi.Ex("data").Item("grid").ChildNodes
            ' Items missing either attribute are skipped. A non-numeric value makes CInt or CDbl
            ' throw.
            If xe.GetAttribute("time") <> "" And xe.GetAttribute("cost") <> "" Then
                With grdItems.DataRows.AddNew
                    .Cells.Item("itmTime").Value = CInt(xe.GetAttribute("time"))
                    .Cells.Item("itmCost").Value = CDbl(xe.GetAttribute("cost"))
                    .EndEdit()
                End With
            End If
        Next
    End Sub

    Private Sub c_zpi_PreSave() Handles c_zpi.PreSave
        ' Emptying the element first makes the saved list mirror the grid exactly, including any
        ' deleted rows.
        c_zpi.Ex("data").Item("grid").InnerXml = ""
        ' Rows are saved in ascending time order. For example, rows entered as 60 and then 10 are
        ' written as 10, then 60.
        For Each ri As Xceed.Grid.DataRow In From r As Xceed.Grid.DataRow In grdItems.DataRows Order By r.Cells.Item("itmTime").Value
            With ri
                ' Rows with an empty cell are not persisted.
                If .Cells.Item("itmTime").Value IsNot Nothing And .Cells.Item("itmCost").Value IsNot Nothing Then
                    Dim xe As Xml.XmlElement = c_zpi.Ex.CreateElement("item")
                    xe.SetAttribute("time", .Cells.Item("itmTime").Value)
                    xe.SetAttribute("cost", .Cells.Item("itmCost").Value)
                    c_zpi.Ex("data").Item("grid").AppendChild(xe)
                End If
            End With
        Next
    End Sub
#End Region

#Region "ОБЩЕЕ"
    Private Sub DelHook(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp, celldataRowTemplate1Column11.KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            With DirectCast(sender, Xceed.Grid.Cell)
                ' While a cell is being edited, Delete stays with the editor; otherwise the whole
                ' row is removed.
                If Not .IsBeingEdited Then .ParentRow.Remove()
            End With
        End If
    End Sub
#End Region

#Region "КОПИРОВАНИЕ"
    ''' <summary>
    ''' Clipboard.SetData can only store this custom object if it is serializable.
    ''' </summary>
    <Serializable()> _
    Private Class GridClipboard
        <Serializable()> _
        Class Entry
            Public Property Time As Integer = 0
            Public Property Cost As Double = 0

        End Class

        Public Sub Add(ByVal time As Integer, ByVal cost As Double)
            Entrys.Add(New Entry() With {.Time = time, .Cost = cost})
        End Sub

        Public Property Entrys As New Generic.List(Of Entry)
    End Class

    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim gc As New GridClipboard
        For Each ri As Xceed.Grid.DataRow In From r As Xceed.Grid.DataRow In grdItems.DataRows Order By r.Cells.Item("itmTime").Value
            With ri
                ' An empty cell converts to 0 here, so incomplete rows are copied as zeros.
                gc.Add(CInt((.Cells.Item("itmTime").Value)), CDbl((.Cells.Item("itmCost").Value)))
            End With
        Next
        Clipboard.Clear()
        ' The format name must match the one read in btnPaste_Click.
        Clipboard.SetData("GridClipboard", gc)
    End Sub

    Private Sub btnPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        ' This yields Nothing when the clipboard holds no data under this format.
        Dim gc As GridClipboard = DirectCast(Clipboard.GetData("GridClipboard"), GridClipboard)
        If gc IsNot Nothing Then
            ' Pasting replaces every existing row rather than appending to them.
            grdItems.DataRows.Clear()
            For Each gce As GridClipboard.Entry In gc.Entrys
                With grdItems.DataRows.AddNew
                    .Cells.Item("itmTime").Value = gce.Time
                    .Cells.Item("itmCost").Value = gce.Cost
                    .EndEdit()
                End With
            Next
        Else
            UI.Warning("В буфере обмена нет информации о сетке", Nothing)
        End If
    End Sub
#End Region
End Class
