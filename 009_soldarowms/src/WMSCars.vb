''' <summary>A vehicle of the transport directory (table WMSCars).</summary>
Public Class WMSCars
    ''' <summary>
    ''' ID 0 marks a car that has no row yet: Save inserts it then and takes the new identity as its
    ''' ID; any other value makes Save update that row.
    ''' </summary>
    Public Property ID As Integer
    Public Property Title As String = ""
    Public Property GPSID As String = ""
    Public Property Width As Integer
    Public Property Height As Integer
    Public Property Depth As Integer
    Public Property Weight As Integer
    Public Property CanLarge As Boolean
    Public Property AvgSpeed As Integer
    Public Property KMCost As Double
    Public Property Active As Boolean = True
    Public Property Comment As String = ""
    ''' <summary>
    ''' 0 means the car has no main driver: Save writes NULL for any value of 0 or less, and the
    ''' reader constructor turns a NULL back into 0.
    ''' </summary>
    Public Property MainDriver As Integer

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Fills the car from the reader's current row; wmcMainDriver is the only column checked for
    ''' NULL here.
    ''' </summary>
    Public Sub New(r As services.SessionReader)
        ID = r("wmcID") : Title = r("wmcTitle") : GPSID = r("wmcGPSID") : Width = r("wmcWidth") : Height = r("wmcHeight")
        Depth = r("wmcDepth") : Weight = r("wmcWeight") : CanLarge = r("wmcCanLarge") : AvgSpeed = r("wmcAvgSpeed")
        KMCost = r("wmcKMCost") : Active = r("wmcActive") : Comment = r("wmcComment")
        MainDriver = If(IsDBNull(r("wmcMainDriver")), 0, r("wmcMainDriver"))
    End Sub

    Public Shared Function GetCars(onlyActive As Boolean) As List(Of WMSCars)
        Dim l As New List(Of WMSCars)
        ' onlyActive is passed as @p0: True keeps only rows with wmcActive = 1, while False makes
        ' "@p0 = 0" true for every row, so all cars come back; either way they are sorted by
        ' title.
        Dim r = Program.Session.QueryReader("select * from [dbo].[WMSCars] where [wmcActive] = 1 or @p0 = 0 order by [wmcTitle]", onlyActive)
        ' A Nothing reader (the query failed) gives an empty list, never Nothing.
        If r Is Nothing Then Return l
        While r.Read : l.Add(New WMSCars(r)) : End While
        r.Close()
        Return l
    End Function

    Public Function Save() As Boolean
        ' The order fills @p0 to @p12 of both statements; ID comes last as @p12, which only the
        ' update uses, and a MainDriver of 0 is sent as Nothing for a NULL column.
        Dim v As Object() = {Title, GPSID, Width, Height, Depth, Weight, CanLarge, AvgSpeed, KMCost, Active, Comment, If(MainDriver > 0, CObj(MainDriver), Nothing), ID}
        If ID = 0 Then
            Dim newid = Program.Session.QueryValue("insert into [dbo].[WMSCars] ([wmcTitle], [wmcGPSID], [wmcWidth], [wmcHeight], [wmcDepth], [wmcWeight], [wmcCanLarge], [wmcAvgSpeed], [wmcKMCost], [wmcActive], [wmcComment], [wmcMainDriver]) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11); select @@IDENTITY", v)
            ' On a failed insert ID stays 0, so a later Save attempts the insert again.
            If Program.Session.LastException IsNot Nothing Then Return False
            ID = CInt(newid)
        Else
            Program.Session.QueryExecute("update [dbo].[WMSCars] set [wmcTitle] = @p0, [wmcGPSID] = @p1, [wmcWidth] = @p2, [wmcHeight] = @p3, [wmcDepth] = @p4, [wmcWeight] = @p5, [wmcCanLarge] = @p6, [wmcAvgSpeed] = @p7, [wmcKMCost] = @p8, [wmcActive] = @p9, [wmcComment] = @p10, [wmcMainDriver] = @p11 where [wmcID] = @p12", v)
        End If
        Return Program.Session.LastException Is Nothing
    End Function
End Class
