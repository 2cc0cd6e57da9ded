Imports System.Data.SqlClient

''' <summary>The card owner's name and phone, read from the shop's Clients table.</summary>
Public Class Clients
    Public ReadOnly Property ID As Integer
    Public ReadOnly Property Name As String = ""
    Public ReadOnly Property FullName As String = ""
    Public ReadOnly Property Phone As String = ""

    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        _ID = id
        ' The query runs even for id 0. When there is no row, the three texts stay empty.
        Dim r = Program.Session.QueryReader("SELECT clName, clFullName, clPhone FROM [Clients] WHERE clID = @p0", id)
        If r Is Nothing Then Return
        If r.Read Then
            _Name = If(TypeOf r("clName") Is DBNull, "", CStr(r("clName")))
            ' A missing full name falls back to the short name. Example: clName "Ivan" with a null
            ' clFullName gives FullName "Ivan".
            _FullName = If(TypeOf r("clFullName") Is DBNull, _Name, CStr(r("clFullName")))
            _Phone = If(TypeOf r("clPhone") Is DBNull, "", CStr(r("clPhone")))
        End If
        r.Close()
    End Sub
End Class
