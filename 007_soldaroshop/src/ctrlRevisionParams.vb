' A user control that shows and edits the parameters of a Revision: title, reason, firm, main
' person, and two checked lists of managers. Assigning the Revision property runs LoadInfo while
' c_loading is set, which fills the controls from the revision's Ex XML. The control event
' handlers then write user changes back through SetEx or by adding and removing item elements
' under data. LoadDevs must run before LoadMols, because c_devs decides which managers go to
' lstMols and which go to cmbMain and lstComission. Joined name strings (devtitles, mollist,
' comissionlist) are stored back into the revision alongside the raw data.
Imports soldaro.pos
Imports System.Xml

Public Class ctrlRevisionParams
  Private c_rev As Revision
  Private c_devs As Collection

  ''' <summary>
  ''' Starts True, so handlers fired while controls are set up or filled do not write into a
  ''' revision that is not yet loaded; only the Revision setter clears it.
  ''' </summary>
  Private c_loading As Boolean = True


  Public Property Revision() As Revision
    Get
      Return c_rev
    End Get
    Set(ByVal value As Revision)
      ' Nothing is ignored, so the previous revision and its displayed values stay in place.
      If value Is Nothing Then
        Return
      End If

      c_loading = True
      c_rev = value
      LoadInfo()
      c_loading = False
    End Set
  End Property

  Private Sub RefreshFirm()
    ' A missing firmid defaults to "0", and any id of 0 or less shows the placeholder text instead
    ' of an Organisation name.
    Dim fid As Integer = CInt(c_rev.GetEx("firmid", CStr(0)))
    If fid > 0 Then
      Dim org As Organisation = New Organisation(fid, Nothing)
      lnkFirm.Text = org.Name
    Else
      lnkFirm.Text = "Не указана"
    End If
  End Sub

  Private Sub LoadDevs()
    Dim devs As Collection = New Collection()

    Dim txtDev As String = ""
    ' Each child of data/devisions holds a numeric id as its text. Devisions are keyed by their id
    ' string so LoadMols can look up a manager's Otdel, and a repeated id makes Collection.Add
    ' raise.
    For Each ni In c_rev.Ex.Item("data").Item("devisions").ChildNodes
      Dim dev As Devision = New Devision(CInt(ni.InnerText))
      txtDev &= If(txtDev = "", "", ", ") & dev.Name
      devs.Add(dev, CStr(dev.ID))
    Next


    Me.c_devs = devs

    ' Collection indexes start at 1, so this takes the first division, and only its warehouse
    ' appears in the title, e.g. "WH, Addr, отдел(ы): A, B". An empty devisions node makes this
    ' lookup fail.
    Dim d As Devision = CType(c_devs.Item(1), Devision)
    Dim wh As Warehouse = New Warehouse(d.Warehouse, Nothing)
    Dim txt As String = wh.Name & ", " & wh.Address & ", отдел(ы): " & txtDev
    c_rev.SetEx("devtitles", txt)
  End Sub

  Private Sub LoadMols()
    ' Missing mols and comission containers are created so later loops and the ItemCheck handlers
    ' always find them.
    If c_rev.Ex("data").Item("mols") Is Nothing Then
      c_rev.Ex.Item("data").AppendChild(c_rev.Ex.CreateElement("mols"))
    End If

    If c_rev.Ex("data").Item("comission") Is Nothing Then
      c_rev.Ex.Item("data").AppendChild(c_rev.Ex.CreateElement("comission"))
    End If

    lstMols.Items.Clear()
    cmbMain.Items.Clear()
    lstComission.Items.Clear()

    ' Only IsWorker managers, sorted by FullName. Those in one of the revision's divisions go to
    ' lstMols with post and division columns; the rest feed cmbMain and lstComission. Saved checks
    ' are restored by matching UID against item text while c_loading is still True, so no
    ' write-back occurs.
    For Each mi As Manager In (From m As Manager In ManagersService.Managers Where m.IsWorker Order By m.FullName)
      If c_devs.Contains(CStr(mi.Otdel)) Then
        Dim d As Devision = CType(c_devs.Item(CStr(mi.Otdel)), Devision)

        Dim li As ListViewItem = lstMols.Items.Add(mi.FullName)
        li.Tag = mi
        li.SubItems.Add(mi.GetEx("dolgn", ""))
        li.SubItems.Add(d.Name)

        For Each ni As XmlElement In c_rev.Ex.Item("data").Item("mols").ChildNodes
          If ni.InnerText = mi.UID Then
            li.Checked = True
            Exit For
          End If
        Next

        li = Nothing
      Else
        'establish combobox for main chel
        cmbMain.Items.Add(mi)

        'establish listbox for comission
        Dim li As ListViewItem = lstComission.Items.Add(mi.FullName)
        li.Tag = mi

        For Each ni As XmlElement In c_rev.Ex.Item("data").Item("comission").ChildNodes
          If ni.InnerText = mi.UID Then
            li.Checked = True
            Exit For
          End If
        Next

        li = Nothing
      End If
    Next

  End Sub

  Private Sub LoadInfo()
    txtTitle.Text = c_rev.Title
    txtReason.Text = CStr(c_rev.GetEx("reason", ""))

    ' Exact string match on "True". A short revision hides everything but the title and shrinks to
    ' 50 pixels, yet the data below is still loaded.
    If c_rev.GetEx("shortrevision", "False") = "True" Then
      Label2.Hide()
      lnkFirm.Hide()
      Label3.Hide()
      txtReason.Hide()
      Label4.Hide()
      cmbMain.Hide()
      Label5.Hide()
      lstMols.Hide()
      Label6.Hide()
      lstComission.Hide()

      Me.Height = 50
    End If
    
    RefreshFirm()
    LoadDevs()
    LoadMols()

    ' Runs after LoadMols has filled cmbMain and while c_loading is set, so the selection is not
    ' written back.
    If c_rev.GetEx("mainchel", "") <> "" Then
      cmbMain.SelectedItem = ManagersService.Managers(c_rev.GetEx("mainchel", ""))
    End If

  End Sub

  Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
    If c_loading Then Return
    c_rev.Title = txtTitle.Text
  End Sub

  Private Sub lnkFirm_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFirm.LinkClicked
    If c_loading Then Return

    ' A cancelled selection returns Nothing and leaves the stored firm unchanged.
    Dim org As Organisation = (New frmFirms).SelectFirm()
    If org Is Nothing Then
      Return
    End If

    c_rev.SetEx("firmid", CStr(org.ID))
    c_rev.SetEx("firmtitle", org.Name)
    RefreshFirm()
  End Sub

  Private Sub txtReason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReason.TextChanged
    If c_loading Then Return
    c_rev.SetEx("reason", txtReason.Text)
  End Sub

  Private Sub cmbMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMain.SelectedIndexChanged
    If c_loading Then Return
    c_rev.SetEx("mainchel", CStr(cmbMain.SelectedItem.UID))
    
  End Sub

  Private Sub lstMols_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstMols.ItemCheck
    If c_loading Then Return

    Dim m As Manager = CType(lstMols.Items(e.Index).Tag, Manager)

    ' Checking appends an item element holding the UID with a name attribute. An existing match
    ' returns early, which also skips the mollist refresh. Unchecking removes the first match.
    If e.NewValue = CheckState.Checked Then
      For Each ni As XmlElement In c_rev.Ex.Item("data").Item("mols").ChildNodes
        If ni.InnerText = m.UID Then
          Return
        End If
      Next

      With CType(c_rev.Ex.Item("data").Item("mols").AppendChild(c_rev.Ex.CreateElement("item")), XmlElement)
        .InnerText = m.UID
        .SetAttribute("name", m.FullName)
      End With
    Else
      For Each ni As XmlElement In c_rev.Ex.Item("data").Item("mols").ChildNodes
        If ni.InnerText = m.UID Then
          c_rev.Ex.Item("data").Item("mols").RemoveChild(ni)
          Exit For
        End If
      Next
    End If


    'refresh info
    Dim txt As String = ""
    For Each li As ListViewItem In lstMols.Items
      ' ItemCheck fires before the state changes, so the toggled row uses e.NewValue and other
      ' rows their current Checked. With A checked and B being checked, this gives "A, B".
      If If(li.Index = e.Index, e.NewValue = CheckState.Checked, li.Checked) Then
        Dim mi As Manager = CType(li.Tag, Manager)
        txt &= If(txt = "", "", ", ") & mi.FullName
      End If
    Next

    c_rev.SetEx("mollist", txt)
  End Sub

  ''' <summary>
  ''' Same flow as lstMols_ItemCheck, but writes to data/comission and comissionlist.
  ''' </summary>
  Private Sub lstComission_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstComission.ItemCheck
    If c_loading Then Return

    Dim m As Manager = CType(lstComission.Items(e.Index).Tag, Manager)

    If e.NewValue = CheckState.Checked Then
      For Each ni As XmlElement In c_rev.Ex.Item("data").Item("comission").ChildNodes
        If ni.InnerText = m.UID Then
          Return
        End If
      Next

      With CType(c_rev.Ex.Item("data").Item("comission").AppendChild(c_rev.Ex.CreateElement("item")), XmlElement)
        .InnerText = m.UID
        .SetAttribute("name", m.FullName)
      End With
    Else
      For Each ni As XmlElement In c_rev.Ex.Item("data").Item("comission").ChildNodes
        If ni.InnerText = m.UID Then
          c_rev.Ex.Item("data").Item("comission").RemoveChild(ni)
        End If
      Next
    End If


    'refresh info
    Dim txt As String = ""
    For Each li As ListViewItem In lstComission.Items
      If If(li.Index = e.Index, e.NewValue = CheckState.Checked, li.Checked) Then
        Dim mi As Manager = CType(li.Tag, Manager)
        txt &= If(txt = "", "", ", ") & mi.FullName
      End If
    Next

    c_rev.SetEx("comissionlist", txt)
  End Sub


End Class
