' Loads every place row once, joined with its division to get the warehouse, into a shared
' collection keyed by the place ID as text. After Init has run, Places(id) looks places up in that
' collection and PlacePath builds a label from the parent's title and this place's own title.
Imports soldaro.services


Public Class Place
    Private Shared c_places As Collection

    Public Property ID As Integer
    Public Property Parent As Integer
    Public Property Title As String
    Public Property Devision As Integer
    Public Property Warehouse As Integer
    Public Property Mode As Integer

    ''' <summary>
    ''' The parent's title is padded to 3 digits and this place's title to 2, so parent "7" and
    ''' title "3" give "007-03". A place with no parent gives "".
    ''' </summary>
    Public ReadOnly Property PlacePath As String
        Get
            If (Me.Parent > 0) Then
                Dim p = Places(CStr(Me.Parent))
                Return CStr(p.Title).PadLeft(3, "0"c) + "-" + Me.Title.PadLeft(2, "0"c)
            End If
            Return ""
        End Get
    End Property

    Public Sub New(reader As SessionReader)
        ' A null plcParent leaves Parent at 0, which PlacePath reads as having no parent.
        Me.Parent = Nothing
        Me.ID = reader("plcID")
        If Not IsDBNull(reader("plcParent")) Then Me.Parent = reader("plcParent")
        Me.Title = reader("plcTitle")
        Me.Devision = reader("plcDevision")
        Me.Mode = reader("plcMode")
        Me.Warehouse = reader("otdWarehouse")
    End Sub

    Public Shared Sub Init(s As Session)
        ' Later calls return at once, so the cache is loaded only by the first call.
        If c_places IsNot Nothing Then Exit Sub
        c_places = New Collection
        Dim reader = s.ExecuteReader("select * from [dbo].[Places]" + vbCrLf + _
                             "inner join [dbo].[Devision] on otdID = plcDevision", False, Nothing)
        Do While reader.Read
            Dim p As New Place(reader)
            c_places.Add(p, CStr(p.ID))
        Loop
        reader.Close()
    End Sub

    Public Shared ReadOnly Property Places As Collection
        Get
            Return c_places
        End Get
    End Property

    ''' <summary>
    ''' Init must have run first. An unknown id gives Nothing rather than an error.
    ''' </summary>
    Public Shared ReadOnly Property Places(id As Integer) As Place
        Get
            If c_places.Contains(CStr(id)) Then
                Return c_places.Item(CStr(id))
            End If
            Return Nothing
        End Get
    End Property
End Class
