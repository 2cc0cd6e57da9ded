' Shows a modal picker that lets the user drill through a four-level XML tree and returns the
' chosen element. The top grid is filled from the children of the "root" element. Each nested
' detail grid fills itself the first time it is expanded, reading its child list ("models",
' "years" or "complects") from the XmlElement stored in its parent row's Tag. Double-clicking a
' cell records that row's element and closes the dialog with OK, and SelectModel then returns it.
Imports lordetra.ui

Public Class frmGetAvtoNode
    ''' <summary>
    ''' Stays Nothing unless a cell is double-clicked before the dialog closes.
    ''' </summary>
    Private c_selected As System.Xml.XmlElement = Nothing

    Public Function SelectModel() As System.Xml.XmlElement
        Me.LoadRoots()
        ' ShowDialog blocks until DialogResult is set; OK comes only from the double-click
        ' handler, while btnClose gives Cancel.
        If Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            Return (Me.c_selected)
        Else
            Return (Nothing)
        End If
    End Function

    Private Sub LoadRoots()
        Dim x As New System.Xml.XmlDocument
        Dim n As System.Xml.XmlElement
        Dim d As Xceed.Grid.DataRow
        For Each n In x("root").ChildNodes
            d = Me.grdItems.DataRows.AddNew
            d.Cells("mrkName").Value = n.GetAttribute("name")
            ' Tag keeps the XmlElement so that the child grid can read its list from it when
            ' expanded.
            d.Tag = n
            d.EndEdit()
        Next
    End Sub

    Private Sub mdlGrid_CollapsedChanged(sender As Object, e As System.EventArgs) Handles mdlGrid.CollapsedChanged
        Dim grid As Xceed.Grid.DetailGrid = sender
        If grid.Collapsed Then Return
        ' Rows stay after collapsing, so a second expand skips refilling and adds no duplicate
        ' rows.
        If grid.DataRows.Count > 0 Then Return

        Dim p As System.Xml.XmlElement = grid.ParentDataRow.Tag
        Dim n As System.Xml.XmlElement
        Dim d As Xceed.Grid.DataRow
        For Each n In p("models").ChildNodes
            d = grid.DataRows.AddNew
            d.Cells("mdlName").Value = n.GetAttribute("name")
            d.Tag = n
            d.EndEdit()
        Next
    End Sub

    Private Sub grdYears_CollapsedChanged(sender As Object, e As System.EventArgs) Handles grdYears.CollapsedChanged
        Dim grid As Xceed.Grid.DetailGrid = sender
        If grid.Collapsed Then Return
        If grid.DataRows.Count > 0 Then Return

        Dim p As System.Xml.XmlElement = grid.ParentDataRow.Tag
        Dim n As System.Xml.XmlElement
        Dim d As Xceed.Grid.DataRow
        For Each n In p("years").ChildNodes
            d = grid.DataRows.AddNew
            ' CInt throws if a name attribute is not numeric: "2010" gives 2010, but "abc" fails.
            d.Cells("yrName").Value = CInt(n.GetAttribute("name"))
            d.Tag = n
            d.EndEdit()
        Next

    End Sub

    Private Sub grdEngine_CollapsedChanged(sender As Object, e As System.EventArgs) Handles grdEngine.CollapsedChanged
        Dim grid As Xceed.Grid.DetailGrid = sender
        If grid.Collapsed Then Return
        If grid.DataRows.Count > 0 Then Return

        Dim p As System.Xml.XmlElement = grid.ParentDataRow.Tag
        Dim n As System.Xml.XmlElement
        Dim d As Xceed.Grid.DataRow
        For Each n In p("complects").ChildNodes
            d = grid.DataRows.AddNew
            d.Cells("engName").Value = n.GetAttribute("name")
            d.Tag = n
            d.EndEdit()
        Next

    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub SelectModel(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate4Column1.DoubleClick
        ' The sender is the clicked cell, resolved late-bound, and its ParentRow's Tag holds the
        ' element stored when that row was added.
        Me.c_selected = sender.ParentRow.Tag
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
