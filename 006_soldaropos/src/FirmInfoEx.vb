''' <summary>
''' Parses pasted text with labelled fields into a firm's names, tax and registration numbers,
''' address parts and branch list, and rebuilds readable addresses from those parts. The text
''' constructor first runs ToLines to merge wrapped lines into one CRLF-separated line per numbered
''' row, then pulls each value with Cut, which takes the text between a label and the line end.
''' Branches are read separately from the raw text: ToLinesFilials splits the branch section into
''' numbered rows, and each name row opens a new Filial that later rows fill in. FullAddress on both
''' classes joins the non-empty parts through HumanizeAddress.
''' </summary>
Public Class FirmInfoEx
    Public Property PDFHash As String = ""
    Public Property FullName As String = ""
    Public Property ShotName As String = ""
    Public Property INN As String = ""
    Public Property KPP As String = ""
    Public Property OGRN As String = ""
    Public Property OGRNDate As Date
    Public Property AddressIndex As String = ""
    Public Property AddressSubject As String = ""
    Public Property AddressRajon As String = ""
    Public Property AddressTown As String = ""
    Public Property AddressNasPunkt As String = ""
    Public Property AddressStreet As String = ""
    Public Property AddressNumber As String = ""
    Public Property AddressCorp As String = ""
    Public Property Filials As New List(Of Filial)
    Public Property AddressOfficeKvartira As String

    ''' <summary>
    ''' Splits once on b and keeps the last piece, then splits once on e and keeps the first, both
    ''' case-insensitively; Cut("x ИНН/КПП 123/456 y", "ИНН/КПП ", " ") gives "123/456". If b is
    ''' absent, the result is src from its start up to e.
    ''' </summary>
    Private Function Cut(ByVal src As String, ByVal b As String, ByVal e As String) As String
        Dim s As String() = Split(src, b, 2, CompareMethod.Text)
        s = Split(s(s.Length - 1), e, 2, CompareMethod.Text)
        Return s(0)
    End Function

    ''' <summary>
    ''' Hands this instance to the selection form and returns whatever that form's SelectFilial
    ''' returns; there is no declared return type, so it is Object.
    ''' </summary>
    Public Function SelectFilial()
        Return New frmFirmFilialSelect().SelectFilial(Me)
    End Function

    ''' <summary>
    ''' Turns line breaks into spaces and adds a space after every comma and period. Three passes
    ''' each halve a run of spaces, so runs of up to eight become one. A quote after a space becomes
    ''' an opening guillemet, and one before a space or at the very end becomes a closing one.
    ''' </summary>
    Private Function Clear(ByVal src As String) As String
        Clear = src
        Clear = Replace(Clear, vbCrLf, " ")
        Clear = Replace(Clear, vbLf, " ")
        Clear = Replace(Clear, vbCr, " ")
        Clear = Replace(Clear, ",", ", ")
        Clear = Replace(Clear, ".", ". ")
        Clear = Replace(Clear, "  ", " ")
        Clear = Replace(Clear, "  ", " ")
        Clear = Replace(Clear, "  ", " ")
        Clear = Replace(Clear, " """, " «")
        Clear = Replace(Clear, """ ", "» ")
        If Clear.EndsWith("""") Then
            Clear = Mid(Clear, 1, Clear.Length - 1) & "»"
        End If
        Return Trim(Clear)
    End Function
    ''' <summary>
    ''' The same file never reads this array.
    ''' </summary>
    Private Shared c_addressparts As String() = {"Республика", "город", "село", "деревня", "поселок", "улица", "дом", "квартира", "офис"}
    ''' <summary>
    ''' Cuts doubled commas, splits on commas, trims each part and drops empty ones, then rejoins
    ''' with ", ". For example "101000, , Town,,Street" becomes "101000, Town, Street", so blank
    ''' address fields leave no empty slots.
    ''' </summary>
    Public Shared Function HumanizeAddress(ByVal src As String) As String
        Dim o As String

        o = ""

        src = Replace(src, ",,", ",")
        src = Replace(src, ",,", ",")
        src = Replace(src, ",,", ",")

        For Each s As String In Split(src, ",")
            s = s.Trim
            If s <> "" Then
                o = o & If(o = "", "", ", ") & s
            End If
        Next

        o = Replace(o, "  ", " ")

        Return o
    End Function

    Public Function FullAddress() As String
        ' Street and house number are always added with a separator, and HumanizeAddress drops
        ' them when they are empty. The office part is appended after normalisation, so it is not
        ' cleaned.
        FullAddress = HumanizeAddress(AddressIndex & If(AddressSubject <> "", ", " & AddressSubject, "") &
                                If(AddressRajon <> "", ", " & AddressRajon, "") &
                                If(AddressTown <> "", ", " & AddressTown, "") &
                                If(AddressNasPunkt <> "", ", " & AddressNasPunkt, "") & ", " & AddressStreet &
                                ", " & AddressNumber & If(AddressCorp <> "", ", " & AddressCorp, "")) &
                                       If(AddressOfficeKvartira <> "", ", " & AddressOfficeKvartira, "")

    End Function

    Public Sub New()

    End Sub


    ''' <summary>
    ''' Order matters: t is the merged text from ToLines, so each labelled value runs to the CRLF
    ''' that ends its row. Branches are read from rawtext because they need its original line
    ''' breaks.
    ''' </summary>
    Public Sub New(ByVal rawtext As String)
        Dim t As String = ToLines(rawtext)

        FullName = Clear(Cut(t, "Полное наименование ", vbCrLf))
        If InStr(t, "Сокращенное наименование", CompareMethod.Text) > 0 Then
            ShotName = Clear(Cut(t, "Сокращенное наименование ", vbCrLf))
            ' The short name falls back to the full name when its label is missing or its value is
            ' "нет".
            If ShotName.ToLower = "нет" Then ShotName = FullName
        Else
            ShotName = FullName
        End If
        OGRN = Cut(t, "ОГРН ", " ")
        ' The date text is converted to Date implicitly, so text that does not parse raises an
        ' exception out of the constructor.
        OGRNDate = Cut(t, "содержащей указанные сведения ", " ")

        ' The value before the slash goes to INN and the value after it goes to KPP. Without a
        ' slash both stay empty.
        Dim s0 As String = Cut(t, "ИНН/КПП ", " ")
        If InStr(s0, "/") > 0 Then
            Dim s As String() = Split(s0, "/")
            INN = s(0)
            KPP = s(1)
        Else
            INN = ""
            KPP = ""
        End If

        ' Every address lookup below searches only the text between the address label and the next
        ' "ГРН и дата внесения" label. Each optional part is assigned only when its label occurs
        ' there.
        Dim adr As String = Cut(t, "Адрес (место нахождения)", "ГРН и дата внесения")
        AddressIndex = Cut(adr, "индекс ", vbCrLf)
        AddressSubject = Cut(adr, "Субъект Российской Федерации ", vbCrLf)
        If InStr(adr, "Район (улус и т.п.)") > 0 Then
            AddressRajon = Cut(adr, "Район (улус и т.п.) ", vbCrLf)
        End If

        If InStr(adr, "Город (волость и т.п.)") > 0 Then
            AddressTown = Cut(adr, "Город (волость и т.п.) ", vbCrLf)
        End If

        If InStr(adr, "Населенный пункт (село и т.п.) ") Then
            AddressNasPunkt = Cut(adr, "Населенный пункт (село и т.п.) ", vbCrLf)
        End If

        If InStr(adr, "Корпус (строение и т.п.) ") Then
            AddressCorp = Cut(adr, "Корпус (строение и т.п.) ", vbCrLf)
        End If

        If InStr(adr, "Улица (проспект, переулок и т.д.) ") Then
            AddressStreet = Cut(adr, "Улица (проспект, переулок и т.д.) ", vbCrLf)
        End If

        If InStr(adr, "Дом (владение и т.п.)") Then
            AddressNumber = Cut(adr, "Дом (владение и т.п.) ", vbCrLf)
        End If

        If InStr(adr, "Корпус (строение и т.п.)") Then
            AddressCorp = Cut(adr, "Корпус (строение и т.п.) ", vbCrLf)
        End If

        If InStr(adr, "Офис (квартира и т.п.)") Then
            AddressOfficeKvartira = Cut(adr, "Офис (квартира и т.п.) ", vbCrLf)
        End If

        ' The branch section ends at the records heading and is cut short at the representatives
        ' heading if that appears. A remainder of 30 characters or fewer is treated as having no
        ' branches.
        If InStr(rawtext, "Сведения о филиалах и представительствах") > 0 Then
            Dim sf As String = Cut(rawtext, "Сведения о филиалах и представительствах", "Сведения о записях, внесенных в Единый государственный")
            If InStr(sf, "Представительства") > 0 Then
                sf = Mid(sf, 1, InStr(sf, "Представительства") - 1)
            End If

            If sf.Length > 30 Then
                Dim filial As Filial = Nothing
                Dim cutf As String()
                Try
                    cutf = ToLinesFilials(sf)
                Catch ex As Exception
                    ' Any failure while splitting rows, such as a row number that is not numeric,
                    ' ends the constructor, leaving Filials empty. Fields set before this point
                    ' keep their values.
                    Return
                End Try

                For Each s As String In cutf
                    ' A row holding the name label closes the previous branch and opens a new one.
                    ' The new branch copies the firm's INN, OGRN and OGRNDate. The other rows fill
                    ' address fields on the branch currently open.
                    If InStr(s, "Наименование") > 0 Then
                        If filial IsNot Nothing Then
                            Filials.Add(filial)
                        End If
                        filial = New Filial
                        With filial
                            .Name = CutEnd(s, "Наименование ")
                            .INN = INN
                            .OGRN = OGRN
                            .OGRNDate = OGRNDate
                        End With
                    ElseIf InStr(s, "Почтовый индекс ") > 0 Then
                        filial.AddressIndex = CutEnd(s, "Почтовый индекс ")
                    ElseIf InStr(s, "Субъект Российской Федерации ") > 0 Then
                        filial.AddressSubject = CutEnd(s, "Субъект Российской Федерации ")
                    ElseIf InStr(s, "Район (улус и т.п.) ") > 0 Then
                        filial.AddressRajon = CutEnd(s, "Район (улус и т.п.) ")
                    ElseIf InStr(s, "Город (волость и т.п.)") > 0 Then
                        filial.AddressTown = CutEnd(s, "Город (волость и т.п.)")
                    ElseIf InStr(s, "Населенный пункт (село и т.п.) ") > 0 Then
                        filial.AddressNasPunkt = CutEnd(s, "Населенный пункт (село и т.п.) ")
                    ElseIf InStr(s, "Улица (проспект, переулок и т.д.) ") > 0 Then
                        filial.AddressStreet = CutEnd(s, "Улица (проспект, переулок и т.д.) ")
                    ElseIf InStr(s, "Дом (владение и т.п.) ") > 0 Then
                        filial.AddressNumber = CutEnd(s, "Дом (владение и т.п.) ")
                    ElseIf InStr(s, "Корпус (строение и т.п.) ") > 0 Then
                        filial.AddressCorp = CutEnd(s, "Корпус (строение и т.п.) ")
                    End If
                Next
                ' The last branch has no following name row to add it, so it is added here.
                If filial IsNot Nothing Then
                    Filials.Add(filial)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the text after the first occurrence of begin. The split is case-sensitive. If begin
    ''' is absent, the whole string comes back.
    ''' </summary>
    Private Function CutEnd(ByVal src As String, ByVal begin As String) As String
        Dim s As String() = Split(src, begin, 2)
        Return s(s.Length - 1)
    End Function
    Private Function ToLinesFilials(ByVal part As String) As String()
        ' The text after the first "1" plus line feed, up to " Наиме", is read as a row number.
        ' The Integer conversion throws if it is not numeric, and the caller catches that. The
        ' part is then trimmed to start where that number occurs.
        Dim nom As String = Cut(part, "1" & vbLf, " Наиме")
        Dim n As Integer = nom
        part = Mid(part, InStr(part, nom))

        Dim o As String() = Nothing
        Dim row As String

        row = ""
        For Each s As String In part.Split(ControlChars.Lf, ControlChars.Cr)
            ' + binds tighter than &, so with n = 2 this tests for "3 ". Such a line closes the
            ' collected row and advances n. Non-empty lines are joined with spaces, so each result
            ' entry is one numbered row.
            If s.StartsWith(n + 1 & " ") Then
                If row <> "" Then
                    If o Is Nothing Then
                        ReDim o(0)
                    Else
                        ' The array grows by one slot per row, and the new row goes in the last
                        ' slot. The array stays Nothing if no row was collected.
                        ReDim Preserve o(o.Length)
                    End If
                    o(o.Length - 1) = row
                End If
                row = ""
                n += 1
            End If
            If s <> "" Then
                row = row & If(row = "", "", " ") & s
            End If
        Next
        If row <> "" Then
            If o Is Nothing Then
                ReDim o(0)
            Else
                ReDim Preserve o(o.Length)
            End If
            o(o.Length - 1) = row
        End If
        Return o


    End Function
    Private Function ToLines(ByVal rawtext As String) As String
        Dim s As String
        Dim row As String
        Dim oraw As String()

        s = ""
        ' Splitting on both CR and LF leaves empty strings between CRLF pairs. Those trim to empty
        ' and are skipped.
        oraw = rawtext.Split(ControlChars.Lf, ControlChars.Cr)
        Dim oo As String() = Nothing
        Dim beg As String = "Наименование"
        Dim nn As Integer = 0
        For Each t As String In oraw
            ' The first heading is a line starting with "Наименование". After it, nn becomes 1 and
            ' beg becomes "1 ". Each later line starting with beg raises nn, so the next heading
            ' looked for is "2 ", then "3 ".
            If t.StartsWith(beg) Then
                If s <> "" Then
                    If oo Is Nothing Then
                        ReDim oo(0)
                    Else
                        ReDim Preserve oo(oo.Length)
                    End If
                    ' The text collected so far is stored as one line. The heading line itself
                    ' starts the next row only when something was already collected.
                    oo(oo.Length - 1) = s
                    s = Trim(t)
                End If
                If beg <> "Наименование" Then
                    nn += 1
                Else
                    nn = 1
                End If
                beg = nn & " "
            Else
                row = Trim(t)
                If row <> "" Then
                    s = s & If(s <> "", " ", "") & row
                End If
            End If
        Next
        If s <> "" Then
            If oo Is Nothing Then
                ReDim oo(0)
            Else
                ReDim Preserve oo(oo.Length)
            End If
            oo(oo.Length - 1) = s
        End If
        ' Rows are joined with CRLF. Cut in the constructor depends on this to find where each
        ' value ends.
        Return Join(oo, vbCrLf)
    End Function

    ''' <summary>
    ''' Holds one branch: the parent firm's identifiers, the branch name, and address parts filled
    ''' row by row by the constructor. Its FullAddress builds the address the same way as the
    ''' firm's.
    ''' </summary>
    Public Class Filial
        Public Property INN As String = ""
        Public Property OGRN As String = ""
        Public Property OGRNDate As Date
        Public Property Name As String = ""
        Public Property AddressIndex As String = ""
        Public Property AddressSubject As String = ""
        Public Property AddressRajon As String = ""
        Public Property AddressTown As String = ""
        Public Property AddressNasPunkt As String = ""
        Public Property AddressStreet As String = ""
        Public Property AddressNumber As String = ""
        Public Property AddressCorp As String = ""
        Public Property AddressOfficeKvartira As String = ""
        Public Function FullAddress() As String
            FullAddress = FirmInfoEx.HumanizeAddress(AddressIndex & If(AddressSubject <> "", ", " & AddressSubject, "") &
                                If(AddressRajon <> "", ", " & AddressRajon, "") &
                                If(AddressTown <> "", ", " & AddressTown, "") &
                                If(AddressNasPunkt <> "", ", " & AddressNasPunkt, "") & ", " & AddressStreet &
                                ", " & AddressNumber & If(AddressCorp <> "", ", " & AddressCorp, "")) &
                                       If(AddressOfficeKvartira <> "", ", " & AddressOfficeKvartira, "")

        End Function
    End Class
End Class
