Imports System.IO
Imports System.Net

Namespace soldaro.store
    ''' <summary>A file kept on the store server.</summary>
    Public Class File
        Public Enum FGUIDType
            Authority = 6
        End Enum

        Public ReadOnly Property ID As Integer
        Public ReadOnly Property Name As String

        Friend Sub New(id As Integer, name As String)
            Me.ID = id
            Me.Name = name
        End Sub

        Public Function GetData() As Byte()
            Return FileContainer.Request($"FileGet.php?id={ID}")
        End Function

        ''' <summary>Copies the file to a temporary folder and opens it with its program.</summary>
        Public Sub Open()
            Dim dir = Path.Combine(Path.GetTempPath(), "soldaro.store", ID.ToString())
            Directory.CreateDirectory(dir)
            Dim f = Path.Combine(dir, Name)
            IO.File.WriteAllBytes(f, GetData())
            Process.Start(f)
        End Sub
    End Class

    ''' <summary>The files of one object (its GUID) and one file type on the store server.</summary>
    Public Class FileContainer
        Public Enum FileTypes
            Callback = 12
        End Enum

        Public Enum ConfirmedFileType
            ReglamentDocument = 13
        End Enum

        ''' <summary>Base address of the store server, from the appSettings key "soldaro.store.server".</summary>
        Public Shared Property Server As String = System.Configuration.ConfigurationManager.AppSettings("soldaro.store.server")

        Public ReadOnly Property Owner As Guid
        Public ReadOnly Property Type As Integer
        Public ReadOnly Property Files As New List(Of File)
        ''' <summary>Why the last reading of the file list failed, or Nothing.</summary>
        Public Property LastError As Exception

        Public Sub New(owner As Guid, type As Integer)
            Me.Owner = owner
            Me.Type = type
            Refresh()
        End Sub

        Friend Shared Function Request(path As String, Optional upload As Byte() = Nothing) As Byte()
            If String.IsNullOrEmpty(Server) Then Throw New InvalidOperationException("Не задан адрес файлового хранилища (soldaro.store.server)")
            Using wc As New WebClient
                Dim url = Server.TrimEnd("/"c) & "/store/" & path
                Return If(upload Is Nothing, wc.DownloadData(url), wc.UploadData(url, upload))
            End Using
        End Function

        ''' <summary>Reads the file list again from the server.</summary>
        Public Sub Refresh()
            Files.Clear()
            LastError = Nothing
            Try
                For Each l In Text.Encoding.UTF8.GetString(Request($"list?guid={Owner}&type={Type}")).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim p = l.Split({vbTab}, 2, StringSplitOptions.None)
                    Files.Add(New File(CInt(p(0)), p(1)))
                Next
            Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is InvalidOperationException
                LastError = ex
            End Try
        End Sub

        Public Function Add(name As String, data As Byte()) As File
            Dim f As New File(CInt(Text.Encoding.UTF8.GetString(Request($"put?guid={Owner}&type={Type}&name={Uri.EscapeDataString(name)}", data))), name)
            Files.Add(f)
            Return f
        End Function

        Public Function Add(fileName As String) As File
            Return Add(Path.GetFileName(fileName), IO.File.ReadAllBytes(fileName))
        End Function

        Public Sub Remove(f As File)
            Request($"delete?id={f.ID}")
            Files.Remove(f)
        End Sub

        ''' <summary>Shows the files in a window where they can be added, opened, saved and deleted.</summary>
        Public Sub Open()
            ShowDialog(False)
        End Sub

        ''' <summary>Shows the files in a window where they can only be opened and saved.</summary>
        Public Sub OpenReadOnly()
            ShowDialog(True)
        End Sub

        Private Sub ShowDialog(readOnly_ As Boolean)
            Using f As New Form With {.Text = "Файлы", .Size = New Size(520, 380), .StartPosition = FormStartPosition.CenterParent,
                                      .ShowInTaskbar = False, .MinimizeBox = False}
                Dim c As New StoreContainerControl With {.Dock = DockStyle.Fill, .ReadOnly = readOnly_, .AllowDrop = True}
                f.Controls.Add(c)
                c.LoadContainer(Me)
                f.ShowDialog(Form.ActiveForm)
            End Using
            Refresh()
        End Sub
    End Class
End Namespace
