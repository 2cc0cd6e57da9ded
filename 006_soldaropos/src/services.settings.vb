''' <summary>
''' Keeps two numeric switches and named string settings in the Settings table. InitPropertys reads
''' rows 4 and 5 of the 'main' space into integer fields, UseKKM and UseBC expose those fields as
''' Booleans, and SavePropertys writes both back. SetValueString and GetValueString address a row by
''' space and name and share an in-memory cache, so GetValueString queries each key at most once.
''' </summary>
Public Module Settings
    ''' <summary>
    ''' -1 means not loaded, and the Boolean properties report False for it, as they do for 0.
    ''' </summary>
    Private c_useKKM As Integer = -1
    Private c_useBK As Integer = -1
    Public Sub InitPropertys()
        Program.Session.ExecuteReader("select * from Settings where setID in (4, 5) and setSpace='main' ", Sub(ByVal sqlRead As soldaro.services.Session.ReaderArgs)
                                                                                                                                       ' When the query fails, both fields keep their
                                                                                                                                       ' previous values, which are -1 on first use.
                                                                                                                                       If (Not sqlRead.IsOk) Then Exit Sub
                                                                                                                                       While (sqlRead.Reader.Read)
                                                                                                                                           Select Case sqlRead.Reader("setID")
                                                                                                                                               Case 4
                                                                                                                                                   c_useKKM = CInt(sqlRead.Reader("setnValue"))
                                                                                                                                               Case 5
                                                                                                                                                   c_useBK = CInt(sqlRead.Reader("setnValue"))
                                                                                                                                           End Select
                                                                                                                                       End While
                                                                                                                                   End Sub)
    End Sub

    Public Sub SavePropertys()
        Dim sqlText As String
        ' Both updates go in one batch, and a field still at -1 is written as -1.
        sqlText = "update Settings set setnValue = " & c_useKKM & " where  setSpace='main' and setID = 4" & vbNewLine _
                  & "update Settings set setnValue = " & c_useBK & " where setSpace='main' and setID = 5" & vbNewLine

        Program.Session.Execute(sqlText)
    End Sub

    Public Property UseKKM As Boolean
        Get
            Return c_useKKM = 1
        End Get
        Set(ByVal value As Boolean)
            c_useKKM = If(value, 1, 0)
        End Set
    End Property

    Public Property UseBC As Boolean
        Get
            Return c_useBK = 1
        End Get
        Set(ByVal value As Boolean)
            c_useBK = If(value, 1, 0)
        End Set
    End Property

    ''' <summary>
    ''' Doubles single quotes so the value stays inside a SQL string literal, e.g. it's becomes
    ''' it''s. Nothing gives an empty string.
    ''' </summary>
    Private Function SqlString(ByVal src As String) As String
        If src Is Nothing Then Return ""
        Return src.Replace("'", "''")
    End Function

    Private CacheSettings As New Dictionary(Of String, String)
    Public Sub SetValueString(name As String, value As String, Optional space As String = "main")
        ' Example: name Theme in space main gives key "main_Theme".
        Dim keycache = $"{space}_{name}"
        ' The cache is updated before the database, so a later GetValueString returns the new
        ' value without a query.
        If CacheSettings.ContainsKey(keycache) Then
            CacheSettings(keycache) = value
        Else
            CacheSettings.Add(keycache, value)
        End If

        Dim sqlCollection As New soldaro.services.SQL.classSQLCollection
        sqlCollection.Add("setsValue", value)

        ' An existing row is updated by its setID. Otherwise a row is inserted, with name and
        ' space added to the columns.
        Dim id = Program.Session.ExecuteScalar($"select setID from Settings where setSpace='{SqlString(space)}' and setName='{SqlString(name)}'")
        If Not (id Is Nothing) Then
            'обновление
            Dim sqlUpdateText As String = $"update Settings {sqlCollection.UpdateData} where setID = {id} "
            Program.Session.Execute(sqlUpdateText)
        Else
            sqlCollection.Add("setName", name)
            sqlCollection.Add("setSpace", space)

            Dim sqlInsertText As String = $"insert into Settings {sqlCollection.InsertData()} "
            Program.Session.Execute(sqlInsertText)
        End If
    End Sub

    Public Function GetValueString(name As String, Optional space As String = "main") As String
        Dim keycache = $"{space}_{name}"
        ' Cached keys are never re-read, so later changes made to the table outside this module
        ' are not seen.
        If CacheSettings.ContainsKey(keycache) Then Return CacheSettings(keycache)

        Dim sqlText As String = $"select setsValue from Settings where setSpace='{SqlString(space)}' and setName='{SqlString(name)}'"
        Dim Value = Program.Session.ExecuteScalar(sqlText)
        ' A missing row is cached as an empty string, so later calls for it don't query again.
        If Value Is Nothing Then Value = ""
        CacheSettings.Add(keycache, Value)
        Return Value
    End Function

End Module
