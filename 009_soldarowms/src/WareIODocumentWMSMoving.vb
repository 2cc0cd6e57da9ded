' Registers the internal-moving ware document type with ID 2000. Such documents can only be
' opened, in an MDI child form. When any document is accepted, the global event handler queues two
' stored-procedure calls for documents of this type.
Imports soldaro.shop
Imports taa.ui

Public Class WareIODocumentWMSMoving
    Inherits WareIODocument

    Public Sub New()
        MyBase.New()
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf pwManager_WareDocumentCompleteAccept
    End Sub

    Public Overrides ReadOnly Property ID() As Integer
        Get
            ' The accept handler compares document types with this value, so only type 2000
            ' documents get the extra SQL.
            Return 2000
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Внутреннее перемещение"
        End Get
    End Property

    Public Overrides ReadOnly Property QuickAccess() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub CreateNew()
        taa.ui.UI.Warning("Создание документов данного типа не доступно", Nothing)
    End Sub

    Public Overrides Sub Open(ByVal doc As WareDocument)
        With New frmWMSWareDocumentMoving
            .MdiParent = soldaro.pos.Program.PrimaryWindow
            .OpenDocument(doc)
        End With
    End Sub

#Region " Events and its handlers "

    Private Sub pwManager_WareDocumentCompleteAccept(ByRef e As GlobalEvents.WareDocumentAcceptArgs)
        ' The handler receives every accepted document; other types leave e.sql unchanged.
        If e.document.Type = Me.ID Then
            Dim docId As Integer = e.document.ID
            ' Both calls are appended in this order after any commands already in e.sql, with the
            ' integer document ID formatted into the text.
            e.sql.Add(String.Format("exec [dbo].[waredoc_CheckEnds] {0}", docId))
            e.sql.Add(String.Format("exec dbo.wms_checkoutdocument {0}", docId))
        End If
    End Sub

#End Region
End Class
