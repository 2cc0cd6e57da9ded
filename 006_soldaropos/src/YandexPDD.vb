' Calls the Yandex mail-for-domain admin API to create a mailbox on the configured domain or
' change its password. Each call gets a new WebClient from CreateClient that carries the token
' header. It posts domain, login and password as form values and parses the JSON reply into
' CreateAccountResult through a memory stream. A reply whose success field equals "error" goes to
' ParceError, which always throws, so each public method either returns normally or throws.
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Net.Mail
Imports System.Runtime.Serialization.Json
Imports System.Text

Public Class YandexPDD
    Private c_token As String = ""
    Private c_user As String = ""
    Private c_password As String = ""
    Private c_domain As String = ""

    Sub New(ByVal token As String, ByVal user As String, ByVal password As String, ByVal domain As String)
        c_token = token
        c_user = user
        c_password = password
        c_domain = domain
    End Sub
    ''' <summary>
    ''' Sets UTF-8 as the client encoding and adds the token as the PddToken header, which is the
    ''' header whose absence the API reports as no_auth.
    ''' </summary>
    Private Function CreateClient() As WebClient
        Dim WC As New WebClient()
        With WC
            .Encoding = Encoding.UTF8
            .Headers.Add("PddToken", c_token)
        End With
        Return WC
    End Function
    ''' <summary>
    ''' Wraps the raw reply bytes so that DataContractJsonSerializer, which reads from a stream, can
    ''' parse them.
    ''' </summary>
    Private Function ToStream(ByVal d As Byte()) As MemoryStream
        Return New MemoryStream(d)
    End Function
    ''' <summary>
    ''' Turns an API error code into an exception with a readable message. Only "occupied" sets
    ''' Source, so callers can tell a taken name from other failures by checking Source. Codes not
    ''' listed throw with the code in the message.
    ''' </summary>
    Private Sub ParceError(ByVal e As String)
        ' Every branch throws, so a call never returns normally.
        Select Case e
            Case "unknown"
                Throw New Exception("Произошел временный сбой или ошибка работы API (повторите запрос позже).") With {.Source = ""}
            Case "no_token", "no_domain", "no_ip"
                Throw New Exception("Не передан обязательный параметр (token, domain, ip).") With {.Source = ""}
            Case "bad_domain"
                Throw New Exception("Имя домена не указано или не соответствует RFC.") With {.Source = ""}
            Case "prohibited"
                Throw New Exception("Запрещенное имя домена") With {.Source = ""}
            Case "bad_token", "bad_login", "bad_passwd"
                Throw New Exception("Передан неверный ПДД-токен (логин, пароль)") With {.Source = ""}
            Case "no_auth"
                Throw New Exception("Не передан заголовок PddToken") With {.Source = ""}
            Case "not_allowed"
                Throw New Exception("Пользователю недоступна данная операция (он не является администратором этого домена).") With {.Source = ""}
            Case "blocked"
                Throw New Exception("Домен заблокирован (например, за спам и т.п.).") With {.Source = ""}
            Case "occupied"
                Throw New Exception("Имя уже используется.") With {.Source = "occupied"}
            Case "domain_limit_reached"
                Throw New Exception("Превышено допустимое количество подключенных доменов (50).") With {.Source = ""}
            Case "no_reply"
                Throw New Exception("Яндекс.Почта для домена не может установить соединение с сервером-источником для импорта.") With {.Source = ""}
            Case Else
                Throw New Exception("Ошибка API: " & e) With {.Source = ""}
        End Select
    End Sub
    Public Sub CreateAccount(ByVal login As String, ByVal passsword As String)
        Dim wc As WebClient = CreateClient()
        Dim parameters As New System.Collections.Specialized.NameValueCollection()
        With parameters
            .Add("domain", c_domain)
            .Add("login", login)
            .Add("password", passsword)
        End With
        ' UploadValues posts the form and returns the reply body, and an HTTP or network failure
        ' raises its own exception before any JSON is parsed.
        Dim r As MemoryStream = ToStream(wc.UploadValues(WebHosts.Map("https://pddimp.yandex.ru/api2/admin/email/add"), parameters))
        Dim s As New DataContractJsonSerializer(GetType(CreateAccountResult))
        Dim o As CreateAccountResult = s.ReadObject(r)
        s = Nothing
        r = Nothing
        ' Only the literal "error" throws. Any other value, including a missing field left as
        ' Nothing, counts as success.
        If o.success = "error" Then
            ParceError(o.error)
        End If
    End Sub
    Public Sub ChangePassword(ByVal login As String, ByVal passsword As String)
        Dim wc As WebClient = CreateClient()
        Dim parameters As New System.Collections.Specialized.NameValueCollection()
        With parameters
            .Add("domain", c_domain)
            .Add("login", login)
            .Add("password", passsword)
        End With
        ' Uses the same request shape as CreateAccount against the edit endpoint, and it parses
        ' the reply with the same result class because it needs only the success and error fields.
        Dim r As MemoryStream = ToStream(wc.UploadValues(WebHosts.Map("https://pddimp.yandex.ru/api2/admin/email/edit"), parameters))
        Dim s As New DataContractJsonSerializer(GetType(CreateAccountResult))
        Dim o As CreateAccountResult = s.ReadObject(r)
        s = Nothing
        r = Nothing
        If o.success = "error" Then
            ParceError(o.error)
        End If
    End Sub
    ''' <summary>
    ''' Field names match the JSON keys, since DataMember uses the member name by default, and error
    ''' is bracketed because Error is a VB keyword. Keys missing from the reply leave their fields
    ''' as Nothing.
    ''' </summary>
    <Runtime.Serialization.DataContractAttribute()> _
    Private Class CreateAccountResult
        <Runtime.Serialization.DataMemberAttribute()> Public domain As String
        <Runtime.Serialization.DataMemberAttribute()> Public login As String
        <Runtime.Serialization.DataMemberAttribute()> Public uid As String
        <Runtime.Serialization.DataMemberAttribute()> Public success As String
        <Runtime.Serialization.DataMemberAttribute()> Public [error] As String
    End Class
End Class
