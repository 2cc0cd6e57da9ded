' Shared hub for the financial period lifecycle. Before-close and before-unclose events let
' subscribers veto through Cancel and report problems through Exceptions. Accept and unaccept
' events let subscribers add SQL statements to a shared collection. The Friend On* methods are the
' only places these events are raised. Period extension plugins are looked up lazily and cached.
Imports System.Collections.Specialized
Imports soldaro.services

Public Module FinancePeriodEvents

    Public Class FinancePeriodBeforeEventArgs
        Inherits EventArgs

        Public Period As FinancePeriod

        ''' <summary>
        ''' Every handler receives the same args object, so a Cancel or Exceptions entry set by any
        ''' handler is visible to the caller after RaiseEvent returns.
        ''' </summary>
        Public Cancel As Boolean = False
        Public Exceptions As New List(Of Exception)

    End Class

    Public Class FinancePeriodAcceptArgs

        Public Period As FinancePeriod
        ''' <summary>
        ''' Handlers append statements here; this module only collects them and does not run them.
        ''' </summary>
        Public SQL As New StringCollection

    End Class

    Public Event FinancePeriodBeforeClose(ByRef e As FinancePeriodBeforeEventArgs)
    Public Event FinancePeriodBeforeUnClose(ByRef e As FinancePeriodBeforeEventArgs)

    Friend Sub OnFinancePeriodBeforeClose(ByRef e As FinancePeriodBeforeEventArgs)
        RaiseEvent FinancePeriodBeforeClose(e)
    End Sub
    Friend Sub OnFinancePeriodBeforeUnClose(ByRef e As FinancePeriodBeforeEventArgs)
        RaiseEvent FinancePeriodBeforeUnClose(e)
    End Sub

    Public Event FinancePerdiodAccept(ByRef e As FinancePeriodAcceptArgs)
    Public Event FinancePerdiodUnAccept(ByRef e As FinancePeriodAcceptArgs)
    Friend Sub OnFinancePerdiodAccept(ByRef e As FinancePeriodAcceptArgs)
        RaiseEvent FinancePerdiodAccept(e)
    End Sub
    Friend Sub OnFinancePerdiodUnAccept(ByRef e As FinancePeriodAcceptArgs)
        RaiseEvent FinancePerdiodUnAccept(e)
    End Sub

    Private c_periodextensions As Collection
    Public ReadOnly Property FinancePeriodExtensions As Collection
        Get
            ' Loaded on first access and then cached, so plugins registered afterwards are not
            ' seen; if the lookup returns Nothing, it is retried on the next access.
            If c_periodextensions Is Nothing Then c_periodextensions = Plugin.GetPluginsByType(GetType(FinancePeriodExtension))
            Return c_periodextensions
        End Get
    End Property

End Module
