Partial Class CarKPP


    Public Overrides Function ToString() As String
        Return Title
    End Function

    ''' <summary>
    ''' Filled on the first call and then shared by every caller; later calls run no query.
    ''' </summary>
    Private Shared c_kppcache As List(Of CarKPP)
    Public Shared Function GetKPPs() As List(Of CarKPP)
        If c_kppcache Is Nothing Then
            c_kppcache = New List(Of CarKPP)
            Program.Session.ExecuteReader("select * From [dbo].[CarKPP]",
                                  Sub(args)
                                      ' If the query fails, the empty list stays cached.
                                      If args.IsOk Then
                                          Do While args.Reader.Read
                                              c_kppcache.Add(New CarKPP(args.Reader))
                                          Loop
                                      End If
                                  End Sub, 60)

        End If
        Return c_kppcache
    End Function
End Class
