Namespace lordetra.ui

    ''' <summary>The same message boxes as taa.ui.UI, sharing its primary window.</summary>
    Public NotInheritable Class UI
        ''' <summary>
        ''' The private constructor leaves only the shared members to use.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Get and set both go to taa.ui.UI, so a window set through either class is seen by both.
        ''' </summary>
        Public Shared Property PrimaryWindow As Form
            Get
                Return taa.ui.UI.PrimaryWindow
            End Get
            Set(value As Form)
                taa.ui.UI.PrimaryWindow = value
            End Set
        End Property

        ''' <summary>
        ''' The owner, Nothing included, is passed on unchanged; every member below delegates the
        ''' same way.
        ''' </summary>
        Public Shared Sub [Error](text As String, Optional owner As IWin32Window = Nothing)
            taa.ui.UI.Error(text, owner)
        End Sub

        Public Shared Sub [Error](ex As Exception, Optional owner As IWin32Window = Nothing)
            taa.ui.UI.Error(ex, owner)
        End Sub

        Public Shared Sub Warning(text As String, Optional owner As IWin32Window = Nothing)
            taa.ui.UI.Warning(text, owner)
        End Sub

        Public Shared Sub Alert(text As String, Optional owner As IWin32Window = Nothing)
            taa.ui.UI.Alert(text, owner)
        End Sub

        ''' <summary>
        ''' Gives back taa.ui.UI's answer unchanged.
        ''' </summary>
        Public Shared Function Question(text As String, Optional owner As IWin32Window = Nothing) As Boolean
            Return taa.ui.UI.Question(text, owner)
        End Function

        Public Shared Function QuestionImportant(text As String, Optional owner As IWin32Window = Nothing) As Boolean
            Return taa.ui.UI.QuestionImportant(text, owner)
        End Function
    End Class

End Namespace

Namespace lordetra.ui
    ''' <summary>Warning and Alert for files that import the namespace and call them unqualified.</summary>
    <HideModuleName>
    Public Module Messages
        ''' <summary>
        ''' HideModuleName lets callers that import the namespace write Warning or Alert without the
        ''' module name; both go through UI, which delegates to taa.ui.UI.
        ''' </summary>
        Public Sub Warning(text As String, Optional owner As IWin32Window = Nothing)
            UI.Warning(text, owner)
        End Sub

        Public Sub Alert(text As String, Optional owner As IWin32Window = Nothing)
            UI.Alert(text, owner)
        End Sub
    End Module
End Namespace
