' Stand-in for the NextUI gauge library, written for this project: the horizontal and circular
' scales, which draw their ranges, bar, ticks, tick labels and pointers.
Namespace NextUI.Component

    Public MustInherit Class ScaleBase
        Friend Shared ReadOnly LabelFont As New Font(FontFamily.GenericSansSerif, 7.0F)

        Public ReadOnly Property TickMajor As New TickBase With {.Height = 12}
        Public ReadOnly Property TickMinor As New TickBase
        Public Property StartValue As Double
        Public Property EndValue As Double = 100
        Public Property MajorTickNumber As Integer = 11
        Public Property MinorTicknumber As Integer = 1
        Public Property ScaleBarSize As Integer = 2
        Public Property OffsetFromFrame As Integer
        Public Property FillColor As Color = Color.Black
        Public Property FillGradientType As RendererGradient.GradientType
        Public ReadOnly Property Range As New List(Of RangeBase)

        Friend MustOverride Sub Draw(g As Graphics, r As Rectangle)

        ' Where v lies along the scale, 0 to 1; values beyond the ends stop at the ends.
        Protected Function Frac(v As Double) As Single
            If EndValue = StartValue Then Return 0
            Return CSng(Math.Max(0, Math.Min(1, (v - StartValue) / (EndValue - StartValue))))
        End Function

        ' MajorTickNumber ticks from StartValue to EndValue, with MinorTicknumber between each two.
        Protected Iterator Function Ticks(minor As Boolean) As IEnumerable(Of Double)
            Dim n = Math.Max(MajorTickNumber, 2) - 1, stp = (EndValue - StartValue) / n
            For i = 0 To n
                If Not minor Then
                    Yield StartValue + i * stp
                ElseIf i < n Then
                    For j = 1 To MinorTicknumber
                        Yield StartValue + (i + j / (MinorTicknumber + 1)) * stp
                    Next
                End If
            Next
        End Function

        Protected Shared Function LabelText(v As Double) As String
            Return CStr(Math.Round(v, 1))
        End Function
    End Class

    ' A bar OffsetFromFrame below the frame top, 12 px in from each side. Ticks stand above it
    ' (below for Inside), ranges lie above it (below for Outside), labels sit under it, and
    ' pointers point up at it from below (down from above for Inside).
    Public Class HorizontalScaleBar
        Inherits ScaleBase
        Public ReadOnly Property TickLabel As New ScaleLabel
        Public ReadOnly Property Pointer As New List(Of HorizontalPointer)

        Public Sub New(frame As HorizontalFrame)
        End Sub

        Friend Overrides Sub Draw(g As Graphics, r As Rectangle)
            Const Pad = 12
            Dim x0 = r.X + Pad, len = r.Width - 2 * Pad, top = r.Y + OffsetFromFrame, bottom = top + ScaleBarSize
            Dim X = Function(v As Double) x0 + len * Frac(v)
            For Each rg In Range
                Dim a = X(rg.StartValue), b = X(rg.EndValue)
                Dim s = If(rg.RangePosition = RangeBase.Position.Outside, 1, -1)
                Dim y = If(s = 1, bottom, top) + s * rg.OffsetFromScale
                rg.Fill(g, {New PointF(a, y), New PointF(b, y), New PointF(b, y + s * rg.EndWidth), New PointF(a, y + s * rg.StartWidth)})
            Next
            Using b As New SolidBrush(FillColor)
                g.FillRectangle(b, x0, top, len, ScaleBarSize)
            End Using
            For Each minor In {True, False}
                Dim tk = If(minor, TickMinor, TickMajor)
                If tk.Width <= 0 OrElse tk.Height <= 0 Then Continue For
                Dim y = If(tk.TickPosition = TickBase.Position.Inside, bottom + tk.OffsetFromScale, top - tk.OffsetFromScale - tk.Height)
                Using b As New SolidBrush(tk.FillColor)
                    For Each v In Ticks(minor)
                        g.FillRectangle(b, X(v) - tk.Width / 2.0F, y, tk.Width, tk.Height)
                    Next
                End Using
            Next
            Dim ly = bottom + TickLabel.OffsetFromScale + If(TickMajor.TickPosition = TickBase.Position.Inside, TickMajor.Height, 0)
            Using b As New SolidBrush(TickLabel.FontColor)
                For Each v In Ticks(False)
                    Dim sz = g.MeasureString(LabelText(v), LabelFont)
                    g.DrawString(LabelText(v), LabelFont, b, X(v) - sz.Width / 2, ly - sz.Height / 2)
                Next
            End Using
            For Each p In Pointer
                Dim bp = p.BasePointer, px = X(p.Value), hw = Math.Max(bp.Width, bp.Length / 2.0F)
                Dim above = p.PointerPosition = HorizontalPointer.Position.Inside
                Dim tip = If(above, top, bottom), foot = If(above, top - bp.Length, bottom + bp.Length)
                bp.Draw(g, {New PointF(px, tip), New PointF(px - hw, foot), New PointF(px + hw, foot)})
            Next
        End Sub
    End Class

    ' An arc OffsetFromFrame inside the frame edge. Angles are in degrees clockwise from 9 o'clock,
    ' so StartAngle 0 with SweepAngle 180 is the upper half. Ranges, ticks and labels lie inside
    ' the arc; an Inside range lies within the major ticks, an Outside range against the arc.
    Public Class CircularScaleBar
        Inherits ScaleBase
        Public ReadOnly Property TickLabel As New CircularLabel With {.OffsetFromScale = 25}
        Public ReadOnly Property Pointer As New List(Of CircularPointer)
        Public Property StartAngle As Single
        Public Property SweepAngle As Single = 180

        Public Sub New(frame As CircularFrame)
        End Sub

        Friend Overrides Sub Draw(g As Graphics, r As Rectangle)
            Dim c As New PointF(r.X + r.Width / 2.0F, r.Y + r.Height / 2.0F)
            Dim rad = Math.Min(r.Width, r.Height) / 2.0F - OffsetFromFrame - ScaleBarSize / 2.0F
            Dim inner = rad - ScaleBarSize / 2.0F
            Dim Ang = Function(v As Double) (180 + StartAngle + SweepAngle * Frac(v)) * Math.PI / 180
            Dim At = Function(a As Double, d As Double) New PointF(CSng(c.X + d * Math.Cos(a)), CSng(c.Y + d * Math.Sin(a)))
            For Each rg In Range
                Dim r0 = inner - rg.OffsetFromScale - If(rg.RangePosition = RangeBase.Position.Outside, 0, TickMajor.Height)
                Dim pts As New List(Of PointF)
                For i = 0 To 2 * 24 + 1
                    Dim k = If(i <= 24, i, 2 * 24 + 1 - i), v = rg.StartValue + (rg.EndValue - rg.StartValue) * k / 24
                    pts.Add(At(Ang(v), If(i <= 24, r0, r0 - rg.StartWidth - (rg.EndWidth - rg.StartWidth) * k / 24)))
                Next
                rg.Fill(g, pts.ToArray())
            Next
            Using p As New Pen(FillColor, ScaleBarSize)
                g.DrawArc(p, c.X - rad, c.Y - rad, 2 * rad, 2 * rad, 180 + StartAngle, SweepAngle)
            End Using
            For Each minor In {True, False}
                Dim tk = If(minor, TickMinor, TickMajor)
                If tk.Width <= 0 OrElse tk.Height <= 0 Then Continue For
                Using p As New Pen(tk.FillColor, tk.Width)
                    For Each v In Ticks(minor)
                        Dim d = inner - tk.OffsetFromScale
                        g.DrawLine(p, At(Ang(v), d), At(Ang(v), d - tk.Height))
                    Next
                End Using
            Next
            Dim last = RectangleF.Empty
            Using b As New SolidBrush(TickLabel.FontColor)
                For Each v In Ticks(False)
                    Dim sz = g.MeasureString(LabelText(v), LabelFont), m = At(Ang(v), rad - TickLabel.OffsetFromScale)
                    Dim box As New RectangleF(m.X - sz.Width / 2, m.Y - sz.Height / 2, sz.Width, sz.Height)
                    If box.IntersectsWith(last) Then Continue For ' skip a label that would overlap the one before
                    g.DrawString(LabelText(v), LabelFont, b, box.Location)
                    last = box
                Next
            End Using
            For Each p In Pointer
                Dim bp = p.BasePointer, a = Ang(p.Value), hw = bp.Width / 2.0F
                If Not p.CapOnTop Then p.CapPointer.Draw(g, c)
                bp.Draw(g, {At(a, bp.Length), At(a + Math.PI / 2, hw), At(a + Math.PI, bp.Length / 6.0F), At(a - Math.PI / 2, hw)})
                If p.CapOnTop Then p.CapPointer.Draw(g, c)
            Next
        End Sub
    End Class

End Namespace
