Imports System.Windows.Forms

''' <summary>
''' Вид работ (например, машино-час или нормированная)
''' </summary>
Public MustInherit Class WorkType

    ''' <summary>
    ''' Номер вида работ. 1 - нормированная
    ''' </summary>
    Public MustOverride ReadOnly Property ID() As Integer

    ''' <summary>
    ''' Наименование
    ''' </summary>
    Public MustOverride ReadOnly Property Name() As String

    ''' <summary>
    ''' Показать форму создания работ
    ''' </summary>
    Public MustOverride Function Edit(ByVal w As Works) As Boolean

    ''' <summary>
    ''' Lists and combo boxes show the type's name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function

#Region "any types"

    ''' <summary>
    ''' Можно ли создать вид работ
    ''' </summary>
    Public Overridable ReadOnly Property CanCreate() As Boolean
        Get
            ' By default any type can be created; a type that cannot overrides this.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Можно ли изменять работы, заведенные в наряд не по нормированной системе
    ''' </summary>
    Public Overridable ReadOnly Property CanDirectEdit() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Показать форму редактирования выполненных работ
    ''' </summary>
    Public Overridable Function Edit(ByVal w As WorkNaryadEntry) As Boolean
        ' By default no editor exists, and the caller sees False as if editing were cancelled.
        Return False
    End Function

#End Region


    Private Shared c_types As Collection

    ''' <summary>
    ''' Доступные виды работ
    ''' </summary>
    Public Shared ReadOnly Property WorkTypes() As Collection
        Get
            ' Loaded from plugins on first access, then shared by all callers; plugins added
            ' later are not picked up.
            If c_types Is Nothing Then
                c_types = soldaro.services.Plugin.GetPluginsByType(GetType(WorkType))
            End If

            Return c_types
        End Get
    End Property

End Class
