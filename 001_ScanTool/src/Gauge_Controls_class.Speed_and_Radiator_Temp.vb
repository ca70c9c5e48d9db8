' Builds and drives two dashboard gauges on Form1: a speed gauge and a radiator temperature gauge.
' Each gauge is made of two NextUI frames added to a base control on Form1: one frame carries a
' scale with a pointer, and the other carries a three-panel numeric indicator.
' Gauge_Speed_Gauge_Setup and Gauge_Radiator_Temp_Setup attach the pointer objects and segment
' panels to their scales and frames, and pick the scale range from Form1.UnitofMeasure.
' Speed_Gauge and Radiator_Temp then write each reading to both the pointer and the indicator, so
' the needle and digits always show the same value.
Partial Public Class Gauge_Controls_class

    ''' <summary>
    ''' Builds the speed gauge on Form1.Base_Speed from a circular frame and a number frame. The
    ''' circular frame holds a circular scale, a Speed_Gauge_Speed_pointer needle and two labels.
    ''' The number frame holds three segment panels. Speed_Gauge only moves this pointer and
    ''' indicator, so this setup has to run first.
    ''' </summary>
    Sub Gauge_Speed_Gauge_Setup()
        Dim tmpframelabel As NextUI.Component.FrameLabel
        Dim tmpframelabel1 As NextUI.Component.FrameLabel
        Form1.Base_Speed.Frame.Add(Speed_Gauge_circular_frame)

        Speed_Gauge_number_frame.FrameRenderer.Outline = NextUI.Renderer.FrameRender.FrameOutline.None
        Speed_Gauge_number_frame.BackImage = Gauge_Background_Image


        ' The three segment panels get identical styling, black on white with no border, so the
        ' indicator's digits look the same.
        Speed_Gauge_seg1.EnableBorder = False
        Speed_Gauge_seg1.BorderWidth = 1
        Speed_Gauge_seg1.FontThickness = 1
        Speed_Gauge_seg1.MainColor = Color.Black
        Speed_Gauge_seg1.BackColor = Color.White

        Speed_Gauge_seg2.EnableBorder = False
        Speed_Gauge_seg2.BorderWidth = 1
        Speed_Gauge_seg2.FontThickness = 1
        Speed_Gauge_seg2.MainColor = Color.Black
        Speed_Gauge_seg2.BackColor = Color.White


        Speed_Gauge_seg3.EnableBorder = False
        Speed_Gauge_seg3.BorderWidth = 1
        Speed_Gauge_seg3.FontThickness = 1
        Speed_Gauge_seg3.MainColor = Color.Black
        Speed_Gauge_seg3.BackColor = Color.White

        ' The number frame is added to the base after the circular frame, and the panels are then
        ' added in order seg1, seg2, seg3.
        Form1.Base_Speed.Frame.Add(Speed_Gauge_number_frame)
        Speed_Gauge_number_frame.Indicator.Panels.Add(Speed_Gauge_seg1)
        Speed_Gauge_number_frame.Indicator.Panels.Add(Speed_Gauge_seg2)
        Speed_Gauge_number_frame.Indicator.Panels.Add(Speed_Gauge_seg3)

        Speed_Gauge_circular_frame.BackImage = Gauge_Background_Image
        Speed_Gauge_circular_frame.FrameRenderer.Outline = NextUI.Renderer.FrameRender.FrameOutline.None
        ' Places the label near the frame centre. Rect.Width / 2 is floating-point division, and
        ' the result is converted to an integer for Point. For example, a width of 200 gives 100 -
        ' 24 = 76.
        tmpframelabel = New NextUI.Component.FrameLabel(New Point(Speed_Gauge_circular_frame.Rect.Width / 2 - 24, Speed_Gauge_circular_frame.Rect.Height / 2 - 40), Speed_Gauge_circular_frame)
        Speed_Gauge_circular_frame.FrameLabelCollection.Add(tmpframelabel)
        tmpframelabel.LabelText = "Speed"
        tmpframelabel.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        tmpframelabel.FontColor = Color.Black
        tmpframelabel.Shadow.Offset = 0

        ' The second label sits 12 pixels below the "Speed" label and a little further right. It
        ' has no text yet, because the unit branch at the end of setup fills in "KMH" or "MPH".
        tmpframelabel1 = New NextUI.Component.FrameLabel(New Point(Speed_Gauge_circular_frame.Rect.Width / 2 - 19, Speed_Gauge_circular_frame.Rect.Height / 2 - 28), Speed_Gauge_circular_frame)
        Speed_Gauge_circular_frame.FrameLabelCollection.Add(tmpframelabel1)
        tmpframelabel1.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        tmpframelabel1.FontColor = Color.Black
        tmpframelabel1.Shadow.Offset = 0

        ' The scale belongs to the circular frame and must be in its ScaleCollection before the
        ' pointer is attached, or it will not be drawn.
        Dim tmpScaleCircle As New NextUI.Component.CircularScaleBar(Speed_Gauge_circular_frame)
        Speed_Gauge_circular_frame.ScaleCollection.Add(tmpScaleCircle)

        tmpScaleCircle.TickMajor.Width = 4
        tmpScaleCircle.MajorTickNumber = 11
        tmpScaleCircle.TickMajor.Width = 2
        tmpScaleCircle.TickMajor.Height = 14

        tmpScaleCircle.TickMinor.FillColor = Color.Black
        tmpScaleCircle.TickMinor.Width = 2
        tmpScaleCircle.TickMinor.OffsetFromScale = 0
        tmpScaleCircle.ScaleBarSize = 2
        tmpScaleCircle.OffsetFromFrame = 4
        tmpScaleCircle.StartValue = 0
        tmpScaleCircle.FillColor = Color.Black
        tmpScaleCircle.FillGradientType = NextUI.Renderer.RendererGradient.GradientType.Zhongshan
        tmpScaleCircle.TickLabel.TextDirection = NextUI.Component.CircularLabel.Direction.Outside
        tmpScaleCircle.TickLabel.FontColor = Color.Black
        tmpScaleCircle.TickLabel.OffsetFromScale = 25
        tmpScaleCircle.StartAngle = 45
        tmpScaleCircle.SweepAngle = 90
        tmpScaleCircle.TickLabel.LabelPostion = NextUI.Component.ScaleLabel.Position.Inside
        tmpScaleCircle.TickMinor.TickPosition = NextUI.Component.TickBase.Position.Outside
        tmpScaleCircle.TickMajor.TickPosition = NextUI.Component.TickBase.Position.Outside
        tmpScaleCircle.StartValue = 0


        ' This 0 to 100 range is only a default. The unit branch below replaces it in both of its
        ' cases.
        tmpScaleCircle.EndValue = 100
        ' The scale is new, so the pointer added here is at index 0. Every Pointer(0) call below
        ' therefore styles Speed_Gauge_Speed_pointer.
        tmpScaleCircle.Pointer.Add(Speed_Gauge_Speed_pointer)

        tmpScaleCircle.Pointer(0).BasePointer.PointerShapeType = NextUI.Component.Pointerbase.PointerType.Sword
        tmpScaleCircle.Pointer(0).BasePointer.FillColor = Color.Red
        tmpScaleCircle.Pointer(0).BasePointer.BorderColor = Color.Red
        tmpScaleCircle.Pointer(0).BasePointer.Length = 65
        tmpScaleCircle.Pointer(0).BasePointer.EndColor = Color.DarkRed
        tmpScaleCircle.Pointer(0).BasePointer.Width = 4
        tmpScaleCircle.Pointer(0).CapPointer.CapType = NextUI.Component.PointerCapBase.PointerCapType.Star
        tmpScaleCircle.Pointer(0).CapPointer.FillColor = Color.Blue
        tmpScaleCircle.Pointer(0).CapPointer.Diameter = 26
        tmpScaleCircle.Pointer(0).CapPointer.Shadow.Offset = 6
        tmpScaleCircle.Pointer(0).CapOnTop = True

        ' Only the exact string "Metric" selects km/h with a 0 to 200 range. Any other value,
        ' including an empty one, gives MPH with a 0 to 120 range.
        If Form1.UnitofMeasure = "Metric" Then
            tmpframelabel1.LabelText = "KMH"
            tmpScaleCircle.StartValue = 0
            tmpScaleCircle.EndValue = 200

        Else
            tmpframelabel1.LabelText = "MPH"
            tmpScaleCircle.StartValue = 0
            tmpScaleCircle.EndValue = 120
        End If
    End Sub

    ''' <summary>
    ''' Divides the incoming integer by 10 before display. In the imperial branch it also multiplies
    ''' by 0.621, the km/h to mph factor. The result is stored back into the Integer parameter, so
    ''' it is rounded to a whole number, and negative readings are raised to 0. Examples: 1234
    ''' becomes 123 km/h, and in the other branch 1234 * 0.621 / 10 = 76.63, which becomes 77 mph.
    ''' </summary>
    Sub Speed_Gauge(ByVal val As Integer)
        If Form1.UnitofMeasure = "Metric" Then

            ' The division gives a Double, and assigning it back to val rounds to the nearest
            ' integer, with halves going to the even number. So 125 / 10 = 12.5 becomes 12.
            val = val / 10
            If (val < 0) Then
                val = 0
            End If

            Speed_Gauge_Speed_pointer.Value = val
            Speed_Gauge_number_frame.Indicator.DisplayValue = val
        Else
            ' This reads UnitofMeasure again on every call. It should match the value used at
            ' setup, or the converted speed will not match the scale's range and label.
            val = val * 0.621 / 10
            If (val < 0) Then
                val = 0
            End If

            Speed_Gauge_Speed_pointer.Value = val
            Speed_Gauge_number_frame.Indicator.DisplayValue = val
        End If
    End Sub

    ''' <summary>
    ''' Builds the radiator temperature gauge on Form1.Base_Radiator_Temp_Gauge.
    ''' Radiator_Temp_square_frame carries a horizontal scale, a triangle pointer and a title label.
    ''' Radiator_Temp_square_frame2 carries the three-panel numeric indicator.
    ''' </summary>
    Sub Gauge_Radiator_Temp_Setup()

        Dim tmpframelabel As NextUI.Component.FrameLabel


        Form1.Base_Radiator_Temp_Gauge.Frame.Add(Radiator_Temp_square_frame)


        Radiator_Temp_square_frame.BackImage = Gauge_Background_Image
        Radiator_Temp_square_frame.FrameRenderer.Outline = NextUI.Renderer.FrameRender.FrameOutline.None
        Radiator_Temp_square_frame2.FrameRenderer.Outline = NextUI.Renderer.FrameRender.FrameOutline.None
        Radiator_Temp_square_frame2.BackImage = Gauge_Background_Image

        Radiator_Temp_seg1.EnableBorder = False
        Radiator_Temp_seg1.BorderWidth = 1
        Radiator_Temp_seg1.FontThickness = 1
        Radiator_Temp_seg1.MainColor = Color.Black
        Radiator_Temp_seg1.BackColor = Color.White

        Radiator_Temp_seg2.EnableBorder = False
        Radiator_Temp_seg2.BorderWidth = 1
        Radiator_Temp_seg2.FontThickness = 1
        Radiator_Temp_seg2.MainColor = Color.Black
        Radiator_Temp_seg2.BackColor = Color.White

        Radiator_Temp_seg3.EnableBorder = False
        Radiator_Temp_seg3.BorderWidth = 1
        Radiator_Temp_seg3.FontThickness = 1
        Radiator_Temp_seg3.MainColor = Color.Black
        Radiator_Temp_seg3.BackColor = Color.White

        ' The digital frame is added to the base after the scale frame, and the three segment
        ' panels are then added to its indicator in order.
        Form1.Base_Radiator_Temp_Gauge.Frame.Add(Radiator_Temp_square_frame2)
        Radiator_Temp_square_frame2.Indicator.Panels.Add(Radiator_Temp_seg1)
        Radiator_Temp_square_frame2.Indicator.Panels.Add(Radiator_Temp_seg2)
        Radiator_Temp_square_frame2.Indicator.Panels.Add(Radiator_Temp_seg3)

        Dim tmpScaleHorizontal As NextUI.Component.HorizontalScaleBar


        ' The scale is constructed against the scale frame and added to that frame's collection,
        ' not to the indicator frame.
        tmpScaleHorizontal = New NextUI.Component.HorizontalScaleBar(Radiator_Temp_square_frame)
        Radiator_Temp_square_frame.ScaleCollection.Add(tmpScaleHorizontal)

        tmpScaleHorizontal.TickMajor.Width = 4
        ' Five major ticks with four minor ticks between each pair divide the range set in the
        ' unit branch below.
        tmpScaleHorizontal.MajorTickNumber = 5
        tmpScaleHorizontal.MinorTicknumber = 4
        tmpScaleHorizontal.TickMajor.Width = 2
        tmpScaleHorizontal.TickMajor.Height = 12

        tmpScaleHorizontal.TickMinor.FillColor = Color.Black
        tmpScaleHorizontal.TickMinor.Width = 2
        tmpScaleHorizontal.TickMinor.Height = 8
        tmpScaleHorizontal.TickMinor.OffsetFromScale = 0
        tmpScaleHorizontal.ScaleBarSize = 2
        tmpScaleHorizontal.OffsetFromFrame = 28

        tmpScaleHorizontal.StartValue = 0

        tmpScaleHorizontal.FillColor = Color.Black
        tmpScaleHorizontal.FillGradientType = NextUI.Renderer.RendererGradient.GradientType.Zhongshan

        tmpScaleHorizontal.TickLabel.FontColor = Color.Black
        tmpScaleHorizontal.TickLabel.OffsetFromScale = 8


        tmpScaleHorizontal.TickLabel.LabelPostion = NextUI.Component.ScaleLabel.Position.Outside

        tmpScaleHorizontal.TickMinor.TickPosition = NextUI.Component.TickBase.Position.Inside
        tmpScaleHorizontal.TickMajor.TickPosition = NextUI.Component.TickBase.Position.Inside

        ' The pointer is the first one on a new scale, so the Pointer(0) calls below style
        ' Radiator_Temp_sc_pointer.
        tmpScaleHorizontal.Pointer.Add(Radiator_Temp_sc_pointer)
        tmpScaleHorizontal.Pointer(0).BasePointer.PointerShapeType = NextUI.Component.Pointerbase.PointerType.Triangle
        tmpScaleHorizontal.Pointer(0).BasePointer.FillColor = Color.Red
        tmpScaleHorizontal.Pointer(0).BasePointer.BorderColor = Color.Red
        tmpScaleHorizontal.Pointer(0).BasePointer.Length = 10
        tmpScaleHorizontal.Pointer(0).BasePointer.EndColor = Color.DarkRed
        tmpScaleHorizontal.Pointer(0).BasePointer.Width = 4

        tmpScaleHorizontal.Pointer(0).PointerPosition = NextUI.Component.HorizontalPointer.Position.Outside


        ' The title label is offset 40 pixels left of centre to leave room for the longer
        ' "Radiator Temp" text.
        tmpframelabel = New NextUI.Component.FrameLabel(New Point(Radiator_Temp_square_frame.Rect.Width / 2 - 40, Radiator_Temp_square_frame.Rect.Height / 2 - 23), Radiator_Temp_square_frame)
        Radiator_Temp_square_frame.FrameLabelCollection.Add(tmpframelabel)
        tmpframelabel.LabelText = "Radiator Temp"
        tmpframelabel.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        tmpframelabel.FontColor = Color.Black
        tmpframelabel.Shadow.Offset = 0

        ' Metric gives a 0 to 1000 scale. Every other setting gives -4 to 140. The StartValue of 0
        ' set earlier is kept only in the metric case.
        If Form1.UnitofMeasure = "Metric" Then
            tmpScaleHorizontal.StartValue = 0
            tmpScaleHorizontal.EndValue = 1000
        Else
            tmpScaleHorizontal.StartValue = -4
            tmpScaleHorizontal.EndValue = 140
        End If
    End Sub
    ''' <summary>
    ''' Passes the reading unchanged to both the pointer and the indicator in either unit setting.
    ''' Unlike Speed_Gauge, it does not scale, convert or clamp the value, so callers must supply it
    ''' already in the scale's units.
    ''' </summary>
    Sub Radiator_Temp(ByVal val As Integer)
        If Form1.UnitofMeasure = "Metric" Then
            Radiator_Temp_sc_pointer.Value = val
            Radiator_Temp_square_frame2.Indicator.DisplayValue = val
        Else
            Radiator_Temp_sc_pointer.Value = val
            Radiator_Temp_square_frame2.Indicator.DisplayValue = val

        End If
    End Sub

End Class
