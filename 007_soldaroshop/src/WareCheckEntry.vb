''' <summary>A line of a receipt check (WareCheckEntry row): a good expected or found in the check.</summary>
Public Class WareCheckEntry
    Public Property ID As Integer
    Public Property GUID As Guid = Guid.NewGuid()
    Public Property Document As Integer
    Public Property Code As Integer
    Public Property Name As String = ""
    Public Property Count As Double
    Public Property Devision As Integer = DevisionServices.CurrentDevision.ID

    ''' <summary>
    ''' With id 0 nothing is read, and the line is new until Save inserts it.
    ''' </summary>
    Public Sub New(id As Integer)
        Me.ID = id
        If id = 0 Then Return
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [WareCheckEntry] where wceID = " & id, False, Nothing)
        If r Is Nothing Then Return
        If r.Read Then
            ' GUID, document, code and count are read without a null check. Only the name and the
            ' division fall back to "" and 0.
            GUID = r("wceGUID") : Document = r("wceDocument") : Code = r("wceCode")
            Name = DatabaseServices.IsNull(r("wceName"), "") : Count = r("wceCount") : Devision = DatabaseServices.IsNull(r("wceDevision"), 0)
        End If
        r.Close()
    End Sub

    ''' <summary>Stores the line; the good's type may complete a new line from the check first.</summary>
    Public Function Save() As Boolean
        Dim v As New soldaro.services.SQL.classSQLCollection
        ' Only before the first insert: the good's definition from GoodData(Code) may complete the
        ' line, given the check loaded from Document. Code and Document must therefore be set
        ' before Save. The values are collected after this step, so its changes are stored.
        If ID = 0 Then
            Dim gt = New GoodData(Code).GetDefinition
            If gt IsNot Nothing Then gt.ParceNewWarecheckEntry(Me, New WareCheck(Document, Nothing))
        End If
        v.Add("wceGUID", GUID) : v.Add("wceDocument", Document) : v.Add("wceCode", Code)
        v.Add("wceName", Name) : v.Add("wceCount", Count) : v.Add("wceDevision", Devision)
        If ID = 0 Then
            ' The insert and "select @@identity" run in one batch, so the scalar is the new wceID.
            Dim nid = Program.Session.ExecuteScalar("INSERT INTO [WareCheckEntry] " & v.InsertData() & vbNewLine & "select @@identity", False, Nothing)
            ' On failure, False is returned and ID stays 0, so a later Save runs the definition
            ' step and the insert again.
            If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
            ID = CInt(nid)
            Return True
        End If
        Program.Session.Execute("UPDATE [WareCheckEntry] " & v.UpdateData() & " WHERE wceID = " & ID, False, Nothing)
        ' Success of the update is judged only by the session's last exception.
        Return Program.Session.LastException Is Nothing
    End Function
End Class
