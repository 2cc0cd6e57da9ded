' What the fixtures share to reach a form's own controls and to answer its modal dialogs.
Module FormAccess
    ''' <summary>A designer field of the target (the WithEvents backing field "_" & name).</summary>
    Function Field(Of T)(target As Object, name As String) As T
        Return CType(target.GetType.GetField("_" & name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(target), T)
    End Function

    ''' <summary>Runs act on the open modal dialog of type T while the caller's ShowDialog waits; an error is kept in errors and closes it.</summary>
    Sub OnDialog(Of T As Form)(act As Action(Of T), Optional errors As List(Of Exception) = Nothing)
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Modal)
                                If f Is Nothing Then Return
                                tm.Stop()
                                Try
                                    act(f)
                                Catch ex As Exception
                                    errors?.Add(ex)
                                    f.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub
End Module
