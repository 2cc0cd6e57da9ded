' Closes and reopens check packets whose source is a document of type 0 or 13. The per-line work
' is handed to the CloserInvoiceAction plug-ins. DoClose only confirms that the source document
' exists, then leaves the close to frmWareCheckCloseInvoice. DoOpen calls UnAction on every
' registered action, not only the ones chosen earlier, and then blanks the packet's closer and
' closed columns. PacketReady raises the shared InvoicePacketClose event, passing the packet, its
' results and the sqls collection to any handlers.
Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports soldaro.services.SQL

Public Class WareCheckCloserInvoice
    Inherits WareCheckCloser

    Public Overrides ReadOnly Property HandledTypes() As Integer()
        Get
            Return New Integer() {0, 13}
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "invoice"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Приходные накладные"
        End Get
    End Property

    Public Overrides Function DoClose(ByVal wc As WareCheck) As Boolean
        Dim source As New WareDocument(wc.Source)
        ' An ID of 0 after loading means no source document exists, and the close is refused
        ' before the form opens.
        If source.ID = 0 Then Throw New Exception("Исходный складской документ " & wc.Source & " не найден")
        Dim fr As New frmWareCheckCloseInvoice
        Return fr.DoClose(wc, Me)
    End Function

    Public Overrides Function DoOpen(ByVal c_check As WareCheck) As Boolean
        Dim source As New WareDocument(c_check.Source)
        Dim cont As Contract = Nothing
        If source.Contract > 0 Then cont = New Contract(source.Contract)
        Dim alres As List(Of WareCheckCloser.ApplyData) = GetResults(c_check)
        For Each cia As CloserInvoiceAction In CloserInvoiceAction.Actions
            ' Every action is reversed, including ones that never posted. Each UnAction reports
            ' success when it finds nothing. A failure throws before the columns are reset, so the
            ' packet stays closed, and any actions already reversed stay reversed.
            If Not cia.UnAction(c_check) Then Throw New Exception("Не удалось удалить проводки по варианту [" & cia.Name & "]")
        Next
        Dim sqlcol As New classSQLCollection
        With sqlcol
            .Add("[wchCloser]", Nothing)
            .Add("[wchClosed]", Nothing)
        End With
        Program.Session.Execute("update [dbo].[WareCheck] " & sqlcol.UpdateData & " where [wchID] = " & c_check.ID, False)
        ' The result comes from the session's LastException after the update, not from a return
        ' value.
        If Program.Session.LastException Is Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Event InvoicePacketClose(ByVal packet As WareCheck, ByVal results As List(Of WareCheckCloser.ApplyData), ByVal sqls As StringCollection)
    Public Overrides Sub PacketReady(ByVal packet As WareCheck, ByVal results As System.Collections.Generic.List(Of WareCheckCloser.ApplyData), ByVal sqls As System.Collections.Specialized.StringCollection)
        RaiseEvent InvoicePacketClose(packet, results, sqls)
    End Sub
    Public Overrides Sub PacketUnReady(ByVal packet As WareCheck, ByVal sqls As System.Collections.Specialized.StringCollection)
    End Sub
End Class
