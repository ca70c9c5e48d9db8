' Builds two horizontal gauges on the main form, one for VTS position and one for battery voltage,
' and pushes new readings into them. Each gauge uses two class-level frames on its own base
' control on Form1. The first frame holds a scale with a red circular pointer and a title label.
' The second frame holds a three-panel digital indicator. Each setup sub must run once before its
' update sub, because the update subs write to the pointer and indicator objects that setup
' attaches to the frames.
Imports System.Drawing.Font
Imports NextUI.Renderer.FrameRender

Partial Public Class Gauge_Controls_class

    ''' <summary>
    ''' Attaches both VTS frames to Form1.Base_VTS_Position and builds their contents. The scale
    ''' covers -50 to 50, to match the offset applied in VTS_Position.
    ''' </summary>
    Public Sub Gauge_VTS_Position_Setup()

        ' The scale and label are local, but they stay alive after the sub returns because they
        ' are added to the frame's collections.
        Dim VTS_Position_sc_range_axle As NextUI.Component.HorizontalScaleBar
        Dim VTS_Position_sc_label_axle As NextUI.Component.FrameLabel

        ' The scale frame is added to the base before its scale and label are built. The label
        ' position below reads this frame's Rect.
        Form1.Base_VTS_Position.Frame.Add(VTS_Position_square_frame)
        VTS_Position_square_frame.BackImage = Gauge_Background_Image
        ' Both frames drop their outline and share Gauge_Background_Image, so they appear as one
        ' gauge face.
        VTS_Position_square_frame.FrameRenderer.Outline = FrameOutline.None
        VTS_Position_square_frame2.FrameRenderer.Outline = FrameOutline.None
        VTS_Position_square_frame2.BackImage = Gauge_Background_Image

        ' The three indicator panels get the same styling: black on white, with no border.
        VTS_Position_seg1.EnableBorder = False
        VTS_Position_seg1.BorderWidth = 1
        VTS_Position_seg1.FontThickness = 1
        VTS_Position_seg1.MainColor = Color.Black
        VTS_Position_seg1.BackColor = Color.White


        VTS_Position_seg2.EnableBorder = False
        VTS_Position_seg2.BorderWidth = 1
        VTS_Position_seg2.FontThickness = 1
        VTS_Position_seg2.MainColor = Color.Black
        VTS_Position_seg2.BackColor = Color.White


        VTS_Position_seg3.EnableBorder = False
        VTS_Position_seg3.BorderWidth = 1
        VTS_Position_seg3.FontThickness = 1
        VTS_Position_seg3.MainColor = Color.Black
        VTS_Position_seg3.BackColor = Color.White


        Form1.Base_VTS_Position.Frame.Add(VTS_Position_square_frame2)

        ' The panels are added in order seg1, seg2, seg3 to the indicator on the second frame.
        VTS_Position_square_frame2.Indicator.Panels.Add(VTS_Position_seg1)
        VTS_Position_square_frame2.Indicator.Panels.Add(VTS_Position_seg2)
        VTS_Position_square_frame2.Indicator.Panels.Add(VTS_Position_seg3)


        VTS_Position_sc_range_axle = New NextUI.Component.HorizontalScaleBar(VTS_Position_square_frame)
        VTS_Position_square_frame.ScaleCollection.Add(VTS_Position_sc_range_axle)
        ' TickMajor.Width is assigned 2 a few lines down, so that later value is the one that
        ' stays in effect.
        VTS_Position_sc_range_axle.TickMajor.Width = 4
        ' This gives 5 major ticks with 4 minor ticks between them, spread across the -50 to 50
        ' span that is set at the end of the sub.
        VTS_Position_sc_range_axle.MajorTickNumber = 5
        VTS_Position_sc_range_axle.MinorTicknumber = 4
        VTS_Position_sc_range_axle.TickMajor.Width = 2
        VTS_Position_sc_range_axle.TickMajor.Height = 12
        VTS_Position_sc_range_axle.TickMinor.FillColor = Color.Black
        VTS_Position_sc_range_axle.TickMinor.Width = 2
        VTS_Position_sc_range_axle.TickMinor.Height = 8
        VTS_Position_sc_range_axle.TickMinor.OffsetFromScale = 0
        VTS_Position_sc_range_axle.ScaleBarSize = 2
        ' The StartValue of 0 here is replaced by -50 at the end of the sub.
        VTS_Position_sc_range_axle.OffsetFromFrame = 28
        VTS_Position_sc_range_axle.StartValue = 0
        VTS_Position_sc_range_axle.FillColor = Color.Black
        VTS_Position_sc_range_axle.FillGradientType = NextUI.Renderer.RendererGradient.GradientType.Horizontal
        VTS_Position_sc_range_axle.TickLabel.FontColor = Color.Black

        VTS_Position_sc_range_axle.TickLabel.OffsetFromScale = 8
        VTS_Position_sc_range_axle.TickLabel.LabelPostion = NextUI.Component.ScaleLabel.Position.Outside

        VTS_Position_sc_range_axle.TickMinor.TickPosition = NextUI.Component.TickBase.Position.Outside
        VTS_Position_sc_range_axle.TickMajor.TickPosition = NextUI.Component.TickBase.Position.Outside

        ' The scale is new, so this pointer becomes Pointer(0). Every Pointer(0) line below
        ' therefore styles VTS_Position_sc_pointer.
        VTS_Position_sc_range_axle.Pointer.Add(VTS_Position_sc_pointer)
        VTS_Position_sc_range_axle.Pointer(0).BasePointer.PointerShapeType = NextUI.Component.Pointerbase.PointerType.Circle
        VTS_Position_sc_range_axle.Pointer(0).BasePointer.FillColor = Color.Red
        VTS_Position_sc_range_axle.Pointer(0).BasePointer.BorderColor = Color.Red
        VTS_Position_sc_range_axle.Pointer(0).BasePointer.Length = 10
        VTS_Position_sc_range_axle.Pointer(0).BasePointer.EndColor = Color.DarkRed
        VTS_Position_sc_range_axle.Pointer(0).BasePointer.Width = 4
        VTS_Position_sc_range_axle.Pointer(0).PointerPosition = NextUI.Component.HorizontalPointer.Position.Inside


        ' The label is placed from the frame's centre, 40 to the left and 23 up. The Double
        ' results are converted to the Integer arguments of Point. For example, a 301 by 100 rect
        ' gives 150.5 - 40 = 110.5, which rounds to 110 under banker's rounding, and 50 - 23 = 27.
        VTS_Position_sc_label_axle = New NextUI.Component.FrameLabel(New Point(VTS_Position_square_frame.Rect.Width / 2D - 40D, VTS_Position_square_frame.Rect.Height / 2D - 23), VTS_Position_square_frame)
        VTS_Position_square_frame.FrameLabelCollection.Add(VTS_Position_sc_label_axle)

        VTS_Position_sc_label_axle.LabelText = "VTS Position"
        VTS_Position_sc_label_axle.LabelFont = New Drawing.Font(Drawing.FontFamily.GenericSansSerif, 14, Drawing.FontStyle.Regular)
        VTS_Position_sc_label_axle.FontColor = Color.Black
        VTS_Position_sc_label_axle.Shadow.Offset = 0

        ' The final range of -50 to 50 is set after the pointer and label are attached.
        VTS_Position_sc_range_axle.StartValue = -50
        VTS_Position_sc_range_axle.EndValue = 50

    End Sub

    ''' <summary>
    ''' Shifts the input down by 50, so 0 to 100 lands on the -50 to 50 scale. For example, 75 shows
    ''' as 25 and 0 shows as -50. The pointer and the digital readout both get the shifted value.
    ''' </summary>
    Sub VTS_Position(ByVal val As Integer)
        VTS_Position_sc_pointer.Value = val - 50
        VTS_Position_square_frame2.Indicator.DisplayValue = val - 50
    End Sub

    ''' <summary>
    ''' Follows the same layout as the VTS setup, and adds three coloured bands to the scale. The
    ''' final span is 8 to 18, and Battery_Voltage writes values onto it unchanged.
    ''' </summary>
    Public Sub Gauge_Battery_Voltage_Setup()

        Dim Battery_Voltage_sc_range_axle As NextUI.Component.HorizontalScaleBar
        Dim Battery_Voltage_sc_label_axle As NextUI.Component.FrameLabel
        Dim Battery_Voltage_sc_range As NextUI.Component.LinearRange
        Dim Battery_Voltage_sc_range2 As NextUI.Component.LinearRange
        Dim Battery_Voltage_sc_range3 As NextUI.Component.LinearRange

        ' The scale frame is attached before its label is positioned, because the label position
        ' is computed from this frame's Rect.
        Form1.Base_Battery_Voltage.Frame.Add(Battery_Voltage_square_frame)
        Battery_Voltage_square_frame.BackImage = Gauge_Background_Image

        Battery_Voltage_square_frame.FrameRenderer.Outline = FrameOutline.None
        Battery_Voltage_square_frame2.FrameRenderer.Outline = FrameOutline.None
        Battery_Voltage_square_frame2.BackImage = Gauge_Background_Image

        ' The same black-on-white, borderless styling is used for all three battery indicator
        ' panels.
        Battery_Voltage_seg1.EnableBorder = False
        Battery_Voltage_seg1.BorderWidth = 1
        Battery_Voltage_seg1.FontThickness = 1
        Battery_Voltage_seg1.MainColor = Color.Black
        Battery_Voltage_seg1.BackColor = Color.White


        Battery_Voltage_seg2.EnableBorder = False
        Battery_Voltage_seg2.BorderWidth = 1
        Battery_Voltage_seg2.FontThickness = 1
        Battery_Voltage_seg2.MainColor = Color.Black
        Battery_Voltage_seg2.BackColor = Color.White


        Battery_Voltage_seg3.EnableBorder = False
        Battery_Voltage_seg3.BorderWidth = 1
        Battery_Voltage_seg3.FontThickness = 1
        Battery_Voltage_seg3.MainColor = Color.Black
        Battery_Voltage_seg3.BackColor = Color.White


        Form1.Base_Battery_Voltage.Frame.Add(Battery_Voltage_square_frame2)

        Battery_Voltage_square_frame2.Indicator.Panels.Add(Battery_Voltage_seg1)
        Battery_Voltage_square_frame2.Indicator.Panels.Add(Battery_Voltage_seg2)
        Battery_Voltage_square_frame2.Indicator.Panels.Add(Battery_Voltage_seg3)


        Battery_Voltage_sc_range_axle = New NextUI.Component.HorizontalScaleBar(Battery_Voltage_square_frame)
        Battery_Voltage_square_frame.ScaleCollection.Add(Battery_Voltage_sc_range_axle)
        ' This width of 4 is replaced by the assignment of 2 three lines below.
        Battery_Voltage_sc_range_axle.TickMajor.Width = 4
        ' This gives 11 major ticks with one minor tick between neighbours, across the 8 to 18
        ' span set at the end.
        Battery_Voltage_sc_range_axle.MajorTickNumber = 11
        Battery_Voltage_sc_range_axle.MinorTicknumber = 1
        Battery_Voltage_sc_range_axle.TickMajor.Width = 2
        Battery_Voltage_sc_range_axle.TickMajor.Height = 12
        Battery_Voltage_sc_range_axle.TickMinor.FillColor = Color.Black
        Battery_Voltage_sc_range_axle.TickMinor.Width = 2
        Battery_Voltage_sc_range_axle.TickMinor.Height = 8
        Battery_Voltage_sc_range_axle.TickMinor.OffsetFromScale = 0
        Battery_Voltage_sc_range_axle.ScaleBarSize = 2
        Battery_Voltage_sc_range_axle.OffsetFromFrame = 28
        ' This start value of 0 is temporary. The scale ends at 8 to 18.
        Battery_Voltage_sc_range_axle.StartValue = 0
        Battery_Voltage_sc_range_axle.FillColor = Color.Black
        Battery_Voltage_sc_range_axle.FillGradientType = NextUI.Renderer.RendererGradient.GradientType.Horizontal
        Battery_Voltage_sc_range_axle.TickLabel.FontColor = Color.Black

        Battery_Voltage_sc_range_axle.TickLabel.OffsetFromScale = 8
        Battery_Voltage_sc_range_axle.TickLabel.LabelPostion = NextUI.Component.ScaleLabel.Position.Outside

        Battery_Voltage_sc_range_axle.TickMinor.TickPosition = NextUI.Component.TickBase.Position.Outside
        Battery_Voltage_sc_range_axle.TickMajor.TickPosition = NextUI.Component.TickBase.Position.Outside

        ' Battery_Voltage_sc_pointer is the first pointer on this new scale, so the Pointer(0)
        ' lines below apply to it.
        Battery_Voltage_sc_range_axle.Pointer.Add(Battery_Voltage_sc_pointer)
        Battery_Voltage_sc_range_axle.Pointer(0).BasePointer.PointerShapeType = NextUI.Component.Pointerbase.PointerType.Circle
        Battery_Voltage_sc_range_axle.Pointer(0).BasePointer.FillColor = Color.Red
        Battery_Voltage_sc_range_axle.Pointer(0).BasePointer.BorderColor = Color.Red
        Battery_Voltage_sc_range_axle.Pointer(0).BasePointer.Length = 10
        Battery_Voltage_sc_range_axle.Pointer(0).BasePointer.EndColor = Color.DarkRed
        Battery_Voltage_sc_range_axle.Pointer(0).BasePointer.Width = 4
        Battery_Voltage_sc_range_axle.Pointer(0).PointerPosition = NextUI.Component.HorizontalPointer.Position.Inside


        ' The label offset matches the VTS label: frame centre, minus 40 horizontally and minus 23
        ' vertically, converted to integers.
        Battery_Voltage_sc_label_axle = New NextUI.Component.FrameLabel(New Point(Battery_Voltage_square_frame.Rect.Width / 2D - 40D, Battery_Voltage_square_frame.Rect.Height / 2D - 23), Battery_Voltage_square_frame)
        Battery_Voltage_square_frame.FrameLabelCollection.Add(Battery_Voltage_sc_label_axle)

        Battery_Voltage_sc_label_axle.LabelText = "Battery Voltage"
        Battery_Voltage_sc_label_axle.LabelFont = New Drawing.Font(Drawing.FontFamily.GenericSansSerif, 14, Drawing.FontStyle.Regular)
        Battery_Voltage_sc_label_axle.FontColor = Color.Black
        Battery_Voltage_sc_label_axle.Shadow.Offset = 0


        ' The three bands are added to an empty Range collection. Indexes 0, 1 and 2 therefore
        ' refer to the band just created, and they depend on this order of adding.
        Battery_Voltage_sc_range = New NextUI.Component.LinearRange(Battery_Voltage_square_frame)
        Battery_Voltage_sc_range_axle.Range.Add(Battery_Voltage_sc_range)
        Battery_Voltage_sc_range_axle.Range(0).OffsetFromScale = 0
        Battery_Voltage_sc_range_axle.Range(0).RangePosition = NextUI.Component.RangeBase.Position.Inside
        Battery_Voltage_sc_range_axle.Range(0).StartWidth = 6
        Battery_Voltage_sc_range_axle.Range(0).EndWidth = 6
        ' Band 0 runs from 12 to 15 and is filled green from an HTML hex code.
        Battery_Voltage_sc_range_axle.Range(0).StartValue = 12
        Battery_Voltage_sc_range_axle.Range(0).EndValue = 15
        Battery_Voltage_sc_range_axle.Range(0).FillColor = System.Drawing.ColorTranslator.FromHtml("#00FF66")
        Battery_Voltage_sc_range_axle.Range(0).EnableGradient = False
        Battery_Voltage_sc_range_axle.Range(0).Opaque = 255
        Battery_Voltage_sc_range2 = New NextUI.Component.LinearRange(Battery_Voltage_square_frame)
        Battery_Voltage_sc_range_axle.Range.Add(Battery_Voltage_sc_range2)
        ' Band 1 covers 8 to 12 in yellow.
        Battery_Voltage_sc_range_axle.Range(1).RangePosition = NextUI.Component.RangeBase.Position.Inside
        Battery_Voltage_sc_range_axle.Range(1).OffsetFromScale = 0
        Battery_Voltage_sc_range_axle.Range(1).EnableGradient = False
        Battery_Voltage_sc_range_axle.Range(1).StartWidth = 6
        Battery_Voltage_sc_range_axle.Range(1).EndWidth = 6
        Battery_Voltage_sc_range_axle.Range(1).StartValue = 8
        Battery_Voltage_sc_range_axle.Range(1).EndValue = 12
        Battery_Voltage_sc_range_axle.Range(1).Opaque = 255
        Battery_Voltage_sc_range_axle.Range(1).FillColor = System.Drawing.ColorTranslator.FromHtml("#FFFF00")
        ' Band 2 covers 15 to 18 in red. With the other two bands, it fills the whole 8 to 18
        ' scale without gaps.
        Battery_Voltage_sc_range3 = New NextUI.Component.LinearRange(Battery_Voltage_square_frame)
        Battery_Voltage_sc_range_axle.Range.Add(Battery_Voltage_sc_range3)
        Battery_Voltage_sc_range_axle.Range(2).RangePosition = NextUI.Component.RangeBase.Position.Inside
        Battery_Voltage_sc_range_axle.Range(2).OffsetFromScale = 0
        Battery_Voltage_sc_range_axle.Range(2).StartWidth = 6
        Battery_Voltage_sc_range_axle.Range(2).EndWidth = 6
        Battery_Voltage_sc_range_axle.Range(2).StartValue = 15
        Battery_Voltage_sc_range_axle.Range(2).EndValue = 18
        ' All three bands have gradient turned off and Opaque at 255, so each band is a single
        ' flat colour.
        Battery_Voltage_sc_range_axle.Range(2).FillColor = Color.Red
        Battery_Voltage_sc_range_axle.Range(2).EnableGradient = False
        Battery_Voltage_sc_range_axle.Range(2).Opaque = 255
        ' The band limits use the same units as this final scale span.
        Battery_Voltage_sc_range_axle.StartValue = 8
        Battery_Voltage_sc_range_axle.EndValue = 18

    End Sub

    ''' <summary>
    ''' The reading is passed through without any offset. For example, 13.8 puts the pointer inside
    ''' the green 12 to 15 band, and 13.8 is also sent to the digital indicator.
    ''' </summary>
    Sub Battery_Voltage(ByVal val As Double)
        Battery_Voltage_sc_pointer.Value = val
        Battery_Voltage_square_frame2.Indicator.DisplayValue = val
    End Sub

End Class
