Partial Public Class RightsDefinitions
    Partial Public Class RightGroup
        Partial Public Class Right

            Partial Public Class RightValue
                Implements ICloneable

                ''' <summary>
                ''' Returns a shallow copy made by MemberwiseClone, so the copy shares any
                ''' reference-typed members with the original value.
                ''' </summary>
                Public Function Clone() As Object Implements ICloneable.Clone
                    Return Me.MemberwiseClone()
                End Function


                ''' <summary>
                ''' Plain boolean flag with no logic; nothing in the class reads or sets it.
                ''' </summary>
                Public Property [Default] As Boolean

            End Class
        End Class


    End Class
End Class
