Namespace soldaro.store
    ''' <summary>Lists a container's files; unless ReadOnly, files can be added (button or dropped) and deleted.</summary>
    Public Class StoreContainerControl
        Inherits UserControl

        ''' <summary>
        ''' Each row's Tag holds its File. The red error row appended by ShowFiles has no Tag, so
        ''' selecting it gives no Current file. HideSelection off keeps the selection visible after
        ''' focus leaves the list.
        ''' </summary>
        Private ReadOnly _list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
        Private ReadOnly _tools As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
        ''' <summary>
        ''' These are built in the constructor with lambdas that call instance methods;
        ''' UpdateButtons keeps their Enabled state in step with CanEdit and the selection.
        ''' </summary>
        Private ReadOnly _add, _open, _save, _delete As ToolStripButton
        Private _readOnly As Boolean
        ''' <summary>
        ''' Nothing until LoadContainer is called. While it is Nothing, the list stays empty and
        ''' nothing can be added or deleted.
        ''' </summary>
        Private _cont As FileContainer

        Public Sub New()
            _list.Columns.Add("Файл", 400)
            _add = New ToolStripButton("Добавить", Nothing, Sub() AddFromDialog())
            _open = New ToolStripButton("Открыть", Nothing, Sub() Current?.Open())
            _save = New ToolStripButton("Сохранить как...", Nothing, Sub() SaveCurrent())
            _delete = New ToolStripButton("Удалить", Nothing, Sub() DeleteCurrent())
            _tools.Items.AddRange({_add, _open, _save, _delete})
            AddHandler _list.DoubleClick, Sub() Current?.Open()
            AddHandler _list.SelectedIndexChanged, Sub() UpdateButtons()
            ' A drag gets the Copy effect only for a file list while editing is allowed; otherwise
            ' the effect is None and the drop is refused.
            AddHandler DragEnter, Sub(s, e) e.Effect = If(CanEdit AndAlso e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Copy, DragDropEffects.None)
            ' AddFiles checks CanEdit again, so a drop can never add files to a read-only or
            ' missing container.
            AddHandler DragDrop, Sub(s, e) AddFiles(CType(e.Data.GetData(DataFormats.FileDrop), String()))
            ' Later-added controls dock first, so the tool strip takes the top and the Fill list
            ' gets the rest; reversing these two adds would let the list run under the strip.
            Controls.Add(_list)
            Controls.Add(_tools)
            UpdateButtons()
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                ' The buttons are refreshed at once; drag and drop reads CanEdit afresh on each
                ' drag.
                _readOnly = value
                UpdateButtons()
            End Set
        End Property

        Private ReadOnly Property CanEdit As Boolean
            Get
                ' Editing needs both a loaded container and ReadOnly off.
                Return Not _readOnly AndAlso _cont IsNot Nothing
            End Get
        End Property

        Private ReadOnly Property Current As File
            Get
                ' Only the first selected row counts. The result is Nothing when no row is
                ' selected, or when the error row is selected, because its Tag is empty.
                Return If(_list.SelectedItems.Count = 0, Nothing, CType(_list.SelectedItems(0).Tag, File))
            End Get
        End Property

        Public Sub LoadContainer(c As FileContainer)
            ' Passing Nothing clears the list and disables editing.
            _cont = c
            ShowFiles()
        End Sub

        Private Sub ShowFiles()
            ' The list is cleared first so a rebuild never duplicates rows; clearing also drops
            ' the selection, which is why UpdateButtons runs at the end.
            _list.Items.Clear()
            If _cont IsNot Nothing Then
                For Each f In _cont.Files
                    _list.Items.Add(New ListViewItem(f.Name) With {.Tag = f})
                Next
                ' The container's last error is shown as a final red row after the files.
                If _cont.LastError IsNot Nothing Then _list.Items.Add(New ListViewItem(_cont.LastError.Message) With {.ForeColor = Color.Red})
            End If
            UpdateButtons()
        End Sub

        Private Sub UpdateButtons()
            ' Add and Delete need CanEdit. Open and Save need only a selected file, so they still
            ' work when the control is read-only.
            _add.Enabled = CanEdit
            _delete.Enabled = CanEdit AndAlso Current IsNot Nothing
            _open.Enabled = Current IsNot Nothing
            _save.Enabled = Current IsNot Nothing
        End Sub

        Private Sub AddFromDialog()
            Using d As New OpenFileDialog With {.Multiselect = True}
                ' A cancelled dialog adds nothing; every chosen file is passed on together.
                If d.ShowDialog(FindForm()) = DialogResult.OK Then AddFiles(d.FileNames)
            End Using
        End Sub

        Public Sub AddFiles(files As String())
            ' Each path goes to the container's Add in order, and the list is rebuilt once
            ' afterwards; an empty array only rebuilds it.
            If Not CanEdit Then Return
            For Each f In files
                _cont.Add(f)
            Next
            ShowFiles()
        End Sub

        ''' <summary>
        ''' Only the Save button calls this, and UpdateButtons enables that button only while a file
        ''' is selected. The dialog proposes the file's own name and writes GetData's bytes to the
        ''' chosen path.
        ''' </summary>
        Private Sub SaveCurrent()
            Dim f = Current
            Using d As New SaveFileDialog With {.FileName = f.Name}
                If d.ShowDialog(FindForm()) = DialogResult.OK Then IO.File.WriteAllBytes(d.FileName, f.GetData())
            End Using
        End Sub

        Private Sub DeleteCurrent()
            Dim f = Current
            If f Is Nothing OrElse Not CanEdit Then Return
            ' Nothing is removed unless the user answers Yes.
            If MessageBox.Show(FindForm(), $"Удалить файл «{f.Name}»?", "Файлы", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
            _cont.Remove(f)
            ShowFiles()
        End Sub
    End Class

    ''' <summary>A link to the single file of a container: opens it, or (unless ReadOnly) attaches one;
    ''' its menu replaces or deletes the file.</summary>
    Public Class StoreSingleFile
        Inherits UserControl

        Private ReadOnly _link As New LinkLabel With {.AutoSize = True, .Location = Point.Empty}
        Private ReadOnly _menu As New ContextMenuStrip
        Private _cont As FileContainer

        ''' <summary>
        ''' A plain property that refreshes nothing; the menu and the link read it each time they
        ''' are used.
        ''' </summary>
        Public Property [ReadOnly] As Boolean

        Public Sub New()
            AutoSize = True
            _menu.Items.Add("Заменить...", Nothing, Sub() Attach())
            ' The loop runs over a ToList snapshot, so it never enumerates the collection it is
            ' removing from. The menu opens only when HaveFile is true, which guarantees _cont
            ' here.
            _menu.Items.Add("Удалить", Nothing, Sub()
                                                    For Each f In _cont.Files.ToList()
                                                        _cont.Remove(f)
                                                    Next
                                                    ShowFile()
                                                End Sub)
            ' The menu is cancelled when the control is read-only or has no file, so Replace and
            ' Delete only ever act on an existing file.
            AddHandler _menu.Opening, Sub(s, e) e.Cancel = [ReadOnly] OrElse Not HaveFile
            AddHandler _link.LinkClicked, Sub()
                                              ' A click opens the first file if there is one.
                                              ' Otherwise it starts Attach, but only when the
                                              ' control is editable and a container is loaded; in
                                              ' every other case the click does nothing.
                                              If HaveFile Then
                                                  _cont.Files(0).Open()
                                              ElseIf Not [ReadOnly] AndAlso _cont IsNot Nothing Then
                                                  Attach()
                                              End If
                                          End Sub
            _link.ContextMenuStrip = _menu
            Controls.Add(_link)
            ShowFile()
        End Sub

        Public ReadOnly Property HaveFile As Boolean
            Get
                ' False when no container is loaded.
                Return _cont IsNot Nothing AndAlso _cont.Files.Count > 0
            End Get
        End Property

        Public Sub LoadContainer(c As FileContainer)
            _cont = c
            ShowFile()
        End Sub

        Private Sub ShowFile()
            _link.Text = If(HaveFile, _cont.Files(0).Name, "прикрепить")
        End Sub

        Private Sub Attach()
            Using d As New OpenFileDialog
                ' Cancelling returns before any removal, so the existing file stays and the link
                ' is not refreshed.
                If d.ShowDialog(FindForm()) <> DialogResult.OK Then Return
                ' All old files are removed before the chosen one is added, so the container holds
                ' just the new file.
                For Each f In _cont.Files.ToList()
                    _cont.Remove(f)
                Next
                _cont.Add(d.FileName)
            End Using
            ShowFile()
        End Sub
    End Class
End Namespace
