''' <summary>
''' Writes change-history records and shows them for an object. HistoryEventSQL builds an insert
''' into the History table from the link, type, mark, division and description. HistoryEvent runs
''' that statement through the shared Program.Session and reports success. ShowHistory opens a modal
''' history window for a given object id.
''' </summary>
Public Module HistoryActions
    ''' <summary>
    ''' Several names share a value: mNone, none, normal and Info are all stored as 0, so a stored
    ''' mark cannot tell them apart.
    ''' </summary>
    Public Enum HistoryMarks
        mNone = 0
        mWarning = 1
        mDanger = 2
        none = 0
        normal = 0
        warning = 1
        cancel = 2
        Manual = 3
        Project_Set = 4
        Info = 0
    End Enum
    Public Const workcountchanged As Integer = 254

    Public Function HistoryEvent(link As Guid, typeid As Integer, mark As HistoryMarks, devision As Integer, description As String) As Boolean
        Program.Session.Execute(HistoryEventSQL(link, typeid, mark, devision, description), False, Nothing)
        ' Success is judged only by whether the session recorded an exception during Execute.
        Return Program.Session.LastException Is Nothing
    End Function

    Public Function HistoryEventSQL(link As Guid, typeid As Integer, mark As HistoryMarks, devision As Integer, description As String) As String
        Dim sql As New soldaro.services.SQL.classSQLCollection
        With sql
            .Add("[histLink]", link, False)
            .Add("[histType]", typeid, False)
            .Add("[histMark]", CType(mark, Integer), False)
            .Add("[histDevision]", devision, False)
            ' Only the first 1000 characters are stored, so a 1500-character description loses its
            ' last 500. Shorter text passes through unchanged.
            .Add("[histDescription]", Mid(description, 1, 1000), False)
        End With
        Return "insert into [dbo].[History]" & sql.InsertData()
    End Function

    Public Sub ShowHistory(objectid As Guid, Optional title As String = "История изменений")
        Dim frm As New frmHistoryEntry
        frm.Text = title
        frm.CtrlHistory1.setObject(objectid)
        frm.CtrlHistory1.LoadHistory()
        frm.ShowDialog(Program.PrimaryWindow)
        ' Forms shown with ShowDialog are not disposed when closed, so the form is released here.
        frm.Dispose()
    End Sub
End Module
