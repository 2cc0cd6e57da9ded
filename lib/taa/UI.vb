Imports System.Text.RegularExpressions

Namespace taa.ui

    ''' <summary>
    ''' The suite's message boxes. Each is owned by the given window, else by the active form or the
    ''' primary window; a call from a worker thread runs on the UI thread and waits for the answer.
    ''' </summary>
    Public NotInheritable Class UI
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The fallback owner when the given owner is missing or unusable, and the window used to
        ''' reach the UI thread.
        ''' </summary>
        Public Shared Property PrimaryWindow As Form

        Public Shared Sub [Error](text As String, Optional owner As IWin32Window = Nothing)
            Show(text, "Ошибка", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, owner)
        End Sub

        Public Shared Sub [Error](ex As Exception, Optional owner As IWin32Window = Nothing)
            ' A null exception still produces a message box, with a generic text.
            [Error](If(ex Is Nothing, "Неизвестная ошибка", ex.Message), owner)
        End Sub

        Public Shared Sub Warning(text As String, Optional owner As IWin32Window = Nothing)
            Show(text, "Внимание", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, owner)
        End Sub

        Public Shared Sub Alert(text As String, Optional owner As IWin32Window = Nothing)
            Show(text, "Сообщение", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, owner)
        End Sub

        Public Shared Function Question(text As String, Optional owner As IWin32Window = Nothing) As Boolean
            Return Show(text, "Вопрос", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, owner) = DialogResult.Yes
        End Function

        ''' <summary>A question whose safe answer, No, is the default.</summary>
        Public Shared Function QuestionImportant(text As String, Optional owner As IWin32Window = Nothing) As Boolean
            ' Button2 is No, so pressing Enter answers No.
            Return Show(text, "Подтверждение", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2, owner) = DialogResult.Yes
        End Function

        Private Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon,
                                     def As MessageBoxDefaultButton, owner As IWin32Window) As DialogResult
            ' The window used for the thread check is the owner if it is a live control with a
            ' handle. Failing that, it is PrimaryWindow, then the first usable open form.
            Dim ui As Control = TryCast(owner, Control)
            If ui Is Nothing OrElse ui.IsDisposed OrElse Not ui.IsHandleCreated Then ui = Window(PrimaryWindow)
            If ui Is Nothing Then
                For Each f As Form In Application.OpenForms
                    ui = Window(f)
                    If ui IsNot Nothing Then Exit For
                Next
            End If
            ' From another thread, Invoke reruns Show on that window's UI thread and blocks until
            ' the user answers, passing the original owner along. With no window at all, the box
            ' is shown on the calling thread.
            If ui IsNot Nothing AndAlso ui.InvokeRequired Then
                Return CType(ui.Invoke(New Func(Of DialogResult)(Function() Show(text, caption, buttons, icon, def, owner))), DialogResult)
            End If
            ' A control owner is replaced by its form when that form is usable. Otherwise the
            ' owner falls to the active form, then to the primary window.
            If TypeOf owner Is Control Then owner = Window(CType(owner, Control).FindForm())
            If owner Is Nothing Then owner = If(Window(Form.ActiveForm), Window(PrimaryWindow))
            ' Removes <b> and </b> tags, case-insensitively, and treats null text as empty. For
            ' example, "Заказ <B>5</B>" becomes "Заказ 5".
            text = Regex.Replace(If(text, ""), "</?b>", "", RegexOptions.IgnoreCase)
            If owner Is Nothing Then Return MessageBox.Show(text, caption, buttons, icon, def)
            Return MessageBox.Show(owner, text, caption, buttons, icon, def)
        End Function

        ''' <summary>
        ''' Returns Nothing for a missing, disposed or handle-less form, so the If chains above fall
        ''' through to the next candidate.
        ''' </summary>
        Private Shared Function Window(f As Form) As Form
            If f Is Nothing OrElse f.IsDisposed OrElse Not f.IsHandleCreated Then Return Nothing
            Return f
        End Function
    End Class

End Namespace

Namespace taa.ui
    ''' <summary>Warning and Alert for files that import the namespace and call them unqualified.</summary>
    <HideModuleName>
    Public Module Messages
        ''' <summary>
        ''' The owner is passed through unchanged, so the owner and thread rules of UI apply here
        ''' too.
        ''' </summary>
        Public Sub Warning(text As String, Optional owner As IWin32Window = Nothing)
            UI.Warning(text, owner)
        End Sub

        Public Sub Alert(text As String, Optional owner As IWin32Window = Nothing)
            UI.Alert(text, owner)
        End Sub
    End Module
End Namespace
