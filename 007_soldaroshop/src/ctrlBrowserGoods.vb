' Declares the designer-generated half of a user control built on XtraUserControl: fields for a
' contract, warehouse, order, folder list and current good, a filter row, and an event that hosts
' subscribe to for inserting goods.
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils.Controls
Imports DevExpress.XtraEditors.Controls
Imports Xceed.Grid
Imports soldaro.core
Imports soldaro.core.GoodService
Imports Xceed.Editors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctrlBrowserGoods
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private c_cont As Contract

    ''' <summary>
    ''' WithEvents lets methods of this partial class handle the filter row's events through Handles
    ''' clauses instead of AddHandler.
    ''' </summary>
    Private WithEvents c_filterrow As soldaro.exceed.FilterRow



    ''' <summary>
    ''' Subscribers must match the InsertGoodEventHandler delegate's signature.
    ''' </summary>
    Public Event InsertGood As InsertGoodEventHandler

    Private c_overwh As Warehouse

    Private Folders As List(Of Folder)

    Private CurrentGoodInDocument As GoodData

    Private c_order As Order


End Class
