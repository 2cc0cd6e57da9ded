' Sets up one shared DevExpress spell checker that uses the ru_RU dictionary files from the
' program folder and checks as the user types, then attaches it to controls on demand.
' InitaliseSpellChecker must run before SpellCheck. Registering ComboBoxEdit lets the checker
' treat combo boxes as plain text edits.
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraSpellChecker.Native
Imports DevExpress.XtraEditors

Partial Public Module Services

    Private c_sc As SpellChecker
    Private c_control As Control
    Public Sub InitaliseSpellChecker()
        c_sc = New SpellChecker()
        SpellCheckTextControllersManager.Default.RegisterClass(GetType(ComboBoxEdit), GetType(SimpleTextEditTextController))
        SpellCheckTextBoxBaseFinderManager.Default.RegisterClass(GetType(ComboBoxEdit), GetType(TextEditTextBoxFinder))

        Dim dic As New SpellCheckerOpenOfficeDictionary()
        dic.DictionaryPath = System.AppDomain.CurrentDomain.BaseDirectory & "ru_RU.dic"
        dic.GrammarPath = System.AppDomain.CurrentDomain.BaseDirectory & "ru_RU.aff"
        dic.Culture = New System.Globalization.CultureInfo("ru-RU")
        c_sc.Dictionaries.Add(dic)
        c_sc.Culture = dic.Culture
        c_sc.SpellCheckMode = SpellCheckMode.AsYouType
    End Sub

    Public Sub SpellCheck(ByVal c As Control)
        ' A call for the control already being checked does nothing, and c_control changes only
        ' after Check succeeds.
        If c_control IsNot Nothing AndAlso Not c_control.IsDisposed Then
            If (c_control Is c) Then Exit Sub
        End If

        If c_sc.CanCheck(c) Then
            Try
                c_sc.Check(c)
                c_control = c
            Catch ex As Exception

            End Try
        End If
    End Sub
End Module
