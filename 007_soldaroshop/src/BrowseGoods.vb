''' <summary>
''' Opens the parts catalogue form for an order, with the catalogue held to the order's division.
''' The browser is offered in quick access mode.
''' </summary>
Public Class BrowseGoods : Inherits GoodBrowser
    Public Sub New()
    End Sub

    Public Overrides Sub Browse(ByVal ord As Order)
        Dim brwsr As New frmBrowser

        ' The catalogue works in the order's division instead of its own.
        brwsr.BrowseGoods.OverrrideDevision = DevisionModule.Devisions.Item(ord.Devision)

        ' The order is passed to the browser so that any chosen goods can be placed into it.
        brwsr.ShowBrowser(ord)

    End Sub

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "simply"
        End Get
    End Property

    Public Overrides ReadOnly Property Title() As String
        Get
            Return "Запчасти"
        End Get
    End Property

    Public Overrides ReadOnly Property Icon() As Drawing.Image
        Get
            Return My.Resources.folder_explore
        End Get
    End Property


    ''' <summary>
    ''' Replaces the base class's Standard mode, so this browser is listed for quick access.
    ''' </summary>
    Public Overrides ReadOnly Property QuickAccess() As GoodBrowser.AccessModes
        Get
            Return GoodBrowser.AccessModes.Quick
        End Get
    End Property
End Class
