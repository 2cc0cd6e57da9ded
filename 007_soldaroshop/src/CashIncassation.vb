Imports System.Xml
Imports System.Data.SqlClient

''' <summary>A cash collection bag (CashIncassation row): the operations it takes, its sum and its acceptance.</summary>
Public Class CashIncassation
    ''' <summary>
    ''' True only for a bag created with id 0; Save clears it after the insert returns an id.
    ''' </summary>
    Private c_IsNew As Boolean
    Public Property ID As Integer
    Public Property CreateDate As Date = Now
    ''' <summary>
    ''' New bags take their author and division from the current session when they are constructed.
    ''' </summary>
    Public Property Author As String = Program.Session.CurrentLogin.Login
    Public Property Devision As Integer = DevisionServices.CurrentDevision.ID
    Public Property Summ As Double
    Public Property SafeID As String = ""
    ''' <summary>
    ''' The default Date value stands for "not accepted yet"; SaveSQL writes it as a null.
    ''' </summary>
    Public Property Applyed As Date = Nothing
    Public Property Applyer As String
    Public Property ApplySumm As Double
    Public Property Ex As New XmlDocument

    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        Ex.LoadXml("<data />")
        If id = 0 Then c_IsNew = True : Return
        Dim r As SessionReader = Program.Session.ExecuteReader("select * from [CashIncassation] where incID = " & id, False, connection)
        If r Is Nothing Then Return
        If r.Read Then
            ' Maps a database null to the given default, so missing columns keep safe starting
            ' values.
            Dim n = Function(c As String, d As Object) DatabaseServices.IsNull(r(c), d)
            Me.ID = r("incID") : CreateDate = r("incCreateDate") : Author = n("incAuthor", "") : Devision = n("incDevision", 0)
            Summ = n("incSumm", 0) : SafeID = n("incSafeID", "") : Applyed = n("incApplyed", Nothing)
            Applyer = n("incApplyer", Nothing) : ApplySumm = n("incApplySumm", 0)
            ' A null extra-data column falls back to an empty data element.
            Ex.LoadXml(n("incEx", "<data />"))
        End If
        r.Close()
    End Sub

    Public Function SaveSQL() As String
        Dim v As New soldaro.services.SQL.classSQLCollection
        v.Add("incCreateDate", CreateDate) : v.Add("incAuthor", Author) : v.Add("incDevision", Devision)
        ' Sums are rounded to two decimals before storing, so 1234.567 is saved as 1234.57.
        v.Add("incSumm", Math.Round(Summ, 2)) : v.Add("incSafeID", SafeID)
        ' An unset acceptance date is passed as Nothing instead of the minimum date.
        v.Add("incApplyed", If(Applyed = Nothing, Nothing, CObj(Applyed))) : v.Add("incApplyer", Applyer)
        v.Add("incApplySumm", Math.Round(ApplySumm, 2)) : v.Add("incEx", Ex.InnerXml)
        ' Only the statement text is built here; Save runs it and, for an insert, appends the id
        ' query.
        If c_IsNew Then Return "INSERT INTO [CashIncassation] " & v.InsertData()
        Return "UPDATE [CashIncassation] " & v.UpdateData() & " WHERE incID = " & ID
    End Function

    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        If c_IsNew Then
            ' The insert and "select @@identity" run in one batch to fetch the new id; any
            ' exception or empty result returns False and the bag stays new.
            Dim nid = Program.Session.ExecuteScalar(SaveSQL() & vbNewLine & "select @@identity", False, connection)
            If Program.Session.LastException IsNot Nothing OrElse nid Is Nothing OrElse IsDBNull(nid) Then Return False
            ID = CInt(nid) : c_IsNew = False
            Return True
        End If
        ' Updates go through the optional connection as well, and success is judged only by the
        ' session's last exception.
        Program.Session.Execute(SaveSQL(), False, connection)
        Return Program.Session.LastException Is Nothing
    End Function
End Class
