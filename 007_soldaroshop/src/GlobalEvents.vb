' Shared event hub: other code calls the On... methods to raise device, order, document and
' ware-document notifications, and handlers subscribed to this module's events receive them.
' Orders and ware documents each get a "before" event whose args carry a cancel flag and an
' exception list, followed by an "accept" event whose args carry a StringCollection that handlers
' can add SQL text to. Because a Module's events are shared, a handler stays attached for the
' application's lifetime unless it is removed.
Imports System.Collections.Specialized

Public Module GlobalEvents
#Region "device"
    Public Event CurrentDeviceUnsupported()
    Public Event CurrentDeviceInitialised()

    ''' <summary>
    ''' Friend, so only code in the same assembly can raise the device events, unlike the Public
    ''' order and document raisers.
    ''' </summary>
    Friend Sub OnCurrentDeviceInitialised()
        RaiseEvent CurrentDeviceInitialised()
    End Sub
    Friend Sub OnCurrentDeviceUnsupported()
        RaiseEvent CurrentDeviceUnsupported()
    End Sub

#End Region

#Region "order"
    ''' <summary>
    ''' All handlers of one raise share this instance, so a handler sees cancel and exceptions as
    ''' set by earlier handlers, and the raiser can read the combined result once RaiseEvent
    ''' returns.
    ''' </summary>
    Public Class OrderEventArgs
        Public ord As Order
        Public contract As Contract
        Public cancel As Boolean = False
        Public exceptions As New List(Of Exception)
    End Class
    Public Class OrderCompleteAcceptEventArgs
        Public order As Order
        Public contract As Contract
        ''' <summary>
        ''' Created empty rather than Nothing, so each handler can call Add without a null check.
        ''' </summary>
        Public sqls As New StringCollection
    End Class

    Public Event OrderOpening(ByRef e As OrderEventArgs)

    Public Sub OnOrderOpening(ByRef e As OrderEventArgs)
        RaiseEvent OrderOpening(e)
    End Sub

    Public Event OrderCompleted(ByRef e As Order)
    ''' <summary>
    ''' The specific event fires before the general OrderCompleteChanged, so handlers of
    ''' OrderCompleted run first.
    ''' </summary>
    Public Sub OnOrderCompleted(ByRef e As Order)
        RaiseEvent OrderCompleted(e)
        RaiseEvent OrderCompleteChanged(e)
    End Sub
    Public Event OrderBeforeCompleted(ByRef e As OrderEventArgs)

    Public Sub OnOrderBeforeCompleted(ByRef e As OrderEventArgs)
        RaiseEvent OrderBeforeCompleted(e)
    End Sub

    Public Event OrderCompleteAccept(ByRef e As OrderCompleteAcceptEventArgs)

    Public Sub OnOrderCompleteAccept(ByRef e As OrderCompleteAcceptEventArgs)
        RaiseEvent OrderCompleteAccept(e)
    End Sub

    ''' <summary>
    ''' Passes only the order id by value, so handlers cannot change what the raiser holds.
    ''' </summary>
    Public Event OrderExternalLock(ByVal ordid As Integer)
    Public Sub OnOrderExternalLock(ByVal ordid As Integer)
        RaiseEvent OrderExternalLock(ordid)
    End Sub


    Public Event OrderBeforeUnComplete(ByRef e As OrderEventArgs)

    Public Sub OnOrderBeforeUnComplete(ByRef e As OrderEventArgs)
        RaiseEvent OrderBeforeUnComplete(e)
    End Sub

    Public Event OrderUnCompleteAccept(ByRef e As OrderCompleteAcceptEventArgs)

    Public Sub OnOrderUnCompleteAccept(ByRef e As OrderCompleteAcceptEventArgs)
        RaiseEvent OrderUnCompleteAccept(e)
    End Sub

    Public Event OrderUnCompleted(ByRef e As Order)
    ''' <summary>
    ''' Mirrors OnOrderCompleted, so one OrderCompleteChanged handler covers both completing and
    ''' uncompleting an order.
    ''' </summary>
    Public Sub OnOrderUnCompleted(ByRef e As Order)
        RaiseEvent OrderUnCompleted(e)
        RaiseEvent OrderCompleteChanged(e)
    End Sub

    ''' <summary>
    ''' Has no raiser of its own; it is raised only from OnOrderCompleted and OnOrderUnCompleted.
    ''' </summary>
    Public Event OrderCompleteChanged(e As Order)
#End Region

#Region "document"
    Public Class DocumentEventArgs
        Public cancel As Boolean = False
        Public document As OrderDocument
        Public contract As Contract
        Public exeptions As New List(Of Exception)
        Public sqls As New StringCollection
    End Class

    Public Event DocumentCreated(ByRef doc As OrderDocument)
    ''' <summary>
    ''' Passes the document itself rather than DocumentEventArgs, so handlers get no cancel flag or
    ''' SQL collection here.
    ''' </summary>
    Public Sub OnDocumentCreate(ByRef doc As OrderDocument)
        RaiseEvent DocumentCreated(doc)
    End Sub
    Public Event DocumentBeforeOutput(doc As DocumentEventArgs)
    Public Event DocumentOutput(ByRef doc As DocumentEventArgs)
    Public Sub OnDocumentOutput(ByRef doc As DocumentEventArgs)
        RaiseEvent DocumentOutput(doc)
    End Sub

    Public Event DocumentReturn(ByRef doc As DocumentEventArgs)
    Public Sub OnDocumentReturn(ByRef doc As DocumentEventArgs)
        RaiseEvent DocumentReturn(doc)
    End Sub
    Public Event DocumentSigned(ByRef doc As DocumentEventArgs)
#End Region
#Region "wareDocument"
    Public Class WareDocumentEventArgs
        Public cancel As Boolean = False
        Public document As WareDocument
        Public contract As Contract
        Public exceptions As New List(Of Exception)
    End Class
    ''' <summary>
    ''' Its SQL collection is named sql, unlike sqls in the order and document args.
    ''' </summary>
    Public Class WareDocumentAcceptArgs
        Public document As WareDocument
        Public contract As Contract
        Public sql As New StringCollection
    End Class
    Public Event WareDocumentBeforeComplete(ByRef e As WareDocumentEventArgs)
    Public Sub OnWareDocumentBeforeComplete(ByRef e As WareDocumentEventArgs)
        RaiseEvent WareDocumentBeforeComplete(e)
    End Sub

    Public Event WareDocumentCompleteAccept(ByRef e As WareDocumentAcceptArgs)
    Public Sub OnWareDocumentCompleteAccept(ByRef e As WareDocumentAcceptArgs)
        RaiseEvent WareDocumentCompleteAccept(e)
    End Sub

    Public Event WareDocumentBeforeUnComplete(ByRef e As WareDocumentEventArgs)
    Public Sub OnWareDocumentBeforeUnComplete(ByRef e As WareDocumentEventArgs)
        RaiseEvent WareDocumentBeforeUnComplete(e)
    End Sub
    Public Event WareDocumentCompleteUnAccept(ByRef e As WareDocumentAcceptArgs)
    Public Sub OnWareDocumentCompleteUnAccept(ByRef e As WareDocumentAcceptArgs)
        RaiseEvent WareDocumentCompleteUnAccept(e)
    End Sub
#End Region
End Module
