' Provides the order-line good for a duplicate report, with identifier 17, edited through
' frmGoodOcencaReportDublicateEntryEdit. Rendering works the same way as in GoodOcencaReport.
' GetRenderHeight measures the name with the title font inside 2-pixel margins, and Render draws
' it at the same place. Unlike the report good, removal is not overridden here and is left to the
' base class.
Imports System.Drawing

Public Class GoodOcencaReportDublicate
    Inherits GoodOcenca


    ''' <summary>
    ''' Shared by measurement and drawing, so changing it changes both the row height and the drawn
    ''' text together.
    ''' </summary>
    Private c_titlefont As New Font("Tahoma", 8, System.Drawing.FontStyle.Regular)

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 17
        End Get
    End Property

    Public Overrides ReadOnly Property NameEditMode() As Good.NameEditModes
        Get
            Return Good.NameEditModes.external
        End Get
    End Property

    Public Overrides Function EditEntry(ByVal oe As OrderEntry) As Boolean
        Dim frm As New frmGoodOcencaReportDublicateEntryEdit
        Return frm.Edit(oe)
    End Function


    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Оценка: Дубликат отчета"
        End Get
    End Property

    Private Function GetHeight(ByVal g As Graphics, ByVal text As String, ByVal f As Font, ByVal top As Integer, ByVal width As Integer) As Integer
        If text = "" Then
            Return 0
        Else
            ' Measures at width minus 4 to match the drawing rectangle and adds 1 pixel of
            ' spacing; an empty name takes no height.
            Return GraphicsServices.GetStringHeight(text, g, f, width - 4) + 1
        End If
    End Function

    Public Overrides Function GetRenderHeight(ByVal ew As Integer, ByVal g As System.Drawing.Graphics, ByVal oe As OrderEntry, ByVal deffont As System.Drawing.Font) As Integer
        Dim top As Integer = 2
        top += GetHeight(g, oe.Name, c_titlefont, top, ew)
        ' Adds the 2-pixel top and bottom margins, so a 14-pixel text block gives 18.
        Return top + 2
    End Function

    Private Function AddRender(ByVal c As Xceed.Grid.Cell, ByVal g As Graphics, ByVal text As String, ByVal p As Brush, ByVal top As Integer, Optional ByVal fnt As Font = Nothing) As Integer
        If text = "" Then
            Return 0
        Else
            g.DrawString(text, If(fnt Is Nothing, c.Font, fnt), p, New RectangleF(2, top, c.Bounds.Width - 4, c.Bounds.Height))
            Return GraphicsServices.GetStringHeight(text, g, If(fnt Is Nothing, c.Font, fnt), c.Bounds.Width - 4) + 1
        End If
    End Function

    Public Overrides Sub Render(ByVal c As Xceed.Grid.Cell, ByVal g As System.Drawing.Graphics, ByVal oe As OrderEntry)
        Dim top As Integer = 2
        Dim selected As Boolean = False

        ' The brush turns white only for a selected, non-current row drawn without visual styles.
        If Not Application.RenderWithVisualStyles And Not c.IsCurrent And c.ParentRow.IsSelected Then selected = True

        top += AddRender(c, g, oe.Name, If(selected, Brushes.White, Brushes.Black), top, c_titlefont)
    End Sub
End Class
