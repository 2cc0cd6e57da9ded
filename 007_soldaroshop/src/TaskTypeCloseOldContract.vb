' Task type 1, whose tasks are handled through an editor form. Edit reuses an open
' frmTaskTypeCloseOldContract for the same task, or else marks the current user's unstarted link
' rows as started and opens a new form. Complete and RunInWork always throw, and ShowResult keeps
' the base behaviour.
Imports soldaro.tasks.ext

Public Class TaskTypeCloseOldContract
    Inherits TaskType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Контроль старых договоров"
        End Get
    End Property

    Public Overrides Function Complete(ByVal tl As TasksLinks) As Boolean
        Throw New Exception("Не допустимая операция")

    End Function

    Public Overrides Sub Edit(ByVal task As soldaro.tasks.ext.Tasks)
        ' Open forms are scanned first so that one task never gets two editor windows; an existing
        ' window is activated and the method returns before any database update.
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmTaskTypeCloseOldContract Then
                If CType(f, frmTaskTypeCloseOldContract).Task.ID = task.ID Then
                    f.Activate()
                    Exit Sub
                End If
            End If
        Next
        ' Stamps this user's link rows for the task as started and changed now. The tslStart is
        ' null filter means later opens leave the first start time as it was, and rows are matched
        ' by the server login name.
        Program.Session.Execute(String.Format("update [dbo].[TasksLinks] set [tslStart] = getdate(), [tslChanged] = getdate() where [tslParent] = {0} and [tslManager] = suser_sname() and [tslStart] is null", task.ID), False, Nothing)
        Dim f1 As New frmTaskTypeCloseOldContract
        f1.Edit(task)
    End Sub

    Public Overrides Function RunInWork(ByVal t As soldaro.tasks.ext.Tasks) As Boolean
        Throw New Exception("Не допустимая операция")

    End Function

    Public Overrides Sub ShowResult(ByVal tl As TasksLinks)
        MyBase.ShowResult(tl)
    End Sub

End Class
