''' <summary>
''' Text box for entering a string parameter value. SetValue must run before GetValue, because
''' GetValue reads the stored parameter's "novalue" setting.
''' </summary>
Public Class ParamTypeStringControl

    Private c_value As DataReportsParams

    Public Sub SetValue(ByVal p As DataReportsParams)
        c_value = p
        txtValue.MaxLength = p.GetEx("max", "100")
        Try
            ' A stored "NULL" shows as an empty box.
            If p.Last = "NULL" Then
                txtValue.Text = ""
            Else
                txtValue.Text = p.Last
            End If
        Catch ex As Exception
            'Ошибку игнорируем
        End Try
    End Sub

    Public Function GetValue() As String
        ' Empty text is refused unless "novalue" is True. Its default "False" makes a value
        ' required.
        If txtValue.Text = "" And CBool(c_value.GetEx("novalue", "False")) = False Then
            Throw New Exception("Значение параметра " & c_value.Title & " не может быть пустым")
        End If
        Return txtValue.Text
    End Function

End Class
