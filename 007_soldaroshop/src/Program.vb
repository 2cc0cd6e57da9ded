' Exposes the application's plugin registries as lazily loaded, cached collections, one per plugin
' base type, plus a pass-through to the shared session. Each property fills its private field from
' Plugin.GetPluginsByType on the first read and returns that same collection on later reads,
' reporting progress through the logon status display of soldaro.pos.Program while loading. Two
' registries are rebuilt into new collections sorted by Name and keyed by ID. The first read of
' DocumentTypes also runs document initialisation, so the order in which properties are first read
' decides when that side effect happens.
Imports System.Windows.Forms

Imports soldaro.pos

Imports soldaro.services

Public Module Program

    ''' <summary>
    ''' Event source for the ConnectionDropped and SessionError handlers at the end of the module;
    ''' the public Session property reads soldaro.pos.Program.Session instead, so those handlers
    ''' fire only for a session assigned to this field.
    ''' </summary>
    Private WithEvents c_session As Session

    Public ReadOnly Property Session As Session
        Get
            Return soldaro.pos.Program.Session
        End Get
    End Property

    ''' <summary>
    ''' Each registry property calls this just before its plugin lookup, so the logon status shows
    ''' which registry is being loaded.
    ''' </summary>
    Private Sub SetStatus(ByVal txt As String)
        soldaro.pos.Program.LogonStatusChange(txt)
    End Sub
    ''' <summary>
    ''' Called after every load to pair with SetStatus; its body is empty, so nothing is changed at
    ''' that point.
    ''' </summary>
    Private Sub ResetStatus()
    End Sub

    Private c_clienttypes As Collection
    Public ReadOnly Property ClientTypes As Collection
        Get
            ' The lookup runs only while the field is Nothing, so later reads return the cached
            ' collection; if the lookup itself returned Nothing, the next read would load again.
            ' The other registry properties follow the same check.
            If c_clienttypes Is Nothing Then
                SetStatus("Загрузка типов клиентов")
                c_clienttypes = Plugin.GetPluginsByType(GetType(ClientType))
                ResetStatus()
            End If
            Return c_clienttypes
        End Get
    End Property

    Private c_browsers As Collection
    Public ReadOnly Property Browsers As Collection
        Get
            If c_browsers Is Nothing Then
                SetStatus("Загрузка форм подбора")
                c_browsers = Plugin.GetPluginsByType(GetType(GoodBrowser))
                ResetStatus()
            End If
            Return c_browsers
        End Get
    End Property

    Private c_goodtypes As Collection
    Public ReadOnly Property GoodTypes As Collection
        Get
            If c_goodtypes Is Nothing Then
                SetStatus("Загрузка типов товаров/услуг")
                c_goodtypes = Plugin.GetPluginsByType(GetType(Good))
                ResetStatus()
            End If
            Return c_goodtypes
        End Get
    End Property

    Private c_documenttypes As Collection
    Public ReadOnly Property DocumentTypes As Collection
        Get
            If c_documenttypes Is Nothing Then
                SetStatus("Загрузка типов документов")
                c_documenttypes = Plugin.GetPluginsByType(GetType(DocumentType))
                ' Document initialisation runs right after the document type plugins are loaded,
                ' and only on the first read of this property; code that relies on that
                ' initialisation must read DocumentTypes first.
                DocumentModule.DocumentsInitialise()
                ResetStatus()
            End If
            Return c_documenttypes
        End Get
    End Property

    Private c_contracttypes As Collection
    Public ReadOnly Property ContractTypes As Collection
        Get
            If c_contracttypes Is Nothing Then
                SetStatus("Загрузка типов договорных форм с клиентами")
                c_contracttypes = Plugin.GetPluginsByType(GetType(ContractType))
                ResetStatus()
            End If
            Return c_contracttypes
        End Get
    End Property

    Private c_ordertypes As Collection
    Public ReadOnly Property OrderTypes As Collection
        Get
            If c_ordertypes Is Nothing Then
                SetStatus("Загрузка видов документов реализации")
                c_ordertypes = Plugin.GetPluginsByType(GetType(OrderType))
                ResetStatus()
            End If
            Return c_ordertypes
        End Get
    End Property

    Private c_pointypes As Collection
    Public ReadOnly Property PointTypes As Collection
        Get
            If c_pointypes Is Nothing Then
                SetStatus("Загрузка видов точек")
                c_pointypes = Plugin.GetPluginsByType(GetType(PointType))
                ResetStatus()
            End If
            Return c_pointypes
        End Get
    End Property

    Private c_wareiojournals As Collection
    Public ReadOnly Property WareIOJournals As Collection
        Get
            If c_wareiojournals Is Nothing Then
                SetStatus("Загрузка журналов документов")
                c_wareiojournals = Plugin.GetPluginsByType(GetType(WareIOJournal))
                ResetStatus()
            End If
            Return c_wareiojournals
        End Get
    End Property

    Private c_wareiotypes As Collection
    Public ReadOnly Property WareIODocumentTypes As Collection
        Get
            If c_wareiotypes Is Nothing Then
                SetStatus("Загрузка типов складских документов")
                ' The raw plugin collection is copied into a new one ordered by Name and keyed by
                ' ID, so For Each yields the types alphabetically and a type can be fetched by its
                ' ID; a duplicate ID makes Collection.Add throw ArgumentException out of this
                ' getter.
                Dim c = Plugin.GetPluginsByType(GetType(WareIODocument))
                c_wareiotypes = New Collection
                For Each ci As WareIODocument In (From wdi As WareIODocument In c Order By wdi.Name)
                    c_wareiotypes.Add(ci, ci.ID)
                Next
                ResetStatus()
            End If
            Return c_wareiotypes
        End Get
    End Property

    Private c_wareendsjournal As Collection
    Public ReadOnly Property WareEndsJournals As Collection
        Get
            If c_wareendsjournal Is Nothing Then
                SetStatus("Загрузка форм отражения остатков")
                c_wareendsjournal = Plugin.GetPluginsByType(GetType(WareEndsJournal))
                ResetStatus()
            End If
            Return c_wareendsjournal
        End Get
    End Property


    Private c_paymenttypes As Collection
    Public ReadOnly Property PaymentShemes As Collection
        Get
            If c_paymenttypes Is Nothing Then
                SetStatus("Загрузка видов платежей")
                c_paymenttypes = Plugin.GetPluginsByType(GetType(PaymentSheme))
                ResetStatus()
            End If
            Return c_paymenttypes
        End Get
    End Property

    Private c_orderscontext As Collection
    Public ReadOnly Property ContextItemsOrders As Collection
        Get
            If c_orderscontext Is Nothing Then
                ' Same sorted, ID-keyed rebuild as WareIODocumentTypes but without status
                ' messages; the typed range variable casts each plugin to
                ' classOrderContextMenuItem, so an item of another type would throw
                ' InvalidCastException.
                c_orderscontext = New Collection
                For Each co In (From i As classOrderContextMenuItem In Plugin.GetPluginsByType(GetType(classOrderContextMenuItem)) Order By i.Name)
                    c_orderscontext.Add(co, co.ID)
                Next
            End If
            Return c_orderscontext
        End Get
    End Property

    Private Sub c_session_ConnectionDropped() Handles c_session.ConnectionDropped
    End Sub

    Private Sub c_session_SessionError(ex As Exception) Handles c_session.SessionError
    End Sub
End Module
