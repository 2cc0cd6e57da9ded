''' <summary>
''' Abstract base for payment kinds supplied as plugins. Each subclass provides an ID, a name and
''' the payment and return actions, and by default is applicable everywhere with no quick key. Types
''' loads the plugin list on first access and then reuses that shared copy.
''' </summary>
Public MustInherit Class PaymentType

	Private Shared c_types As Collection
	MustOverride ReadOnly Property ID As Integer
	MustOverride ReadOnly Property Name As String
	MustOverride Function AddPayment(o As Order) As Boolean
	MustOverride Function AddReturn(o As [Order]) As Boolean

	Public Overridable Function Applicable(o As [Order], c As [Contract]) As Boolean
		Return True
	End Function
	Public Overridable Function Applicable(c As [Contract]) As Boolean
		Return True
	End Function
	Public Overridable ReadOnly Property QuickAccess As Boolean
		Get
			Return False
		End Get
	End Property
	Public Overridable ReadOnly Property QuickKey As Keys
		Get
			Return Keys.None
		End Get
	End Property


	Public Shared ReadOnly Property Types(id As Integer) As PaymentType
		Get
			' Looks up the entry by the ID's text, so Types(3) reads the collection key "3".
			Return Types()(id.ToString)
		End Get
	End Property
	Public Shared ReadOnly Property Types As Collection
		Get
			If c_types Is Nothing Then
				c_types = soldaro.services.Plugin.GetPluginsByType(GetType(PaymentType))
			End If
			Return c_types
		End Get
	End Property


End Class
