Imports System.Data.SqlClient
Imports soldaro.services.SQL

''' <summary>A client's bonus card (table Cards); its points are the active CardsIO rows.</summary>
Public Class Cards
    ''' <summary>The callers name the three states of a card number differently; the names of a state share its value.</summary>
    Public Enum NumberStatus
        ''' <summary>
        ''' Several names share each value, so comparisons and Select Case treat them as equal. For
        ''' example, Saled = Issued = 1.
        ''' </summary>
        NotIssued = 0 : NotExists = 0 : NotSalled = 0 : free = 0
        Issued = 1 : ExistsAndAvailable = 1 : Saled = 1 : onhands = 1
        Stopped = 2 : ExistsAndLocked = 2 : Blocked = 2 : deleted = 2
    End Enum

    Public ReadOnly Property ID As Integer
    Public ReadOnly Property GUID As Guid
    Public Property Number As Integer
    Public Property Client As Integer
    Public Property Active As Boolean = True

    Private Sub LoadInfo(r As soldaro.services.SessionReader)
        ' Every field is read straight from the row with no null checks.
        _ID = r("cardID") : _GUID = r("cardGUID") : Number = r("cardNumber") : Client = r("cardClient") : Active = r("cardActive")
    End Sub

    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        ' A new card gets a random GUID at once, so it already has a link value before its first
        ' Save.
        If id = 0 Then _GUID = Guid.NewGuid : Return
        Load("cardID", id)
    End Sub

    ''' <summary>The card a discount links to by its GUID.</summary>
    Public Sub New(link As Guid)
        Load("cardGUID", link)
    End Sub

    Private Sub Load(column As String, value As Object)
        Dim r = Program.Session.QueryReader("SELECT * FROM [Cards] WHERE " & column & " = @p0", value)
        If r Is Nothing Then Return
        If r.Read Then LoadInfo(r)
        r.Close()
    End Sub

    Public Shared Function ByCardNumber(number As Integer) As Cards
        ' Cards(0) starts with ID 0. ID changes only if a row with that number is read, so a value
        ' of 0 after Load means the number is unknown.
        Dim c As New Cards(0)
        c.Load("cardNumber", number)
        Return If(c.ID = 0, Nothing, c)
    End Function

    Public Shared Function GetStatus(number As Integer) As NumberStatus
        Dim c = ByCardNumber(number)
        ' A card with no client counts as not issued, just like a number that doesn't exist.
        If c Is Nothing OrElse c.Client = 0 Then Return NumberStatus.NotIssued
        Return If(c.Active, NumberStatus.Issued, NumberStatus.Stopped)
    End Function

    ''' <summary>Points that may be spent now: active card movements already in force.</summary>
    Public Function GetBalanceFree() As Double
        ' Only movements that are active and whose activation time has passed are counted. isnull
        ' gives 0 when there are none, and If(…, 0) covers a Nothing result.
        Return CDbl(If(Program.Session.QueryValue("SELECT isnull(sum(cardioSum), 0) FROM [CardsIO] WHERE cardioActive = 1 AND cardioActivate <= getdate() AND cardioCard = @p0", ID), 0))
    End Function

    Public Function Save() As Boolean
        If ID = 0 Then
            ' The GUID is written only by this INSERT. The UPDATE leaves it unchanged, so the link
            ' stays fixed.
            Dim id = Program.Session.QueryValue("INSERT INTO [Cards] (cardGUID, cardNumber, cardClient, cardActive) VALUES (@p0, @p1, @p2, @p3) SELECT @@IDENTITY", GUID, Number, Client, Active)
            If Program.Session.LastException Is Nothing Then _ID = CInt(id)
        Else
            Program.Session.QueryExecute("UPDATE [Cards] SET cardNumber = @p0, cardClient = @p1, cardActive = @p2 WHERE cardID = @p3", Number, Client, Active, ID)
        End If
        Return Program.Session.LastException Is Nothing
    End Function

    Private Shared Function Plural(n As Double, one As String, few As String, many As String) As String
        ' i is the whole part of |n|.
        Dim i = CLng(Math.Floor(Math.Abs(n)))
        ' A fractional n takes the "few" form. Example: Bals(1.5) gives "1.5 балла".
        If n <> Math.Floor(n) Then Return few
        ' Numbers ending in 11–14 take the "many" form. Example: 12 → "баллов", while 21 → "балл"
        ' and 23 → "балла".
        If i Mod 100 >= 11 AndAlso i Mod 100 <= 14 Then Return many
        Select Case i Mod 10
            Case 1 : Return one
            Case 2, 3, 4 : Return few
            Case Else : Return many
        End Select
    End Function

    ''' <summary>"5 баллов", "2 балла", "1 балл".</summary>
    Public Shared Function Bals(n As Double) As String
        Return n & " " & Plural(n, "балл", "балла", "баллов")
    End Function

    ''' <summary>Genitive: "списания 1 балла / 5 баллов".</summary>
    Public Shared Function BalsRod(n As Decimal) As String
        ' The Decimal widens to Double for Plural. Only the "one" form differs from the "many"
        ' form, as in 1 → "балла" and 21 → "балла", with "баллов" otherwise.
        Return n & " " & Plural(n, "балла", "баллов", "баллов")
    End Function

    ''' <summary>RFM segment 1-3 good, 4-5 at risk, 6 and over lost.</summary>
    Public Shared Function RFMName(type As Integer) As String
        ' Zero or negative means no segment. Example: 5 gives "уходящий (5)" and 7 gives
        ' "потерянный (7)".
        If type <= 0 Then Return ""
        Return If(type < 4, "постоянный", If(type < 6, "уходящий", "потерянный")) & " (" & type & ")"
    End Function
End Class

''' <summary>A movement of points on a bonus card (table CardsIO).</summary>
Public Class CardsIO
    Public ReadOnly Property ID As Integer
    Public Property Card As Integer
    Public Property Sum As Double
    Public Property Activate As Date = Now
    Public Property Active As Boolean = True
    Public Property Description As String = ""
    Public Property Link As Guid
    Public Property DirectLink As Object
    Public Property Devision As Integer

    Public Sub New(Optional id As Integer = 0, Optional connection As SqlConnection = Nothing)
        ' The ID is kept even if no row is found. It decides between INSERT and UPDATE in SaveSQL.
        _ID = id
        If id = 0 Then Return
        Dim r = Program.Session.QueryReader("SELECT * FROM [CardsIO] WHERE cardioID = @p0", id)
        If r Is Nothing Then Return
        If r.Read Then
            Card = r("cardioCard") : Sum = r("cardioSum") : Activate = r("cardioActivate") : Active = r("cardioActive")
            Description = r("cardioDescription") : Link = r("cardioLink") : DirectLink = r("cardioDeirectLink") : Devision = r("cardioDevision")
        End If
        r.Close()
    End Sub

    ''' <summary>The statement that stores the movement (run by the caller in its batch).</summary>
    Public Function SaveSQL() As String
        Dim sc As New classSQLCollection
        sc.Add("cardioCard", Card) : sc.Add("cardioSum", Sum) : sc.Add("cardioActivate", Activate) : sc.Add("cardioActive", Active)
        sc.Add("cardioDescription", Description) : sc.Add("cardioLink", Link) : sc.Add("cardioDeirectLink", DirectLink) : sc.Add("cardioDevision", Devision)
        ' Only the ID chooses the statement. Nothing here sets ID after an insert.
        If ID = 0 Then Return "INSERT INTO [CardsIO]" & sc.InsertData
        Return "UPDATE [CardsIO]" & sc.UpdateData & " WHERE cardioID = " & ID
    End Function
End Class
