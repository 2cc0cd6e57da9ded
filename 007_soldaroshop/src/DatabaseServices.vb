Imports System.Xml

''' <summary>
''' Database helpers of the shop: NULL handling, the names of the plug-in types (DynamicCollections,
''' by scope) and per-type settings kept with them as XML (DynamicDatabaseCollection).
''' </summary>
Public Module DatabaseServices
    Public Function IsNull(value As Object, def As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return def
        Return value
    End Function

    ''' <summary>Writes the ID and Name of every plug-in type of the collection under the scope.</summary>
    Public Sub DumpDynamicCollection(scope As Integer, items As IEnumerable)
        If items Is Nothing Then Return
        Dim sqls As New Specialized.StringCollection
        For Each i As Object In items
            sqls.Add(Upsert(scope, CStr(i.ID), "dscName", CStr(i.Name)))
        Next
        If sqls.Count > 0 Then Program.Session.ExecuteCollection(sqls, True)
    End Sub

    ''' <summary>Sets one column of a scope's key, adding the key's row when it has none.</summary>
    Private Function Upsert(scope As Integer, key As String, column As String, value As String) As String
        Dim k = soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(key), v = soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(value)
        Return "update DynamicCollections set " & column & " = " & v & " where dscScope = " & scope & " and dscKey = " & k & vbNewLine &
               "insert into DynamicCollections (dscScope, dscKey, " & column & ") select " & scope & ", " & k & ", " & v &
               " where not exists (select * from DynamicCollections where dscScope = " & scope & " and dscKey = " & k & ")"
    End Function

    ''' <summary>The settings of one scope's types, keyed by the type's ID as text.</summary>
    Public Class DynamicDatabaseCollection
        Private ReadOnly c_scope As Integer
        Private ReadOnly c_items As New Dictionary(Of String, CollectionItem)

        Public Class CollectionItem
            Public ReadOnly Scope As Integer
            Public ReadOnly Key As String
            Public Property Ex As New XmlDocument
            Friend Sub New(scope As Integer, key As String, xml As String)
                Me.Scope = scope : Me.Key = key
                Ex.LoadXml(If(String.IsNullOrEmpty(xml), "<data />", xml))
            End Sub
            Public Sub SetEx(name As String, value As String)
                If Ex("data")(name) Is Nothing Then Ex("data").AppendChild(Ex.CreateElement(name))
                Ex("data")(name).InnerText = value
            End Sub
            Public Function GetEx(name As String, Optional def As String = "") As String
                If Ex("data")(name) Is Nothing Then Return def
                Return Ex("data")(name).InnerText
            End Function
            Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
                Program.Session.Execute(Upsert(Scope, Key, "dscEx", Ex.InnerXml), False, connection)
                Return Program.Session.LastException Is Nothing
            End Function
        End Class

        Public Sub New(scope As Integer)
            c_scope = scope
            Dim r As SessionReader = Program.Session.ExecuteReader("select dscKey, dscEx from DynamicCollections where dscScope = " & scope, False, Nothing)
            If r Is Nothing Then Return
            While r.Read
                c_items(CStr(r("dscKey"))) = New CollectionItem(scope, CStr(r("dscKey")), IsNull(r("dscEx"), ""))
            End While
            r.Close()
        End Sub

        ''' <summary>A key without stored settings gives an empty item that Save stores.</summary>
        Default Public ReadOnly Property Item(key As Object) As CollectionItem
            Get
                Dim k As String = CStr(key)
                If Not c_items.ContainsKey(k) Then c_items(k) = New CollectionItem(c_scope, k, "")
                Return c_items(k)
            End Get
        End Property
    End Class
End Module
