Partial Class CarKPP


    Public Overrides Function ToString() As String
        Return Title
    End Function

    ''' <summary>
    ''' Filled on the first successful call and then shared by every caller; later calls run no query.
    ''' </summary>
    Private Shared c_kppcache As List(Of CarKPP)
    Public Shared Function GetKPPs() As List(Of CarKPP)
        If c_kppcache Is Nothing Then
            Dim kpps As New List(Of CarKPP)
            Dim loaded As Boolean = False
            Program.Session.ExecuteReader("select * From [dbo].[CarKPP]",
                                  Sub(args)
                                      ' If the query fails, nothing is cached and the next call queries again.
                                      If args.IsOk Then
                                          Do While args.Reader.Read
                                              kpps.Add(New CarKPP(args.Reader))
                                          Loop
                                          loaded = True
                                      End If
                                  End Sub, 60)
            If loaded Then c_kppcache = kpps
            Return kpps
        End If
        Return c_kppcache
    End Function
End Class
