Imports System.Configuration
Imports System.Net
Imports System.Xml

Namespace taa.kladrapi

    ''' <summary>
    ''' Closes the self-referencing generic on itself, so the base's shared factories (FromLine,
    ''' CreateFromNode) and the picker's GetAddress return FiasAddress rather than the base type.
    ''' </summary>
    Public Class FiasAddress
        Inherits FiasAddressBase(Of FiasAddress)
    End Class

    ''' <summary>
    ''' The picker whose GetAddress returns FiasAddress objects.
    ''' </summary>
    Public Class GetAddressFias
        Inherits GetAddressFiasBase(Of FiasAddress)
    End Class

    ''' <summary>
    ''' An address picked from the address service (FIAS): stored in an "address" element with
    ''' version="2". Free input, where allowed, keeps only the typed text. taa.kladrapi and
    ''' lordetra.kladrapi each name their own FiasAddress and GetAddressFias on these.
    ''' </summary>
    Public Class FiasAddressBase(Of T As {FiasAddressBase(Of T), New})
        ''' <summary>
        ''' Every part defaults to an empty string. ToElement writes only the non-empty parts, and
        ''' XmlElement.GetAttribute returns an empty string for a missing attribute, so an empty
        ''' part survives a round trip through XML.
        ''' </summary>
        Public Property Guid As String = ""
        Public Property PostalCode As String = ""
        Public Property Region As String = ""
        Public Property City As String = ""
        Public Property Street As String = ""
        Public Property House As String = ""
        Public Property Flat As String = ""
        ''' <summary>
        ''' When non-empty, ToStr and ToShortStr return this text alone and ignore every other part;
        ''' GetAddress fills only this property for a free address.
        ''' </summary>
        Public Property FreeText As String = ""

        ''' <summary>Parses a service answer line: guid, postal code, region, city, street, house.</summary>
        Friend Shared Function FromLine(line As String) As T
            ' Appending five tabs guarantees at least six fields, so p(5) exists even for a short
            ' line. For example, "g<tab>101000" splits into g, 101000 and five empty strings,
            ' leaving Region to House empty. Flat and FreeText are never filled from an answer
            ' line.
            Dim p = (line & New String(ControlChars.Tab, 5)).Split(ControlChars.Tab)
            Return New T With {.Guid = p(0), .PostalCode = p(1), .Region = p(2), .City = p(3), .Street = p(4), .House = p(5)}
        End Function

        ''' <summary>
        ''' The version attribute is not read. Each missing attribute yields an empty part.
        ''' </summary>
        Public Shared Function CreateFromNode(node As XmlElement) As T
            If node Is Nothing Then Throw New ArgumentNullException(NameOf(node))
            Return New T With {.Guid = node.GetAttribute("guid"), .PostalCode = node.GetAttribute("postalcode"),
                .Region = node.GetAttribute("region"), .City = node.GetAttribute("city"), .Street = node.GetAttribute("street"),
                .House = node.GetAttribute("house"), .Flat = node.GetAttribute("flat"), .FreeText = node.GetAttribute("text")}
        End Function

        ''' <summary>Writes the address into the parent's "address" element (made if missing).</summary>
        Public Sub ToElement(parent As XmlElement)
            ' The indexer returns the first child element named "address". RemoveAll then clears
            ' its old attributes and children, so a part that is now empty, such as a removed
            ' flat, does not survive from the previous value.
            Dim e = parent("address")
            If e Is Nothing Then e = CType(parent.AppendChild(parent.OwnerDocument.CreateElement("address")), XmlElement)
            e.RemoveAll()
            e.SetAttribute("version", "2")
            For Each kv In {("guid", Guid), ("postalcode", PostalCode), ("region", Region), ("city", City), ("street", Street),
                            ("house", House), ("flat", Flat), ("text", FreeText)}
                If kv.Item2 <> "" Then e.SetAttribute(kv.Item1, kv.Item2)
            Next
        End Sub

        ''' <summary>The full address, with the postal code in front when withIndex.</summary>
        Public Function ToStr(withIndex As Boolean) As String
            ' Join drops empty parts. With withIndex True, PostalCode "101000", Region "R", City
            ' "", Street "S", House "1" and Flat "5", the result is "101000, R, S, 1, кв. 5".
            If FreeText <> "" Then Return FreeText
            Return Join(If(withIndex, PostalCode, ""), Region, City, Street, House, If(Flat = "", "", "кв. " & Flat))
        End Function

        ''' <summary>The address without its region.</summary>
        Public Function ToShortStr(withIndex As Boolean) As String
            If FreeText <> "" Then Return FreeText
            Return Join(If(withIndex, PostalCode, ""), City, Street, House, If(Flat = "", "", "кв. " & Flat))
        End Function

        ''' <summary>
        ''' The picker's list holds the address objects themselves, so this is the text each list
        ''' row shows.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return ToStr(True)
        End Function

        ''' <summary>Lets the user pick the address again or change the flat; True when accepted.</summary>
        Public Function Edit(Optional allowFree As Boolean = False) As Boolean
            ' The picker opens pre-filled with this address, and Using disposes the form once the
            ' dialog is done.
            Using f As New GetAddressFiasBase(Of T) With {.AllowFree = allowFree}
                Dim a = f.GetAddress(CType(Me, T))
                If a Is Nothing Then Return False
                ' GetAddress returns Me when the current address, which it put in the list, stays
                ' selected. GetAddress has already written the flat into Me, so nothing needs
                ' copying.
                If a Is Me Then Return True
                ' For a different pick, the parts are copied into this object, so every holder of
                ' the reference sees the new address.
                Guid = a.Guid : PostalCode = a.PostalCode : Region = a.Region : City = a.City
                Street = a.Street : House = a.House : Flat = a.Flat : FreeText = a.FreeText
                Return True
            End Using
        End Function

        ''' <summary>
        ''' Skipping null and empty parts means a missing city or flat leaves no ", , " in the text.
        ''' </summary>
        Private Shared Function Join(ParamArray parts() As String) As String
            Return String.Join(", ", parts.Where(Function(s) Not String.IsNullOrEmpty(s)))
        End Function
    End Class

    ''' <summary>
    ''' Address picker: the typed text is looked up in the address service named by the
    ''' appSettings key "AddressServiceUrl" and one of the answers is chosen.
    ''' </summary>
    Public Class GetAddressFiasBase(Of T As {FiasAddressBase(Of T), New})
        Inherits Form

        ''' <summary>
        ''' When True, OK with no list item selected returns an address that holds only the trimmed
        ''' query text.
        ''' </summary>
        Public Property AllowFree As Boolean

        Private ReadOnly txtQuery As New TextBox With {.Name = "txtQuery", .Dock = DockStyle.Fill}
        Private ReadOnly btnFind As New Button With {.Name = "btnFind", .Text = "Найти", .Dock = DockStyle.Right}
        Private ReadOnly lstFound As New ListBox With {.Name = "lstFound", .Dock = DockStyle.Fill, .IntegralHeight = False}
        Private ReadOnly txtFlat As New TextBox With {.Name = "txtFlat", .Width = 80, .Location = New Point(90, 8)}
        ''' <summary>
        ''' The DialogResult on the OK and Cancel buttons makes a click close ShowDialog with that
        ''' result.
        ''' </summary>
        Private ReadOnly btnOk As New Button With {.Name = "btnOk", .Text = "OK", .Location = New Point(230, 6), .DialogResult = DialogResult.OK}
        Private ReadOnly btnCancel As New Button With {.Text = "Отмена", .Location = New Point(310, 6), .DialogResult = DialogResult.Cancel}

        Public Sub New()
            Text = "Адрес"
            Size = New Size(520, 360)
            StartPosition = FormStartPosition.CenterParent
            Dim top As New Panel With {.Dock = DockStyle.Top, .Height = txtQuery.Height}
            top.Controls.AddRange({txtQuery, btnFind})
            Dim bottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
            bottom.Controls.AddRange({New Label With {.Text = "Квартира:", .Location = New Point(8, 11), .AutoSize = True}, txtFlat, btnOk, btnCancel})
            ' WinForms lays out docking starting from the last control in the collection. The
            ' panels therefore take their edges first and lstFound fills what remains; the same
            ' order puts btnFind at the right of txtQuery.
            Controls.AddRange({lstFound, top, bottom})
            AcceptButton = btnOk
            CancelButton = btnCancel
            ' Enter in the query box searches: OK stops taking it there.
            AddHandler txtQuery.Enter, Sub() AcceptButton = Nothing
            AddHandler txtQuery.Leave, Sub() AcceptButton = btnOk
            AddHandler txtQuery.KeyDown, Sub(s, e)
                                             If e.KeyCode <> Keys.Enter Then Return
                                             ' Suppressing the key press keeps the Enter from
                                             ' reaching the text box.
                                             e.SuppressKeyPress = True
                                             Search()
                                         End Sub
            AddHandler btnFind.Click, Sub() Search()
            ' Setting DialogResult on a modal form closes it. A double-click on empty space with
            ' no selection does nothing.
            AddHandler lstFound.DoubleClick, Sub() If lstFound.SelectedItem IsNot Nothing Then DialogResult = DialogResult.OK
        End Sub

        ''' <summary>Shows the picker; Nothing when cancelled.</summary>
        Public Function GetAddress() As T
            ' With no current address, the list starts empty and nothing is selected.
            Return GetAddress(Nothing)
        End Function

        Friend Function GetAddress(current As T) As T
            If current IsNot Nothing Then
                ' The query gets the short form, without region or postal code, or the free text.
                ' A picked current address is added and selected, so OK without searching returns
                ' the same object. For a free-text address the list stays empty and the index set
                ' is -1, so nothing is selected.
                txtQuery.Text = If(current.FreeText <> "", current.FreeText, current.ToShortStr(False))
                txtFlat.Text = current.Flat
                If current.FreeText = "" Then lstFound.Items.Add(current)
                lstFound.SelectedIndex = lstFound.Items.Count - 1
            End If
            ' The same form is shown again after each warning, until an item is chosen, free text
            ' is accepted, or the user cancels.
            Do
                If ShowDialog() <> DialogResult.OK Then Return Nothing
                Dim a = TryCast(lstFound.SelectedItem, T)
                If a IsNot Nothing Then
                    ' The flat field applies to whichever item is chosen. When that item is the
                    ' current address, this changes the caller's object directly.
                    a.Flat = txtFlat.Text.Trim
                    Return a
                End If
                ' Free text is accepted only when allowed and not blank after trimming; otherwise
                ' the warning shows and the loop reopens the dialog.
                If AllowFree AndAlso txtQuery.Text.Trim <> "" Then Return New T With {.FreeText = txtQuery.Text.Trim}
                taa.ui.UI.Warning("Выберите адрес из списка найденных", Me)
            Loop
        End Function

        Private Sub Search()
            ' Clearing first leaves the list empty if the lookup throws. Selecting the first
            ' answer lets OK take it at once.
            lstFound.Items.Clear()
            Try
                lstFound.Items.AddRange(AddressService.Find(txtQuery.Text).Select(Function(l) FiasAddressBase(Of T).FromLine(l)).ToArray)
                If lstFound.Items.Count > 0 Then lstFound.SelectedIndex = 0
            Catch ex As Exception
                ' The error is shown over the picker, which stays open for another search.
                taa.ui.UI.Error(ex, Me)
            End Try
        End Sub
    End Class

    ''' <summary>The address service, at the URL the appSettings key "AddressServiceUrl" names.</summary>
    Public NotInheritable Class AddressService
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Read from the configuration when the class is first used; it can be assigned at run time
        ''' afterwards.
        ''' </summary>
        Public Shared Property Url As String = ConfigurationManager.AppSettings("AddressServiceUrl")

        ''' <summary>The service's answer lines: guid, postal code, region, city, street, house.</summary>
        Public Shared Function Find(query As String) As String()
            ' Search catches this exception and shows its message, so a missing setting surfaces
            ' as an error box in the picker.
            If String.IsNullOrEmpty(Url) Then Throw New InvalidOperationException("Не задан адрес сервиса адресов (AddressServiceUrl)")
            Using wc As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
                ' WebClient appends QueryString to the URL, so the trimmed text is sent as the
                ' "query" parameter.
                wc.QueryString("query") = query.Trim
                ' Splitting on LF and then trimming a trailing CR gives the same lines for LF and
                ' CRLF answers. Lines that are empty between two LFs are dropped, so an empty
                ' answer yields an empty array.
                Return wc.DownloadString(Url).Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.TrimEnd(ControlChars.Cr)).ToArray
            End Using
        End Function
    End Class

End Namespace
