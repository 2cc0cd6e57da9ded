''' <summary>The session on the vendors' goods database (outvoice), opened with the current login on first use.</summary>
Module GoodVendorGoodsModule
    Private c_session As soldaro.services.Session

    Public ReadOnly Property GoodSession As soldaro.services.Session
        Get
            If c_session Is Nothing Then
                Dim l = Session.CurrentLogin
                c_session = New soldaro.services.Session With {.ApplicationEx = Session.ApplicationEx}
                c_session.Login(l.Server, l.Login, l.Password, "outvoice")
            End If
            Return c_session
        End Get
    End Property
End Module
