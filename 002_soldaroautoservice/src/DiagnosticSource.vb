Imports soldaro.pos
Imports soldaro.services

''' <summary>
''' Представляет абстрактный класс источника данных для диагностики
''' </summary>
Public MustInherit Class DiagnosticSource
    ''' <summary>
    ''' Cache shared by every subclass, filled by the first read of Sources.
    ''' </summary>
    Private Shared c_sources As Collection

    ''' <summary>
    ''' ID
    ''' </summary>
    ''' <value>Порядковый номер в списке, рекомендуется нумеровать начиная с 1</value>
    Public MustOverride ReadOnly Property ID As Integer
    ''' <summary>
    ''' Имя источника
    ''' </summary>
    ''' <value>Человеко-понятное наименование источника</value>
    Public MustOverride ReadOnly Property Name As String
    ''' <summary>
    ''' Поддерживается ли возможность однопоточного или мультипоточного
    ''' выполнения диагностики
    ''' </summary>
    ''' <value>Поддерживается ли сканер для диагностики ТС</value>
    Public Overridable ReadOnly Property CanManual As Boolean
        Get
            ' Sources can be run manually by default; a scanner-only source overrides this with
            ' False.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Возвращает список доступных источников данных по диагностике
    ''' </summary>
    Public Shared ReadOnly Property Sources As Collection
        Get
            ' Plugins are looked up on the first read only; every later read returns the same
            ' cached collection.
            If c_sources Is Nothing Then c_sources = Plugin.GetPluginsByType(GetType(DiagnosticSource))
            Return c_sources
        End Get
    End Property
End Class
