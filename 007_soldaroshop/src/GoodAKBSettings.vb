' Exposes a program-settings scope whose editor is a ctrlGoodAKBSettigns control, filled by
' LoadData when it is created.
Imports soldaro.pos

Public Class GoodAKBSettings
	Inherits ProgramSettingScope

	Public Overrides ReadOnly Property ID As String
		Get
			Return "shop_akbdiscounts"
		End Get
	End Property
	Public Overrides ReadOnly Property Name As String
		Get
			Return "Прием и утилизация АКБ"
		End Get
	End Property
	Public Overrides Function GetEditor() As Control
		Dim res As New ctrlGoodAKBSettigns
		res.LoadData()
		Return res
	End Function

	Public Overrides Function SaveEditor(control As Control) As Boolean
		' The host must pass back the control made by GetEditor, or the cast fails; its SaveData
		' result is returned as is.
		Return DirectCast(control, ctrlGoodAKBSettigns).SaveData
	End Function
End Class
