''' <summary>
''' Fetches a payroll calculation for one period and a list of users from a web engine over HTTP,
''' parses the XML reply and returns a CalculationResult tree: one Entry per child of the root
''' element, holding one FoundResult per child of that user element. Entry.GetSumm nets each
''' result's input minus output and rounds the total to two decimals, away from zero at the
''' midpoint; for example, input 100 with output 30 plus input 5.5 with output 0 gives 75.5.
''' </summary>
Module ZPCalculator

    Public Function DoZPCalculation(period As Integer, usersid As String) As CalculationResult
        Dim CalcResult As New CalculationResult With {.Period = period}


        Dim wc As New System.Net.WebClient() With {.Encoding = System.Text.Encoding.UTF8}
        Dim url As String = String.Format("http://corp.example/act/cabinet/zpengine/calculation.php?period={0}&users={1}", period, usersid)
        ' The engine's address comes from the setting PayrollServer when it is set (stubs/PayrollServer on this machine).
        Dim server As String = Configuration.ConfigurationManager.AppSettings("PayrollServer")
        ' When the setting is present, only the scheme and host change: PathAndQuery keeps the
        ' engine path and the period and users query, and trimming the trailing slash stops the
        ' path's leading slash from being doubled.
        If Not String.IsNullOrEmpty(server) Then url = server.TrimEnd("/"c) & New Uri(url).PathAndQuery

        ' Network or HTTP failures are raised by DownloadString and are not caught here.
        Dim result As String = wc.DownloadString(url)


        Dim d As New Xml.XmlDocument
        d.LoadXml(result)

        For Each el As Xml.XmlElement In d("root").ChildNodes
            ' The id text is converted implicitly to Integer, so a missing or non-numeric id
            ' throws, whereas Val below turns empty input or output into 0.
            Dim usr As Integer = el.GetAttribute("id")

            Dim userentry As New CalculationResult.Entry With {.User = usr}
            For Each subel As Xml.XmlElement In el.ChildNodes
                Dim founditem As New CalculationResult.Entry.FoundResult
                With founditem
                    If subel.GetAttribute("devision") <> "" Then .Devision = subel.GetAttribute("devision")
                    .Found = subel.GetAttribute("found")
                    .ZPS = subel.GetAttribute("zps")
                    .SumIn = Val(subel.GetAttribute("input"))
                    .SumOut = Val(subel.GetAttribute("output"))
                End With
                userentry.Results.Add(founditem)
            Next

            CalcResult.Results.Add(userentry)
        Next

        Return CalcResult
    End Function

    Public Class CalculationResult
        Public Property Period As Integer
        Public Property Results As New List(Of Entry)

        Public Class Entry
            Public Property User As Integer
            Public Property Results As New List(Of FoundResult)
            Public Function GetSumm() As Double
                Dim res As Double = 0

                For Each e As FoundResult In Results
                    res += e.SumIn - e.SumOut
                Next

                Return Math.Round(res, 2, MidpointRounding.AwayFromZero)
            End Function

            Public Class FoundResult
                Public Property Devision As Integer

                Public Property ZPS As Integer
                Public Property Found As Integer
                Public Property SumIn As Double
                Public Property SumOut As Double
            End Class

        End Class

    End Class

End Module
