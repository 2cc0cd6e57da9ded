' Declares part of a Windows Forms form: two child controls whose events its handlers can bind to,
' and two private fields that hold state for the form's lifetime.
Imports System.Data.SqlClient
Imports soldaro.pos
Imports soldaro.store
Imports soldaro.services
Imports soldaro.wms.ext.WareCheck
Imports soldaro.robot.command
Imports lordetra.ui

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWareCheck
    Inherits System.Windows.Forms.Form

    'Требуется системой конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses bind to whichever instance this field holds, so assigning a
    ''' new control moves the handlers to it.
    ''' </summary>
    Friend WithEvents CtrlCheckWMSLinks1 As ctrlCheckWMSLinks
    Friend WithEvents catImages As soldaro.images.client.GaleryControl

#Region "Declarations"

    Private c_cache As WareCheckReduceCache
    Private c_closer As WareCheckCloser

#End Region

End Class
