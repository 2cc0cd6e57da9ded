' Declares the form's grid summary cells, grid columns, tool strip items, a context menu and a
' file system watcher as WithEvents fields, so Handles clauses elsewhere in the partial class can
' bind to their events. It also holds two private result collections. Control fields stay Nothing
' until initialization code assigns them.
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBankInvoice
    Inherits System.Windows.Forms.Form

    'Требуется системой конструктора форм Windows.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance detaches Handles-bound
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents cellSummaryRow3itmContracts As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow3itmRate As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow3itmContType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow3itmAlready As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow3itmBalance As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow3itmType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow3Column1 As Xceed.Grid.SummaryCell
    Friend WithEvents contInNumber As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate3Column16 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3Column16 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow1Column14 As Xceed.Grid.SummaryCell
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRegisterNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxIOType As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolContracts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCreateContract As System.Windows.Forms.ToolStripDropDownButton
    ''' <summary>
    ''' Unless its SynchronizingObject is set, this watcher raises events on a thread-pool thread,
    ''' so handlers that touch controls must marshal to the UI thread.
    ''' </summary>
    Friend WithEvents newFile As System.IO.FileSystemWatcher
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnUnassign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRecalcCRC As System.Windows.Forms.ToolStripButton
    Friend WithEvents itmAccept As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate1Column115 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow2Column12 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column115 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow3Column11 As Xceed.Grid.SummaryCell

    ''' <summary>
    ''' A VB Collection is indexed from 1, not 0.
    ''' </summary>
    Private c_localrs As New Collection
    ''' <summary>
    ''' Unlike c_localrs, this List is indexed from 0, so an index carried between the two
    ''' collections must be shifted by one.
    ''' </summary>
    Private c_results As New List(Of RecogniseItem)

End Class
