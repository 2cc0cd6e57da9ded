' A dialog takes a hand-entered material (name, article, purchase price, count, unit) and attaches
' it to a work entry, and MaterialTypeGuarantee is the material type that opens it. DoBrowse
' creates the form, and BrowseMaterials stores the order and entry, fills the unit list and shows
' the form modally. On OK the input is checked, then either a new material is built and passed to
' the entry's AddMaterial, or, when c_material is set, that material's name and count are saved.
Imports soldaro.shop
Imports taa.ui

Public Class frmMaterialTypeGuarantee
	Private c_nar As WorkNaryad
	Private c_work As WorkNaryadEntry
	Private c_material As WorkNaryadMaterials


	Private Sub BuildEds()
		' Adds every Edinica row to the combo and preselects the one whose ID is 796.
		PublicData.Session.ExecuteReader("select * from Edinica", Sub(sqlRead As soldaro.services.Session.ReaderArgs)
																	  Do While sqlRead.Read
																		  Dim e As New Edinica(sqlRead)
																		  cmbEd.Items.Add(e)
																		  If e.ID = 796 Then cmbEd.SelectedItem = e
																	  Loop
																  End Sub, 60)
	End Sub

	''' <summary>
	''' Returns True only when the dialog closes with OK, which happens after a successful add or
	''' save.
	''' </summary>
	Public Function BrowseMaterials(ByVal n As WorkNaryad, ByVal w As WorkNaryadEntry) As Boolean
		c_nar = n
		c_work = w
		BuildEds()
		soldaro.services.TextServices.AddTextServices(txtName)
		Return ShowDialog(pos.Program.PrimaryWindow) = DialogResult.OK
	End Function

	Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
		' Checks run in order (trimmed name at least 15 characters, nonzero price, nonzero count),
		' and the first failure warns, focuses its control and keeps the form open.
		If txtName.Text.Trim.Length < 15 Then
			UI.Warning("Укажите наименование материала. Не менее 15 символов.", Nothing)
			txtName.Focus()
			Return
		End If
		If numPrice.Value = 0D Then
			UI.Warning("Укажите закупочную стоимость материала", Nothing)
			numPrice.Focus()
			Return
		End If
		If numCount.Value = 0D Then
			UI.Warning("Укажите количество материала", Nothing)
			numCount.Focus()
			Return
		End If
		' A unit is required only when creating a new material.
		If c_material Is Nothing Then
			If cmbEd.SelectedItem Is Nothing Then
				UI.Warning("Укажите единицу измерения материала", Nothing)
				cmbEd.Focus()
				Return
			End If
			Dim m As New WorkNaryadMaterials(0, Nothing)
			With m
				' Type 3 is the same value MaterialTypeGuarantee.ID returns.
				.Type = 3
				.Code = 500006
				.Art = txtArt.Text.Trim
				.Name = txtName.Text.Trim
				.Price = numPrice.Value
				' The purchase price also sets the sale, discounted and pay prices, so all four
				' are equal.
				.SalePrice = numPrice.Value
				.Ed = cmbEd.SelectedItem.ID
				.DiscountedPrice = .SalePrice
				.PayPrice = .SalePrice
				.Devision = DevisionServices.CurrentDevision.ID
				.Client = False
				' Rounds to two decimals with midpoints away from zero, so 1.005 becomes 1.01,
				' while the edit branch stores the count unrounded.
				.Count = Math.Round(numCount.Value, 2, MidpointRounding.AwayFromZero)
			End With
			If c_work.AddMaterial(m) Then
				DialogResult = Windows.Forms.DialogResult.OK
				Close()
			End If
		Else
			With c_material
				.Name = txtName.Text.Trim
				.Count = numCount.Value
				If .Save(Nothing) Then
					DialogResult = Windows.Forms.DialogResult.OK
					Close()
				End If
			End With
		End If
	End Sub
End Class

Public Class MaterialTypeGuarantee
	Inherits MaterialType
	Public Overrides ReadOnly Property ID() As Integer
		Get
			Return 3
		End Get
	End Property

	Public Overrides ReadOnly Property Name() As String
		Get
			Return "Гарантийные запчасти"
		End Get
	End Property

	Public Overrides ReadOnly Property ShowCode() As Boolean
		Get
			Return False
		End Get
	End Property

	Public Overrides ReadOnly Property AutoReserve() As Boolean
		Get
			Return False
		End Get
	End Property

	''' <summary>
	''' The base check runs first, so the contract is loaded only when the base already accepts the
	''' order.
	''' </summary>
	Public Overrides Function Applicable(ByVal nar As WorkNaryad, ByVal we As WorkNaryadEntry) As Boolean
		If MyBase.Applicable(nar, we) Then
			Dim c As New Contract(nar.Contract, Nothing)
			Return c.Type = 401
		End If
		Return False
	End Function

	Public Overrides Function DoBrowse(ByVal n As WorkNaryad, ByVal work As WorkNaryadEntry) As Boolean
		Using f As New frmMaterialTypeGuarantee
			Return f.BrowseMaterials(n, work)
		End Using
	End Function
End Class
