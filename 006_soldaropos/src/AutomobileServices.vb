' Restricts keystrokes in WinForms and DevExpress text editors used for vehicle data, and checks
' finished strings. VinTextbox attaches VINCheck, which keeps Latin capitals, digits and one
' hyphen. GosNumberTextbox attaches GosNumCheck, which turns Latin look-alikes into Cyrillic
' letters. PTStextbox sets a mask and adds a handler for the mask's two letter slots. The handlers
' rewrite e.KeyChar in place, or set it to Chr(0) to drop a key, while CheckGosNumber and
' ValidateVIN test whole strings against lists of regexes.
Imports DevExpress.XtraEditors
Imports System.Text.RegularExpressions

Public Module AutomobileServices


    ''' <summary>
    ''' KeyPress handler for VIN fields. Lowercase ASCII letters are uppercased first. Cyrillic
    ''' capitals that look like Latin ones are then swapped for them, so "С" typed on a Cyrillic
    ''' layout becomes Latin "C".
    ''' </summary>
    Private Sub VINCheck(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then e.KeyChar = UCase(e.KeyChar)

        Dim letter As Char = UCase(e.KeyChar)
        If letter = "А" Then e.KeyChar = "A"
        If letter = "Н" Then e.KeyChar = "H"
        If letter = "В" Then e.KeyChar = "B"
        If letter = "Е" Then e.KeyChar = "E"
        If letter = "К" Then e.KeyChar = "K"
        If letter = "Р" Then e.KeyChar = "P"
        If letter = "С" Then e.KeyChar = "C"
        If letter = "Т" Then e.KeyChar = "T"
        If letter = "Х" Then e.KeyChar = "X"

        ' Anything that is not a Latin letter, digit or control key is dropped. A hyphen is the
        ' exception, and is kept only while the field's text has none yet. sender.Text is late
        ' bound, so the sender must expose a Text property.
        If (Asc(e.KeyChar.ToString.ToLower) < 97 Or Asc(e.KeyChar.ToString.ToLower) > 122) And Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) Then
            If e.KeyChar = "-"c Then
                If InStr(sender.Text, "-") > 0 Then
                    e.Handled = True
                    e.KeyChar = Chr(0)
                    Exit Sub
                End If
            Else
                e.Handled = True
                e.KeyChar = Chr(0)
                Exit Sub
            End If
        End If

        ' I, O and Q get past the filter above, but are then blanked to Chr(0) after AudioBeep is
        ' called.
        If e.KeyChar = "I" Or e.KeyChar = "O" Or e.KeyChar = "Q" Then
            AudioBeep()
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Detaches VINCheck. AddressOf on the same module method gives an equal delegate, so this
    ''' undoes VinTextbox for that editor.
    ''' </summary>
    Public Sub VinTextboxRemove(editor As System.Windows.Forms.MaskedTextBox)
        RemoveHandler editor.KeyPress, AddressOf VINCheck
    End Sub
    Public Sub VinTextboxRemove(editor As System.Windows.Forms.TextBox)
        RemoveHandler editor.KeyPress, AddressOf VINCheck
    End Sub


    Public Sub VinTextbox(editor As System.Windows.Forms.TextBox)
        AddHandler editor.KeyPress, AddressOf VINCheck
    End Sub

    Public Sub VinTextbox(editor As System.Windows.Forms.MaskedTextBox)
        AddHandler editor.KeyPress, AddressOf VINCheck
    End Sub

    ''' <summary>
    ''' ПРоверяет регулярным выражением на соответствие ГРЗ. Возвращает True, если соответсвует, False - если нет.
    ''' </summary>
    ''' <param name="text"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckGosNumber(text As String) As Boolean
        ' Ten patterns of Cyrillic capitals, digits and one space, each with a two- or three-digit
        ' tail after the space; "А123ВС 77" matches the second one. Every pattern is anchored with
        ' ^ and $, so any extra character fails.
        Dim strRegex() As String = {"^[А-Я][0-9][0-9][0-9][А-Я][А-Я][ ][0-9][0-9][0-9]$", "^[А-Я][0-9][0-9][0-9][А-Я][А-Я][ ][0-9][0-9]$", "^[А-Я][А-Я][0-9][0-9][0-9][ ][0-9][0-9][0-9]$", "^[А-Я][А-Я][0-9][0-9][0-9][ ][0-9][0-9]$", "^[А-Я][0-9][0-9][0-9][0-9][ ][0-9][0-9][0-9]$", "^[А-Я][0-9][0-9][0-9][0-9][ ][0-9][0-9]$", "^[0-9][0-9][0-9][0-9][А-Я][А-Я][ ][0-9][0-9][0-9]$", "^[0-9][0-9][0-9][0-9][А-Я][А-Я][ ][0-9][0-9]$", "^[А-Я][А-Я][0-9][0-9][0-9][0-9][ ][0-9][0-9][0-9]$", "^[А-Я][А-Я][0-9][0-9][0-9][0-9][ ][0-9][0-9]$"}

        For Each myatrRegex As String In strRegex
            Dim myRegex As New System.Text.RegularExpressions.Regex(myatrRegex)
            If myRegex.IsMatch(text) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' KeyPress handler for plate fields; control keys such as Backspace pass untouched.
    ''' </summary>
    Private Sub GosNumCheck(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsControl(e.KeyChar) Then Exit Sub

        Dim letter As String = e.KeyChar.ToString.ToUpper()



        ' A space is accepted once; a second one calls AudioBeep and is blanked.
        If letter = " " Then
            If InStr(sender.Text, " ") > 0 Then
                AudioBeep()
                e.KeyChar = Chr(0)
                Exit Sub
            End If
            Exit Sub
        End If
        ' Each Latin letter listed here has its Cyrillic twin in the same list, and the lines
        ' below map it, so a typed "x" becomes Cyrillic "Х". Digits fall through every If
        ' unchanged.
        Dim allowiedstr As String() = {"A", "B", "C", "E", "H", "K", "M", "O", "P", "T", "X", "Y", "А", "В", "Е", "К", "М", "Н", "О", "Р", "С", "Т", "У", "Х"}
        If allowiedstr.Contains(letter) Or Char.IsDigit(e.KeyChar) Then
            If letter = "A" Then letter = "А"
            If letter = "B" Then letter = "В"
            If letter = "C" Then letter = "С"
            If letter = "E" Then letter = "Е"
            If letter = "H" Then letter = "Н"
            If letter = "K" Then letter = "К"
            If letter = "M" Then letter = "М"
            If letter = "O" Then letter = "О"
            If letter = "P" Then letter = "Р"
            If letter = "T" Then letter = "Т"
            If letter = "X" Then letter = "Х"
            If letter = "Y" Then letter = "У"
            e.KeyChar = letter
        Else
            AudioBeep()
            e.KeyChar = Chr(0)
        End If

    End Sub
    'gosnum
    Public Sub GosNumberTextbox(editor As System.Windows.Forms.TextBox)
        editor.MaxLength = 12

        AddHandler editor.KeyPress, AddressOf GosNumCheck
    End Sub

    Public Sub GosNumberTextbox(editor As DevExpress.XtraEditors.TextEdit)
        editor.Properties.MaxLength = 12

        AddHandler editor.KeyPress, AddressOf GosNumCheck
    End Sub
    'pts
    Public Sub PTStextbox(editor As System.Windows.Forms.MaskedTextBox)
        ' In the mask, 0 is a required digit and C an optional character, so positions 2 and 3 are
        ' the letter slots, as in "12АВ-345678". The handler reads editor from the enclosing call.
        editor.Mask = "00CC-000000"
        AddHandler editor.KeyPress, Sub(sender As Object, e As KeyPressEventArgs)
                                        Dim pos As Integer = editor.SelectionStart
                                        If pos = 2 Or pos = 3 Then
                                            If Char.IsControl(e.KeyChar) Then Exit Sub
                                            Select Case UCase(e.KeyChar)

                                                Case "A"

                                                    e.KeyChar = "А"

                                                Case "B"

                                                    e.KeyChar = "В"

                                                Case "E"

                                                    e.KeyChar = "Е"

                                                Case "H"

                                                    e.KeyChar = "Н"

                                                Case "K"

                                                    e.KeyChar = "К"

                                                Case "P"

                                                    e.KeyChar = "Р"

                                                Case "C"

                                                    e.KeyChar = "С"

                                                Case "T"

                                                    e.KeyChar = "Т"

                                                Case "X"

                                                    e.KeyChar = "Х"

                                            End Select
                                            ' After mapping, a character is kept and uppercased
                                            ' only if its lowercase Asc code lies between those of
                                            ' "а" and "я"; any other character is marked handled
                                            ' and blanked.
                                            If Asc(e.KeyChar.ToString.ToLower) < Asc("а") Or Asc(e.KeyChar.ToString.ToLower) > Asc("я") Then
                                                e.Handled = True
                                                e.KeyChar = Chr(0)
                                            Else
                                                e.KeyChar = UCase(e.KeyChar)
                                            End If


                                        End If
                                    End Sub
    End Sub
    ''' <summary>
    ''' Joins the first 3 characters, the next 7 and the rest with hyphens: "ABCDEFGH123456789"
    ''' gives "ABC-DEFGH12-3456789". Mid past the end returns an empty string, so short input still
    ''' gets both hyphens.
    ''' </summary>
    Public Function VINView(vincode As String) As String
        Return Mid(vincode, 1, 3) + "-" + Mid(vincode, 4, 7) + "-" + Mid(vincode, 11)
    End Function


    '' <summary>
    '' Проверяет idcode как ВИН на правильность записи.
    '' </summary>
    '' <param name="vincode"></param>
    '' <returns></returns>
    '' <remarks></remarks>
    Public Function ValidateVIN(vincode As String) As Boolean

        Dim strRegex() As String = {"(([a-hA-Hj-zJ-Z0-9]{11})(\d{6}))$", "(([a-hA-Hj-zJ-Z0-9]{12})(\d{5}))$", "(([a-hA-Hj-zJ-Z0-9]{13})(\d{4}))$",
           "(([a-hA-Hj-zJ-Z0-9]{3})[-](\d{6}))$", "(([a-hA-Hj-zJ-Z0-9]{4})[-](\d{6}))$", "(([a-hA-Hj-zJ-Z0-9]{5})[-](\d{6}))$",
           "(([a-hA-Hj-zJ-Z0-9]{6})[-](\d{6}))$",
          "[0-9]{7}"}

        Dim result As Boolean = False
        For Each myatrRegex As String In strRegex
            Dim myRegex As New System.Text.RegularExpressions.Regex(myatrRegex)

            If myRegex.IsMatch(vincode) Then
                result = True
                Exit For
            End If
        Next
        ' A string that passed is still rejected if it holds 17 digits in a row;
        ' "12345678901234567" matches the first pattern but returns False here.
        If result Then

            Dim errorregex() As String = {"\d{17}"}
            For Each myatrRegex As String In errorregex
                Dim myRegex As New System.Text.RegularExpressions.Regex(myatrRegex)

                If myRegex.IsMatch(vincode) Then
                    Return False
                End If
            Next
            Return True
        End If


        Return False

    End Function
End Module
