' Dialog that edits a folder's title. Edit copies the title into the text box and shows the form
' modally, and the OK handler validates the input, saves through the folder and closes the form
' only when the save succeeded.
#Region " Imports "
Imports soldaro.services
Imports soldaro.services.Localization
Imports lordetra.ui
#End Region
Public Class frmMaterialFolder
#Region " Private variables "
    ''' <summary>
    ''' Folder passed to Edit; the OK handler writes the new title to it and saves it.
    ''' </summary>
    Private c_folder As MaterialFolders
#End Region
#Region " Private Sub New "
    Public Sub New()
        MyBase.New()

        '    This call is required by the Windows Form Designer.
        InitializeComponent()

        '    Add any initialization after the InitializeComponent() call
    End Sub
#End Region
#Region " friend function Edit "
    Public Function Edit(ByVal mf As MaterialFolders) As Boolean
        c_folder = mf
        TextServices.AddTextServices(txtTitle)

        With c_folder
            txtTitle.Text = .Title
        End With

        ' Returns True only when btnOK has set DialogResult to OK after a successful Save.
        Return (Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK)
    End Function
#End Region
#Region " Control events routines "
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Checked after trimming, so whitespace-only input and "   ab" are rejected.
        If (txtTitle.Text.Trim.Length < 5) Then
            lordetra.ui.UI.Warning("Укажите наименование группы")
            Return
        End If

        With c_folder
            .Title = txtTitle.Text.Trim

            ' On failure the dialog stays open with the entered title, so the user can retry.
            If (.Save()) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                UI.Error(Program.Session.LastException)
            End If
        End With

    End Sub
#End Region
End Class
