Imports lordetra.ui
Imports soldaro.services

Public Class frmAutoColor
    ''' <summary>
    ''' Цвет автомобиля
    ''' </summary>
    Private c_col As AutoColors

    ''' <summary>
    ''' Признак того, что система в процессе загрузки
    ''' </summary>
    Private c_loading As Boolean = False

    ''' <summary>
    ''' Редактирование цвета
    ''' </summary>
    ''' <param name="c"></param>
    ''' <returns></returns>
    Public Function Edit(ByVal c As AutoColors) As Boolean
        ' The passed object is edited in place, and the result is True only after a successful
        ' save.
        c_col = c
        Dim oldColor As String = c.Color
        c_loading = True
        LoadInfo()
        If Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK Then Return True
        c.Color = oldColor
        Return False
    End Function

    ''' <summary>
    ''' Загрузка информации по объекту
    ''' </summary>
    Private Sub LoadInfo()
        'Загрузка марок
        Dim sr As SessionReader = Session.ExecuteReader("select * from AutoMarks order by amkTitle", False, Nothing)
        Dim m As AutoMarks

        While sr.Read
            m = New AutoMarks(sr)
            Me.cmbMarks.Items.Add(m)
            ' If no mark matches, nothing is selected and OK refuses to save until the user picks
            ' one.
            If m.ID = Me.c_col.Mark Then Me.cmbMarks.SelectedItem = m
        End While

        sr.Close()

        'Свойства цвета

        With c_col
            Me.txtTitle.Text = .Title
            Me.txtView.Text = .View
            Me.chkMetallic.Checked = .Metallic
            Me.colorView.EditValue = .GetColor
            Me.txtCode.Text = .Code

        End With
    End Sub

    Private Sub frmAutoColor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        c_loading = False
    End Sub

    ''' <summary>
    ''' Нажатие по кнопке ОК
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.cmbMarks.SelectedItem Is Nothing Then
            UI.Alert("Необходимо указать марку к которой принадлежит цвет", Nothing)
            Return
        End If

        With c_col
            ' SelectedItem is typed Object, so this ID lookup is late-bound.
            .Mark = Me.cmbMarks.SelectedItem.ID
            .Title = Me.txtTitle.Text
            .View = Me.txtView.Text
            .Metallic = Me.chkMetallic.Checked
            .Code = Me.txtCode.Text

            ' If the save fails, the dialog stays open, but the fields above are already written
            ' to c_col.
            If .Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                lordetra.ui.UI.Error("Не удалось сохранить цвет", Nothing)
            End If
        End With
    End Sub

    Private Sub colorView_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorView.EditValueChanged
        If c_loading Then Return

        If Me.colorView.EditValue Is Nothing Then
            Me.c_col.Color = ""
        Else
            ' The colour is written to c_col on every edit, not on OK; Edit restores it if the dialog is not confirmed.
            ' Example: orange gives "#FF8000", stored as "FF8000".
            c_col.Color = Mid(System.Drawing.ColorTranslator.ToHtml(Me.colorView.EditValue), 2)
        End If

    End Sub
End Class
