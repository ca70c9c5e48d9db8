' Stand-in for the WinForms chart control, written for this project: the Chart control that
' Form1.Designer.vb places on the History2 and History5 tab pages. It paints its titles at the top,
' then each chart area (stacked top to bottom) as a column chart of the series drawn in it.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control

        Private Shared ReadOnly DefaultColumn As Color = Color.FromArgb(65, 140, 240)

        Public ReadOnly Property ChartAreas As ChartElementCollection(Of ChartArea)
        Public ReadOnly Property Series As ChartElementCollection(Of Series)
        Public ReadOnly Property Titles As ChartElementCollection(Of Title)

        Public Sub New()
            ChartAreas = New ChartElementCollection(Of ChartArea)(Me)
            Series = New ChartElementCollection(Of Series)(Me)
            Titles = New ChartElementCollection(Of Title)(Me)
            BackColor = Color.White
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        ''' <summary>
        ''' This stub paints every series as columns whatever chart type it is given, and it draws
        ''' no gridlines or numeric Y axis labels; the library's Chart draws each series by its
        ''' ChartType and shows gridlines and Y axis labels by default.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim top = 6
            Using titleFont As New Font(Font.FontFamily, Font.Size * 1.5F, FontStyle.Bold), brush As New SolidBrush(ForeColor)
                For Each t In Titles
                    Dim sz = g.MeasureString(t.Text, titleFont)
                    g.DrawString(t.Text, titleFont, brush, (Width - sz.Width) / 2, top)
                    top += CInt(Math.Ceiling(sz.Height)) + 4
                Next
                If ChartAreas.Count = 0 Then Return
                Dim h = (Height - top) \ ChartAreas.Count
                For i = 0 To ChartAreas.Count - 1
                    Dim name = ChartAreas(i).Name
                    DrawArea(g, New Rectangle(0, top + i * h, Width, h), Series.Where(Function(s) s.ChartArea = name).ToList(), brush)
                Next
            End Using
        End Sub

        ' Columns sit side by side per point index, one per series, scaled so the value range
        ' (always including 0) fills the plot; the zero line is the X axis.
        Private Sub DrawArea(g As Graphics, area As Rectangle, drawn As List(Of Series), textBrush As Brush)
            Dim lineH = CInt(Math.Ceiling(g.MeasureString("0", Font).Height))
            Dim plot = Rectangle.FromLTRB(area.Left + 20, area.Top + lineH + 10, area.Right - 20, area.Bottom - lineH - 10)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            Dim values = drawn.SelectMany(Function(s) s.Points).Select(Function(p) p.YValue).ToList()
            Dim yMax = Math.Max(0, If(values.Count > 0, values.Max(), 0))
            Dim yMin = Math.Min(0, If(values.Count > 0, values.Min(), 0))
            If yMax = yMin Then yMax = yMin + 1
            Dim toY = Function(v As Double) CSng(plot.Bottom - (v - yMin) / (yMax - yMin) * plot.Height)
            Dim zeroY = toY(0)
            Dim slots = If(values.Count > 0, drawn.Max(Function(s) s.Points.Count), 0)
            Dim slotW = If(slots > 0, CSng(plot.Width / slots), 0)
            Using axisPen As New Pen(ForeColor)
                For i = 0 To slots - 1
                    Dim axisLabel As String = Nothing
                    For k = 0 To drawn.Count - 1
                        If i >= drawn(k).Points.Count Then Continue For
                        Dim p = drawn(k).Points(i)
                        If String.IsNullOrEmpty(axisLabel) Then axisLabel = p.AxisLabel
                        Dim colW = slotW * 0.8F / drawn.Count
                        Dim x = plot.Left + i * slotW + slotW * 0.1F + k * colW
                        Dim y = toY(p.YValue)
                        Using fill As New SolidBrush(If(p.Color.IsEmpty, DefaultColumn, p.Color))
                            g.FillRectangle(fill, x, Math.Min(y, zeroY), colW, Math.Abs(zeroY - y))
                        End Using
                        If drawn(k).IsValueShownAsLabel Then DrawValueLabel(g, p, x + colW / 2, y, p.YValue < 0, textBrush)
                    Next
                    If Not String.IsNullOrEmpty(axisLabel) Then
                        Dim sz = g.MeasureString(axisLabel, Font)
                        g.DrawString(axisLabel, Font, textBrush, plot.Left + i * slotW + (slotW - sz.Width) / 2, plot.Bottom + 4)
                    End If
                Next
                g.DrawLine(axisPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(axisPen, plot.Left, zeroY, plot.Right, zeroY)
            End Using
        End Sub

        ' The value in a box just beyond the column's end (above it, or below a negative one).
        Private Sub DrawValueLabel(g As Graphics, p As DataPoint, centreX As Single, endY As Single, below As Boolean, textBrush As Brush)
            Dim text = p.YValue.ToString()
            Dim sz = g.MeasureString(text, Font)
            Dim box As New RectangleF(centreX - sz.Width / 2 - 2, If(below, endY + 2, endY - sz.Height - 4), sz.Width + 4, sz.Height + 2)
            If Not p.LabelBackColor.IsEmpty Then
                Using back As New SolidBrush(p.LabelBackColor)
                    g.FillRectangle(back, box)
                End Using
            End If
            If Not p.LabelBorderColor.IsEmpty Then
                Using border As New Pen(p.LabelBorderColor)
                    g.DrawRectangle(border, box.X, box.Y, box.Width, box.Height)
                End Using
            End If
            g.DrawString(text, Font, textBrush, box.X + 2, box.Y + 1)
        End Sub
    End Class

End Namespace
