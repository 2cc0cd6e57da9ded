' Declares the fields of a Windows Forms window: menu items, a context menu strip, a DevExpress
' split container and a filter row, each WithEvents so Handles clauses can bind to its events.
Imports soldaro.core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmContracts
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the assembly reach these controls; because they are WithEvents,
    ''' assigning a new object to one moves its Handles-bound handlers to that object.
    ''' </summary>
    Friend WithEvents btnReLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuState As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCloseContract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOpenContract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBalanceMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAssign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMoveTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUnassign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAssignManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxContract As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnCreateRealisation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl


    ''' <summary>
    ''' Private, unlike the controls above, so only code in this class can reach it.
    ''' </summary>
    Private WithEvents c_filterrow As exceed.FilterRow


End Class
