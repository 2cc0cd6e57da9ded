Imports soldaro.pos
Imports soldaro.exceed
Imports soldaro.shop
Imports soldaro.images.client

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctrlQueueEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer

    Friend WithEvents btnReturn As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The WithEvents fields let a Handles clause in this class stay attached when the field is
    ''' reassigned, moving from the old object to the new one. inWork and itmFlag are grid columns,
    ''' each matched by a data, summary and column manager cell.
    ''' </summary>
    Friend WithEvents inWork As Xceed.Grid.Column
    Friend WithEvents itmFlag As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column125 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Column126 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column113 As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Column114 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column125 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Column126 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' btnDelay, btnPause and btnNormal are typed as ToolStripMenuItem even though their names
    ''' start with btn.
    ''' </summary>
    Friend WithEvents mnuFlag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDelay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNormal As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The cells for itmStatusDate are numbered 127 for the data and column manager cells but 115
    ''' for the summary cell.
    ''' </summary>
    Friend WithEvents itmStatusDate As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column127 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column115 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column127 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents catImages As soldaro.images.client.GaleryControl
    ''' <summary>
    ''' btnPrintUnloadList is a drop-down button, and btnPrint1 and btnPrint2 are menu items.
    ''' </summary>
    Friend WithEvents btnPrintUnloadList As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnPrint1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint2 As System.Windows.Forms.ToolStripMenuItem


    ''' <summary>
    ''' Shadows hides any inherited member with the same name. A handler added through a reference
    ''' typed as the base control never sees these events, so subscribe through a ctrlQueueEntry
    ''' reference.
    ''' </summary>
    Public Shadows Event ItemSelected As ItemSelectedEventHandler
    ''' <summary>
    ''' Like ItemSelected, this event can be raised only by RaiseEvent inside this class.
    ''' </summary>
    Public Shadows Event ItemsSelected As ItemsSelectedEventHandler

End Class
