' Builds and drives two horizontal temperature gauges, intake and exhaust, on NextUI frames hosted
' by Form1. Each setup routine attaches a scale frame and a digital readout frame to its base
' gauge. It then draws a scale with green, yellow and red bands, adds a pointer and a caption, and
' sets the span in Celsius or Fahrenheit from Form1.UnitofMeasure. Each update routine takes a
' Celsius reading, clamps it, converts it when not metric, and writes it to both the pointer and
' the readout. Setup must run before updates so the pointer and segments are attached, and
' UnitofMeasure must match between the two.
Imports NextUI
Imports NextUI.Frame
Imports NextUI.Component
Imports System.Math


Partial Public Class Gauge_Controls_class

#Region "Intake Temp"

    ''' <summary>
    ''' Attaches the class-level intake frames, segments and pointer to
    ''' Form1.Base_Intake_Temp_Gauge; run it once before Intake_Temp so its writes have something on
    ''' screen. Each call creates a new scale bar, three new bands and a new label.
    ''' </summary>
    Sub Gauge_Intake_Temp_Setup()


        'Create new square frame 1 gauge
        Form1.Base_Intake_Temp_Gauge.Frame.Add(Intake_Temp_square_frame)
        ' Both frames of every gauge in this file share Gauge_Background_Image.
        Intake_Temp_square_frame.BackImage = Gauge_Background_Image
        Intake_Temp_square_frame.FrameRenderer.Outline = 0

        'No Outline
        Intake_Temp_square_frame2.FrameRenderer.Outline = 0
        Intake_Temp_square_frame2.BackImage = Gauge_Background_Image


        'Set border outline
        Intake_Temp_seg1.EnableBorder = False
        Intake_Temp_seg2.EnableBorder = False
        Intake_Temp_seg3.EnableBorder = False

        Intake_Temp_seg1.BorderWidth = 1
        Intake_Temp_seg2.BorderWidth = 1
        Intake_Temp_seg3.BorderWidth = 1

        Intake_Temp_seg1.FontThickness = 1
        Intake_Temp_seg2.FontThickness = 1
        Intake_Temp_seg3.FontThickness = 1


        'Set segment color
        Intake_Temp_seg1.MainColor = Color.Black
        Intake_Temp_seg1.BackColor = Color.White

        Intake_Temp_seg2.MainColor = Color.Black
        Intake_Temp_seg2.BackColor = Color.White

        Intake_Temp_seg3.MainColor = Color.Black
        Intake_Temp_seg3.BackColor = Color.White


        ' The second frame is added after the first, and its Indicator receives the segment panels
        ' in seg1, seg2, seg3 order.
        Form1.Base_Intake_Temp_Gauge.Frame.Add(Intake_Temp_square_frame2)
        Intake_Temp_square_frame2.Indicator.Panels.Add(Intake_Temp_seg1)
        Intake_Temp_square_frame2.Indicator.Panels.Add(Intake_Temp_seg2)
        Intake_Temp_square_frame2.Indicator.Panels.Add(Intake_Temp_seg3)

        ' The scale bar is a local variable; afterwards it is reached only through the frame's
        ' ScaleCollection and through the shared pointer field, which is how Intake_Temp moves the
        ' needle.
        Dim Intake_Temp_sc As New NextUI.Component.HorizontalScaleBar(Intake_Temp_square_frame)
        Intake_Temp_square_frame.ScaleCollection.Add(Intake_Temp_sc)

        Intake_Temp_sc.TickMajor.Width = 4

        Intake_Temp_sc.MajorTickNumber = 3
        Intake_Temp_sc.MinorTicknumber = 4

        Intake_Temp_sc.TickMajor.Width = 2
        Intake_Temp_sc.TickMajor.Height = 12
        Intake_Temp_sc.TickMinor.FillColor = Color.Black
        Intake_Temp_sc.TickMinor.Width = 2
        Intake_Temp_sc.TickMinor.Height = 8
        Intake_Temp_sc.TickMinor.OffsetFromScale = 0

        Intake_Temp_sc.ScaleBarSize = 2
        Intake_Temp_sc.OffsetFromFrame = 28

        ' This start is provisional; StartValue and EndValue are replaced at the end of this
        ' method by the unit-specific span.
        Intake_Temp_sc.StartValue = 0
        Intake_Temp_sc.FillColor = Color.Black
        Intake_Temp_sc.FillGradientType = 8

        Intake_Temp_sc.TickLabel.FontColor = Color.Black
        Intake_Temp_sc.TickLabel.OffsetFromScale = 8
        Intake_Temp_sc.TickLabel.LabelPostion = 1

        Intake_Temp_sc.TickMinor.TickPosition = 1
        Intake_Temp_sc.TickMajor.TickPosition = 1

        ' Bands are indexed in insertion order, so Range(0), Range(1) and Range(2) below are
        ' green, yellow and red; the unit blocks at the end of the method depend on this order.
        Dim Intake_Temp_sc_color_range1 = New LinearRange(Intake_Temp_square_frame)
        Intake_Temp_sc.Range.Add(Intake_Temp_sc_color_range1)
        Intake_Temp_sc.Range(0).OffsetFromScale = 0
        Intake_Temp_sc.Range(0).RangePosition = 2
        Intake_Temp_sc.Range(0).EnableGradient = False
        Intake_Temp_sc.Range(0).StartWidth = 6
        Intake_Temp_sc.Range(0).EndWidth = 6
        Intake_Temp_sc.Range(0).Opaque = 255
        Intake_Temp_sc.Range(0).FillColor = ColorTranslator.FromHtml("#00FF66")

        Dim Intake_Temp_sc_color_range2 = New LinearRange(Intake_Temp_square_frame)
        Intake_Temp_sc.Range.Add(Intake_Temp_sc_color_range2)
        Intake_Temp_sc.Range(1).OffsetFromScale = 0
        Intake_Temp_sc.Range(1).RangePosition = 2
        Intake_Temp_sc.Range(1).EnableGradient = False
        Intake_Temp_sc.Range(1).StartWidth = 6
        Intake_Temp_sc.Range(1).EndWidth = 6
        Intake_Temp_sc.Range(1).Opaque = 255
        Intake_Temp_sc.Range(1).FillColor = ColorTranslator.FromHtml("#FFFF00")

        Dim Intake_Temp_sc_color_range3 = New LinearRange(Intake_Temp_square_frame)
        Intake_Temp_sc.Range.Add(Intake_Temp_sc_color_range3)
        Intake_Temp_sc.Range(2).OffsetFromScale = 0
        Intake_Temp_sc.Range(2).RangePosition = 2
        Intake_Temp_sc.Range(2).EnableGradient = False
        Intake_Temp_sc.Range(2).StartWidth = 6
        Intake_Temp_sc.Range(2).EndWidth = 6
        Intake_Temp_sc.Range(2).Opaque = 255
        Intake_Temp_sc.Range(2).FillColor = Color.Red

        ' The pointer is a class field rather than a local, so Intake_Temp can later set its
        ' Value; it is Pointer(0) because it is the only pointer added to this scale.
        Intake_Temp_sc.Pointer.Add(Intake_Temp_sc_pointer)
        Intake_Temp_sc.Pointer(0).BasePointer.PointerShapeType = 2
        Intake_Temp_sc.Pointer(0).BasePointer.FillColor = Color.Red
        Intake_Temp_sc.Pointer(0).BasePointer.BorderColor = Color.Red
        Intake_Temp_sc.Pointer(0).BasePointer.Length = 10
        Intake_Temp_sc.Pointer(0).BasePointer.EndColor = Color.DarkRed
        Intake_Temp_sc.Pointer(0).BasePointer.Width = 4
        Intake_Temp_sc.Pointer(0).PointerPosition = 1

        ' Places the caption relative to the frame's center; the Double results are converted to
        ' Integer for Point, so a 200 by 100 rect gives (60, 27).
        Dim Intake_Temp_glabel As New NextUI.Component.FrameLabel(New Point((Intake_Temp_square_frame.Rect.Width / 2 - 40), ((Intake_Temp_square_frame.Rect.Height / 2) - 23)), Intake_Temp_square_frame) 'Create the label
        Intake_Temp_square_frame.FrameLabelCollection.Add(Intake_Temp_glabel) 'Add the label to the frame
        Intake_Temp_glabel.LabelText = "Intake Temp"
        Intake_Temp_glabel.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        Intake_Temp_glabel.FontColor = Color.Black
        Intake_Temp_glabel.Shadow.Offset = 0


        ' The comparison is an exact string match, so any value other than "Metric" selects the
        ' Fahrenheit span. Adjacent band edges meet (65 and 80 in C), so the bands cover the whole
        ' scale with no gap.
        If Form1.UnitofMeasure = "Metric" Then
            'Intake Temp in C
            Intake_Temp_sc.Range(0).StartValue = -10
            Intake_Temp_sc.Range(0).EndValue = 65
            Intake_Temp_sc.Range(1).StartValue = 65
            Intake_Temp_sc.Range(1).EndValue = 80
            Intake_Temp_sc.Range(2).StartValue = 80
            Intake_Temp_sc.Range(2).EndValue = 100
            Intake_Temp_sc.StartValue = -10
            Intake_Temp_sc.EndValue = 100
        Else
            'Intake Temp in F
            Intake_Temp_sc.Range(0).StartValue = 14
            Intake_Temp_sc.Range(0).EndValue = 149
            Intake_Temp_sc.Range(1).StartValue = 149
            Intake_Temp_sc.Range(1).EndValue = 176
            Intake_Temp_sc.Range(2).StartValue = 176
            Intake_Temp_sc.Range(2).EndValue = 212
            Intake_Temp_sc.StartValue = 14
            Intake_Temp_sc.EndValue = 212
        End If

    End Sub

    ''' <summary>
    ''' Takes a reading in Celsius, as the non-metric branch shows by converting from C, and pushes
    ''' the same number to both the pointer and the digital readout.
    ''' </summary>
    Sub Intake_Temp(ByVal val As Integer)

        ' This must select the same branch as in setup; otherwise a Celsius value lands on a
        ' Fahrenheit scale, or the reverse.
        If Form1.UnitofMeasure = "Metric" Then
            'Intake Temp in C
            If val < -10 Then val = -10
            Intake_Temp_sc_pointer.Value = val

            Intake_Temp_square_frame2.Indicator.DisplayValue = val
        Else
            'Intake Temp in F
            If val < -10 Then val = -10
            ' The Double result is implicitly converted back to the Integer parameter by rounding,
            ' with halves going to even; for example, 22 gives 71.6 and is stored as 72.
            val = (1.8 * val) + 32

            Intake_Temp_sc_pointer.Value = val

            Intake_Temp_square_frame2.Indicator.DisplayValue = val
        End If

    End Sub

#End Region

#Region "Exhaust Temp"

    ''' <summary>
    ''' Same construction as the intake gauge, on Form1.Base_Exhaust_Temp_Gauge with its own frames,
    ''' segments and pointer fields. The bands are 5 wide instead of 6, and the span reaches 140 C.
    ''' </summary>
    Sub Gauge_Exhaust_Temp_Setup()

        'Create new square frame 2 gauge
        Form1.Base_Exhaust_Temp_Gauge.Frame.Add(Exhaust_Temp_square_frame)
        Exhaust_Temp_square_frame.BackImage = Gauge_Background_Image
        Exhaust_Temp_square_frame.FrameRenderer.Outline = 0

        'No Outline
        Exhaust_Temp_square_frame2.FrameRenderer.Outline = 0
        Exhaust_Temp_square_frame2.BackImage = Gauge_Background_Image


        'Set border outline
        Exhaust_Temp_seg1.EnableBorder = False
        Exhaust_Temp_seg2.EnableBorder = False
        Exhaust_Temp_seg3.EnableBorder = False

        Exhaust_Temp_seg1.BorderWidth = 1
        Exhaust_Temp_seg2.BorderWidth = 1
        Exhaust_Temp_seg3.BorderWidth = 1

        Exhaust_Temp_seg1.FontThickness = 1
        Exhaust_Temp_seg2.FontThickness = 1
        Exhaust_Temp_seg3.FontThickness = 1


        'Set segment color
        Exhaust_Temp_seg1.MainColor = Color.Black
        Exhaust_Temp_seg1.BackColor = Color.White

        Exhaust_Temp_seg2.MainColor = Color.Black
        Exhaust_Temp_seg2.BackColor = Color.White

        Exhaust_Temp_seg3.MainColor = Color.Black
        Exhaust_Temp_seg3.BackColor = Color.White


        ' As with intake, the readout frame is added second, and its three segments go in seg1,
        ' seg2, seg3 order.
        Form1.Base_Exhaust_Temp_Gauge.Frame.Add(Exhaust_Temp_square_frame2)
        Exhaust_Temp_square_frame2.Indicator.Panels.Add(Exhaust_Temp_seg1)
        Exhaust_Temp_square_frame2.Indicator.Panels.Add(Exhaust_Temp_seg2)
        Exhaust_Temp_square_frame2.Indicator.Panels.Add(Exhaust_Temp_seg3)

        Dim Exhaust_Temp_sc As New NextUI.Component.HorizontalScaleBar(Exhaust_Temp_square_frame)
        Exhaust_Temp_square_frame.ScaleCollection.Add(Exhaust_Temp_sc)

        Exhaust_Temp_sc.TickMajor.Width = 4

        Exhaust_Temp_sc.MajorTickNumber = 3
        Exhaust_Temp_sc.MinorTicknumber = 4

        Exhaust_Temp_sc.TickMajor.Width = 2
        Exhaust_Temp_sc.TickMajor.Height = 12
        Exhaust_Temp_sc.TickMinor.FillColor = Color.Black
        Exhaust_Temp_sc.TickMinor.Width = 2
        Exhaust_Temp_sc.TickMinor.Height = 8
        Exhaust_Temp_sc.TickMinor.OffsetFromScale = 0

        Exhaust_Temp_sc.ScaleBarSize = 2
        Exhaust_Temp_sc.OffsetFromFrame = 28

        Exhaust_Temp_sc.StartValue = 0
        Exhaust_Temp_sc.FillColor = Color.Black
        Exhaust_Temp_sc.FillGradientType = 8

        Exhaust_Temp_sc.TickLabel.FontColor = Color.Black
        Exhaust_Temp_sc.TickLabel.OffsetFromScale = 8
        Exhaust_Temp_sc.TickLabel.LabelPostion = 1

        Exhaust_Temp_sc.TickMinor.TickPosition = 1
        Exhaust_Temp_sc.TickMajor.TickPosition = 1

        ' Range(0), Range(1) and Range(2) again follow insertion order: green, yellow, red.
        Dim Exhaust_Temp_sc_color_range1 = New LinearRange(Exhaust_Temp_square_frame)
        Exhaust_Temp_sc.Range.Add(Exhaust_Temp_sc_color_range1)
        Exhaust_Temp_sc.Range(0).OffsetFromScale = 0
        Exhaust_Temp_sc.Range(0).RangePosition = 2
        Exhaust_Temp_sc.Range(0).EnableGradient = False
        Exhaust_Temp_sc.Range(0).StartWidth = 5
        Exhaust_Temp_sc.Range(0).EndWidth = 5
        Exhaust_Temp_sc.Range(0).Opaque = 255
        Exhaust_Temp_sc.Range(0).FillColor = ColorTranslator.FromHtml("#00FF66")

        Dim Exhaust_Temp_sc_color_range2 = New LinearRange(Exhaust_Temp_square_frame)
        Exhaust_Temp_sc.Range.Add(Exhaust_Temp_sc_color_range2)
        Exhaust_Temp_sc.Range(1).OffsetFromScale = 0
        Exhaust_Temp_sc.Range(1).RangePosition = 2
        Exhaust_Temp_sc.Range(1).EnableGradient = False
        Exhaust_Temp_sc.Range(1).StartWidth = 5
        Exhaust_Temp_sc.Range(1).EndWidth = 5
        Exhaust_Temp_sc.Range(1).Opaque = 255
        Exhaust_Temp_sc.Range(1).FillColor = ColorTranslator.FromHtml("#FFFF00")

        Dim Exhaust_Temp_sc_color_range3 = New LinearRange(Exhaust_Temp_square_frame)
        Exhaust_Temp_sc.Range.Add(Exhaust_Temp_sc_color_range3)
        Exhaust_Temp_sc.Range(2).OffsetFromScale = 0
        Exhaust_Temp_sc.Range(2).RangePosition = 2
        Exhaust_Temp_sc.Range(2).EnableGradient = False
        Exhaust_Temp_sc.Range(2).StartWidth = 5
        Exhaust_Temp_sc.Range(2).EndWidth = 5
        Exhaust_Temp_sc.Range(2).Opaque = 255
        Exhaust_Temp_sc.Range(2).FillColor = Color.Red

        ' This class field is the only pointer on the exhaust scale, and Exhaust_Temp writes to
        ' it.
        Exhaust_Temp_sc.Pointer.Add(Exhaust_Temp_sc_pointer)
        Exhaust_Temp_sc.Pointer(0).BasePointer.PointerShapeType = 2
        Exhaust_Temp_sc.Pointer(0).BasePointer.FillColor = Color.Red
        Exhaust_Temp_sc.Pointer(0).BasePointer.BorderColor = Color.Red
        Exhaust_Temp_sc.Pointer(0).BasePointer.Length = 10
        Exhaust_Temp_sc.Pointer(0).BasePointer.EndColor = Color.DarkRed
        Exhaust_Temp_sc.Pointer(0).BasePointer.Width = 4
        Exhaust_Temp_sc.Pointer(0).PointerPosition = 1

        Dim Exhaust_Temp_glabel As New NextUI.Component.FrameLabel(New Point((Exhaust_Temp_square_frame.Rect.Width / 2 - 40), ((Exhaust_Temp_square_frame.Rect.Height / 2) - 23)), Exhaust_Temp_square_frame) 'Create the label
        Exhaust_Temp_square_frame.FrameLabelCollection.Add(Exhaust_Temp_glabel) 'Add the label to the frame
        Exhaust_Temp_glabel.LabelText = "Exhaust Temp"
        Exhaust_Temp_glabel.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        Exhaust_Temp_glabel.FontColor = Color.Black
        Exhaust_Temp_glabel.Shadow.Offset = 0

        ' The Celsius bands break at 100 and 120, and the Fahrenheit branch uses the converted 212
        ' and 248, ending at 284 for 140 C.
        If Form1.UnitofMeasure = "Metric" Then
            'Exhaust Temp in C
            Exhaust_Temp_sc.Range(0).StartValue = -10
            Exhaust_Temp_sc.Range(0).EndValue = 100
            Exhaust_Temp_sc.Range(1).StartValue = 100
            Exhaust_Temp_sc.Range(1).EndValue = 120
            Exhaust_Temp_sc.Range(2).StartValue = 120
            Exhaust_Temp_sc.Range(2).EndValue = 140
            Exhaust_Temp_sc.StartValue = -10
            Exhaust_Temp_sc.EndValue = 140
        Else
            'Exhaust Temp in F
            Exhaust_Temp_sc.Range(0).StartValue = 14
            Exhaust_Temp_sc.Range(0).EndValue = 212
            Exhaust_Temp_sc.Range(1).StartValue = 212
            Exhaust_Temp_sc.Range(1).EndValue = 248
            Exhaust_Temp_sc.Range(2).StartValue = 248
            Exhaust_Temp_sc.Range(2).EndValue = 284
            Exhaust_Temp_sc.StartValue = 14
            Exhaust_Temp_sc.EndValue = 284
        End If

    End Sub

    ''' <summary>
    ''' Same flow as Intake_Temp: Celsius in, clamp at -10, convert if not metric, then write the
    ''' pointer and readout. For example, 130 C with non-metric units gives 266 F, inside the red
    ''' band from 248 to 284.
    ''' </summary>
    Sub Exhaust_Temp(ByVal val As Integer)


        If Form1.UnitofMeasure = "Metric" Then
            'Exhaust Temp in C
            If val < -10 Then val = -10
            Exhaust_Temp_sc_pointer.Value = val
            Exhaust_Temp_square_frame2.Indicator.DisplayValue = val
        Else
            'Exhaust Temp in F
            If val < -10 Then val = -10
            ' The result is rounded back to Integer; the clamped floor of -10 converts to exactly
            ' 14, the Fahrenheit scale start.
            val = (1.8 * val) + 32
            Exhaust_Temp_sc_pointer.Value = val
            Exhaust_Temp_square_frame2.Indicator.DisplayValue = val
        End If
    End Sub

#End Region


End Class
