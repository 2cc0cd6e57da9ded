Namespace soldaro.core
    ''' <summary>Kind of a money deal; ordinary deals are dtNormal.</summary>
    Public Enum DealType
        dtNormal = 0
    End Enum

    ''' <summary>Codes of the service goods that appraisal documents are sold as.</summary>
    Public Module Consts
        Public Const good_cocenca_report As Integer = 500007
        Public Const good_cocenca_dublikat As Integer = 500008
        Public Const good_cocenca_inshur As Integer = 500009
        Public Const good_cocenca_spravki As Integer = 500012
    End Module
End Namespace

Namespace soldaro.passwords
    ''' <summary>Scores a password from 0 to 100 by its length and the kinds of characters in it.</summary>
    Public Class PasswordStrength
        Private _password As String = ""

        Public Sub SetPassword(password As String)
            _password = If(password, "")
        End Sub

        Public Function GetPasswordScore() As Integer
            Dim p = _password
            If p = "" Then Return 0
            Dim kinds = {p.Any(AddressOf Char.IsLower), p.Any(AddressOf Char.IsUpper), p.Any(AddressOf Char.IsDigit),
                         p.Any(Function(c) Not Char.IsLetterOrDigit(c))}.Count(Function(b) b)
            Dim score = Math.Min(p.Length, 12) * 5 + (kinds - 1) * 15
            If p.Distinct().Count() <= 2 Then score \= 3
            Return Math.Max(0, Math.Min(100, score))
        End Function

        Public Function GetPasswordStrength() As String
            Dim s = GetPasswordScore()
            Return If(s >= 80, "Надёжный", If(s >= 60, "Средний", If(s > 0, "Слабый", "")))
        End Function
    End Class
End Namespace

Namespace soldaro.robot.command
    ''' <summary>Runs a command of the robot server (address from the appSettings key "soldaro.robot.server")
    ''' on XML data and returns its reply: "OK" or "ERROR: text".</summary>
    Public Class DirectCommand
        Public Function Run(command As String, data As String) As String
            Dim server = Configuration.ConfigurationManager.AppSettings("soldaro.robot.server")
            If String.IsNullOrEmpty(server) Then Throw New InvalidOperationException("Не задан адрес сервера команд (soldaro.robot.server)")
            Using wc As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                Return wc.UploadString(server.TrimEnd("/"c) & "/run?command=" & Uri.EscapeDataString(command), data)
            End Using
        End Function
    End Class
End Namespace

Namespace DevExpress.UserSkins.soldaro.vm
    ''' <summary>The product's own skin; Program.Main registers its assembly with the skin manager.</summary>
    Public Class vmskin
    End Class
End Namespace
