Imports System.Xml
Imports System.Text
Imports soldaro.services

Public Class ctrlUsers
    ''' <summary>
    ''' This is set once AddReader has added the card-reader tile, and RenderItems then reserves 80
    ''' more pixels for it when centring.
    ''' </summary>
    Private c_havereader As Boolean = False
    Private c_items As Collection
    Public Sub AddReader()
        ' The reader tile is added at most once, at the next free position, and then every tile is
        ' recentred.
        If c_havereader Then Return
        c_havereader = True
        Dim myElement As New LogonUser
        myElement.Width = 70
        myElement.Height = 70
        myElement.SetImage(Global.soldaro.pos.My.Resources.Resources.rfid_ava)

        myElement.Left = c_lastpos
        ' It is shifted down by a quarter of its height so it lines up with the smaller user tiles
        ' rather than the enlarged first one.
        myElement.Top = myElement.Height * 0.5 / 2

        myElement.SetTip("Для авторизации по карте, поднесите ее к считывателю.")
        myElement.Cursor = Cursors.Default

        Me.Controls.Add(myElement)
        Rearrange()
    End Sub
    ''' <summary>
    ''' All child controls are centred as one row by summing their widths plus 10-pixel gaps and
    ''' starting at half the width minus half that total. For example, two 70-wide tiles total 150,
    ''' so in a 400-wide control they sit at 125 and 205.
    ''' </summary>
    Private Sub Rearrange()
        Dim acc = 0
        Dim marg = 10
        Dim rst As Integer
        For i = 0 To Controls.Count - 1
            If i > 0 Then
                acc += marg
            End If
            acc += Controls(i).Width
        Next
        rst = Me.Width / 2 - acc / 2

        For i = 0 To Controls.Count - 1
            Controls(i).Left = rst
            rst += Controls(i).Width + marg
        Next

    End Sub
    ''' <summary>
    ''' Each entry is parsed from one XML element. The id, login, name and photo children must all
    ''' exist and id must convert to Integer, or the constructor throws.
    ''' </summary>
    Public Class UserData
        Public id As Integer
        Public login As String
        Public name As String
        Public photo As String

        Public Sub New(ByVal el As XmlElement)
            id = el("id").InnerText
            login = el("login").InnerText
            name = el("name").InnerText
            photo = el("photo").InnerText
        End Sub
    End Class
    ''' <summary>
    ''' This is re-raised from each user tile's LogonTo and carries that tile's UserData.
    ''' </summary>
    Public Event LogonTo(ByVal l As UserData)
    Private Sub RenderItems()
        Controls.Clear()
        SuspendLayout()

        ' The start x centres the row: the first tile is 105 wide, each further tile adds 70 plus
        ' a 10 gap, and the reader adds 80. With three users and no reader the total is 265, so in
        ' a 400-wide control the row starts at 68.
        c_lastpos = Me.Width / 2 - (((c_items.Count - 1) * 80 + 105) + If(c_havereader, 80, 0)) / 2

        Dim first = True
        For Each t As UserData In c_items
            Dim element As New LogonUser
            element.Width = 70
            element.Height = 70
            If first Then
                first = False
                ' The first user is enlarged to 105 by 105 and stays at the top, while the others
                ' are moved down by a quarter of their height.
                element.Width *= 1.5
                element.Height *= 1.5
            Else
                element.Top = element.Height * 0.5 / 2

            End If

            element.User = t
            element.Left = c_lastpos
            c_lastpos += element.Width + 10

            Controls.Add(element)
            AddHandler element.LogonTo, Sub(l) RaiseEvent LogonTo(l)
        Next
        ResumeLayout()
    End Sub
    Private c_lastpos As Integer = 0
    Public Sub Init()
        ' Tiles appear only after a successful background load. Calling this again while a load is
        ' still running makes RunWorkerAsync throw.
        loadmembers.RunWorkerAsync()
    End Sub
    Private Sub LogonRequest(ByVal u As UserData)

    End Sub
    ''' <summary>
    ''' The list is downloaded with a 5-second timeout, and each non-empty response is kept as a
    ''' gzip-compressed backup. If the download fails, that backup is used instead, or an exception
    ''' is thrown when none exists.
    ''' </summary>
    Private Sub LoadData()
        Dim wc As New WebClientEx
        wc.Encoding = Encoding.UTF8
        wc.Timeout = 5000

        Dim content = ""

        Dim bcpath As String = System.AppDomain.CurrentDomain.BaseDirectory + "userbackup.xml"
        Try
            Dim src As String = WebHosts.Map("http://corp.example/pos/config/userlist.php?comp=") +
                 GlobalAutentification.CompName.ToLower + "&user=" + SystemInformation.UserName.ToLower +
                 (If(My.Computer.Keyboard.CtrlKeyDown, "&scope=all", ""))
            content = wc.DownloadString(src)

            If content <> "" Then
                Try
                    ' A failure to write the backup is ignored, so the fresh list is still used.
                    System.IO.File.WriteAllText(bcpath, GZip.CompressData(content), Encoding.Default)
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
            If IO.File.Exists(bcpath) Then
                content = GZip.DecompressData(System.IO.File.ReadAllText(bcpath, Encoding.Default))
            Else
                Throw New Exception("Список пользователей не доступен")
            End If
        End Try

        Dim doc As New XmlDocument
        doc.LoadXml(content)

        ' The list is rebuilt from scratch, and every child of root must be an element that
        ' UserData can read, or the load fails.
        c_items = New Collection
        For Each n As XmlElement In doc("root").ChildNodes
            Dim d As New UserData(n)
            c_items.Add(d)
        Next
    End Sub

    Private Sub loadmembers_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles loadmembers.DoWork
        LoadData()
    End Sub

    Private Sub loadmembers_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles loadmembers.RunWorkerCompleted
        ' A failed load renders nothing and shows no message.
        If e.Error Is Nothing Then RenderItems()
    End Sub
End Class
