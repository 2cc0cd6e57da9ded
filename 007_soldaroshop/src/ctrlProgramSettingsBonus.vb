''' <summary>
''' Builds a grid with one row per good type in Program.GoodTypes, storing in each row's Tag the
''' collection item keyed by that type's ID, and lets a cell click flip the item's "canbonus" value
''' between "True" and "False" while setting or clearing a mark. ProgramSettingsBonus offers this
''' control as the editor for scope "bonus" and saves it through Save, which writes each row's item
''' in turn. Save reads items from row tags, so it relies on Load having filled the grid.
''' </summary>
Public Class ctrlProgramSettingsBonus

    Private ReadOnly coll As DatabaseServices.DynamicDatabaseCollection = New DatabaseServices.DynamicDatabaseCollection(2)

    Public Function Save() As Boolean
        For Each row As Xceed.Grid.DataRow In grdItems.DataRows
            Dim itm As DatabaseServices.DynamicDatabaseCollection.CollectionItem = row.Tag

            ' Stops at the first item that fails to save, so items in earlier rows stay saved
            ' while later ones are left unsaved.
            If Not itm.Save(Nothing) Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub ctrlProgramSettingsBonus_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        For Each goodType As Good In Program.GoodTypes
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            Dim itm As DatabaseServices.DynamicDatabaseCollection.CollectionItem = coll.Item(CStr(goodType.ID))
            row.Tag = itm
            row.Cells("itmName").Value = goodType.Name
            ' Only the exact string "True" shows the mark; a missing value defaults to "" and
            ' leaves the cell empty.
            If itm.GetEx("canbonus", "") = "True" Then
                row.Cells("itmSelected").Value = "Да"
            End If
            row.EndEdit()
        Next
    End Sub

    Private Sub celldataRowTemplate1Column11_Click(sender As System.Object, e As System.EventArgs) Handles celldataRowTemplate1Column11.Click
        ' sender is typed as Object, so ParentRow is resolved late-bound at run time.
        Dim itm As DatabaseServices.DynamicDatabaseCollection.CollectionItem = sender.ParentRow.Tag
        If itm.GetEx("canbonus", "") = "True" Then
            ' The change stays on the item until Save writes it.
            itm.SetEx("canbonus", "False")
            sender.ParentRow.Cells("itmSelected").Value = ""
        Else
            itm.SetEx("canbonus", "True")
            sender.ParentRow.Cells("itmSelected").Value = "Да"
        End If
    End Sub
End Class

Public Class ProgramSettingsBonus
    Inherits soldaro.pos.ProgramSettingScope

    Public Overrides Function GetEditor() As System.Windows.Forms.Control
        Return New ctrlProgramSettingsBonus()
    End Function

    Public Overrides ReadOnly Property ID As String
        Get
            Return "bonus"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Отчисления"
        End Get
    End Property

    Public Overrides Function SaveEditor(ByVal control As System.Windows.Forms.Control) As Boolean
        ' The cast throws if the control was not created by GetEditor.
        Return CType(control, ctrlProgramSettingsBonus).Save()
    End Function
End Class
