Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

''' <summary>
''' The documents plug-in: the rights the journal and the document windows read, and the ribbon
''' entries of the documents journal and the signing-flow editor.
''' </summary>
Public Class connector
    Inherits pos.classEmptyJournal

    ''' <summary>
    ''' The group and its buttons are created with the connector and added to the ribbon once, in
    ''' OnConnect.
    ''' </summary>
    Private grpDocs As New RibbonPageGroup("Внутренние документы") With {.ShowCaptionButton = False}
    Private WithEvents btnJournal As New BarButtonItem With {.Caption = "Журнал документов", .RibbonStyle = RibbonItemStyles.Large, .Hint = "Журнал внутренних документов"}
    ''' <summary>
    ''' The flows button starts disabled until a logon grants the right.
    ''' </summary>
    Private WithEvents btnFlows As New BarButtonItem With {.Caption = "Цепочки согласования", .RibbonStyle = RibbonItemStyles.Large, .Hint = "Настройка цепочек согласования документов", .Enabled = False}
    ''' <summary>
    ''' Kept so that the journal button brings back the same window while it is open.
    ''' </summary>
    Private c_journal As frmDocuments

    Public Overrides ReadOnly Property ID As String
        Get
            Return "documents"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Документы"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function GetRightsDefinition() As pos.RightsDefinitions
        ' The definition ID "documents" is the same value that ID returns.
        Dim rd As New pos.RightsDefinitions("documents")
        With rd.AddGroup("docf", "Внутренние документы")
            .AddRight("docf_full", "Полный доступ к документам и цепочкам согласования", "False")
            .AddRight("docf_anydate", "Произвольные даты в документах", "False")
            .AddRight("docf25_showstavka", "Показывать ставку сотрудника при вызове с выходного", "False")
            ' Each document type gets its own creation right, keyed docf_create_ plus the type ID
            ' and ordered by name; the types are read each time the definition is built.
            For Each dt As ext.DocumentType In ext.DocumentType.Types.Cast(Of ext.DocumentType).OrderBy(Function(t) t.Name)
                .AddRight("docf_create_" & dt.ID, dt.Name, "False")
            Next
        End With
        Return rd
    End Function

    Public Overrides Sub OnConnect()
        grpDocs.ItemLinks.Add(btnJournal)
        grpDocs.ItemLinks.Add(btnFlows)
        ' The group goes onto the main window's Documents ribbon page.
        pos.Program.PrimaryWindow.ripDocuments.Groups.Add(grpDocs)
        AddHandler pos.GlobalAutentification.UserIn, Sub()
                                                         ' The right is checked again at each logon, so a
                                                         ' change of user updates the button.
                                                         btnFlows.Enabled = pos.Rights.GetRight("docf_full") = "True"
                                                         ' The journal's view reads the type names from scope 20.
                                                         shop.DatabaseServices.DumpDynamicCollection(20, ext.DocumentType.Types)
                                                     End Sub
    End Sub

    Private Sub btnJournal_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnJournal.ItemClick
        ' A new window is made when none exists or the last one was closed and disposed; otherwise
        ' the open one is activated.
        If c_journal Is Nothing OrElse c_journal.IsDisposed Then
            c_journal = New frmDocuments With {.MdiParent = pos.Program.PrimaryWindow}
            c_journal.Show()
        Else
            c_journal.Activate()
        End If
    End Sub

    Private Sub btnFlows_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnFlows.ItemClick
        With New frmFlowsEditor
            .ShowDialog(pos.Program.PrimaryWindow)
            ' ShowDialog does not dispose the form, so it is disposed explicitly after it closes.
            .Dispose()
        End With
    End Sub
End Class
