' Adds an order context-menu action that forcibly moves an order's document out of the completed
' state. It first asks an important confirmation question, then calls UncompleteDocument on the
' order's definition and reports success only when the result code is ok.
Imports soldaro.robot.command
Imports lordetra.ui

#Region " Снять с проведения: "
Public Class classContextUnComplete
    Inherits classOrderContextMenuItem

#Region " Properties: "
    Public Overrides ReadOnly Property ID() As String
        Get
            Return "uncompleteord"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Снять с проведения"
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Returns True only when the user confirms and uncompleting returns ok. A declined question or
    ''' any other result code returns False.
    ''' </summary>
    Public Overrides Function DoAction(ByVal ord As Order) As Boolean

        If UI.QuestionImportant("Вы действительно хотите снять с проведения выбранные реализации? Принудительное снятие с проведения может привести к проблемам со связанными документам, которые сформировали данную реализацию.", Nothing) Then

            If (ord.GetDefinition() _
                .UncompleteDocument(ord, True) _
                .ResultCode = OrderType.CompleteResult.Results.ok) Then Return True

        End If

        Return False

    End Function

End Class
#End Region
