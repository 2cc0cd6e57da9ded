Imports soldaro.exceed

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrdersJournal
    Inherits DevExpress.XtraEditors.XtraForm

    'Требуется для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The designer generates these fields. The WithEvents modifier lets handler methods attach to
    ''' them through Handles clauses, and assigning another object to a field moves those handlers
    ''' to that object.
    ''' </summary>
    Friend WithEvents cellrowSummaryColumn13 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column116 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Each grid column is followed by three cells: a data cell for the row template, a summary-row
    ''' cell and a column-manager-row cell. The numeric suffixes in the cell names do not match the
    ''' column names, so pair cells with their column by the order of declaration, not by suffix.
    ''' </summary>
    Friend WithEvents itmState As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column119 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSummaryColumn16 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column119 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmMark As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column120 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSummaryColumn17 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column120 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmLocked As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column121 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSummaryColumn18 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column121 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents itmReserve As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column122 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSummaryColumn19 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column122 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' btnDK is a Windows Forms ToolStripMenuItem, unlike the DevExpress bar items declared below,
    ''' so it raises the standard Click event.
    ''' </summary>
    Friend WithEvents btnDK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkReserved As System.Windows.Forms.CheckBox
    Friend WithEvents chkNulled As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents cmbCompleted As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' itmCard follows the same pattern: one column followed by its data, summary and
    ''' column-manager cells.
    ''' </summary>
    Friend WithEvents itmCard As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column123 As Xceed.Grid.DataCell
    Friend WithEvents cellrowSummaryColumn110 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column123 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' BarManager1 manages Bar4 and the bar button items, and it docks its bars into the
    ''' barDockControl fields.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents btnClose As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' btnClose and btnRefresh are DevExpress bar items, so their handlers subscribe to ItemClick
    ''' rather than Click.
    ''' </summary>
    Friend WithEvents btnRefresh As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' btnDelete is a bar button, while btnDeleteDoc is a context-menu item. They are distinct
    ''' objects with separate click events.
    ''' </summary>
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' These are the four form edges where BarManager1 docks its bars. Removing one leaves that
    ''' edge with no dock site.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl

End Class
