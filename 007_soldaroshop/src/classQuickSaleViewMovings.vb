''' <summary>
''' Context menu entry that opens a form showing warehouse movements for one order, looked up by the
''' order's GUID.
''' </summary>
Public Class classQuickSaleViewMovings
    Inherits classOrderContextMenuItem

    Public Overrides Function DoAction(ord As Order) As Boolean
        Dim f As New frmOrderContextShowWareMovings
        Call f.ShowMovings(ord.GUID)
        ' Returns False whatever the form shows.
        Return False
    End Function

    Public Overrides ReadOnly Property ID As String
        Get
            Return "ord_showwh"
        End Get
    End Property

    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.plugin_link
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Показать движения по складу"
        End Get
    End Property
End Class
