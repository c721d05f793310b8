' Plain stand-in for the chart control (System.Windows.Forms.DataVisualization.Charting.Chart), whose
' Mono 6.8 build throws NotImplementedException. It draws its series plainly (columns, or lines for the
' line types) with each point's value written on it, the category labels below and a legend, so a
' user sees the figures.
Imports System.ComponentModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Paleta As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick, Color.MediumPurple, Color.Goldenrod}

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            Series.Owner = Me
            ChartAreas.Owner = Me
            Legends.Owner = Me
        End Sub

        Public ReadOnly Property Series As New SeriesCollection()
        Public ReadOnly Property ChartAreas As New ChartAreaCollection()
        Public ReadOnly Property Legends As New LegendCollection()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Private Function ColorDe(s As Series, i As Integer) As Color
            If Not s.Color.IsEmpty Then Return s.Color
            Return Paleta(i Mod Paleta.Length)
        End Function

        ''' <summary>
        ''' Every other chart type, pie, bar and area included, is drawn as side-by-side columns,
        ''' unlike the real chart.
        ''' </summary>
        Private Shared Function EsLinea(s As Series) As Boolean
            Select Case s.ChartType
                Case SeriesChartType.Line, SeriesChartType.Spline, SeriesChartType.StepLine, SeriesChartType.FastLine, SeriesChartType.Point, SeriesChartType.FastPoint
                    Return True
            End Select
            Return False
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.Clear(BackColor)
            ' Only the first chart area is laid out, and each series' ChartArea and YAxisType are
            ' ignored, so a secondary axis shares the primary scale.
            Dim area As ChartArea = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea())
            Dim n = 0
            For Each s In Series
                n = Math.Max(n, s.Points.Count)
            Next

            ' Legend at the bottom: a swatch and the name of each series.
            Dim alto = Font.Height
            Dim abajo = 4
            ' The legend is always drawn along the bottom, whatever its Docking, which defaults to
            ' Right in the real chart.
            If Legends.Count > 0 AndAlso Series.Count > 0 Then
                abajo += alto + 4
                Dim x = 8
                For i = 0 To Series.Count - 1
                    Using b As New SolidBrush(ColorDe(Series(i), i))
                        g.FillRectangle(b, x, Height - abajo + 2, 12, alto - 4)
                    End Using
                    TextRenderer.DrawText(g, Series(i).Name, Font, New Point(x + 16, Height - abajo), ForeColor)
                    x += 16 + TextRenderer.MeasureText(Series(i).Name, Font).Width + 12
                Next
            End If
            If area.AxisX.Title <> "" Then
                abajo += alto
                TextRenderer.DrawText(g, area.AxisX.Title, Font, New Rectangle(0, Height - abajo, Width, alto), ForeColor, TextFormatFlags.HorizontalCenter)
            End If
            abajo += alto + 6
            Dim arriba = 8 + alto + If(area.AxisY.Title <> "", alto, 0)
            If area.AxisY.Title <> "" Then TextRenderer.DrawText(g, area.AxisY.Title, Font, New Point(4, 4), ForeColor)
            Dim plot As New Rectangle(70, arriba, Math.Max(10, Width - 80), Math.Max(10, Height - arriba - abajo))

            ' Vertical scale: the axis's own bounds where set, else 0 to the largest value.
            Dim minimo = 0.0, maximo = 0.0
            For Each s In Series
                For Each p In s.Points
                    minimo = Math.Min(minimo, p.YValues(0))
                    maximo = Math.Max(maximo, p.YValues(0))
                Next
            Next
            If Not Double.IsNaN(area.AxisY.Minimum) Then minimo = area.AxisY.Minimum
            If Not Double.IsNaN(area.AxisY.Maximum) Then maximo = area.AxisY.Maximum
            If maximo <= minimo Then maximo = minimo + 1
            Dim Y = Function(v As Double) CSng(plot.Bottom - (Math.Max(minimo, Math.Min(maximo, v)) - minimo) / (maximo - minimo) * plot.Height)

            Using eje As New Pen(Color.Gray)
                g.DrawRectangle(eje, plot)
                ' There are always five gridlines at quarters of the range; Interval and MajorGrid
                ' settings are not read.
                For k = 0 To 4
                    Dim v = minimo + (maximo - minimo) * k / 4
                    g.DrawLine(Pens.Gainsboro, plot.Left, Y(v), plot.Right, Y(v))
                    TextRenderer.DrawText(g, v.ToString("#,##0.##"), Font, New Rectangle(0, CInt(Y(v)) - alto \ 2, plot.Left - 4, alto), ForeColor, TextFormatFlags.Right)
                Next
            End Using
            If n = 0 Then Return

            ' One slot per point index; the columns of the column series share it, the lines cross its middle.
            Dim ancho = plot.Width / n
            Dim columnas = Series.Where(Function(s) Not EsLinea(s)).ToList()
            For i = 0 To n - 1
                Dim etiqueta = ""
                For Each s In Series
                    If i < s.Points.Count Then
                        etiqueta = If(s.Points(i).AxisLabel <> "", s.Points(i).AxisLabel, s.Points(i).XValue.ToString("#,##0.##"))
                        Exit For
                    End If
                Next
                TextRenderer.DrawText(g, etiqueta, Font, New Rectangle(CInt(plot.Left + i * ancho), plot.Bottom + 2, CInt(ancho), alto), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.EndEllipsis)
            Next
            For j = 0 To Series.Count - 1
                Dim s = Series(j)
                Using b As New SolidBrush(ColorDe(s, j)), lapiz As New Pen(ColorDe(s, j), Math.Max(1, s.BorderWidth))
                    Dim previo As PointF? = Nothing
                    For i = 0 To s.Points.Count - 1
                        Dim v = s.Points(i).YValues(0)
                        ' Each point's first Y value is written beside it, whereas the real chart
                        ' shows values only when labels are asked for.
                        Dim texto = v.ToString("#,##0.##")
                        Dim tam = TextRenderer.MeasureText(texto, Font)
                        If EsLinea(s) Then
                            Dim pt As New PointF(CSng(plot.Left + (i + 0.5) * ancho), Y(v))
                            If previo.HasValue Then g.DrawLine(lapiz, previo.Value, pt)
                            g.FillEllipse(b, pt.X - 3, pt.Y - 3, 6, 6)
                            TextRenderer.DrawText(g, texto, Font, New Point(CInt(pt.X) - tam.Width \ 2, CInt(pt.Y) - alto - 2), ColorDe(s, j))
                            previo = pt
                        Else
                            Dim k = columnas.IndexOf(s)
                            Dim w = ancho * 0.8 / columnas.Count
                            Dim x = plot.Left + i * ancho + ancho * 0.1 + k * w
                            Dim y0 = Y(Math.Max(minimo, 0)), y1 = Y(v)
                            g.FillRectangle(b, CSng(x), Math.Min(y0, y1), CSng(Math.Max(1, w - 2)), Math.Abs(y0 - y1))
                            TextRenderer.DrawText(g, texto, Font, New Point(CInt(x + w / 2) - tam.Width \ 2, CInt(Math.Min(y0, y1)) - alto), ForeColor)
                        End If
                    Next
                End Using
            Next
        End Sub
    End Class

End Namespace
