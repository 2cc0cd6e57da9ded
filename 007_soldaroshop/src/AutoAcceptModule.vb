' Looks up candidate orders under a contract that an incoming sum could be applied to, then lets
' the user pick one. Rows from the stored procedure shop_getfreesumms become AutoAcceptVariant
' objects, and the reader is closed before any form is shown. If rows came back, the selection
' form's result is returned; otherwise 0.
Imports soldaro.services

Module AutoAcceptModule

	Public Function CheckAutoAccept(contractid As Integer, incsumm As Double, order As Integer, allowchangerequest As Boolean) As Integer

		Dim sql As New SQL.classSQLCollection

		With sql

			.Add("contract", contractid, False)
			.Add("summ", incsumm, False)
			.Add("order", order, False)

		End With

		Dim reader As SessionReader = Session.ExecuteReader("exec shop_getfreesumms " & sql.GetSPParameters, False, Nothing)

		Dim variants As New List(Of AutoAcceptVariant)

		Try
		Do While reader.Read
			Dim vrn As New AutoAcceptVariant
			With vrn
				.OrderID = reader("ordID")
				.OrderDate = reader("ordDate")
				.OrderComment = reader("ordComment")
				.Summ = reader("oreSumm")
				.IncludedSumm = reader("incSumm")
				.Warehouse = reader("whName")
				.Devision = reader("otdName")
				.Manager = reader("mngName")
			End With
			variants.Add(vrn)
		Loop
		Finally
			' Runs in Finally so the reader is closed even if a column conversion fails partway
			' through the loop.
			reader.Close()
		End Try

		If variants.Count > 0 Then

			Dim sel As New frmAutoAcceptVariants
			Return sel.SelectVariant(variants, incsumm, allowchangerequest)

		Else

			' Zero means there were no candidates, so the selection form is never opened.
			Return 0

		End If

	End Function

End Module

Public Class AutoAcceptVariant
	Public OrderID As Integer
	Public OrderDate As Date
	Public OrderComment As String = ""
	Public Summ As Double = 0
	Public IncludedSumm As Double = 0
	Public Warehouse As String = ""
	Public Devision As String = ""
	Public Manager As String = ""
End Class
