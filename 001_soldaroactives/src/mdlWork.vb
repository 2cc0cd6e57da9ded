Imports soldaro.services
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports lordetra.ui
Imports soldaro.exceed

Public Module mdlWork

    ''' <summary>
    ''' Reloads every lookup dictionary from its table, then builds reagentsClass from the clsID of
    ''' the class whose code is 'reagents'.
    ''' </summary>
    Public Sub LoadHandbooks()
        LoadHandbook("[dbo].[active_categories]", "ctgID", "ctgName", dctCategories)
        LoadHandbook("[dbo].[active_Departments]", "depID", "depName", dctDepartments)
        LoadHandbook("[dbo].[active_measures]", "msrID", "msrNameShort", dctMeasures)
        LoadHandbook("[dbo].[active_Unions]", "unnID", "unnName", dctUnions)
        LoadHandbook("[dbo].[active_Descriptions]", "dscID", "dscName", dctDescriptions)

        reagentsClass = New Classes.ClsReagents(publicdata.Session.ExecuteObject("select [clsID] from [dbo].[active_Classes] where [clsCode]='reagents'", CommandType.Text, Nothing))
    End Sub

    ''' <summary>
    ''' Clears dct before refilling, so it holds only the current table's pairs; a duplicate key
    ''' makes Add throw.
    ''' </summary>
    Public Sub LoadHandbook(ByVal table As String, ByVal keyfield As String, ByVal valuefield As String, ByVal dct As IDictionary)
        ' The table name is inserted as given, while the key and value fields are wrapped in
        ' brackets here.
        Dim reader As SessionReader = publicdata.Session.ExecuteReader(String.Format("select [{1}],[{2}] from {0}", table, keyfield, valuefield), False, Nothing)
        dct.Clear()
        While reader.Read
            dct.Add(reader(0), reader(1))
        End While : reader.Close()
    End Sub

    Public Function GenerateInventoryNumbers() As Boolean
        ' A missing setting defaults to 0, which gives False; any nonzero value enables
        ' generation.
        Return (0 <> DirectCast(TPH.Settings.GetValue("Actives.Inventory.Numbers.Generate", 0), Integer))
    End Function


End Module
