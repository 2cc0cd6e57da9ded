Partial Public Class connector
    Public Enum CreationMode
        Manual
        Auto
    End Enum

    ''' <summary>Opens a new finance document of the given type in its editor; Manual marks it as entered by hand.</summary>
    Private Sub OpenFinanceDialog(ft As FinanceDocumentType, mode As CreationMode)
        Dim bio As New BankIO(0, Nothing) With {.Type = ft.ID}
        If mode = CreationMode.Manual Then bio.SetEx("manual", "True")
        ft.Edit(bio)
    End Sub

    ''' <summary>One right per active car brand (auto_params_ID) in the "auto_params" group: who may edit the brand's parameters.</summary>
    Private Sub AddAutoParamsRights(r As soldaro.services.Session.ReaderArgs)
        Dim grp = c_rights.Groups("shop_auto").Groups.First(Function(g) g.ID = "auto_params")
        While r.Read
            grp.AddRight("auto_params_" & CStr(r("amkID")), CStr(r("amkTitle")), "False")
        End While
    End Sub
End Class
