''' <summary>The host's session and main window, which this part shares.</summary>
Module program
    ReadOnly Property Session As services.Session
        Get
            Return pos.Program.Session
        End Get
    End Property

    ReadOnly Property PrimaryWindow As pos.frmMain
        Get
            Return pos.Program.PrimaryWindow
        End Get
    End Property

    ''' <summary>Texts the trade-in directors chosen in the settings for the current warehouse.</summary>
    Sub NotifyManagersAsync(text As String)
        Dim r = Session.QueryReader("select mngPhone from TradeinMsgSettings inner join Managers on timsManager = mngID where timsWarehouse = @p0 and mngPhone <> ''", shop.DevisionServices.CurrentDevision.Warehouse)
        If r Is Nothing Then Return
        While r.Read
            pos.Services.SendSMSAsync("", CStr(r("mngPhone")), text)
        End While
    End Sub
End Module
