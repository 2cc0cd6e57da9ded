' Shared helpers for logging to the main window from any thread, INN checksum validation, phone
' number normalising, sending SMS through soldaro.services.SMS, dates with Russian month names,
' and article code cleanup. The methods are independent and keep no state between calls.
Imports System.Threading
Imports System.Text
Imports DevExpress.XtraEditors

Partial Public Module Services

    Private Delegate Sub AppAddLogCallback(ByVal message As String, ByVal ex As Object)
    Public Sub AppAddLog(ByVal message As String, ByVal ex As Object)
        ' From a worker thread it calls itself again on the window's thread, where InvokeRequired
        ' is False and the message is added.
        If Program.PrimaryWindow.InvokeRequired Then
            Dim d As New AppAddLogCallback(AddressOf AppAddLog)
            Program.PrimaryWindow.Invoke(d, New Object() {message, ex})
        Else
            Program.PrimaryWindow.LogAddMessage(message, ex)
        End If
    End Sub

    Public Function ValidateKPP(kpp As String) As Boolean

    End Function

    Public Function ValidateINN(inn As String) As Boolean
        ' Accepts 10 digits, F plus 10 digits, or 12 digits, and anything else fails before the
        ' checksum.
        Dim rx As New Text.RegularExpressions.Regex("(^\d{10}$)|(^F\d{10}$)|(^\d{12}$)")
        If Not rx.IsMatch(inn) Then Return False

        Dim l_string As String = inn
        If (l_string.StartsWith("F")) Then l_string = Mid$(l_string, 2)

        Dim l_int As Integer
        Dim l_sum As Integer
        If (Len(l_string) = 10) Then
            Dim wf As Integer() = {2, 4, 10, 3, 5, 9, 4, 6, 8}
            l_sum = 0
            For l_int = 1 To 9
                l_sum = l_sum + CInt(Mid$(l_string, l_int, 1)) * wf(l_int - 1)
            Next
            ' The check digit is the weighted sum mod 11, then mod 10, so 10 becomes 0. Example:
            ' 1234567894 sums to 2+8+30+12+25+54+28+48+72 = 279, and 279 mod 11 = 4, which matches
            ' the last digit.
            l_sum = l_sum Mod 11 Mod 10
            If (l_sum.ToString() <> Right$(l_string, 1)) Then Return False
        ElseIf (Len(l_string) = 12) Then
            Dim wf As Integer() = {7, 2, 4, 10, 3, 5, 9, 4, 6, 8}
            l_sum = 0
            For l_int = 1 To 10
                l_sum = l_sum + CInt(Mid$(l_string, l_int, 1)) * wf(l_int - 1)
            Next
            l_sum = l_sum Mod 11 Mod 10
            ' Twelve digits carry two check digits: the 11th is checked over the first 10, and the
            ' 12th over the first 11.
            If (l_sum.ToString() <> Mid$(l_string, 11, 1)) Then Return False
            wf = {3, 7, 2, 4, 10, 3, 5, 9, 4, 6, 8}
            l_sum = 0
            For l_int = 1 To 11
                l_sum = l_sum + CInt(Mid$(l_string, l_int, 1)) * wf(l_int - 1)
            Next
            l_sum = l_sum Mod 11 Mod 10
            If (l_sum.ToString() <> Right$(l_string, 1)) Then Return False
        End If

        Return True
    End Function

    Public Function ValidateRS(rs As String, bik As String) As Boolean

    End Function

    Private Function ClearNumber(ByVal srctel As String) As String
        'обрезаем пробелы по торцам
        Dim l_dst As String = srctel.Trim()

        '   символы форматирования меняем на пустую строку
        l_dst = l_dst.Replace(" ", "")
        l_dst = l_dst.Replace("(", "")
        l_dst = l_dst.Replace(")", "")
        l_dst = l_dst.Replace("[", "")
        l_dst = l_dst.Replace("]", "")
        l_dst = l_dst.Replace("-", "")

        l_dst = l_dst.Replace("+", "")

        '   8 заменяем на 7
        If (l_dst.StartsWith("8")) Then l_dst = "7" + Mid(l_dst, 2)

        '   (9*********) -> (79********)
        If (l_dst.StartsWith("9")) Then l_dst = "7" + l_dst

        ' Example: "8 (912) 345-67-89" becomes "89123456789", then "79123456789". Because the 9
        ' rule runs after the 8 rule, a replaced leading 8 is not prefixed again.
        Return l_dst
    End Function

    Public Sub SendSMSAsync(ByVal telFrom As String, ByVal telTo As String, ByVal message As String)
        ' Runs on a new thread, discards the result, and passes no manager name or UID.
        Dim l_th As New Thread(Sub()
                                   soldaro.services.SMS.SendSMS(telFrom, telTo, message)
                               End Sub)
        l_th.Start()
    End Sub

    Public Function SendSMS(ByVal telFrom As String, ByVal telTo As String, ByVal message As String) As Boolean
        If ManagersService.CurrentManager IsNot Nothing Then
            Return soldaro.services.SMS.SendSMS(telFrom, telTo, message, ManagersService.CurrentManager.Name, ManagersService.CurrentManager.UID)
        End If
        Return soldaro.services.SMS.SendSMS(telFrom, telTo, message)
    End Function

    Public Function DateForDocuments(ByVal src As Date) As String
        Dim months As String() = {"января", "февраля", "марта", "апреля", "мая", "июня", "июля", "августа", "сентября", "октября", "ноября", "декабря"}
        ' Month 3 picks months(2).
        Return src.Day & " " & months(src.Month - 1) & " " & src.Year
    End Function

    Public Function ClearArticul(ByVal src As String) As String
        If src = "" Then Return ""

        Dim l_result As String = ""
        Dim l_allCyrillic As Boolean = True
        Dim l_cyrillicCount As Integer = 0
        For Each ch As Char In src.ToCharArray()
            If Char.IsLetterOrDigit(ch) Then
                ch = UCase(ch)
                ' Letters and digits are kept upper-cased, and those with an Asc code in 192..223
                ' are counted.
                If Asc(ch) < 192 Or Asc(ch) > 223 Then
                    l_allCyrillic = False
                Else
                    l_cyrillicCount += 1
                End If
                l_result &= ch
            End If
        Next

        ' Returns empty when every kept character is in that range, when five or more are, or when
        ' nothing was kept. Otherwise it trims leading zeros and returns at most 20 characters,
        ' e.g. "00-ab12" gives "AB12".
        If l_allCyrillic Or l_cyrillicCount >= 5 Then Return ""
        Return Mid(l_result.TrimStart("0"c), 1, 20)
    End Function

End Module
