' Stand-in for the System.Windows.Forms.DataVisualization Chart control, written for DallaNix from its
' callers (statistichenew.vb, statistichenew.Designer.vb). It draws plainly with System.Drawing:
' titles on top, a legend on the right, and either a pie (first series of type Pie) or the column
' series side by side over a value grid, each bar or slice with its label.
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly PastelColors As Color() = {Color.SkyBlue, Color.LimeGreen, Color.MediumOrchid,
            Color.LightCoral, Color.SteelBlue, Color.YellowGreen, Color.Turquoise, Color.HotPink, Color.Khaki}

        Public ReadOnly Property ChartAreas As ChartElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartElementCollection(Of Legend)
        Public ReadOnly Property Series As ChartElementCollection(Of Series)
        Public ReadOnly Property Titles As TitleCollection
        ''' <summary>
        ''' Palette is stored but never read, so colours always come from PastelColors; the
        ''' library's Chart colours its series from the palette that is set.
        ''' </summary>
        Public Property Palette As ChartColorPalette

        Public Sub New()
            ChartAreas = New ChartElementCollection(Of ChartArea)(Me)
            Legends = New ChartElementCollection(Of Legend)(Me)
            Series = New ChartElementCollection(Of Series)(Me)
            Titles = New TitleCollection(Me)
            BackColor = Color.White
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Function PaletteColor(index As Integer) As Color
            Return PastelColors(index Mod PastelColors.Length)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim area As New RectangleF(4, 4, Width - 8, Height - 8)
            Dim center As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}

            Using titleFont As New Font(Font.FontFamily, Font.Size + 2, FontStyle.Bold)
                For Each t As Title In Titles
                    Dim h As Single = titleFont.GetHeight(g) + 2
                    g.DrawString(t.Text, titleFont, Brushes.Black, New RectangleF(area.X, area.Y, area.Width, h), center)
                    area.Y += h
                    area.Height -= h
                Next
            End Using
            If Series.Count = 0 Then Return

            ' Only the first series can be drawn as a pie, and when it is, every other series is
            ' left undrawn; the library draws each series, pie or column, in the chart area named
            ' by Series.ChartArea, which is ignored here.
            Dim pie As Series = If(Series(0).ChartType = SeriesChartType.Pie, Series(0), Nothing)
            Dim columns As List(Of Series) = Series.Where(Function(s) s.ChartType = SeriesChartType.Column).ToList()

            ' Legend: the slices of a pie, otherwise one entry per column series.
            Dim entries As New List(Of KeyValuePair(Of String, Color))
            If pie IsNot Nothing Then
                For i As Integer = 0 To pie.Points.Count - 1
                    entries.Add(New KeyValuePair(Of String, Color)(pie.Points(i).AxisLabel, SliceColor(pie, i)))
                Next
            Else
                For i As Integer = 0 To columns.Count - 1
                    entries.Add(New KeyValuePair(Of String, Color)(columns(i).Name, SeriesColor(columns(i), i)))
                Next
            End If
            ' A single legend is drawn whenever Legends has any entry; Legend.Name and
            ' Series.Legend are never matched, unlike the library, which places each series in the
            ' legend it names.
            If Legends.Count > 0 AndAlso entries.Count > 0 Then
                Dim lineHeight As Single = Font.GetHeight(g) + 4
                Dim legendWidth As Single = entries.Max(Function(x) g.MeasureString(x.Key, Font).Width) + 20
                Dim y As Single = area.Y + 4
                For Each entry In entries
                    Using b As New SolidBrush(entry.Value)
                        g.FillRectangle(b, area.Right - legendWidth, y + (lineHeight - 10) / 2, 10, 10)
                    End Using
                    g.DrawString(entry.Key, Font, Brushes.Black, area.Right - legendWidth + 14, y + 2)
                    y += lineHeight
                Next
                area.Width -= legendWidth + 6
            End If

            If pie IsNot Nothing Then
                DrawPie(g, pie, area, center)
            ElseIf columns.Count > 0 Then
                DrawColumns(g, columns, area, center)
            End If
        End Sub

        Private Function SeriesColor(s As Series, index As Integer) As Color
            Return If(s.Color.IsEmpty, PaletteColor(index), s.Color)
        End Function

        Private Function SliceColor(s As Series, index As Integer) As Color
            Dim p As DataPoint = s.Points(index)
            Return If(p.Color.IsEmpty, If(s.Color.IsEmpty, PaletteColor(index), s.Color), p.Color)
        End Function

        Private Sub DrawPie(g As Graphics, s As Series, area As RectangleF, center As StringFormat)
            Dim total As Double = s.Points.Sum(Function(p) Math.Max(p.YValues(0), 0))
            If total <= 0 Then Return
            Dim diameter As Single = Math.Min(area.Width, area.Height) - 8
            If diameter <= 0 Then Return
            Dim r As New RectangleF(area.X + (area.Width - diameter) / 2, area.Y + (area.Height - diameter) / 2, diameter, diameter)
            Dim angle As Single = -90
            For i As Integer = 0 To s.Points.Count - 1
                Dim p As DataPoint = s.Points(i)
                If p.YValues(0) <= 0 Then Continue For
                Dim sweep As Single = CSng(p.YValues(0) / total * 360)
                Using b As New SolidBrush(SliceColor(s, i))
                    g.FillPie(b, r.X, r.Y, r.Width, r.Height, angle, sweep)
                End Using
                g.DrawPie(Pens.White, r.X, r.Y, r.Width, r.Height, angle, sweep)
                If Not String.IsNullOrEmpty(p.Label) Then
                    Dim middle As Double = (angle + sweep / 2) * Math.PI / 180
                    Dim x As Single = CSng(r.X + r.Width / 2 + Math.Cos(middle) * diameter * 0.3)
                    Dim y As Single = CSng(r.Y + r.Height / 2 + Math.Sin(middle) * diameter * 0.3)
                    Using b As New SolidBrush(p.LabelForeColor)
                        g.DrawString(p.Label, Font, b, x, y, center)
                    End Using
                End If
                angle += sweep
            Next
        End Sub

        Private Sub DrawColumns(g As Graphics, columns As List(Of Series), area As RectangleF, center As StringFormat)
            Dim count As Integer = columns.Max(Function(s) s.Points.Count)
            If count = 0 Then Return
            Dim values = columns.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0))
            Dim low As Double = Math.Min(0, values.Min())
            Dim high As Double = Math.Max(0, values.Max())
            If high = low Then high = low + 1

            ' A round step giving about five grid lines.
            Dim raw As Double = (high - low) / 5
            Dim magnitude As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim stepValue As Double = magnitude * If(raw / magnitude <= 1, 1, If(raw / magnitude <= 2, 2, If(raw / magnitude <= 5, 5, 10)))
            low = Math.Floor(low / stepValue) * stepValue
            high = Math.Ceiling(high / stepValue) * stepValue

            Dim axis As ChartArea = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea)
            Dim lineHeight As Single = Font.GetHeight(g)
            Dim labelWidth As Single = Math.Max(g.MeasureString(low.ToString("N0"), Font).Width, g.MeasureString(high.ToString("N0"), Font).Width)
            Dim plot As New RectangleF(area.X + labelWidth + 4, area.Y + lineHeight, area.Width - labelWidth - 8, area.Height - lineHeight * 2 - 4)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            Dim toY = Function(v As Double) CSng(plot.Bottom - (v - low) / (high - low) * plot.Height)

            Dim right As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
            ' Only the Y axis's major grid is drawn here; the library also draws the X axis's
            ' major grid by default and honours MinorGrid and MajorTickMark, which this stub
            ' ignores.
            Using gridPen As New Pen(axis.AxisY.MajorGrid.LineColor)
                For i As Integer = 0 To CInt(Math.Round((high - low) / stepValue))
                    Dim v As Double = low + i * stepValue
                    g.DrawLine(gridPen, plot.Left, toY(v), plot.Right, toY(v))
                    g.DrawString(v.ToString("N0"), Font, Brushes.Black, plot.Left - 2, toY(v), right)
                Next
            End Using

            Dim slot As Single = plot.Width / count
            Dim barWidth As Single = slot * 0.8F / columns.Count
            Dim labels As New StringFormat(center) With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
            For i As Integer = 0 To count - 1
                For k As Integer = 0 To columns.Count - 1
                    If i >= columns(k).Points.Count Then Continue For
                    Dim p As DataPoint = columns(k).Points(i)
                    Dim x As Single = plot.Left + i * slot + slot * 0.1F + k * barWidth
                    Dim top As Single = Math.Min(toY(p.YValues(0)), toY(0))
                    Dim height As Single = Math.Abs(toY(p.YValues(0)) - toY(0))
                    Using b As New SolidBrush(If(p.Color.IsEmpty, SeriesColor(columns(k), k), p.Color))
                        g.FillRectangle(b, x, top, barWidth, height)
                    End Using
                    If Not String.IsNullOrEmpty(p.Label) Then
                        Dim labelY As Single = If(p.YValues(0) >= 0, top - lineHeight / 2, top + height + lineHeight / 2)
                        Using b As New SolidBrush(p.LabelForeColor)
                            g.DrawString(p.Label, Font, b, x + barWidth / 2, labelY, center)
                        End Using
                    End If
                Next
                Dim index As Integer = i
                Dim axisLabel As String = columns.Where(Function(s) index < s.Points.Count).Select(Function(s) s.Points(index).AxisLabel).FirstOrDefault()
                g.DrawString(axisLabel, Font, Brushes.Black, New RectangleF(plot.Left + i * slot, plot.Bottom + 2, slot, lineHeight + 2), labels)
            Next

            Using axisPen As New Pen(axis.AxisY.LineColor)
                g.DrawLine(axisPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
            End Using
            Using axisPen As New Pen(axis.AxisX.LineColor)
                g.DrawLine(axisPen, plot.Left, toY(0), plot.Right, toY(0))
            End Using
        End Sub

    End Class

End Namespace
