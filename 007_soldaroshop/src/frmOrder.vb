Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports soldaro.shop.My.Resources
Imports soldaro.images.client
Imports soldaro.core
Imports soldaro.store
Imports soldaro.tasks
Imports Janus.Windows
Imports Janus.Windows.GridEX
Imports System.ComponentModel
Imports soldaro.pos
Imports soldaro.withdraw
Imports lordetra.ui
Imports soldaro.device.client
Imports GemBox.Spreadsheet
Imports soldaro.services
Imports Xceed.Grid
Imports DevExpress.XtraEditors.Controls
Imports soldaro.robot.command

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' grdItems is Public, unlike its neighbours, so code outside this assembly can reach it, and
    ''' renaming it or changing its type can break that code.
    ''' </summary>
    Public WithEvents grdItems As Xceed.Grid.GridControl
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPayCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tvBrand As Xceed.Grid.Column
    Friend WithEvents celldataRowColumn114 As Xceed.Grid.DataCell
    Friend WithEvents cellSummaryRow1Column116 As Xceed.Grid.SummaryCell
    Friend WithEvents cellColumnManagerRow1Column122 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' The DevExpress bar members below are Private, so only this class can reach them, but for
    ''' toolOrderEntry and barOrderEntry, to which catalogue browsers add their menus.
    ''' barOrderEntry docks its bars into the four BarDockControl fields, and an edge without its
    ''' dock control has nowhere to place a bar.
    ''' </summary>
    Private WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Private WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Private WithEvents btnRefresh As DevExpress.XtraBars.BarButtonItem
    Private WithEvents mnuAddDiscounts As DevExpress.XtraBars.BarButtonItem
    Private WithEvents mnuDiscounts As DevExpress.XtraBars.PopupMenu
    Private WithEvents chkShowInvisivle As DevExpress.XtraBars.BarCheckItem
    Private WithEvents btnActualizePrices As DevExpress.XtraBars.BarButtonItem
    Private WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Private WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Private WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Private WithEvents mnuAdd As DevExpress.XtraBars.BarSubItem
    Public WithEvents toolOrderEntry As DevExpress.XtraBars.Bar
    Public WithEvents barOrderEntry As DevExpress.XtraBars.BarManager

#Region "Private fields"

    ''' <summary>
    ''' Because c_order is WithEvents, assigning a new Order detaches this form's Handles methods
    ''' from the previous order and attaches them to the new one. Setting it to Nothing stops every
    ''' order event reaching the form.
    ''' </summary>
    Private WithEvents c_order As Order

    ''' <summary>
    ''' The same rule applies to c_bonushelp. Its handlers follow whichever BonusHelper is held
    ''' here, and none fire while it is Nothing.
    ''' </summary>
    Private WithEvents c_bonushelp As BonusHelper

#End Region

    ''' <summary>
    ''' BeforeRowDraw is Private, so it can only be raised and handled inside this class, and no
    ''' outside code can subscribe to it.
    ''' </summary>
    Private Event BeforeRowDraw As BeforeRowDrawEventHandler

    Private c_contractstate As ContractState
    Private c_orderdev As Devision
    Private c_ordwarehouse As Warehouse
    Private c_currentinternal As Control
End Class
