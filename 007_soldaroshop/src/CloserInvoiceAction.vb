' Defines the plug-in base for actions that settle one line of a check packet against its incoming
' document, and chooses which of those actions apply. GetActions asks every registered action to
' rate the line through IsMustBeMe. A rate of 100 discards the earlier candidates and stops the
' scan. Any other positive rate keeps the action, and zero or below drops it. The kept actions are
' ordered by rate, highest first, and then filtered by ctrlPolitics.Allowed for the contract.
' Subclasses supply DoAction to post results and UnAction to reverse them. The Config,
' DefaultConfig, GetTitle and BeforeClose hooks do nothing by default.
Imports System.Collections.Generic
Imports soldaro.services

Public MustInherit Class CloserInvoiceAction
    Public MustOverride ReadOnly Property ID() As String
    Public MustOverride ReadOnly Property Name() As String

    Public MustOverride Function IsMustBeMe(ByVal source As WareDocument, ByVal cont As Contract, ByVal we As WareCheckCloser.ApplyData) As Integer
    Public MustOverride Function DoAction(ByVal source As WareDocument, ByVal cont As Contract, ByVal check As WareCheck, ByVal items As List(Of WareCheckCloser.ApplyData)) As Boolean
    Public MustOverride Function UnAction(ByVal check As WareCheck) As Boolean

    Public Class ConfigData
        Public Property Data() As WareCheckCloser.ApplyData
    End Class

    Public Overridable ReadOnly Property NeedConfig() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable Function Config(ByVal cd As WareCheckCloser.ApplyData) As Boolean
        Return False
    End Function
    Public Overridable Function DefaultConfig(ByVal source As WareDocument, ByVal cont As Contract, ByVal we As WareCheckCloser.ApplyData) As ConfigData
        Return New ConfigData
    End Function

    Public Overridable Function GetTitle(ByVal we As WareCheckCloser.ApplyData) As String
        Return Name
    End Function

    Public Overridable Sub BeforeClose(ByVal wc As WareCheck)
    End Sub

    Public Overridable ReadOnly Property Scope() As String
        Get
            Return "Другое"
        End Get
    End Property

    Private Class ActionRate
        Public Act As CloserInvoiceAction
        Public Rate As Integer
    End Class

    ''' <summary>
    ''' Filled lazily on the first read of Actions and never reset, so later reads return the same
    ''' collection.
    ''' </summary>
    Private Shared c_Actions As Collection
    Public Shared ReadOnly Property Actions() As Collection
        Get
            If c_Actions Is Nothing Then
                c_Actions = Plugin.GetPluginsByType(GetType(CloserInvoiceAction))
            End If
            Return c_Actions
        End Get
    End Property

    Public Shared Function GetActions(ByVal source As WareDocument, ByVal cont As Contract, ByVal we As WareCheckCloser.ApplyData) As List(Of CloserInvoiceAction)
        Dim ash As New List(Of ActionRate)
        For Each ca As CloserInvoiceAction In Actions
            Dim ari As New ActionRate
            ari.Act = ca
            ari.Rate = ca.IsMustBeMe(source, cont, we)
            ' Worked case: rates of 90, 100 and 80 in that order leave only the 100 action, and
            ' the 80 action is never asked. Rates of 90 and 80 keep both, with 90 first.
            If ari.Rate = 100 Then
                ash.Clear()
                ash.Add(ari)
                Exit For
            ElseIf ari.Rate > 0 Then
                ash.Add(ari)
            End If
        Next
        Dim al As New List(Of CloserInvoiceAction)
        ' Sorting happens before the contract check, so a disallowed top action simply drops out
        ' and the remaining actions keep their order.
        For Each ar As ActionRate In (From ari1 As ActionRate In ash Order By ari1.Rate Descending)
            If ctrlPolitics.Allowed(cont, ar.Act) Then al.Add(ar.Act)
        Next
        Return al
    End Function
End Class
