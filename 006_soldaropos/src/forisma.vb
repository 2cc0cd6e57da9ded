' Shows a quote from a web service in lblMemo and fades it in and out in a loop. Start clears the
' label and begins an asynchronous download, and the completion handler passes the XML to SetData,
' which fills the label and starts the fade timer. The fade timer brightens the text to 255, the
' hold timer waits, and the text then fades back to 24, which triggers the next fetch. Stop sets
' c_stopped so that a pending result is dropped, and it resets the color.
Imports System.Net
Imports System.Text
Imports System.Xml

Public Class forisma

    Dim c_urls As New Uri("http://api.forismatic.com/api/1.0/?method=getQuote&key=78945448&format=xml&lang=ru")
    Dim WithEvents c_wc As New WebClient() With {.Encoding = Encoding.UTF8}

    Private WithEvents c_timer As New Timer() With {.Interval = 5000}
    Private WithEvents c_showcolor As New Timer() With {.Interval = 40}

    ''' <summary>
    ''' Gray level used for red, green and blue, kept between 24 and 255; c_offset is the step per
    ''' 40 ms tick, +10 to brighten and -10 to dim.
    ''' </summary>
    Private c_currentcolor As Integer = 24
    Private c_offset As Integer = 10
    Private c_stopped As Boolean = False
    Public Sub RefreshMemo()
        c_stopped = False
        ' While a download is pending, its result will start the fade, so no second request is
        ' made.
        If c_wc.IsBusy = True Then Exit Sub
        c_wc.DownloadStringAsync(c_urls)
    End Sub
    Public Sub Start()
        Me.lblMemo.Text = ""
        RefreshMemo()
    End Sub
    Public Sub [Stop]()
        c_stopped = True
        Me.lblMemo.Text = ""
        c_showcolor.Stop()
        c_currentcolor = 24
        c_offset = 10
        lblMemo.ForeColor = Color.FromArgb(255, c_currentcolor, c_currentcolor, c_currentcolor)
        c_timer.Stop()
    End Sub

    Private Sub c_showcolor_Tick(sender As Object, e As EventArgs) Handles c_showcolor.Tick
        c_currentcolor += c_offset

        ' Reaching 24 or below ends a fade-out; for example, 34 - 10 = 24 stops the timer and
        ' fetches the next quote.
        If c_currentcolor > 24 Then
        Else
            c_currentcolor = 24
            c_offset = 10
            c_showcolor.Stop()
            RefreshMemo()
        End If
        If c_currentcolor < 255 Then
        Else
            c_currentcolor = 255
            c_offset = -10
            c_showcolor.Stop()
            ' The hold lasts 70 ms per character, with at least 7000 ms; a 200-character quote
            ' gives 14000 ms.
            c_timer.Interval = Math.Max(lblMemo.Text.Length * 70, 7000)
            c_timer.Start()

        End If

        lblMemo.ForeColor = Color.FromArgb(180, c_currentcolor, c_currentcolor, c_currentcolor)
    End Sub
    Private Delegate Sub SetDataCallback(ByVal txt As String)
    Private Sub SetData(ByVal txt As String)
        ' WebClient events can arrive off the UI thread, so the call is re-run on the form's
        ' thread before the label is touched.
        If Me.InvokeRequired Then
            Dim d As New SetDataCallback(AddressOf SetData)
            Me.Invoke(d, New Object() {(txt)})
        Else
            Dim xdoc As New XmlDocument()
            xdoc.XmlResolver = Nothing

            Try
                xdoc.LoadXml(txt)
            Catch ex As Exception
                Return
            End Try
            Dim author As String = xdoc("forismatic")("quote")("quoteAuthor").InnerText
            ' "/ " is added only when an author is present.
            If author <> "" Then
                author = "/ " + author
            End If
            lblMemo.Text = xdoc("forismatic")("quote")("quoteText").InnerText + author
            c_showcolor.Start()

        End If
    End Sub

    Private Sub c_timer_Tick(sender As Object, e As EventArgs) Handles c_timer.Tick
        ' Stopped so the hold fires once; the fade resumes with the -10 step set at the peak.
        c_timer.Stop()
        c_showcolor.Start()
    End Sub

    Private Sub c_wc_DownloadStringCompleted(sender As Object, e As DownloadStringCompletedEventArgs) Handles c_wc.DownloadStringCompleted
        ' On an error, a cancel, a Stop or bad XML, no fade starts and no next fetch is made until
        ' RefreshMemo or Start is called again.
        If Not e.Cancelled And e.Error Is Nothing And Not c_stopped Then
            SetData(e.Result)
        End If

    End Sub

    Private Sub forismatic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMemo.ForeColor = Color.FromArgb(255, c_currentcolor, c_currentcolor, c_currentcolor)
    End Sub
End Class
