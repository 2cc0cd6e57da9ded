Imports soldaro.services.SQL

''' <summary>
''' A recommendation given to the client in a work order ([WorkNaryadRecomends]); Type 1 with Link
''' = the order's GUID is the next-maintenance reminder made on closing a TO order.
''' </summary>
Public Class WorkNaryadRecomends
    ''' <summary>Display names of wrcPriority.</summary>
    Public Shared ReadOnly RecomendLevel As String() = {"Рекомендация", "Важно", "Критично"}
    ''' <summary>Display names of wrcClientAnswer.</summary>
    Public Shared ReadOnly ClientFeedbacks As String() = {"Нет ответа", "Согласен", "Отказался", "Обдумывает"}

    Public ReadOnly Property ID As Integer
    Public Property Naryad As Integer
    Public Property Car As Integer
    Public Property Type As Integer
    Public Property Link As Guid
    Public Property Priority As Integer
    Public Property Memo As String = ""
    Public Property Price As Double
    Public Property ClientAnswer As Integer
    Public Property NotifyClient As Date

    ''' <summary>
    ''' Id 0 keeps the defaults: an empty Link, Price 0 and an unset NotifyClient. Only wrcLink and
    ''' wrcPrice may be NULL among the columns read without D.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then Return
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[WorkNaryadRecomends] where [wrcID] = @p0", id)
        If r.Read Then
            _ID = r("wrcID") : Naryad = r("wrcNaryad") : Car = r("wrcCar") : Type = r("wrcType") : Priority = r("wrcPriority")
            Memo = r("wrcMemo") : ClientAnswer = r("wrcClientAnswer")
            If Not IsDBNull(r("wrcLink")) Then Link = r("wrcLink")
            ' A NULL price reads as 0.
            Price = If(IsDBNull(r("wrcPrice")), 0, r("wrcPrice"))
            NotifyClient = WorkNaryadEntry.D(r("wrcNotifyClient"))
        End If
        r.Close()
    End Sub

    Public Function Edit() As Boolean
        Return New frmWorkNaryadRecomend().Edit(Me)
    End Function

    Public Function SaveSQL() As String
        Dim col As New classSQLCollection
        With col
            .Add("wrcNaryad", Naryad) : .Add("wrcCar", Car) : .Add("wrcType", Type)
            ' An empty Link and an unset NotifyClient are written as NULL, and the constructor
            ' turns NULL back into those same defaults.
            .Add("wrcLink", If(Link = Guid.Empty, Nothing, CObj(Link))) : .Add("wrcPriority", Priority)
            .Add("wrcMemo", Memo) : .Add("wrcPrice", Price) : .Add("wrcClientAnswer", ClientAnswer)
            .Add("wrcNotifyClient", If(NotifyClient = Nothing, Nothing, CObj(NotifyClient)))
        End With
        ' The insert returns no new ID, so ID stays 0 after a new recommendation is saved.
        If ID = 0 Then Return "insert into [dbo].[WorkNaryadRecomends]" & col.InsertData()
        Return "update [dbo].[WorkNaryadRecomends]" & col.UpdateData() & " where [wrcID] = " & ID
    End Function

    Public Function Save() As Boolean
        ' Success is judged only by Session.LastException after the statement runs.
        PublicData.Session.Execute(SaveSQL())
        Return PublicData.Session.LastException Is Nothing
    End Function
End Class
