' Shows a combined, newest-first history of phone calls and SMS messages for one phone number in a
' grid. ShowByPhone cleans the number and stores it in c_phone. BuildData then reads matching rows
' from the call-record and SMS tables through Program.Session, wraps each row in a PhoneCall or
' SMS object, sorts them all by date and hands them to Draw. Draw rebuilds the grid rows, choosing
' labels and colours by item type. The refresh button reruns the same queries for the stored
' number.
Imports soldaro.services

Public Class frmCommunications

#Region "Helper classes"

    ''' <summary>
    ''' Holds one call-record row. Only the reader's current row is copied, so the reader must
    ''' already be positioned by Read.
    ''' </summary>
    Private Class PhoneCall
        Public ID As Integer
        Public GUID As Guid
        Public FromNum As String
        Public Dest As String
        Public [Date] As Date
        Public Duration As TimeSpan
        Public Inbound As Boolean
        Public HaveRec As Boolean

        Public Sub New(ByVal sqlRead As SessionReader)
            ID = sqlRead("recID")
            GUID = sqlRead("recGUID")
            FromNum = sqlRead("recFrom")
            Dest = sqlRead("recTo")
            [Date] = sqlRead("recStart")
            Duration = sqlRead("recDuration")
            ' The recOutside column decides the direction label that Draw shows for a call.
            Inbound = sqlRead("recOutside")
            HaveRec = sqlRead("recHaveRecord")
        End Sub
    End Class

    Private Class SMS
        Public ID As Integer
        Public GUID As Guid
        Public FromNum As String
        Public Dest As String
        Public [Date] As Date
        Public Message As String
        Public Cost As Double
        Public Parts As Integer
        Public Status As String
        Public Author As String
        Public AuthorUID As String
        Public OK As Boolean

        Public Sub New(ByVal sqlRead As SessionReader)
            ID = sqlRead("smsID")
            GUID = sqlRead("smsGUID")
            FromNum = sqlRead("smsSource")
            Dest = sqlRead("smsDestination")
            [Date] = sqlRead("smsDate")
            Message = sqlRead("smsMessage")
            Cost = sqlRead("smsCost")
            Parts = sqlRead("smsParts")
            Status = sqlRead("smsStatus")
            ' Only the two author columns are checked for DBNull; the other fields are read
            ' directly and assume non-null values.
            If Not IsDBNull(sqlRead("smsAuthor")) Then Author = sqlRead("smsAuthor")
            If Not IsDBNull(sqlRead("smsAuthorUID")) Then AuthorUID = sqlRead("smsAuthorUID")
            OK = sqlRead("smsOK")
        End Sub
    End Class
#End Region

    ''' <summary>
    ''' Cleaned number shared by the queries in BuildData and by the SMS direction test in Draw. It
    ''' stays empty until ShowByPhone is called.
    ''' </summary>
    Private c_phone As String = ""

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

    End Sub

    Public Sub ShowByPhone(phone As String)
        c_phone = soldaro.services.SMS.ClearNumber(phone)
        BuildData()
    End Sub

    Private Sub BuildData()
        Dim res As New Collection
        Dim sql As String
        Dim reader As SessionReader
        ' Single quotes are doubled so the number can sit inside the quoted SQL literals below.
        Dim phone As String = Replace(c_phone, "'", "''")

        ' The pattern has no wildcards added, so it matches numbers equal to the cleaned value
        ' unless that value itself contains LIKE wildcard characters.
        sql = String.Format("select * from phonebase.dbo.Records r where r.recFrom like '{0}' or r.recTo like '{0}'", phone)
        reader = Program.Session.ExecuteReader(sql, False, Nothing)
        While reader.Read
            res.Add(New PhoneCall(reader))
        End While
        reader.Close()

        sql = String.Format("select * from phonebase.dbo.SMS r where r.[smsSource] like '{0}' or r.[smsDestination] like '{0}'", phone)
        reader = Program.Session.ExecuteReader(sql, False, Nothing)
        While reader.Read
            res.Add(New SMS(reader))
        End While
        reader.Close()

        ' Calls and SMS share one untyped collection and are sorted by their common Date field
        ' through late binding, newest first.
        Dim temp = (From x In res Order By x.Date Descending)
        Dim result As New Collection
        For Each i In temp
            result.Add(i)
        Next
        temp = Nothing
        res = Nothing

        Draw(result)
    End Sub

    Private Sub Draw(res As Collection)
        grdHistory.BeginInit()

        grdHistory.DataRows.Clear()

        For Each item In res
            Dim r As Xceed.Grid.DataRow = grdHistory.DataRows.AddNew
            ' The source object is kept on the row so the whole record stays reachable from the
            ' grid.
            r.Tag = item
            If (TypeOf item Is PhoneCall) Then
                Dim tcall As PhoneCall = item
                r.Cells("itmTime").Value = tcall.Date
                r.Cells("itmType").Value = "Звонок"
                If tcall.Inbound Then
                    r.Cells("itmDirection").Value = "Входящий"
                Else
                    r.Cells("itmDirection").Value = "Исходящий"
                End If
                r.Cells("itmSource").Value = tcall.FromNum
                r.Cells("itmDest").Value = tcall.Dest
                If tcall.Duration.TotalSeconds > 0 Then
                    ' Sets the duration as the time of day on a fixed date so the cell can show it
                    ' as a clock value; for example, 00:02:35 becomes 00:02:35 on that day.
                    r.Cells("itmDuration").Value = CDate("01.01.1900 " + tcall.Duration.ToString())
                Else
                    ' A zero duration is treated as an unanswered call: "Пропущен" if inbound,
                    ' otherwise "Не доступен".
                    If tcall.Inbound Then
                        r.Cells("itmStatus").Value = "Пропущен"
                    Else
                        r.Cells("itmStatus").Value = "Не доступен"
                    End If
                    r.Cells("itmStatus").ForeColor = Color.OrangeRed
                End If
            ElseIf (TypeOf item Is SMS) Then
                Dim tsms As SMS = item
                r.Cells("itmTime").Value = tsms.Date
                r.Cells("itmType").Value = "SMS"
                ' An SMS sent to the shown number counts as outgoing; anything else counts as
                ' incoming.
                If tsms.Dest = c_phone Then
                    r.Cells("itmDirection").Value = "Исходящий"
                Else
                    r.Cells("itmDirection").Value = "Входящий"
                End If
                r.Cells("itmSource").Value = tsms.FromNum
                r.Cells("itmDest").Value = tsms.Dest
                With r.Cells("itmStatus")
                    .Value = tsms.Status
                    If Not tsms.OK Then
                        .ForeColor = Color.OrangeRed
                    End If
                End With
                r.Cells("itmCost").Value = tsms.Cost
                r.Cells("itmMessage").Value = tsms.Message
                ' A null Author is Nothing, which VB treats as equal to "", so the manager lookup
                ' by UID runs. If neither value gives a name, the author cell stays empty.
                If tsms.Author <> "" Then
                    r.Cells("itmAuthor").Value = tsms.Author
                ElseIf tsms.AuthorUID <> "" Then
                    If ManagersService.Managers.Contains(tsms.AuthorUID) Then
                        Dim theMan As Manager = ManagersService.Managers(tsms.AuthorUID)
                        r.Cells("itmAuthor").Value = theMan.Name
                    End If
                End If
            End If
            r.EndEdit()
            r = Nothing
        Next
        grdHistory.EndInit()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        BuildData()
    End Sub
End Class
