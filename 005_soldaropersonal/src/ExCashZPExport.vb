''' <summary>
''' Defines a cash movement type with ID 91 that also handles ID 53. Editing with no existing
''' movement opens a form and returns whether it created an export, while an existing movement is
''' refused with an error message and False. Its constructor attaches handlers to the finance
''' period's closing and opening events.
''' </summary>
Public Class ExCashZPExport
    Inherits soldaro.shop.CashExType

    Public Overrides Function Edit(co As shop.CashOutputs) As Boolean
        If co Is Nothing Then
            Return New frmCashExZPExport().CreateExport()
        Else
            taa.ui.UI.Error("Данный вид движений не доступен для редактирования", Nothing)
            Return False
        End If
    End Function

    Public Overrides ReadOnly Property HandledIDs() As Integer()
        Get
            Return New Integer() {53}
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 91
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Передача в фонд заработной платы"
        End Get
    End Property

    Private Sub PeriodCloseHandler()

        AddHandler pos.FinancePeriod.PeriodClosing, Sub(e As pos.FinancePeriod.PeriodEvent)
                                                    End Sub

        AddHandler pos.FinancePeriod.PeriodOpeing, Sub(e As pos.FinancePeriod.PeriodEvent)
                                                   End Sub

    End Sub

    Public Sub New()
        PeriodCloseHandler()
    End Sub

End Class
