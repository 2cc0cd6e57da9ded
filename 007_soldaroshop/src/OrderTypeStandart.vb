' Defines the standard sales order type, with ID 0. Creating an order first refuses if the current
' division's daily report is done. It then takes a contract from the division's default or from
' the user, saves the order and opens it. Opening brings forward an existing window for the same
' order, or else opens a new one under a lock.
Imports lordetra.ui

Public Class OrderTypeStandart : Inherits OrderType
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Реализация товаров"
        End Get
    End Property

    Public Overrides ReadOnly Property QuickAccess() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property LargeImage() As DevExpress.Utils.Svg.SvgImage
        Get
            Return My.Resources.neworder
        End Get
    End Property

    Protected Overrides Sub OpenOrderInt(ByRef ord As Order)
        ' Assumes the primary window is a Form that hosts MDI children, and looks for a window
        ' already showing this order.
        For Each frm As Form In CType(pos.Program.PrimaryWindow, Form).MdiChildren
            If TypeOf frm Is frmOrder Then
                Dim f As frmOrder = CType(frm, frmOrder)
                If f.CurrentOrder.ID = ord.ID Then
                    CType(f, Form).Activate()
                    Return
                End If
            End If
        Next
        ' A new window opens only when the lock succeeds; otherwise nothing happens.
        If pos.Lock.LockIt(0, ord.ID) Then
            Dim frmOrder As New frmOrder
            frmOrder.OpenOrder(ord)
        End If

    End Sub

    Public Overrides Sub CreateNew()
        If pos.ReportDay.IsReported(DevisionServices.CurrentDevision.ID) Then
            UI.Error("Сформирован дневной отчет для вашего подразделения. Формирование реализации не возможно.", Nothing)
            Return
        End If
        Dim ord As New Order(0, Nothing)
        With ord
            .Type = Me.ID
            .Date = Now
            ' The division here comes from the current device, while the report check above used
            ' the current division.
            Dim div As New Devision(DevisionServices.CurrentDevice.Devision)
            ' A positive SaleContract is used directly. Otherwise the user is asked to choose one,
            ' and cancelling leaves the order unsaved.
            If div.SaleContract > 0 Then
                Dim cont As New Contract(div.SaleContract, Nothing)
                .Contract = div.SaleContract
                .Client = cont.Client
                .Getter = cont.Client
            Else
                Dim selContract As New frmSelectContract
                Dim cont As Contract = selContract.SelectContract
                If cont Is Nothing Then Return
                .Contract = cont.ID
                .Client = cont.Client
                .Getter = cont.Client
            End If
            ' The order is opened only if saving succeeds.
            If .Save(Nothing) Then
                OpenOrderInt(ord)
            End If
        End With
    End Sub

End Class
