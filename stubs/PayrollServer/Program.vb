Imports System.Net
Imports System.Text
Imports System.Xml.Linq
Imports MySqlConnector

' Stand-in for the payroll calculation engine (calculation.php?period=&users=) that ZPCalculator asks.
' Usage: PayrollServer [port] [connection string] (default 9360 and the database stand-in on 127.0.0.1:3307).
' Its calculation is the plainest one: every pay setting (FinanceZP) of a requested employee that is in
' force during the period accrues its value once, to the setting's department or else the employee's.
Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, args(0), "9360")
        Dim cs = If(args.Length > 1, args(1), "Server=127.0.0.1;Port=3307;Database=de;User ID=admin;Password=admin")
        Dim server As New HttpListener
        server.Prefixes.Add($"http://127.0.0.1:{port}/")
        server.Start()
        Console.WriteLine("Payroll engine on http://127.0.0.1:{0}/", port)
        Do
            Dim c = server.GetContext()
            Try
                Dim body = Encoding.UTF8.GetBytes(Calculate(cs, CInt(c.Request.QueryString("period")), c.Request.QueryString("users")).ToString)
                c.Response.ContentType = "text/xml; charset=utf-8"
                c.Response.OutputStream.Write(body, 0, body.Length)
            Catch ex As Exception
                c.Response.StatusCode = 500
            End Try
            c.Response.Close()
        Loop
    End Sub

    Function Calculate(cs As String, period As Integer, users As String) As XElement
        Dim root As New XElement("root")
        Dim ids = If(users, "").Split(","c).Where(Function(u) Integer.TryParse(u, Nothing)).Select(Function(u) CInt(u)).Distinct.ToList
        If ids.Count = 0 Then Return root
        Using cn As New MySqlConnection(cs)
            cn.Open()
            Dim cmd As New MySqlCommand("select mngID, coalesce(nullif(zpsDevision, 0), mngOtdel) dev, zpsFound, zpsID, zpsValue from FinanceZP" &
                " inner join Managers on mngID = zpsObjectID inner join FinancePeriod on perID = @per" &
                " where zpsObjectID in (" & String.Join(",", ids) & ") and zpsBegin <= perEnd and (zpsEnd is null or zpsEnd >= perBegin) order by mngID, zpsID", cn)
            cmd.Parameters.AddWithValue("@per", period)
            Using r = cmd.ExecuteReader()
                While r.Read
                    Dim id = r.GetInt32(0)
                    Dim u = root.Elements("user").FirstOrDefault(Function(x) CInt(x.@id) = id)
                    If u Is Nothing Then
                        u = New XElement("user", New XAttribute("id", id))
                        root.Add(u)
                    End If
                    u.Add(New XElement("found", New XAttribute("devision", r.GetInt32(1)), New XAttribute("found", r.GetInt32(2)), New XAttribute("zps", r.GetInt32(3)),
                                       New XAttribute("input", r.GetDouble(4).ToString(Globalization.CultureInfo.InvariantCulture)), New XAttribute("output", "0")))
                End While
            End Using
        End Using
        Return root
    End Function
End Module
