Imports soldaro.services
Imports lordetra.ui
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraReports
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEmailSource
Imports soldaro.vm
Imports lordetra.ui.Validation
Imports System.Reflection
Imports DevExpress.XtraBars.Ribbon
Imports lordetra.ui.grid.basic
Imports Xceed.Grid
Imports DevExpress.XtraBars

#Region "Message system"
''' <summary>
''' Base type that journal plug-ins derive from directly. Defaults: disabled, sales scope, Priority
''' 10000. Only direct subclasses are found, because lookup compares a type's BaseType.
''' </summary>
Public MustInherit Class classEmptyJournal
    Private c_ID As String = "7d288a6d-d38f-41f8-820a-60bfb89b6145"
    Private c_Name As String = "Журнал продаж"

    Protected Sub New()
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function

    Public Overridable Function GetRightsDefinition() As RightsDefinitions
        Return Nothing
    End Function

    Public Overridable ReadOnly Property IsEnabled As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property Scope As JournalScope
        Get
            Return JournalScope.jrnSales
        End Get
    End Property

    Public Enum JournalScope
        jrnSales
        jrnWarehouse
        jrnClients
    End Enum

    Public Overridable ReadOnly Property Image As System.Drawing.Image
        Get
            Return My.Resources.cart_edit
        End Get
    End Property

    Public Overridable ReadOnly Property ID As String
        Get
            Return c_ID
        End Get
    End Property

    Public Overridable ReadOnly Property Name As String
        Get
            Return c_Name
        End Get
    End Property

    Public MustOverride Sub OnConnect()
    ''' <summary>
    ''' Sort key for Journals; lower values come first.
    ''' </summary>
    Public Overridable ReadOnly Property Priority As Integer = 10000
End Class

#End Region

Friend Module Objects
    Private c_Journals As Collection
    Private Function GetStates(ByVal def As Object, ByVal inc As Boolean) As Collection
        Dim nres As New Collection

        If inc Then
            Try
                nres.Add(def, def.ID)
            Catch ex As Exception
                nres.Add(def)
            End Try
        End If

        For Each asm As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies
            For Each mm As System.Reflection.Module In asm.GetModules
                Try
                    ' Matches only direct subclasses of def's runtime type, compared by full name.
                    ' If GetTypes fails, the empty catch skips that whole module.
                    For Each subType As Object In From tp In mm.GetTypes Where tp.BaseType IsNot Nothing AndAlso tp.BaseType.FullName = def.GetType.FullName
                        If Not subType Is Nothing Then
                            Dim instance As Object
                            instance = subType.Assembly.CreateInstance(subType.FullName)

                            Try
                                ' ID is read late-bound. If the object has no ID or the key
                                ' already exists, the item is added without a key.
                                nres.Add(instance, instance.ID)
                            Catch ex As Exception
                                nres.Add(instance)
                            End Try
                        End If
                    Next
                Catch ex As Exception
                End Try
            Next
        Next

        Return nres
    End Function

    Public ReadOnly Property Journals() As Collection
        Get
            ' Built once, on first read. Later reads return the same cached collection.
            If c_Journals Is Nothing Then
                Dim collRes As Collection
                collRes = Plugin.GetPluginsByType(GetType(classEmptyJournal))

                c_Journals = New Collection
                ' Journals are sorted ascending by Priority, so a lower value comes first and ties
                ' keep plug-in order. Two journals must not share an ID, because Collection.Add
                ' rejects a duplicate key.
                For Each jrn As classEmptyJournal In From jrnBase In collRes.Cast(Of Object) Select jrnItem = CType(jrnBase, classEmptyJournal) Order By jrnItem.Priority
                    c_Journals.Add(jrn, jrn.ID)
                Next

                collRes = Nothing
            End If
            Return c_Journals
        End Get
    End Property
End Module
