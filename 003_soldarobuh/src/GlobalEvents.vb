' Declares four events raised before and on completing or un-completing an external document, each
' fired by a matching On method that passes its argument by reference so handlers can change it
' for the caller. Before-event arguments carry a cancel flag and a list where handlers can collect
' exceptions. Accept-event arguments carry a collection of SQL strings that handlers append to and
' an IsOk flag, which start empty and False.
Imports System.Data.SqlClient
Imports System.Collections.Specialized
Imports soldaro.shop

Friend Module GlobalEvents
    Public Event ExternalBeforeComplete(ByRef e As ExternalBeforeArgs)
    'Событие вызывается перед проведением документа
    Public Sub OnExternalBeforeComplete(ByRef e As ExternalBeforeArgs)
        RaiseEvent ExternalBeforeComplete(e)
    End Sub
    Public Event ExternalCompleteAccept(ByRef e As ExternalAcceptArgs)
    'Событие вызывается при проведения документа
    Public Sub OnExternalCompleteAccept(ByRef e As ExternalAcceptArgs)
        RaiseEvent ExternalCompleteAccept(e)
    End Sub
    Public Event ExternalBeforeUnComplete(ByRef e As ExternalBeforeArgs)
    'Событие вызывается перед непроведением документа
    Public Sub OnExternalBeforeUnComplete(ByRef e As ExternalBeforeArgs)
        RaiseEvent ExternalBeforeUnComplete(e)
    End Sub
    Public Event ExternalUnCompleteAccept(ByRef e As ExternalAcceptArgs)
    'Событие вызывается при непроведения документа
    Public Sub OnExternalUnCompleteAccept(ByRef e As ExternalAcceptArgs)
        RaiseEvent ExternalUnCompleteAccept(e)
    End Sub
    Public Class ExternalBeforeArgs
        Public doc As ExternalDocuments
        Public cancel As Boolean = False
        Public exceptions As New List(Of Exception)
    End Class
    Public Class ExternalAcceptArgs
        Public doc As ExternalDocuments
        Public sqls As New StringCollection
        Public IsOk As Boolean = False
    End Class
End Module
