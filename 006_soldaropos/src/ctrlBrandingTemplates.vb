' A user control that lists the document templates of one branding and lets the user add or edit
' them. Init must be called first: it stores the branding, enables the toolbar only when one is
' given, fills the add-template drop-down with scope-3 collections, then loads the grid. Picking a
' drop-down entry or double-clicking a grid cell opens a BrandingDocumentTemplate editor, and a
' true result from Edit reloads the grid.
Imports System.Data.SqlClient
Imports soldaro.services

Public Class ctrlBrandingTemplates

    ''' <summary>
    ''' One collection row; ToString returns Title so the type shows by its name.
    ''' </summary>
    Private Class DocumentType
        Public ID As Integer
        Public Title As String
        Sub New(ByVal reader As SessionReader)
            Me.ID = reader("dscKey")
            Me.Title = reader("dscName")
        End Sub
        Public Overrides Function ToString() As String
            Return Me.Title
        End Function
    End Class

    Private WithEvents c_brand As Brandings

    Private Sub BuildTypes()
        Dim rdr As SessionReader = Program.Session.ExecuteReader("select dscKey, dscName from DynamicCollections" & vbNewLine & _
                            "where dscScope = 3" & vbNewLine & _
                            "order by dscName", _
                            False, Nothing)
        Dim docType As DocumentType
        Do While rdr.Read
            docType = New DocumentType(rdr)
            ' Each menu item keeps its DocumentType in Tag, which the click handler casts back.
            With btnAddTemplate.DropDownItems.Add(docType.Title)
                .Tag = docType
            End With
        Loop
        rdr.Close()
    End Sub

    Sub Init(ByVal brand As Brandings)

        Me.c_brand = brand
        Me.toolPrimary.Enabled = Me.c_brand Is Nothing = False
        Me.BuildTypes()
        Me.LoadItems()

    End Sub

    Private Sub btnAddTemplate_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles btnAddTemplate.DropDownItemClicked

        Dim doc = CType(e.ClickedItem.Tag, DocumentType)

        ' Passes 0 as the ID and presets the document type and brand before editing.
        Dim tpl As New BrandingDocumentTemplate(0, Nothing)
        tpl.Document = doc.ID
        tpl.Brand = Me.c_brand.ID
        If tpl.Edit Then
            Me.LoadItems()
        End If

    End Sub

    Private Sub LoadItems()
        ' With no branding the grid is emptied instead of queried.
        If Me.c_brand Is Nothing Then
            Me.grdItems.DataRows.Clear()
            Exit Sub
        End If
        ' Rows come back through the callback, ordered by document name and then start date.
        Program.Session.ExecuteReader("select * from dbo.branding_DocumentTemplates where [btmBrand] = " & Me.c_brand.ID & _
                                      " order by dscName, [btmBegins]", _
            Sub(e As Session.ReaderArgs)
                ' On a failed read the grid keeps its previous rows.
                If Not e.IsOk Then
                    Exit Sub
                End If
                Me.grdItems.BeginInit()
                Me.grdItems.DataRows.Clear()
                Dim dataRow As Xceed.Grid.DataRow
                Do While e.Reader.Read
                    dataRow = Me.grdItems.DataRows.AddNew()
                    ' Tag holds btmID, which EditTemplate reads back through the clicked cell's
                    ' ParentRow.
                    dataRow.Tag = e.Reader("btmID")
                    dataRow.Cells("itmDocument").Value = CStr(e.Reader("dscName"))
                    dataRow.Cells("itmTemplate").Value = CStr(e.Reader("btmTemplate"))
                    dataRow.Cells("itmBegins").Value = CDate(e.Reader("btmBegins"))
                    dataRow.Cells("itmComplete").Value = CDate(e.Reader("btmEnds"))
                    dataRow.EndEdit()
                Loop
                Me.grdItems.EndInit()
            End Sub, 1 * 60)
    End Sub

    Private Sub EditTemplate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles celldataRowTemplate1Column1.DoubleClick, celldataRowTemplate1Column11.DoubleClick, celldataRowTemplate1Column12.DoubleClick, celldataRowTemplate1Column13.DoubleClick
        Dim tpl As New BrandingDocumentTemplate(CInt(sender.ParentRow.Tag), Nothing)
        If tpl.Edit Then LoadItems()
    End Sub

    Private Sub btnAddTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTemplate.Click

    End Sub
End Class
