' Returns the scalar result of stored procedure dbo.shop_checkserial, called with a good id and a
' serial, converted to Boolean.
Imports System
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.wms.ext
Imports System.Security

Module GlobalGoodServices

    Public Function CheckSerial(ByVal goodid As Integer, ByVal serial As String) As Boolean
        Dim d As classSQLCollection = New classSQLCollection
        d.Add("good", goodid)
        d.Add("serial", serial)

        Return (Program.Session.ExecuteScalar("exec dbo.shop_checkserial " + d.GetSPParameters()))
    End Function

End Module
