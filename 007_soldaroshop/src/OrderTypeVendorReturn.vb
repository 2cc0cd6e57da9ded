''' <summary>
''' The sale back to a vendor (type 2) that settles reclamations and receipt checks
''' (frmReclamationClose, frmWareCheck); only those make it, and it opens like a sale.
''' </summary>
Public Class OrderTypeVendorReturn : Inherits OrderTypeStandart
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 2
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Обратная реализация"
        End Get
    End Property
    Public Overrides ReadOnly Property CanCreate() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
