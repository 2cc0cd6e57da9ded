Imports System.Globalization

Namespace soldaro.services.SQL

    ''' <summary>Column/value pairs written out as the text of INSERT, UPDATE and EXEC statements.</summary>
    Public Class classSQLCollection
        Private ReadOnly c_items As New List(Of Tuple(Of String, Object, Boolean))

        ''' <summary>raw: value is SQL text put in as it stands (getdate(), @var, NULL).</summary>
        Public Sub Add(column As String, Optional value As Object = Nothing, Optional raw As Boolean = False)
            c_items.Add(Tuple.Create(column, value, raw))
        End Sub

        Public Sub [Set](column As String, value As Object, Optional raw As Boolean = False)
            Dim i = c_items.FindIndex(Function(t) Bare(t.Item1).Equals(Bare(column), StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Add(column, value, raw) Else c_items(i) = Tuple.Create(c_items(i).Item1, value, raw)
        End Sub

        Public Sub Clear()
            c_items.Clear()
        End Sub

        ''' <summary>" ([c1], [c2]) VALUES (v1, v2)"; valuesOnly gives "(v1, v2)" for a further row. With bound
        ''' (new SQL) the values but raw ones are written @p0, @p1 ... numbered on from bound's count and added to it.</summary>
        Public Function InsertData(Optional valuesOnly As Boolean = False, Optional bound As List(Of Object) = Nothing) As String
            Dim values = "(" & String.Join(", ", c_items.Select(Function(t) Value(t, bound))) & ")"
            If valuesOnly Then Return values
            Return " (" & String.Join(", ", c_items.Select(Function(t) Column(t.Item1))) & ") VALUES " & values
        End Function

        ''' <summary>" SET [c1] = v1, [c2] = v2"</summary>
        Public Function UpdateData(Optional bound As List(Of Object) = Nothing) As String
            Return " SET " & String.Join(", ", c_items.Select(Function(t) Column(t.Item1) & " = " & Value(t, bound)))
        End Function

        ''' <summary>"@c1 = v1, @c2 = v2"</summary>
        Public Function GetSPParameters() As String
            Return String.Join(", ", c_items.Select(Function(t) "@" & Bare(t.Item1) & " = " & Value(t, Nothing)))
        End Function

        ''' <summary>A value as a T-SQL literal: NULL (also for an unset date), N'text' (quotes doubled), 1/0, ISO date, invariant number.</summary>
        Public Shared Function GetSQLLikeValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is Date AndAlso CDate(value) = Date.MinValue) Then Return "NULL"
            If TypeOf value Is [Enum] Then value = Convert.ToInt64(value)
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean : Return If(CBool(value), "1", "0")
                Case TypeCode.DateTime : Return "'" & CDate(value).ToString("yyyy-MM-ddTHH:mm:ss.fff", CultureInfo.InvariantCulture) & "'"
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return Convert.ToString(value, CultureInfo.InvariantCulture)
            End Select
            If TypeOf value Is Guid Then Return "'" & value.ToString() & "'"
            If TypeOf value Is Byte() Then Return "0x" & BitConverter.ToString(CType(value, Byte())).Replace("-", "")
            Return "N'" & value.ToString().Replace("'", "''") & "'"
        End Function

        Private Shared Function Value(t As Tuple(Of String, Object, Boolean), bound As List(Of Object)) As String
            If t.Item3 OrElse bound Is Nothing Then Return If(t.Item3, CStr(t.Item2), GetSQLLikeValue(t.Item2))
            bound.Add(t.Item2)
            Return "@p" & (bound.Count - 1)
        End Function

        Private Shared Function Bare(column As String) As String
            Return column.TrimStart("@"c).Trim("["c, "]"c)
        End Function

        Private Shared Function Column(name As String) As String
            Return If(name.StartsWith("["), name, "[" & name & "]")
        End Function
    End Class

    ''' <summary>The rows of a query as a table.</summary>
    Public Class classSQLData
        Inherits DataTable

        Public Sub New(r As SessionReader)
            For i = 0 To r.FieldCount - 1
                Columns.Add(r.GetName(i), GetType(Object))
            Next
            While r.Read()
                Rows.Add(Enumerable.Range(0, r.FieldCount).Select(Function(i) r.GetValue(i)).ToArray())
            End While
            r.Close()
        End Sub
    End Class
End Namespace

Namespace soldaro.services
    Public Module mdlSQL
        ''' <summary>" where (f1) and (f2) " over the non-empty conditions, " " when there is none.</summary>
        Public Function GetFilter(filter As String()) As String
            Dim parts = If(filter, {}).Where(Function(f) Not String.IsNullOrWhiteSpace(f)).Select(Function(f) "(" & f & ")").ToArray()
            Return If(parts.Length = 0, " ", " where " & String.Join(" and ", parts) & " ")
        End Function

        ''' <summary>Every word of text must be found (LIKE) in one of the comma-separated fields.</summary>
        Public Function GetSearchConditionByMultyField(text As String, fields As String) As String
            Dim cols = fields.Split(","c).Select(Function(c) c.Trim()).Where(Function(c) c <> "").ToArray()
            Dim words = If(text, "").Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
            Return String.Join(" and ", words.Select(Function(w) "(" & String.Join(" or ", cols.Select(
                Function(c) c & " like " & SQL.classSQLCollection.GetSQLLikeValue("%" & w & "%"))) & ")"))
        End Function
    End Module
End Namespace
