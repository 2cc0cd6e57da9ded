Imports System.Xml
Imports soldaro.services

Public Class StoredPassword
    ''' <summary>
    ''' This fixed file sits in the per-user local application data folder, and PreparePath creates
    ''' its POS parent folder before any read or write.
    ''' </summary>
    Private c_path As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\POS\temp.dat"

    Public Property HaveStored As Boolean = False
    Public Property Login As String = ""
    Public Property Password As String = ""
    ''' <summary>
    ''' Login and password are stored as a small XML document, encrypted by Protect.Crypt with the
    ''' computer and user names, and the constructor decrypts it with that same pair.
    ''' </summary>
    Public Sub Save(ByVal login As String, ByVal password As String)
        PreparePath()

        Dim s As New XmlDocument
        s.LoadXml("<root />")
        Dim lg As XmlElement = s.CreateElement("login")
        lg.InnerText = login
        Dim ps As XmlElement = s.CreateElement("pass")
        ps.InnerText = password


        s("root").AppendChild(lg)
        s("root").AppendChild(ps)


        Dim is1 = s.OuterXml
        Dim is2 = Protect.Crypt(is1, SystemInformation.ComputerName, SystemInformation.UserName)

        System.IO.File.WriteAllText(c_path, is2)

    End Sub
    Private Sub PreparePath()
        If Not IO.Directory.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\POS") Then
            IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\POS")
        End If
    End Sub

    ''' <summary>
    ''' Any stored credentials are loaded here, and HaveStored becomes true only when both values
    ''' are non-empty. Read, decrypt and XML failures are swallowed, leaving HaveStored false.
    ''' </summary>
    Public Sub New()
        PreparePath()
        If System.IO.File.Exists(c_path) Then
            Try
                Dim ise = Protect.Decrypt(System.IO.File.ReadAllText(c_path), SystemInformation.ComputerName, SystemInformation.UserName)
                Dim s As New XmlDocument
                s.LoadXml(ise)

                Login = s("root")("login").InnerText
                Password = s("root")("pass").InnerText
                If Login <> "" And Password <> "" Then
                    HaveStored = True
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only the file is deleted; Login, Password and HaveStored already loaded into this instance
    ''' keep their values.
    ''' </summary>
    Friend Sub Remove()
        If System.IO.File.Exists(c_path) Then
            System.IO.File.Delete(c_path)
        End If
    End Sub
End Class
