''' <summary>
''' Keeps a private list of group name strings, created empty with the control.
''' </summary>
Public Class ctrlCarEntryGroups
    Private c_groups As New System.Collections.Generic.List(Of String)

    Sub LoadGroups()

    End Sub
    
End Class
