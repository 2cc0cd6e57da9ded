' A Good subclass for an order line whose name, count and code cannot be edited, with a fixed ID
' of 1000. Removing such an entry also removes the other entries under the same parent that share
' its "intlink" value. Render draws the base cell, then adds a gray line at the bottom of the cell
' with the entry's division name in brackets and its optional return comment. GetRenderHeight adds
' that line's measured height to the base height, so the row has room for it.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports soldaro.store
Imports Xceed.Grid
Imports Xceed.Grid.Editors

Public Class GoodVendorGood
    Inherits Good

    ''' <summary>
    ''' A smaller font for the extra line; GetRenderHeight and Render both use it, so the reserved
    ''' height matches what is drawn.
    ''' </summary>
    Private c_codefont As Font = New Font("Tahoma", 8.0!)


    Public Overrides Function AllowEditName(ByVal ore As OrderEntry) As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 1000
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Возврат поставщику"
        End Get
    End Property

    Public Overrides ReadOnly Property NameEditMode As NameEditModes
        Get
            Return NameEditModes.none
        End Get
    End Property

    Public Overrides ReadOnly Property ShowCode As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property CanEditCount As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function RemoveOrderEntry(ByVal oe As OrderEntry) As Boolean
        ' An entry with no link removes nothing else and the removal goes ahead.
        Dim intlink As String = oe.GetEx("intlink", "")
        If intlink = "" Then
            Return True
        End If

        ' The loop walks backwards so that removing an item does not shift the positions still to
        ' be visited; the entry itself is skipped by the identity check.
        For i As Integer = oe.Parent.Items.Count To 1 Step -1
            Dim o2 As String = oe.Parent.Items.Item(i).GetEx("intlink", "")
            If o2 = intlink And oe IsNot oe.Parent.Items.Item(i) Then
                oe.Parent.RemoveItem(oe.Parent.Items.Item(i))
            End If
        Next
        Return True
    End Function

    Public Overrides Function GetRenderHeight(ByVal ew As Integer, ByVal g As Graphics, _
                                              ByVal oe As OrderEntry, ByVal deffont As Font) As Integer

        Dim h As Integer = MyBase.GetRenderHeight(ew, g, oe, deffont)
        Dim txt As String = "[" & DevisionModule.Devisions(oe.Devision).Name & "]" & If(oe.GetEx("returncomment", "") <> "", " " & oe.GetEx("returncomment", ""), "")
        ' The height is rounded to whole pixels, so a measured height of 13.6 adds 14.
        h += Math.Round(g.MeasureString(txt, c_codefont).Height, 0)

        Return h
    End Function

    Public Overrides Sub Render(ByVal c As Cell, ByVal g As Graphics, ByVal oe As OrderEntry)
        MyBase.Render(c, g, oe)

        Dim isSelectCell As Boolean = False
        ' A selected row that is not current and drawn without visual styles gets a dark
        ' highlight, so the text turns white to stay readable.
        If Not Application.RenderWithVisualStyles And Not c.IsCurrent And DirectCast(c.ParentRow, Row).IsSelected Then
            isSelectCell = True
        End If

        Dim txt As String = "[" & DevisionModule.Devisions(oe.Devision).Name & "]" & If(oe.GetEx("returncomment", "") <> "", " " & oe.GetEx("returncomment", ""), "")
        Dim size As SizeF = g.MeasureString(" " & oe.Art, c_codefont)
        ' The y position is the cell height minus the height measured for the article text, so the
        ' line sits at the bottom of the cell.
        g.DrawString(txt, c_codefont, If(isSelectCell, Brushes.White, Brushes.DimGray), 1, c.Bounds.Height - size.Height)
    End Sub

End Class
