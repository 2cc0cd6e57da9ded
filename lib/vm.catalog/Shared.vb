Imports System.Web.Script.Serialization

Namespace vm.catalog.shared.Models
    ''' <summary>
    ''' JavaScriptSerializer fills all these models through their parameterless constructors and
    ''' settable public properties. A property absent from the answer keeps its initial value.
    ''' </summary>
    Public Class ItemAttribute
        Public Property Key As String
        Public Property Name As String
        Public Property Value As String
    End Class

    Public Class Vehicle
        Public Property VIN As String
        Public Property Brand As String
        Public Property Title As String
        Public Property Source As String
        Public Property Description As String
        ''' <summary>Catalogue keys of the vehicle (catalog_id, ssd ...).</summary>
        Public Property Params As New Dictionary(Of String, String)
        ''' <summary>
        ''' Both dictionaries are initialized, so a vehicle whose answer lacks them has empty
        ''' dictionaries rather than Nothing.
        ''' </summary>
        Public Property Attributes As New Dictionary(Of String, ItemAttribute)
    End Class

    Public Class UnitCategory
        Public Property ID As Integer
        Public Property Name As String
    End Class

    Public Class Unit
        Public Property ID As Integer
        Public Property Name As String
        ''' <summary>Address of the unit's illustration, or "".</summary>
        Public Property Image As String
    End Class

    Public Class Cross
        Public Property Brand As String
        Public Property OEM As String
    End Class

    Public Class Detail
        Public Property OEM As String
        Public Property Brand As String
        Public Property Name As String
        ''' <summary>
        ''' Crosses has no initializer, so it is Nothing when the answer lacks it, unlike the result
        ''' lists below.
        ''' </summary>
        Public Property Crosses As List(Of Cross)
    End Class
End Namespace

Namespace vm.catalog.shared.Requests
    ''' <summary>
    ''' Each request's class name is the last URL segment that API.Execute posts to, so renaming a
    ''' request changes the endpoint it calls.
    ''' </summary>
    Public Class FindVehicle
        Public Property VIN As String
    End Class

    Public Class GetUnitCategories
        Public Property VIN As String
    End Class

    Public Class GetUnits
        Public Property VIN As String
        Public Property CategoryID As Integer
    End Class

    Public Class GetDetails
        Public Property VIN As String
        Public Property UnitID As Integer
    End Class

    Public Class FindCrosses
        Public Property Brand As String
        Public Property OEM As String
    End Class
End Namespace

Namespace vm.catalog.shared.Responses
    ''' <summary>
    ''' Matched by name: IsOK uses NameOf this class, and the answer's type must equal it. Renaming
    ''' the class therefore changes which answers count as errors.
    ''' </summary>
    Public Class CatalogError
        Public Property Description As String
    End Class

    Public Class FindVehicleResult
        Public Property Vehicles As New List(Of Models.Vehicle)
    End Class

    Public Class UnitCategoriesResult
        Public Property Categories As New List(Of Models.UnitCategory)
    End Class

    Public Class UnitsResult
        Public Property Units As New List(Of Models.Unit)
    End Class

    Public Class DetailsResult
        Public Property Details As New List(Of Models.Detail)
    End Class

    Public Class FindCrossesResult
        Public Property Crosses As New List(Of Models.Cross)
    End Class
End Namespace

Namespace vm.catalog.shared
    ''' <summary>The catalogue's answer to a request: a response of some type, or a transport error.</summary>
    Public Class CatalogResult
        Private ReadOnly _type As String
        Private ReadOnly _data As Object

        ''' <summary>
        ''' Friend, so results come only from API.Execute, with either type and data set or only
        ''' err.
        ''' </summary>
        Friend Sub New(type As String, data As Object, err As String)
            _type = type : _data = data : Me.Error = err
        End Sub

        ''' <summary>Why the request got no answer, or Nothing.</summary>
        Public ReadOnly Property [Error] As String

        ''' <summary>True when the catalogue answered with something other than a CatalogError.</summary>
        Public ReadOnly Property IsOK As Boolean
            Get
                ' For example, an answer of type "UnitsResult" is OK. An answer of type
                ' "CatalogError" is not, and neither is a transport failure with Error set.
                Return Me.Error Is Nothing AndAlso _type <> NameOf(Responses.CatalogError)
            End Get
        End Property

        Public Function [Is](t As Type) As Boolean
            ' Compares only the short type name with the answer's type, so an answer "UnitsResult"
            ' matches GetType(Responses.UnitsResult) whatever the namespace.
            Return _type = t.Name
        End Function

        Public Function Deserialize(Of T)() As T
            ' Maps the dictionary graph kept from the answer onto the properties of T by name.
            Return New JavaScriptSerializer().ConvertToType(Of T)(_data)
        End Function
    End Class
End Namespace
