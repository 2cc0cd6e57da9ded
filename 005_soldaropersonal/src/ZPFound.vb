' Abstract base for a fund calculation model. Each subclass identifies itself through ID, Name,
' Destination and EditMode, and overrides DoCalculation to turn a manager, a finance period and
' XML settings into a FoundResult. The FoundResult holds ResultRow entries, and GetSumm totals
' their Sum values. Edit and CreateEditor are the editing hooks for a FinanceZP, and the base
' versions of both do nothing.
Imports soldaro.pos
Imports soldaro.services

Public MustInherit Class ZPFound

#Region " Sub calc! "

    'Over these one in extend classes must be found variables for 
    'accounting calculation model

    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String

    Public Enum Destinations
        Manager
        Devision
        Shop
        Total
    End Enum
    Public MustOverride ReadOnly Property Destination As Destinations

    Public Enum EditModes
        Simple
        External
    End Enum
    Public MustOverride ReadOnly Property EditMode As EditModes

    'Result of found calculation: items with target and summ par params
    Public Class FoundResult
        Private c_period As Integer
        Public Sub New()
            c_items = New List(Of FoundResult.ResultRow)
        End Sub
        Public ReadOnly Property Period As Integer
            Get
                Return c_period
            End Get
        End Property

        Private c_items As List(Of ResultRow)
        Public ReadOnly Property Items As List(Of ResultRow)
            Get
                Return c_items
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As ResultRow
            Get
                Return c_items(index)
            End Get
        End Property

        Public Class ResultRow
            Public ID As Integer = 0
            ''' <summary>
            ''' Each row gets a fresh Guid when it is constructed, so two rows with the same ID
            ''' still differ by GUID.
            ''' </summary>
            Public GUID As Guid = Guid.NewGuid()
            Public Description As String = ""
            Public Sum As Double = 0
        End Class

        ''' <summary>
        ''' Starts from Nothing, which is 0 for a Double, so an empty Items list gives 0; rows of
        ''' 100.5 and 49.5 give 150.
        ''' </summary>
        Public Function GetSumm() As Double
            Dim s As Double = Nothing
            For Each result As ResultRow In c_items
                s += result.Sum
            Next
            Return s
        End Function

    End Class

    ''' <summary>
    ''' The base throws, so every concrete model must override this before a calculation is run on
    ''' it.
    ''' </summary>
    Public Overridable Function DoCalculation(manager As soldaro.pos.Manager, period As FinancePeriod, settings As Xml.XmlDocument) As FoundResult
        Throw New Exception("Нет определения расчета фонда")
    End Function

    Public Overridable Function Edit(ByRef zpi As FinanceZP) As Boolean
        Return False
    End Function

    Public Overridable Function CreateEditor(ByRef zpi As FinanceZP) As Control
        'if edit mode is external must return
        'ready for use control to edit active object
        Return Nothing
    End Function

    Public Overridable ReadOnly Property CrossDevision As Boolean
        Get
            Return True
        End Get
    End Property

#End Region

End Class
