' Offers a surplus option rated 90 for lines where the checked quantity exceeds the document
' quantity and some material return is present. Its DoAction and UnAction change no data and
' always report success.
Imports System.Collections.Generic

Public Class CloserInvoiceActionNotifyOver
    Inherits CloserInvoiceAction

    Public Overrides ReadOnly Property Scope() As String
        Get
            Return "Излишки"
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "notifyovers"
        End Get
    End Property

    Public Overrides Function IsMustBeMe(ByVal source As WareDocument, ByVal cont As Contract, ByVal we As WareCheckCloser.ApplyData) As Integer
        ' Example: Count 10, CheckCount 12 and MaterialReturn 1 give 90. With MaterialReturn 0
        ' this returns 0, and the ToWare options rate the line instead.
        If we.CheckCount > we.Count And we.MaterialReturn > 0 Then
            Return 90
        Else
            Return 0
        End If
    End Function

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Излишки с возвратом"
        End Get
    End Property

    Public Overrides Function DoAction(ByVal source As WareDocument, ByVal cont As Contract, ByVal check As WareCheck, ByVal items As List(Of WareCheckCloser.ApplyData)) As Boolean
        Return True
    End Function

    Public Overrides Function UnAction(check As WareCheck) As Boolean
        Return True
    End Function
End Class
