' Offers the lowest-rated surplus option, 10, for lines with more checked than documented and no
' material return. In GetActions it therefore ranks below the two ToWare options, rated 90 and 85,
' which match the same condition. DoAction and UnAction change no data and report success.
Imports System.Collections.Generic

Public Class CloserInvoiceActionRequestNewSale
    Inherits CloserInvoiceAction

    Public Overrides ReadOnly Property Scope() As String
        Get
            Return "Излишки"
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "requestdocs"
        End Get
    End Property

    Public Overrides Function IsMustBeMe(ByVal source As WareDocument, ByVal cont As Contract, ByVal we As WareCheckCloser.ApplyData) As Integer
        ' Example: Count 5, CheckCount 7 and MaterialReturn 0 rate 10. Any MaterialReturn above
        ' zero gives 0.
        If we.CheckCount > we.Count And we.MaterialReturn = 0 Then
            Return 10
        Else
            Return 0
        End If
    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Запросить документы на излишки"
        End Get
    End Property

    Public Overrides Function DoAction(ByVal source As WareDocument, ByVal cont As Contract, ByVal check As WareCheck, ByVal items As List(Of WareCheckCloser.ApplyData)) As Boolean
        Return True
    End Function

    Public Overrides Function UnAction(check As WareCheck) As Boolean
        Return True
    End Function
End Class
