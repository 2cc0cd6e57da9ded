' Stand-in for the web catalogue service: answers catalog/<request> POSTs (JSON) from a data file,
' catalog.json beside the program:
'   {"vehicles":[{"VIN","Brand","Title","Source","Description","Params":{},"Attributes":{},
'     "categories":[{"ID","Name","units":[{"ID","Name","Image","details":[{"OEM","Brand","Name"}]}]}]}],
'    "crosses":[{"Brand","OEM","Crosses":[{"Brand","OEM"}]}]}
' Every answer is {"type": <response type>, "data": {...}}; what is not found is a CatalogError.
Imports System.Web.Script.Serialization

Module CatalogService
    Private Function Items(d As Object, key As String) As IEnumerable(Of Dictionary(Of String, Object))
        Dim o As Object = Nothing
        If Not DirectCast(d, Dictionary(Of String, Object)).TryGetValue(key, o) OrElse o Is Nothing Then Return {}
        Return DirectCast(o, IEnumerable).Cast(Of Dictionary(Of String, Object))()
    End Function

    Private Function Strip(d As Dictionary(Of String, Object), ParamArray drop As String()) As Dictionary(Of String, Object)
        Return d.Where(Function(kv) Not drop.Contains(kv.Key)).ToDictionary(Function(kv) kv.Key, Function(kv) kv.Value)
    End Function

    Private Function Same(a As Object, b As Object) As Boolean
        Return String.Equals(Convert.ToString(a), Convert.ToString(b), StringComparison.OrdinalIgnoreCase)
    End Function

    Function Answer(dataFile As String, request As String, body As Byte()) As Byte()
        Dim js As New JavaScriptSerializer
        Dim data = js.DeserializeObject(IO.File.ReadAllText(dataFile))
        Dim rq = js.Deserialize(Of Dictionary(Of String, Object))(Text.Encoding.UTF8.GetString(If(body, {})))
        Dim vehicle = Items(data, "vehicles").FirstOrDefault(Function(v) rq.ContainsKey("VIN") AndAlso Same(v("VIN"), rq("VIN")))
        Dim category = If(vehicle Is Nothing, Nothing, Items(vehicle, "categories").FirstOrDefault(Function(c) rq.ContainsKey("CategoryID") AndAlso Same(c("ID"), rq("CategoryID"))))
        Dim unit = If(vehicle Is Nothing, Nothing, Items(vehicle, "categories").SelectMany(Function(c) Items(c, "units")).FirstOrDefault(Function(u) rq.ContainsKey("UnitID") AndAlso Same(u("ID"), rq("UnitID"))))
        Dim type As String, result As Object
        Select Case request
            Case "FindVehicle"
                type = "FindVehicleResult" : result = New With {.Vehicles = If(vehicle Is Nothing, {}, {Strip(vehicle, "categories")})}
            Case "GetUnitCategories"
                type = "UnitCategoriesResult" : result = If(vehicle Is Nothing, Nothing, New With {.Categories = Items(vehicle, "categories").Select(Function(c) Strip(c, "units")).ToList()})
            Case "GetUnits"
                type = "UnitsResult" : result = If(category Is Nothing, Nothing, New With {.Units = Items(category, "units").Select(Function(u) Strip(u, "details")).ToList()})
            Case "GetDetails"
                type = "DetailsResult" : result = If(unit Is Nothing, Nothing, New With {.Details = Items(unit, "details").ToList()})
            Case "FindCrosses"
                Dim c = Items(data, "crosses").FirstOrDefault(Function(x) Same(x("Brand"), rq("Brand")) AndAlso Same(x("OEM"), rq("OEM")))
                type = "FindCrossesResult" : result = New With {.Crosses = If(c Is Nothing, New ArrayList, c("Crosses"))}
            Case Else
                type = "" : result = Nothing
        End Select
        If result Is Nothing Then type = "CatalogError" : result = New With {.Description = "Не найдено в каталоге: " & request}
        Return Text.Encoding.UTF8.GetBytes(js.Serialize(New Dictionary(Of String, Object) From {{"type", type}, {"data", result}}))
    End Function
End Module
