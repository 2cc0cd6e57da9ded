''' <summary>
''' Defines the quick-sale order type and the payment schemes an order can be switched to.
''' OrderTypeQuickSale refuses to start a new sale once the day report for the current division
''' exists, and otherwise opens a quick-sale form bound to that division. It opens an existing order
''' by reusing a matching open order window, or by taking an order lock first. PaymentSheme's Apply
''' forwards to each subclass's ApplyInternal: ShemeDefault (ID 0) attaches the division's retail
''' sale contract, and ShemeCredit (ID 2) attaches the contract of a credit program the user picks.
''' Both copy the contract's client onto the order, save it, and return False when stopped.
''' </summary>
Public Class OrderTypeQuickSale
    Inherits OrderType

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Sub CreateNew()
        If (pos.ReportDay.IsReported(DevisionServices.CurrentDevision.ID)) Then
            lordetra.ui.UI.Error("Сформирован дневной отчет для вашего подразделения. Формирование реализации не возможно.", Nothing)
            Exit Sub
        End If
        Dim v As New frmQuickSale

        With v
            .MdiParent = pos.Program.PrimaryWindow
            ' Restricts the goods browser to the current division, so stock shown matches where
            ' the sale is made.
            .goodBrowser.OverrrideDevision = DevisionServices.CurrentDevision
            .Show()
        End With

    End Sub

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property [Name] As String
        Get
            Return "Быстрая продажа"
        End Get
    End Property

    Public Overrides ReadOnly Property LargeImage As DevExpress.Utils.Svg.SvgImage
        Get
            Return My.Resources.neworder
        End Get
    End Property


    Public Overrides ReadOnly Property CreateNewShotcut As System.Windows.Forms.Keys
        Get
            Return System.Windows.Forms.Keys.F2
        End Get
    End Property

    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            ' Builds the division from the current device's division on every read, so the answer
            ' follows the device rather than the user's current division.
            Dim d As New lordetra.services.Devision(DevisionServices.CurrentDevice.Devision)
            If d.Type = lordetra.services.Devision.DevisionType.Store Then
                Return True
            End If
            Return False
        End Get
    End Property

    Protected Overrides Sub OpenOrderInt(ByRef ord As Order)
        ' Scans open MDI children first, so one order is never shown in two frmOrder windows.
        For Each f As Form In pos.Program.PrimaryWindow.MdiChildren
            If TypeOf f Is frmOrder Then
                Dim o As frmOrder = f
                If o.CurrentOrder.ID = ord.ID Then
                    o.Activate()
                    Exit Sub
                End If
            End If
        Next
        ' If the lock cannot be taken, the method returns quietly and no form is created.
        If Not pos.Lock.LockIt(pos.Lock.LockObjectType.Orders, ord.ID) Then Exit Sub
        Dim v As New frmOrder
        With v
            .OpenOrder(ord)
        End With
    End Sub
End Class

Public MustInherit Class PaymentSheme
    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property [Name] As String
    Protected MustOverride Function ApplyInternal(ByRef ord As Order) As Boolean

    Public Overridable Function CanApply(order As Object) As Boolean
        Return True
    End Function

    Public Function Apply(ByRef ord As Order) As Boolean
        Return ApplyInternal(ord)
    End Function

    Public Overridable ReadOnly Property Icon As Image
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returning Name lets a scheme instance display its name when placed in a list or combo box.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return [Name]
    End Function
End Class

Public Class ShemeCredit
    Inherits PaymentSheme

    Protected Overrides Function ApplyInternal(ByRef ord As Order) As Boolean
        Dim f As New frmCreditSelectProgram
        Dim pr As CreditPrograms = f.SelectProgram(ord, "")
        ' Nothing means no program was chosen, and the order is left untouched.
        If pr Is Nothing Then Return False
        Dim c As New Contract(pr.Contract, Nothing)
        With ord
            ' The fields are assigned before Save, so after a failed save the in-memory order
            ' still carries the credit values.
            .SetEx("creditprogram", CStr(pr.ID))
            .Contract = c.ID
            .Client = c.Client
            If Not .Save(Nothing) Then
                lordetra.ui.UI.[Error]("Не удалось сменить схему оплаты на кредит", Nothing)
                Return False
            End If
        End With
        Return True
    End Function

    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.zone_money
        End Get
    End Property

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property [Name] As String
        Get
            Return "Кредит"
        End Get
    End Property
End Class

Public Class ShemeDefault
    Inherits PaymentSheme

    Protected Overrides Function ApplyInternal(ByRef ord As Order) As Boolean
        ' A SaleContract of 0 means no retail contract is configured, and the order is not
        ' modified.
        If DevisionServices.CurrentDevision.SaleContract = 0 Then
            lordetra.ui.UI.Warning("Для вашего подразделения не настроен розничный договор", Nothing)
            Return False
        End If
        Dim c As New Contract(DevisionServices.CurrentDevision.SaleContract, Nothing)
        With ord
            .Contract = c.ID
            .Client = c.Client
            ' Unlike the credit scheme, a failed save here returns False without showing a
            ' message.
            If Not .Save(Nothing) Then Return False
        End With
        Return True
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property [Name] As String
        Get
            Return "Наличный расчет"
        End Get
    End Property
End Class
