''' <summary>
''' Base for the ways goods can be picked into an order. Each subclass supplies an ID, a title and
''' the Browse action, and may give an icon and a quick access mode. Embedded and non-modal editors
''' are off by default.
''' </summary>
Public MustInherit Class GoodBrowser
    Public Enum AccessModes
        Standard
        Quick
        Manual
    End Enum
    Public MustOverride ReadOnly Property ID() As String
    Public MustOverride ReadOnly Property Title() As String
    Public Overridable ReadOnly Property Icon() As Drawing.Image
        Get
            Return Nothing
        End Get
    End Property
    Public MustOverride Sub Browse(ByVal ord As Order)
    Public Overridable Function Applicable(ByVal ord As Order) As Boolean
        ' Permission is read from the right "good_browse_" plus ID, compared to the text "True";
        ' for example, BrowseGoods needs "good_browse_simply".
        Return pos.Rights.GetRight("good_browse_" & Me.ID) = "True"
    End Function
    ''' <summary>
    ''' This overload does nothing unless a subclass overrides it.
    ''' </summary>
    Public Overridable Sub Browse(ByVal ord As Order, ByVal parent As Form)
    End Sub
    Public Overridable ReadOnly Property CanInternal() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property CanNoModal() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable Function CreateInternal(ByVal ord As Order) As Control
        ' Throws unless overridden, which matches CanInternal returning False by default.
        Throw New Exception("Не определен редактор")
    End Function
    Public Overridable ReadOnly Property QuickAccess() As AccessModes
        Get
            Return GoodBrowser.AccessModes.Standard
        End Get
    End Property
    Public Overridable Sub AttachRealization(ByVal form As Form)
    End Sub
End Class
