' Builds and drives an engine temperature gauge made of two NextUI frames hosted on
' Form1.Base_Engine_Temp_Gauge. The first frame is a linear scale with three coloured bands and a
' triangle pointer, and the second is a three-panel numeric readout. Gauge_Engine_Temp_Setup wires
' the shared class fields together once and picks the scale limits from Form1.UnitofMeasure.
' Engine_Temp is then called with each Celsius reading and moves both the pointer and the readout.
' Setup must run first, since Engine_Temp writes to the pointer and indicator that setup attaches
' to the frames. Both methods test the same unit string, so the scale only matches the readings
' while that string keeps the value it had when setup ran.
Imports NextUI
Partial Public Class Gauge_Controls_class



    ''' <summary>
    ''' Adds the scale frame to the base gauge first and the readout frame second, and fills in the
    ''' band and scale limits last, once all three bands exist and can be reached by index.
    ''' </summary>
    Public Sub Gauge_Engine_Temp_Setup()
        Form1.Base_Engine_Temp_Gauge.Frame.Add(Engine_Temp_square_frame)
        Engine_Temp_square_frame.BackImage = Gauge_Background_Image
        Engine_Temp_square_frame.FrameRenderer.Outline = NextUI.Renderer.FrameRender.FrameOutline.Out_Nothing

        Engine_Temp_square_frame.ScaleCollection.Add(Engine_Temp_scalebar)
        Engine_Temp_scalebar.TickMajor.Width = 4
        Engine_Temp_scalebar.MajorTickNumber = 3
        Engine_Temp_scalebar.MinorTicknumber = 4
        Engine_Temp_scalebar.TickMajor.Width = 2
        Engine_Temp_scalebar.TickMajor.Height = 12
        Engine_Temp_scalebar.TickMinor.FillColor = Color.Black
        Engine_Temp_scalebar.TickMinor.Width = 2
        Engine_Temp_scalebar.TickMinor.Height = 8
        Engine_Temp_scalebar.TickMinor.OffsetFromScale = 0
        Engine_Temp_scalebar.ScaleBarSize = 2
        Engine_Temp_scalebar.OffsetFromFrame = 28
        Engine_Temp_scalebar.StartValue = 0 ' it always starts at 0 but we will change if a negatvie number is needed
        Engine_Temp_scalebar.FillColor = Color.Black
        Engine_Temp_scalebar.FillGradientType = NextUI.Renderer.RendererGradient.GradientType.Gradient_Center_Outwards
        Engine_Temp_scalebar.TickLabel.FontColor = Color.Black
        Engine_Temp_scalebar.TickLabel.OffsetFromScale = 8
        Engine_Temp_scalebar.TickLabel.LabelPostion = NextUI.Component.ScaleLabel.Position.Position_After_Tick
        Engine_Temp_scalebar.TickMinor.TickPosition = NextUI.Component.TickBase.Position.Position_After_Tick
        Engine_Temp_scalebar.TickMajor.TickPosition = NextUI.Component.TickBase.Position.Position_After_Tick

        ' Three bands are added in this order, so Range(0), Range(1) and Range(2) below are the
        ' green, yellow and red bands; their start and end values are set at the end of this
        ' method.
        Dim vel_range As NextUI.Component.LinearRange = New NextUI.Component.LinearRange(Engine_Temp_square_frame)
        Engine_Temp_scalebar.Range.Add(vel_range)
        Engine_Temp_scalebar.Range(0).OffsetFromScale = 0
        Engine_Temp_scalebar.Range(0).RangePosition = NextUI.Component.RangeBase.Position.Position_Inside_OutOfScale
        Engine_Temp_scalebar.Range(0).EnableGradient = False
        Engine_Temp_scalebar.Range(0).StartWidth = 5
        Engine_Temp_scalebar.Range(0).EndWidth = 5
        Engine_Temp_scalebar.Range(0).Opaque = 255
        Engine_Temp_scalebar.Range(0).FillColor = ColorTranslator.FromHtml("#00FF66")


        ' The same local is reassigned for the second band, while the first band is still reached
        ' through Range(0).
        vel_range = New NextUI.Component.LinearRange(Engine_Temp_square_frame)
        Engine_Temp_scalebar.Range.Add(vel_range)
        Engine_Temp_scalebar.Range(1).OffsetFromScale = 0
        Engine_Temp_scalebar.Range(1).RangePosition = NextUI.Component.RangeBase.Position.Position_Inside_OutOfScale
        Engine_Temp_scalebar.Range(1).EnableGradient = False
        Engine_Temp_scalebar.Range(1).StartWidth = 5
        Engine_Temp_scalebar.Range(1).EndWidth = 5
        Engine_Temp_scalebar.Range(1).Opaque = 255
        Engine_Temp_scalebar.Range(1).FillColor = ColorTranslator.FromHtml("#FFFF00")


        Dim vel_range3 As NextUI.Component.LinearRange = New NextUI.Component.LinearRange(Engine_Temp_square_frame)
        Engine_Temp_scalebar.Range.Add(vel_range3)
        Engine_Temp_scalebar.Range(2).OffsetFromScale = 0
        Engine_Temp_scalebar.Range(2).RangePosition = NextUI.Component.RangeBase.Position.Position_Inside_OutOfScale
        Engine_Temp_scalebar.Range(2).EnableGradient = False
        Engine_Temp_scalebar.Range(2).StartWidth = 5
        Engine_Temp_scalebar.Range(2).EndWidth = 5
        Engine_Temp_scalebar.Range(2).Opaque = 255
        Engine_Temp_scalebar.Range(2).FillColor = Color.Red

        'engine temp
        Engine_Temp_scalebar.Pointer.Add(Engine_Temp_sc_pointer)
        ' Pointer(0) is Engine_Temp_sc_pointer, the only pointer added here, and Engine_Temp later
        ' moves it by setting its Value.
        Engine_Temp_scalebar.Pointer(0).BasePointer.PointerShapeType = NextUI.Component.Pointerbase.PointerType.PointerType_Triangle
        Engine_Temp_scalebar.Pointer(0).BasePointer.FillColor = Color.Red
        Engine_Temp_scalebar.Pointer(0).BasePointer.BorderColor = Color.Red
        Engine_Temp_scalebar.Pointer(0).BasePointer.Length = 10
        Engine_Temp_scalebar.Pointer(0).BasePointer.EndColor = Color.DarkRed
        Engine_Temp_scalebar.Pointer(0).BasePointer.Width = 4
        Engine_Temp_scalebar.Pointer(0).PointerPosition = NextUI.Component.HorizontalPointer.Position.Position_Bottom_Tick


        ' The label is placed 40 left and 23 above the frame centre; for a 200 by 100 frame it
        ' sits at (60, 27), with CInt turning the halves into whole pixels.
        Dim Framelabel As NextUI.Component.FrameLabel = New NextUI.Component.FrameLabel(New Point(CInt((Engine_Temp_square_frame.Rect.Width / 2) - 40), CInt((Engine_Temp_square_frame.Rect.Height / 2) - 23)), Engine_Temp_square_frame)
        Engine_Temp_square_frame.FrameLabelCollection.Add(Framelabel)
        Framelabel.LabelText = "Engine Temp"
        Framelabel.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        Framelabel.FontColor = Color.Black
        Framelabel.Shadow.Offset = 0

        Engine_Temp_square_frame2.FrameRenderer.Outline = NextUI.Renderer.FrameRender.FrameOutline.Out_Nothing
        Engine_Temp_square_frame2.BackImage = Gauge_Background_Image


        Engine_Temp_seg1.EnableBorder = False
        Engine_Temp_seg1.BorderWidth = 1
        Engine_Temp_seg1.FontThickness = 1
        Engine_Temp_seg1.MainColor = Color.Black
        Engine_Temp_seg1.BackColor = Color.White
        Engine_Temp_seg2.EnableBorder = False
        Engine_Temp_seg2.BorderWidth = 1
        Engine_Temp_seg2.FontThickness = 1
        Engine_Temp_seg2.MainColor = Color.Black
        Engine_Temp_seg2.BackColor = Color.White
        Engine_Temp_seg3.EnableBorder = False
        Engine_Temp_seg3.BorderWidth = 1
        Engine_Temp_seg3.FontThickness = 1
        Engine_Temp_seg3.MainColor = Color.Black
        Engine_Temp_seg3.BackColor = Color.White

        Form1.Base_Engine_Temp_Gauge.Frame.Add(Engine_Temp_square_frame2)
        ' The readout shows DisplayValue across these three panels, which are all styled alike
        ' above.
        Engine_Temp_square_frame2.Indicator.Panels.Add(Engine_Temp_seg1)
        Engine_Temp_square_frame2.Indicator.Panels.Add(Engine_Temp_seg2)
        Engine_Temp_square_frame2.Indicator.Panels.Add(Engine_Temp_seg3)

        ' The Fahrenheit limits are the Celsius ones converted with F = 1.8 * C + 32, so -10
        ' becomes 14, 100 becomes 212, 110 becomes 230 and 120 becomes 248. The green, yellow and
        ' red bands therefore cover the same temperatures in either unit, and any string other
        ' than "Metric" takes the Fahrenheit branch.
        If Form1.UnitofMeasure = "Metric" Then
            Engine_Temp_scalebar.Range(0).StartValue = -10
            Engine_Temp_scalebar.Range(0).EndValue = 100

            Engine_Temp_scalebar.Range(1).StartValue = 100
            Engine_Temp_scalebar.Range(1).EndValue = 110

            Engine_Temp_scalebar.Range(2).StartValue = 110
            Engine_Temp_scalebar.Range(2).EndValue = 120

            Engine_Temp_scalebar.StartValue = -10
            Engine_Temp_scalebar.EndValue = 120
        Else
            Engine_Temp_scalebar.Range(0).StartValue = 14
            Engine_Temp_scalebar.Range(0).EndValue = 212

            Engine_Temp_scalebar.Range(1).StartValue = 212
            Engine_Temp_scalebar.Range(1).EndValue = 230

            Engine_Temp_scalebar.Range(2).StartValue = 230
            Engine_Temp_scalebar.Range(2).EndValue = 248

            Engine_Temp_scalebar.StartValue = 14
            Engine_Temp_scalebar.EndValue = 248
        End If

    End Sub

    ''' <summary>
    ''' Takes a reading in degrees Celsius, converts it when the display is not metric, raises it to
    ''' the scale's lower limit if needed, and writes the same number to the pointer and the digital
    ''' readout. Only the lower limit is enforced, so values above the scale end are passed on as
    ''' they are.
    ''' </summary>
    Public Sub Engine_Temp(ByVal val As Int32)
        'engine temp 
        If (Form1.UnitofMeasure = "Metric") Then
            ' Readings below -10 are raised to -10, which keeps the pointer at the start of the
            ' metric scale set up in Gauge_Engine_Temp_Setup.
            If (val < -10) Then
                val = -10
            End If
            Engine_Temp_sc_pointer.Value = val
            Engine_Temp_square_frame2.Indicator.DisplayValue = val
        Else
            'convert to fahrenheit
            val = (1.8 * val) + 32


            ' 14 F equals -10 C, so both branches clamp at the same temperature.
            If (val < 14) Then
                val = 14
            End If
            Engine_Temp_sc_pointer.Value = val

            Engine_Temp_square_frame2.Indicator.DisplayValue = val
        End If

    End Sub
End Class
