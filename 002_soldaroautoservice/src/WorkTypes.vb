''' <summary>
''' Work-order types that other code tests by value.
''' </summary>
Public Enum WorkTypes
    ''' <summary>The type whose closing closes the recall entries attached to the order (WorkNaryadTypeFree).</summary>
    Kuzovnoy = 2
End Enum
