' Provides a WebClient variant whose string encoding is UTF-8 and whose requests use a settable
' timeout in milliseconds, defaulting to 60000.
Imports System.Net

Public Module Snapshots
    Public Sub Snapshot(ByVal camid As Int32, ByVal comment As String)
    End Sub

    Public Sub SnapshotAsync(ByVal camid As Int32, ByVal comment As String)
    End Sub

End Module

Public Class WebClientEx
    Inherits WebClient
    Public Property Timeout As Integer = 60000
    Public Sub New()
        Me.Encoding = System.Text.Encoding.UTF8
    End Sub
    ''' <summary>
    ''' Every request the base class creates passes through here, so a Timeout change applies to
    ''' later calls, not to requests already sent.
    ''' </summary>
    Protected Overrides Function GetWebRequest(address As System.Uri) As System.Net.WebRequest
        Dim result As System.Net.WebRequest = MyBase.GetWebRequest(address)
        result.Timeout = Me.Timeout
        Return result
    End Function
End Class
