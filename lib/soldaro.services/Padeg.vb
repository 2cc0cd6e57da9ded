Namespace soldaro.services.Padeg

    Public Enum Padeg
        Imenitelny = 0
        Roditelny = 1
    End Enum

    ''' <summary>Russian names and job titles in the genitive case (Roditelny) by the regular endings.</summary>
    Public Module PadegServices
        ''' <summary>
        ''' Letters after which "а" declines to "и" rather than "ы"; Adjective uses the first three,
        ''' "гкх", to choose "ого" after them.
        ''' </summary>
        Private Const Hush As String = "гкхжчшщ"

        ''' <summary>"Фамилия Имя Отчество" declined; the sex is taken from the patronymic (or the name).</summary>
        Public Function GetPadeged(fio As String, p As Padeg) As String
            Dim w = If(fio, "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            ' Returns the input unchanged, even Nothing, for the nominative or an empty name.
            If p = Padeg.Imenitelny OrElse w.Length = 0 Then Return fio
            Dim last = w(w.Length - 1).ToLower()
            ' With three words the sex is read from a patronymic ending in "на", as in "Петровна";
            ' otherwise from a last word ending in "а" or "я".
            Dim female = If(w.Length = 3, last.EndsWith("на"), last.EndsWith("а") OrElse last.EndsWith("я"))
            For i = 0 To w.Length - 1
                ' Only the first of several words is treated as a surname; a single word is
                ' declined as a name.
                w(i) = If(i = 0 AndAlso w.Length > 1, Surname(w(i), female), Word(w(i), female))
            Next
            Return String.Join(" ", w)
        End Function

        ''' <summary>A job title declined up to and including its first noun ("старший менеджер по продажам").</summary>
        Public Function GetPadegedDolgn(dolgn As String, p As Padeg) As String
            Dim w = If(dolgn, "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            ' Nothing with the genitive gives "", since the split of "" has no words.
            If p = Padeg.Imenitelny Then Return dolgn
            For i = 0 To w.Length - 1
                Dim adj = w(i).EndsWith("ий") OrElse w(i).EndsWith("ый") OrElse w(i).EndsWith("ой")
                w(i) = If(adj, Adjective(w(i)), Word(w(i), False))
                ' Adjectives are declined up to the first other word, which is declined as a noun,
                ' and the rest is kept: "старший менеджер по продажам" gives "старшего менеджера
                ' по продажам".
                If Not adj Then Exit For
            Next
            Return String.Join(" ", w)
        End Function

        Private Function Adjective(s As String) As String
            Dim stem = s.Substring(0, s.Length - 2)
            ' Drops the two-letter ending: "Горький" gives "Горького" after "к", "Синий" gives
            ' "Синего", "Толстой" gives "Толстого".
            Return stem & If(s.EndsWith("ий") AndAlso Not Hush.Substring(0, 3).Contains(Right(stem, 1)), "его", "ого")
        End Function

        Private Function Surname(s As String, female As Boolean) As String
            Dim l = s.ToLower()
            If female Then
                ' Female surnames change only by these endings, "Толстая" to "Толстой" and
                ' "Иванова" to "Ивановой"; others are kept.
                If l.EndsWith("ая") Then Return s.Substring(0, s.Length - 2) & "ой"
                If l.EndsWith("ова") OrElse l.EndsWith("ева") OrElse l.EndsWith("ина") OrElse l.EndsWith("ына") Then Return s.Substring(0, s.Length - 1) & "ой"
                Return s
            End If
            If l.EndsWith("ий") OrElse l.EndsWith("ый") OrElse l.EndsWith("ой") Then Return Adjective(s)
            ' Surnames ending in "о", "их", "ых", "е", "и" or "у" are not declined; others, such
            ' as "Иванов", get the noun rule and become "Иванова".
            If l.EndsWith("о") OrElse l.EndsWith("их") OrElse l.EndsWith("ых") OrElse l.EndsWith("е") OrElse l.EndsWith("и") OrElse l.EndsWith("у") Then Return s
            Return Word(s, False)
        End Function

        ''' <summary>A name, patronymic or noun by its ending.</summary>
        Private Function Word(s As String, female As Boolean) As String
            Dim l = s.ToLower()
            Dim stem = s.Substring(0, s.Length - 1)
            ' Checked before "а" and "я": "Мария" gives "Марии", "Ольга" gives "Ольги", "Анна"
            ' gives "Анны".
            If l.EndsWith("ия") Then Return stem & "и"
            If l.EndsWith("а") Then Return stem & If(Hush.Contains(Right(stem, 1).ToLower()), "и", "ы")
            If l.EndsWith("я") Then Return stem & "и"
            ' The sex only matters here and at the end: "Любовь" gives "Любови" for a woman.
            If l.EndsWith("ь") Then Return stem & If(female, "и", "я")
            If l.EndsWith("й") Then Return stem & "я"
            If female OrElse "еиоуыэю".Contains(Right(l, 1)) Then Return s
            ' Male words ending in a consonant gain "а": "Иван" gives "Ивана".
            Return s & "а"
        End Function
    End Module
End Namespace
