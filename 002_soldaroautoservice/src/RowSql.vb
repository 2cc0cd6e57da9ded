''' <summary>
''' Writes one row of a table with its values bound as parameters.
''' </summary>
Friend Module RowSql
    ''' <summary>Inserts the row when id is 0 and returns its new ID, else updates it and returns id; -1 on failure.</summary>
    Friend Function SaveRow(table As String, idColumn As String, id As Integer, values As Dictionary(Of String, Object)) As Integer
        Dim names = values.Keys.ToList
        Dim args = values.Values.Select(Function(v) If(v, DBNull.Value)).ToList
        If id = 0 Then
            Dim r = PublicData.Session.QueryValue($"insert into [dbo].[{table}] ({String.Join(", ", names.Select(Function(n) $"[{n}]"))}) values ({String.Join(", ", names.Select(Function(n, i) $"@p{i}"))}) select @@IDENTITY", args.ToArray)
            Return If(PublicData.Session.LastException Is Nothing, CInt(r), -1)
        End If
        args.Add(id)
        PublicData.Session.QueryExecute($"update [dbo].[{table}] set {String.Join(", ", names.Select(Function(n, i) $"[{n}] = @p{i}"))} where [{idColumn}] = @p{names.Count}", args.ToArray)
        Return If(PublicData.Session.LastException Is Nothing, id, -1)
    End Function
End Module
