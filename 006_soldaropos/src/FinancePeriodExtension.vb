''' <summary>
''' Расширение панели управления учетных периодов
''' </summary>
Public MustInherit Class FinancePeriodExtension
  ''' <summary>
  ''' Returning Nothing means the extension adds no editor for the period.
  ''' </summary>
  Public Overridable Function CreateEditor(ByVal period As FinancePeriod) As Control
    Return Nothing
  End Function

  ''' <summary>
  ''' Приоритет при загрузке (меньше - раньше)
  ''' </summary>
  Public Overridable ReadOnly Property LoadPriority As Integer
    Get
      Return 1000
    End Get
  End Property

  Public MustOverride ReadOnly Property ID As Integer
  Public MustOverride ReadOnly Property Name As String
End Class
