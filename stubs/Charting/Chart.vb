' Stands in for Microsoft Chart Controls (System.Windows.Forms.DataVisualization.Charting): Mono's Chart is not
' implemented. A Chart keeps its areas and series and paints the first area's axes, grid and series plainly.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line = 3
        Spline = 4
        Column = 10
    End Enum

    Public Enum ChartValueType
        Auto = 0
        Int32 = 3
        DateTime = 8
    End Enum

    Public Enum DateTimeIntervalType
        Auto = 0
        Hours = 6
    End Enum

    Public Enum TextOrientation
        Auto = 0
        Rotated90 = 2
    End Enum

    Public Class Grid
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class LabelStyle
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property Format As String = ""
    End Class

    Public Class Axis
        ''' <summary>Step between labels and grid lines; 0 picks one. In hours when IntervalType is Hours.</summary>
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType
        ''' <summary>
        ''' IntervalOffsetType, IsLabelAutoFit and TitleFont are stored, but nothing in this stub
        ''' reads them. The real Chart applies them to interval offsets, automatic label fitting and
        ''' axis titles.
        ''' </summary>
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean = True
        Public Property LabelStyle As New LabelStyle
        Public Property LineColor As Color = Color.Black
        Public Property MajorGrid As New Grid
        Public Property TextOrientation As TextOrientation
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8.0!)
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly c_series As Series
        Friend Sub New(s As Series)
            c_series = s
        End Sub

        ''' <summary>Adds a point; dates are kept as OLE automation dates, as the real chart does.</summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim num = Function(v As Object) If(TypeOf v Is Date, CDate(v).ToOADate(), CDbl(v))
            Add(New DataPoint With {.XValue = num(xValue), .YValues = yValue.Select(num).ToArray()})
            Return Count - 1
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            c_series.Owner?.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            c_series.Owner?.Invalidate()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property IsValueShownAsLabel As Boolean
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
        Public Property BorderWidth As Integer = 1
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public ReadOnly Property Points As DataPointCollection
        Friend Owner As Chart
        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly c_chart As Chart
        Friend Sub New(c As Chart)
            c_chart = c
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Owner = c_chart
            MyBase.InsertItem(index, item)
            c_chart.Invalidate()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly s_palette As Color() = {Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10), Color.FromArgb(5, 100, 146)}
        Private c_init As Boolean
        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            BackColor = Color.White
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            c_init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            c_init = False
            Invalidate()
        End Sub

        Private Shared Function NiceStep(raw As Double) As Double
            Dim p = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Return If(raw <= p, p, If(raw <= 2 * p, 2 * p, If(raw <= 5 * p, 5 * p, 10 * p)))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Only the first chart area is painted, and every series is drawn into it whatever its
            ' ChartArea names. AxisX2, AxisY2 and YValueType are never read, and the X value type
            ' comes from the first series only. The real Chart paints each area and places each
            ' series in the area it names.
            If c_init OrElse ChartAreas.Count = 0 Then Return
            Dim g = e.Graphics, ax = ChartAreas(0).AxisX, ay = ChartAreas(0).AxisY
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim pts = Series.SelectMany(Function(s) s.Points).ToList()
            Dim isDate = Series.Count > 0 AndAlso Series(0).XValueType = ChartValueType.DateTime
            Dim x0 = If(pts.Count > 0, pts.Min(Function(p) p.XValue), 0.0), x1 = If(pts.Count > 0, pts.Max(Function(p) p.XValue), 1.0)
            Dim y1 = If(pts.Count > 0, pts.Max(Function(p) p.YValues(0)), 0.0)
            Dim xs = If(ax.Interval > 0, ax.Interval / If(ax.IntervalType = DateTimeIntervalType.Hours, 24, 1), 0.0)
            If x1 <= x0 Then x0 -= If(xs > 0, xs, 1) : x1 += If(xs > 0, xs, 1)
            If xs <= 0 OrElse (x1 - x0) / xs > 100 Then xs = NiceStep((x1 - x0) / 10)
            Dim pad = (x1 - x0) / 25
            x0 -= pad : x1 += pad
            If y1 <= 0 Then y1 = 1
            Dim ys = NiceStep(y1 / 5)
            y1 = Math.Ceiling(y1 / ys) * ys
            Dim xText = Function(v As Double) If(isDate, Date.FromOADate(v).ToString(If(ax.LabelStyle.Format = "", "g", ax.LabelStyle.Format)), v.ToString(ax.LabelStyle.Format))
            Dim rotated = ax.TextOrientation = TextOrientation.Rotated90
            Dim below = If(rotated, CInt(g.MeasureString(xText(x1), ax.LabelStyle.Font).Width), ax.LabelStyle.Font.Height) + 8
            Dim left = CInt(Enumerable.Range(0, CInt(y1 / ys) + 1).Max(Function(k) g.MeasureString((k * ys).ToString(ay.LabelStyle.Format), ay.LabelStyle.Font).Width)) + 8
            Dim r As New Rectangle(left, 12, Width - left - 16, Height - 12 - below)
            If r.Width < 10 OrElse r.Height < 10 Then Return
            Dim px = Function(v As Double) CSng(r.Left + (v - x0) / (x1 - x0) * r.Width)
            ' The Y scale always runs from 0 to the rounded maximum of the first Y values, so
            ' negative values fall below the plot and are clipped. The real Chart extends its axis
            ' to include them.
            Dim py = Function(v As Double) CSng(r.Bottom - v / y1 * r.Height)
            Using gridX As New Pen(ax.MajorGrid.LineColor), gridY As New Pen(ay.MajorGrid.LineColor), br As New SolidBrush(ForeColor)
                For v = 0.0 To y1 + ys / 2 Step ys
                    g.DrawLine(gridY, r.Left, py(v), r.Right, py(v))
                    Dim t = v.ToString(ay.LabelStyle.Format), sz = g.MeasureString(t, ay.LabelStyle.Font)
                    g.DrawString(t, ay.LabelStyle.Font, br, r.Left - sz.Width - 3, py(v) - sz.Height / 2)
                Next
                For v = Math.Ceiling(x0 / xs - 0.000001) * xs To x1 + xs / 1000 Step xs
                    g.DrawLine(gridX, px(v), r.Top, px(v), r.Bottom)
                    Dim t = xText(v), sz = g.MeasureString(t, ax.LabelStyle.Font)
                    If rotated Then
                        g.TranslateTransform(px(v) + sz.Height / 2, r.Bottom + 3)
                        g.RotateTransform(90)
                        g.DrawString(t, ax.LabelStyle.Font, br, 0, 0)
                        g.ResetTransform()
                    Else
                        g.DrawString(t, ax.LabelStyle.Font, br, px(v) - sz.Width / 2, r.Bottom + 3)
                    End If
                Next
            End Using
            Using la As New Pen(ax.LineColor), lb As New Pen(ay.LineColor)
                g.DrawLine(la, r.Left, r.Bottom, r.Right, r.Bottom)
                g.DrawLine(lb, r.Left, r.Top, r.Left, r.Bottom)
            End Using
            g.SetClip(r)
            For i = 0 To Series.Count - 1
                Dim s = Series(i)
                If s.Points.Count = 0 Then Continue For
                Dim xy = s.Points.Select(Function(p) New PointF(px(p.XValue), py(p.YValues(0)))).ToArray()
                Using pen As New Pen(s_palette(i Mod s_palette.Length), s.BorderWidth), fill As New SolidBrush(pen.Color), br As New SolidBrush(ForeColor)
                    If s.ChartType = SeriesChartType.Column Then
                        Dim w = Math.Max(2.0F, 0.8F * r.Width / (s.Points.Count + 1))
                        For Each p In xy
                            g.FillRectangle(fill, p.X - w / 2, Math.Min(p.Y, r.Bottom), w, Math.Abs(r.Bottom - p.Y))
                        Next
                    ElseIf xy.Length > 1 Then
                        If s.ChartType = SeriesChartType.Spline Then g.DrawCurve(pen, xy, 0.5F) Else g.DrawLines(pen, xy)
                    End If
                    If s.IsValueShownAsLabel Then
                        For j = 0 To xy.Length - 1
                            Dim t = s.Points(j).YValues(0).ToString(), sz = g.MeasureString(t, s.Font)
                            g.DrawString(t, s.Font, br, xy(j).X - sz.Width / 2, xy(j).Y - sz.Height)
                        Next
                    End If
                End Using
            Next
        End Sub
    End Class
End Namespace
