''' <summary>
''' Система для работы с ДДС
''' </summary>
Public Class DDSPack

    Private c_items As New List(Of DDS)

    Public ReadOnly Property Items() As List(Of DDS)
        Get
            Return c_items
        End Get
    End Property

    ''' <summary>
    ''' Creates an unsaved entry but leaves Direction unset. Assign Direction before AppendSQL,
    ''' or SaveSQL throws.
    ''' </summary>
    Public Function Add(ByVal firm As Integer, ByVal sourceid As Integer, ByVal objectid As Integer, ByVal link As Guid, ByVal typeid As Integer, ByVal sum As Double, ByVal description As String) As DDS
        Dim i As New DDS(0)
        With i
            .Type = typeid
            .Firm = firm
            .Sum = sum
            .Description = description
            .Source = sourceid
            .Link = link
            .Object = objectid
        End With
        c_items.Add(i)
        Return i
    End Function

    ''' <summary>
    ''' Adds one statement per item in list order. The items keep IsNew and get no IDs.
    ''' </summary>
    Public Sub AppendSQL(ByVal sqls As Collections.Specialized.StringCollection)
        For Each item As DDS In c_items
            sqls.Add(item.SaveSQL)
        Next
    End Sub

End Class
