' Abstract base for service actions that are applied to a work order and later undone, each with
' an ID, a name and one of two apply modes. Apply and UnApply share one argument object.
Imports soldaro.services
Imports taa.ui
Public MustInherit Class ServiceAction
    Public Enum ApplyModes
        amCreate
        amClosing
    End Enum
    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String

    Public MustOverride ReadOnly Property ApplyMode As ApplyModes

    ''' <summary>
    ''' Subclasses that don't override this report False.
    ''' </summary>
    Public Overridable Function Create() As Boolean
        Return False
    End Function
    Public MustOverride Function Apply(e As ApplyActionArgs) As Boolean
    Public MustOverride Function UnApply(e As ApplyActionArgs) As Boolean

    Public MustOverride Function Edit(acti As ServiceAction) As Boolean

    ''' <summary>
    ''' Cancel starts False. Exceptions and SQLS start as empty collections that an action can
    ''' append to while the caller reads them afterwards.
    ''' </summary>
    Public Class ApplyActionArgs
        Public Naryad As WorkNaryad
        Public Contract As shop.Contract
        Public Payer As shop.Client
        Public Getter As shop.Client
        Public Cancel As Boolean = False

        Public Exceptions As New List(Of Exception)

        Public SQLS As New System.Collections.Specialized.StringCollection
    End Class

End Class
