' Designer-generated part of a user control, declaring its component container and two
' integer-keyed lookups shared by every instance of the control.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctrlNaryadEntry
    Inherits System.Windows.Forms.UserControl

    'Требуется для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Private Shared c_warehouses As Dictionary(Of Integer, Warehouse)
    Private Shared c_devisions As Dictionary(Of Integer, shop.Devision)

End Class
