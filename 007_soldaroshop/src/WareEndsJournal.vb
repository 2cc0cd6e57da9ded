''' <summary>
''' Abstract base requiring an integer ID, a display name, and Open.
''' </summary>
Public MustInherit Class WareEndsJournal
    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String
    Public MustOverride Sub Open()
End Class
