''' <summary>
''' Base for order context menu entries: subclasses must supply an ID, a display name and a
''' single-order action. By default the list action does nothing, multiple selection is off, there
''' is no icon, and every order or list counts as compatible and enabled.
''' </summary>
Public MustInherit Class classOrderContextMenuItem
    Public MustOverride ReadOnly Property ID As String
    Public MustOverride ReadOnly Property Name As String
    Public MustOverride Function DoAction(ord As Order) As Boolean
    ''' <summary>
    ''' Default ignores the list and returns False, matching CanMultiple being False by default.
    ''' </summary>
    Public Overridable Function DoAction(ord As List(Of Order)) As Boolean
        Return False
    End Function
    Public Overridable ReadOnly Property CanMultiple As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property Icon As Image
        Get
            Return Nothing
        End Get
    End Property


    Public Overridable Function Compartable(ord As Order) As Boolean
        Return True
    End Function

    Public Overridable Function Compartable(ords As List(Of Order)) As Boolean
        Return True
    End Function

    Public Overridable Function Enabled(ord As Order) As Boolean
        Return True
    End Function
End Class
