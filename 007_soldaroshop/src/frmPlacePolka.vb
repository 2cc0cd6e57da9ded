' Dialog that adds a numbered shelf under a parent place. Create stores the parent and shows the
' form modally; OK rejects a number already used under that parent, inserts a row copying the
' parent's division and mode, and closes with OK only if the insert succeeds.
Imports soldaro.services
Imports lordetra.ui

Public Class frmPlacePolka

    Private c_parent As Places


    ''' <summary>
    ''' Returns True only when the OK handler closed the form with DialogResult.OK.
    ''' </summary>
    Public Function Create(ByVal p As Places) As Boolean
        Me.c_parent = p
        Return Me.ShowDialog(UI.PrimaryWindow) = DialogResult.OK
    End Function

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' Uniqueness is checked only among rows with the same parent.
        Dim iCount As Integer = CInt(Program.Session.ExecuteScalar("select count(*) from [dbo].[Places] where [plcTitle] = " & numNumber.Value & " and [plcParent] = " & Me.c_parent.ID))
        If iCount > 0 Then
            UI.Error("Полка с таким номером уже существует, используйте другой номер")
            Exit Sub
        End If

        Dim oSQL As New SQL.classSQLCollection

        With oSQL
            .Add("[plcDevision]", Me.c_parent.Devision)
            .Add("[plcTitle]", Me.numNumber.Value)
            .Add("[plcMode]", Me.c_parent.Mode)
            .Add("[plcParent]", Me.c_parent.ID)
        End With
        Program.Session.Execute("insert into [dbo].[Places] " & oSQL.InsertData)
        ' A failed Execute shows up in LastException rather than as a thrown exception, so the
        ' dialog stays open on error.
        If Not Program.Session.LastException Is Nothing Then
            UI.Error("Ошибка при создании полки: " & Program.Session.LastException.Message)
            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


End Class
