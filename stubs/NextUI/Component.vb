' Stand-in for the NextUI gauge library, written for this project: the parts hung on a frame
' (labels, ticks, ranges, pointers, seven-segment panels).
Namespace NextUI.Component

    Public Class Shadow
        Public Property Offset As Integer
    End Class

    Public Class FrameLabel
        Private ReadOnly pos As Point
        Public Property LabelText As String = ""
        Public Property LabelFont As Font = SystemFonts.DefaultFont
        Public Property FontColor As Color = Color.Black
        Public ReadOnly Property Shadow As New Shadow

        ' pos is relative to the frame's top left corner.
        Public Sub New(pos As Point, frame As FrameBase)
            ' The frame argument is not kept: the label is placed only through pos, and it is
            ' drawn only when something calls Draw with the frame's origin.
            Me.pos = pos
        End Sub

        ' The font size is taken in pixels: the callers place two 14-size lines 12 px apart.
        Friend Sub Draw(g As Graphics, origin As Point)
            Dim x = origin.X + pos.X, y = origin.Y + pos.Y, o = Shadow.Offset
            Using f As New Font(LabelFont.FontFamily, LabelFont.Size, LabelFont.Style, GraphicsUnit.Pixel),
                  b As New SolidBrush(FontColor), sb As New SolidBrush(Color.FromArgb(80, Color.Black))
                If o <> 0 Then g.DrawString(LabelText, f, sb, x + o, y + o)
                g.DrawString(LabelText, f, b, x, y)
            End Using
        End Sub
    End Class

    Public Class TickBase
        Public Enum Position
            Inside
            Outside
            Position_After_Tick
        End Enum

        Public Property Width As Integer = 2
        Public Property Height As Integer = 6
        Public Property FillColor As Color = Color.Black
        Public Property EndColor As Color = Color.Black
        Public Property OffsetFromScale As Integer
        Public Property TickPosition As Position = Position.Outside
    End Class

    Public Class ScaleLabel
        Public Enum Position
            Inside
            Outside
            Position_After_Tick
        End Enum

        Public Property FontColor As Color = Color.Black
        Public Property OffsetFromScale As Integer = 8
        Public Property LabelPostion As Position = Position.Outside
    End Class

    Public Class CircularLabel
        Inherits ScaleLabel
        Public Enum Direction
            CW
            Outward
            Outside
        End Enum

        Public Property TextDirection As Direction
    End Class

    Public Class Pointerbase
        Public Enum PointerType
            Circle
            Diamond
            NeedleAndTrail
            PointerType_Triangle
            Sword
            Triangle
            Triangle_Sharp
            v3
        End Enum

        Public Property PointerShapeType As PointerType
        Public Property FillColor As Color = Color.Red
        Public Property BorderColor As Color = Color.DarkRed
        Public Property EndColor As Color = Color.DarkRed
        Public Property Length As Integer = 10
        Public Property Width As Integer = 4

        ''' <summary>
        ''' Fills and outlines the polygon the caller computed; PointerShapeType, Length, Width and
        ''' EndColor take no part in this method, so every pointer type looks alike here.
        ''' </summary>
        Friend Sub Draw(g As Graphics, pts As PointF())
            Using b As New SolidBrush(FillColor), p As New Pen(BorderColor)
                g.FillPolygon(b, pts)
                g.DrawPolygon(p, pts)
            End Using
        End Sub
    End Class

    Public Class PointerCapBase
        Public Enum PointerCapType
            Circle
            CircleCap
            Normal_Circle
            Star
        End Enum

        Public Property CapType As PointerCapType
        Public Property FillColor As Color = Color.Gray
        Public Property Diameter As Integer = 10
        Public ReadOnly Property Shadow As New Shadow

        Friend Sub Draw(g As Graphics, c As PointF)
            Dim d = Diameter, o = Shadow.Offset
            Using b As New SolidBrush(FillColor), sb As New SolidBrush(Color.FromArgb(60, Color.Black))
                ' Every CapType, Star included, is drawn as a plain circle of Diameter centred on
                ' c; when Shadow.Offset is not zero, a translucent copy goes first, shifted by
                ' that offset on both axes.
                If o <> 0 Then g.FillEllipse(sb, c.X - d / 2.0F + o, c.Y - d / 2.0F + o, d, d)
                g.FillEllipse(b, c.X - d / 2.0F, c.Y - d / 2.0F, d, d)
            End Using
        End Sub
    End Class

    Public Class HorizontalPointer
        Public Enum Position
            Bottom
            BottomRight
            Inside
            Outside
            Position_Bottom_Tick
        End Enum

        Private ReadOnly frame As FrameBase
        Private v As Double
        Public ReadOnly Property BasePointer As New Pointerbase
        Public Property PointerPosition As Position

        Public Sub New(frame As HorizontalFrame)
            Me.frame = frame
        End Sub

        Public Property Value As Double
            Get
                Return v
            End Get
            Set(value As Double)
                v = value
                frame.Repaint()
            End Set
        End Property
    End Class

    Public Class CircularPointer
        Private ReadOnly frame As FrameBase
        Private v As Double
        Public ReadOnly Property BasePointer As New Pointerbase
        Public ReadOnly Property CapPointer As New PointerCapBase
        Public Property CapOnTop As Boolean

        Public Sub New(frame As CircularFrame)
            Me.frame = frame
        End Sub

        Public Property Value As Double
            Get
                Return v
            End Get
            Set(value As Double)
                v = value
                frame.Repaint()
            End Set
        End Property
    End Class

    ' A coloured band from StartValue to EndValue, StartWidth wide at its start and EndWidth at its end.
    Public MustInherit Class RangeBase
        Public Enum Position
            Inside
            Outside
            Position_Inside_OutOfScale
        End Enum

        Public Property RangePosition As Position
        Public Property OffsetFromScale As Integer
        Public Property StartWidth As Integer = 4
        Public Property EndWidth As Integer = 4
        Public Property StartValue As Double
        Public Property EndValue As Double
        Public Property FillColor As Color = Color.Green
        Public Property EnableGradient As Boolean
        Public Property Opaque As Integer = 255

        Friend Sub Fill(g As Graphics, pts As PointF())
            Using b As New SolidBrush(Color.FromArgb(Math.Max(0, Math.Min(255, Opaque)), FillColor))
                g.FillPolygon(b, pts)
            End Using
        End Sub
    End Class

    Public Class LinearRange
        Inherits RangeBase
        ''' <summary>
        ''' The frame is not kept, so changing this range's properties repaints nothing by itself,
        ''' unlike a pointer's Value setter.
        ''' </summary>
        Public Sub New(frame As HorizontalFrame)
        End Sub
    End Class

    Public Class CircularRange
        Inherits RangeBase
        ''' <summary>
        ''' As with LinearRange, the frame is dropped, and changes to the range's properties do not
        ''' repaint.
        ''' </summary>
        Public Sub New(frame As CircularFrame)
        End Sub
    End Class

    ' One character cell of a NumericalFrame; the segments are lit in MainColor on BackColor.
    Public Class DigitalPanel7Segment
        ' Segment bits a=1 b=2 c=4 d=8 e=16 f=32 g=64 for the digits 0 to 9.
        Private Shared ReadOnly Digits As Integer() = {63, 6, 91, 79, 102, 109, 125, 7, 127, 111}

        Public Property EnableBorder As Boolean
        Public Property BorderWidth As Integer = 1
        Public Property FontThickness As Integer = 1
        Public Property MainColor As Color = Color.Red
        Public Property BackColor As Color = Color.Black

        ''' <summary>
        ''' The frame is dropped here too; the panel draws only when Draw is called with its cell
        ''' rectangle.
        ''' </summary>
        Public Sub New(frame As NumericalFrame)
        End Sub

        Friend Sub Draw(g As Graphics, r As RectangleF, c As Char, dot As Boolean)
            Dim bits = If(Char.IsDigit(c), Digits(AscW(c) - 48), If(c = "-"c, 64, 0))
            Dim t = Math.Max(1.8F, Math.Min(r.Width, r.Height / 2) / 5) * Math.Max(1, FontThickness), gap = t * 0.6F
            Dim x0 = r.X + r.Width * 0.14F, x1 = r.Right - r.Width * 0.24F
            Dim y0 = r.Y + r.Height * 0.15F, y1 = r.Bottom - r.Height * 0.15F, ym = (y0 + y1) / 2
            Dim segs = {
                {x0 + gap, y0, x1 - gap, y0}, {x1, y0 + gap, x1, ym - gap}, {x1, ym + gap, x1, y1 - gap},
                {x0 + gap, y1, x1 - gap, y1}, {x0, ym + gap, x0, y1 - gap}, {x0, y0 + gap, x0, ym - gap},
                {x0 + gap, ym, x1 - gap, ym}}
            Using back As New SolidBrush(BackColor), fore As New SolidBrush(MainColor), onPen As New Pen(MainColor, t),
                  offPen As New Pen(Color.FromArgb(28, MainColor), t), border As New Pen(MainColor, BorderWidth)
                g.FillRectangle(back, r)
                If EnableBorder Then g.DrawRectangle(border, r.X, r.Y, r.Width - 1, r.Height - 1)
                For i = 0 To 6
                    g.DrawLine(If((bits >> i And 1) = 1, onPen, offPen), segs(i, 0), segs(i, 1), segs(i, 2), segs(i, 3))
                Next
                If dot Then g.FillEllipse(fore, x1 + gap, y1 - t / 2, t, t)
            End Using
        End Sub
    End Class

End Namespace
