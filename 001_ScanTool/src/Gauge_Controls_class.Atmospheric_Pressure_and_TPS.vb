' Builds and updates two half-circle dial gauges on controls hosted by Form1: an atmospheric
' pressure gauge and a throttle position (TPS) percentage gauge. Each setup routine attaches a
' circular frame and a numeric frame to a base control. It then styles three segment panels for
' the numeric readout, adds two text labels, and builds a scale with coloured bands and a pointer.
' Each update routine moves that pointer and writes the readout text. Setup has to run before the
' matching update, because only setup attaches the pointer and the numeric frame to the base
' control. The pressure gauge reads Form1.UnitofMeasure in both setup and update, so the scale
' length and the converted values follow the same unit setting.
Imports System.Math


Imports NextUI
Imports NextUI.Component
Imports NextUI.Frame
Imports NextUI.Renderer
Imports NextUI.Renderer.FrameRender


Partial Public Class Gauge_Controls_class

    ''' <summary>
    ''' Declared As Object, so every property set on these panels is resolved by late binding at run
    ''' time. They must already refer to panel objects when setup runs, because a Nothing value
    ''' fails at the first property assignment.
    ''' </summary>
    Private Atmospheric_Pressure_Gauge_seg1, Atmospheric_Pressure_Gauge_seg2, Atmospheric_Pressure_Gauge_seg3 As Object

    Private TPS_Gauge_seg1, TPS_Gauge_seg2, TPS_Gauge_seg3 As Object


    Public Sub Gauge_Atmospheric_Pressure_Gauge_Setup()


        ' The circular dial frame is added to the base control first. The numeric readout frame is
        ' added after its segment panels are styled.
        Form1.Base_Atmospheric_Pressure_Gauge.Frame.Add(Atmospheric_Pressure_Gauge_circular_frame)
        Atmospheric_Pressure_Gauge_number_frame.FrameRenderer.Outline = FrameOutline.None
        Atmospheric_Pressure_Gauge_number_frame.BackImage = Gauge_Background_Image

        ' Each readout segment gets the same style: no border, thin strokes, black digits on a
        ' white background.
        Atmospheric_Pressure_Gauge_seg1.EnableBorder = False
        Atmospheric_Pressure_Gauge_seg1.BorderWidth = 1
        Atmospheric_Pressure_Gauge_seg1.FontThickness = 1
        Atmospheric_Pressure_Gauge_seg1.MainColor = System.Drawing.Color.Black
        Atmospheric_Pressure_Gauge_seg1.BackColor = System.Drawing.Color.White
        Atmospheric_Pressure_Gauge_seg2.EnableBorder = False
        Atmospheric_Pressure_Gauge_seg2.BorderWidth = 1
        Atmospheric_Pressure_Gauge_seg2.FontThickness = 1
        Atmospheric_Pressure_Gauge_seg2.MainColor = System.Drawing.Color.Black
        Atmospheric_Pressure_Gauge_seg2.BackColor = System.Drawing.Color.White
        Atmospheric_Pressure_Gauge_seg3.EnableBorder = False
        Atmospheric_Pressure_Gauge_seg3.BorderWidth = 1
        Atmospheric_Pressure_Gauge_seg3.FontThickness = 1
        Atmospheric_Pressure_Gauge_seg3.MainColor = System.Drawing.Color.Black
        Atmospheric_Pressure_Gauge_seg3.BackColor = System.Drawing.Color.White

        Form1.Base_Atmospheric_Pressure_Gauge.Frame.Add(Atmospheric_Pressure_Gauge_number_frame)


        ' The panels are added in seg1, seg2, seg3 order, which is the order the indicator's panel
        ' collection holds them in.
        Atmospheric_Pressure_Gauge_number_frame.Indicator.Panels.Add(Atmospheric_Pressure_Gauge_seg1)
        Atmospheric_Pressure_Gauge_number_frame.Indicator.Panels.Add(Atmospheric_Pressure_Gauge_seg2)
        Atmospheric_Pressure_Gauge_number_frame.Indicator.Panels.Add(Atmospheric_Pressure_Gauge_seg3)



        Dim cf_Label, cf_Label2 As NextUI.Component.FrameLabel


        Atmospheric_Pressure_Gauge_circular_frame.BackImage = Gauge_Background_Image
        Atmospheric_Pressure_Gauge_circular_frame.FrameRenderer.Outline = FrameOutline.None

        ' Labels are placed relative to the frame centre. For a 200 by 200 frame, "Atmo" sits at
        ' (79, 60). "Pressure" sits at (69, 72), 12 pixels lower and 10 further left to allow for
        ' its longer text. CInt rounds halves to even, so an odd frame width can shift a label by
        ' one pixel.
        cf_Label = New NextUI.Component.FrameLabel(New Point(CInt(Atmospheric_Pressure_Gauge_circular_frame.Rect.Width / 2 - 21), CInt(Atmospheric_Pressure_Gauge_circular_frame.Rect.Height / 2 - 40)), Atmospheric_Pressure_Gauge_circular_frame)
        Atmospheric_Pressure_Gauge_circular_frame.FrameLabelCollection.Add(cf_Label)
        With cf_Label
            .LabelText = "Atmo"
            .LabelFont = New Font(System.Drawing.FontFamily.GenericSansSerif, 14, FontStyle.Regular)
            .FontColor = Color.Black
            .Shadow.Offset = 0
        End With

        cf_Label2 = New NextUI.Component.FrameLabel(New Point(CInt(Atmospheric_Pressure_Gauge_circular_frame.Rect.Width / 2 - 31), CInt(Atmospheric_Pressure_Gauge_circular_frame.Rect.Height / 2 - 28)), Atmospheric_Pressure_Gauge_circular_frame)
        Atmospheric_Pressure_Gauge_circular_frame.FrameLabelCollection.Add(cf_Label2)
        With cf_Label2
            .LabelText = "Pressure"
            .LabelFont = New Font(System.Drawing.FontFamily.GenericSansSerif, 14, FontStyle.Regular)
            .FontColor = Color.Black
            .Shadow.Offset = 0
        End With


        Dim sc_scaleBar As CircularScaleBar
        Dim d_range, a_range As CircularRange

        sc_scaleBar = New CircularScaleBar(Atmospheric_Pressure_Gauge_circular_frame)
        Atmospheric_Pressure_Gauge_circular_frame.ScaleCollection.Add(sc_scaleBar)

        ' TickMajor.Width is assigned twice, and the later value of 2 is the one that stays in
        ' effect.
        sc_scaleBar.TickMajor.Width = 4
        ' Eleven major ticks over a 180 degree sweep give ten intervals of 18 degrees each. That
        ' is one tick every 12 units on the metric 0–120 scale, or every 15 on the 0–150 scale.
        sc_scaleBar.MajorTickNumber = 11
        sc_scaleBar.TickMajor.Width = 2
        sc_scaleBar.TickMajor.Height = 14

        sc_scaleBar.TickMinor.FillColor = System.Drawing.Color.Black
        ' Minor ticks are given zero width and height, so only the major ticks are drawn.
        sc_scaleBar.TickMinor.Width = 0
        sc_scaleBar.TickMinor.OffsetFromScale = 0
        sc_scaleBar.TickMinor.Height = 0

        sc_scaleBar.ScaleBarSize = 2
        sc_scaleBar.OffsetFromFrame = 4
        sc_scaleBar.StartValue = 0
        sc_scaleBar.FillColor = System.Drawing.Color.Black
        sc_scaleBar.FillGradientType = RendererGradient.GradientType.LGHorizontal
        sc_scaleBar.TickLabel.TextDirection = NextUI.Component.CircularLabel.Direction.CW
        sc_scaleBar.TickLabel.FontColor = System.Drawing.Color.Black
        sc_scaleBar.TickLabel.OffsetFromScale = 25
        ' A start angle of 0 with a 180 degree sweep makes the scale a half circle.
        sc_scaleBar.StartAngle = 0
        sc_scaleBar.SweepAngle = 180
        sc_scaleBar.TickLabel.LabelPostion = NextUI.Component.ScaleLabel.Position.outside
        sc_scaleBar.TickMinor.TickPosition = NextUI.Component.TickBase.Position.outside
        sc_scaleBar.TickMajor.TickPosition = NextUI.Component.TickBase.Position.outside


        sc_scaleBar.StartValue = 0


        ' Both ranges are added to the scale here but configured later inside the unit branch,
        ' because the green band's end depends on the chosen scale length.
        d_range = New CircularRange(Atmospheric_Pressure_Gauge_circular_frame)
        sc_scaleBar.Range.Add(d_range)

        a_range = New CircularRange(Atmospheric_Pressure_Gauge_circular_frame)
        sc_scaleBar.Range.Add(a_range)

        ' The pointer is a field, not a local, because the update routine later sets its Value.
        ' The lines below style it through Pointer(0), the first entry in this scale's pointer
        ' collection.
        sc_scaleBar.Pointer.Add(Atmospheric_Pressure_Gauge_sc_pointer)


        sc_scaleBar.Pointer(0).BasePointer.PointerShapeType = Component.Pointerbase.PointerType.Triangle_Sharp
        sc_scaleBar.Pointer(0).BasePointer.FillColor = System.Drawing.Color.Red
        sc_scaleBar.Pointer(0).BasePointer.BorderColor = System.Drawing.Color.Red
        sc_scaleBar.Pointer(0).BasePointer.Length = 65
        sc_scaleBar.Pointer(0).BasePointer.EndColor = System.Drawing.Color.DarkRed

        sc_scaleBar.Pointer(0).BasePointer.Width = 4

        sc_scaleBar.Pointer(0).CapPointer.CapType = Component.PointerCapBase.PointerCapType.Normal_Circle
        sc_scaleBar.Pointer(0).CapPointer.FillColor = System.Drawing.Color.Blue
        sc_scaleBar.Pointer(0).CapPointer.Diameter = 26
        sc_scaleBar.Pointer(0).CapPointer.Shadow.Offset = 6
        sc_scaleBar.Pointer(0).CapOnTop = True

        ' Only the exact string "Metric" selects the 0–120 scale; any other value, including
        ' empty, falls to the 0–150 branch.
        Dim SpeedoUnits_UOM As String
        SpeedoUnits_UOM = Form1.UnitofMeasure
        If SpeedoUnits_UOM = "Metric" Then
            ' EndValue has to be set here, before a_range.EndValue copies it, so the green band
            ' runs to 120. The repeat assignment at the end of the branch sets the same value
            ' again.
            sc_scaleBar.EndValue = 120

            d_range.RangePosition = Component.RangeBase.Position.inside
            d_range.OffsetFromScale = 1
            d_range.StartWidth = 3
            d_range.EndWidth = 3
            d_range.StartValue = 0
            ' The bands split the dial into a red section from 0 to 6 and a green section from 6
            ' to the scale end, both 3 pixels wide and fully opaque.
            d_range.EndValue = 6
            d_range.FillColor = System.Drawing.Color.Red
            d_range.EnableGradient = False
            d_range.Opaque = 255

            a_range.RangePosition = Component.RangeBase.Position.inside
            a_range.OffsetFromScale = 1
            a_range.StartWidth = 3
            a_range.EndWidth = 3
            a_range.StartValue = 6
            a_range.EndValue = sc_scaleBar.EndValue
            a_range.FillColor = ColorTranslator.FromHtml("#00FF66")
            a_range.EnableGradient = False
            a_range.Opaque = 255

            sc_scaleBar.EndValue = 120
        Else
            ' The non-metric scale ends at 150, and the green band copies that end value in the
            ' same way.
            sc_scaleBar.EndValue = 150

            d_range.RangePosition = Component.RangeBase.Position.inside
            d_range.OffsetFromScale = 1
            d_range.StartWidth = 3
            d_range.EndWidth = 3
            d_range.StartValue = 0
            d_range.EndValue = 6
            d_range.FillColor = System.Drawing.Color.Red
            d_range.EnableGradient = False
            d_range.Opaque = 255

            a_range.RangePosition = Component.RangeBase.Position.inside
            a_range.OffsetFromScale = 1
            a_range.StartWidth = 3
            a_range.EndWidth = 3
            a_range.StartValue = 6
            a_range.EndValue = sc_scaleBar.EndValue
            a_range.FillColor = ColorTranslator.FromHtml("#00FF66")
            a_range.EnableGradient = False
            a_range.Opaque = 255

            sc_scaleBar.EndValue = 150
        End If

    End Sub
    ''' <summary>
    ''' Val2 is not clamped here; a reading outside the scale range is passed to the pointer as it
    ''' is.
    ''' </summary>
    Public Sub Atmospheric_Pressure_Gauge(ByVal Val2 As Integer)

        Dim SpeedoUnits_UOM As String
        SpeedoUnits_UOM = Form1.UnitofMeasure

        ' In the metric case the integer is shown unchanged on both the pointer and the readout.
        If SpeedoUnits_UOM = "Metric" Then
            Atmospheric_Pressure_Gauge_sc_pointer.Value = Val2
            Atmospheric_Pressure_Gauge_number_frame.Indicator.DisplayValue = CStr(Val2)
        Else
            ' The reading is divided by 6.895 and rounded to one decimal, with midpoints rounding
            ' to even. Invariant formatting keeps "." as the decimal mark in any locale. Examples:
            ' 101 gives 14.648…, rounded to "14.6"; 69 gives 10.007…, rounded to "10".
            Dim n As String = (Math.Round(Val(Val(Val2) / 6.895), 1)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' Whole results get ".0" appended so the readout always shows one decimal, as in "10"
            ' becoming "10.0" and "0" becoming "0.0".
            If InStr(n, ".") = 0 Then n = n & ".0"
            ' Val always parses "." as the decimal mark, so it reads back the invariant string
            ' correctly, and the pointer shows the same rounded value as the readout.
            Atmospheric_Pressure_Gauge_sc_pointer.Value = Val(n)
            Atmospheric_Pressure_Gauge_number_frame.Indicator.DisplayValue = n
        End If


    End Sub
    ''' <summary>
    ''' Follows the same construction as the pressure gauge, but with no unit check. It uses a fixed
    ''' 0–100 scale with a single band.
    ''' </summary>
    Public Sub Gauge_TPS_Gauge_Setup()


        Form1.Base_TPS_Gauge.Frame.Add(TPS_Gauge_circular_frame)
        TPS_Gauge_number_frame.FrameRenderer.Outline = FrameOutline.None
        TPS_Gauge_number_frame.BackImage = Gauge_Background_Image

        TPS_Gauge_seg1.EnableBorder = False
        TPS_Gauge_seg1.BorderWidth = 1
        TPS_Gauge_seg1.FontThickness = 1
        TPS_Gauge_seg1.MainColor = System.Drawing.Color.Black
        TPS_Gauge_seg1.BackColor = System.Drawing.Color.White
        TPS_Gauge_seg2.EnableBorder = False
        TPS_Gauge_seg2.BorderWidth = 1
        TPS_Gauge_seg2.FontThickness = 1
        TPS_Gauge_seg2.MainColor = System.Drawing.Color.Black
        TPS_Gauge_seg2.BackColor = System.Drawing.Color.White
        TPS_Gauge_seg3.EnableBorder = False
        TPS_Gauge_seg3.BorderWidth = 1
        TPS_Gauge_seg3.FontThickness = 1
        TPS_Gauge_seg3.MainColor = System.Drawing.Color.Black
        TPS_Gauge_seg3.BackColor = System.Drawing.Color.White

        Form1.Base_TPS_Gauge.Frame.Add(TPS_Gauge_number_frame)

        TPS_Gauge_number_frame.Indicator.Panels.Add(TPS_Gauge_seg1)
        TPS_Gauge_number_frame.Indicator.Panels.Add(TPS_Gauge_seg2)
        TPS_Gauge_number_frame.Indicator.Panels.Add(TPS_Gauge_seg3)

        Dim cf_Label, cf_Label2 As NextUI.Component.FrameLabel


        TPS_Gauge_circular_frame.BackImage = Gauge_Background_Image
        TPS_Gauge_circular_frame.FrameRenderer.Outline = FrameOutline.None

        ' The leading spaces in " TPS" and "    %" pad the text within the labels, placed at
        ' centre offsets of −19 and −26 pixels horizontally.
        cf_Label = New NextUI.Component.FrameLabel(New Point(CInt(TPS_Gauge_circular_frame.Rect.Width / 2 - 19), CInt(TPS_Gauge_circular_frame.Rect.Height / 2 - 40)), TPS_Gauge_circular_frame)
        TPS_Gauge_circular_frame.FrameLabelCollection.Add(cf_Label)
        With cf_Label
            .LabelText = " TPS"
            .LabelFont = New Font(System.Drawing.FontFamily.GenericSansSerif, 14, FontStyle.Regular)
            .FontColor = Color.Black
            .Shadow.Offset = 0
        End With

        cf_Label2 = New NextUI.Component.FrameLabel(New Point(CInt(TPS_Gauge_circular_frame.Rect.Width / 2 - 26), CInt(TPS_Gauge_circular_frame.Rect.Height / 2 - 28)), TPS_Gauge_circular_frame)
        TPS_Gauge_circular_frame.FrameLabelCollection.Add(cf_Label2)
        With cf_Label2
            .LabelText = "    %"
            .LabelFont = New Font(System.Drawing.FontFamily.GenericSansSerif, 14, FontStyle.Regular)
            .FontColor = Color.Black
            .Shadow.Offset = 0
        End With

        Dim sc_scaleBar As CircularScaleBar
        Dim d_range As CircularRange

        sc_scaleBar = New CircularScaleBar(TPS_Gauge_circular_frame)
        TPS_Gauge_circular_frame.ScaleCollection.Add(sc_scaleBar)

        sc_scaleBar.TickMajor.Width = 4
        ' Eleven major ticks over 0–100 put a tick at every 10 percent.
        sc_scaleBar.MajorTickNumber = 11
        sc_scaleBar.TickMajor.Width = 2
        sc_scaleBar.TickMajor.Height = 14

        sc_scaleBar.TickMinor.FillColor = System.Drawing.Color.Black
        sc_scaleBar.TickMinor.Width = 0
        sc_scaleBar.TickMinor.OffsetFromScale = 0
        sc_scaleBar.TickMinor.Height = 0

        sc_scaleBar.ScaleBarSize = 2
        sc_scaleBar.OffsetFromFrame = 4
        sc_scaleBar.StartValue = 0
        sc_scaleBar.FillColor = System.Drawing.Color.Black
        sc_scaleBar.FillGradientType = RendererGradient.GradientType.LGHorizontal
        sc_scaleBar.TickLabel.TextDirection = NextUI.Component.CircularLabel.Direction.CW
        sc_scaleBar.TickLabel.FontColor = System.Drawing.Color.Black

        sc_scaleBar.TickLabel.OffsetFromScale = 25
        sc_scaleBar.StartAngle = 0
        sc_scaleBar.SweepAngle = 180
        sc_scaleBar.TickLabel.LabelPostion = NextUI.Component.ScaleLabel.Position.outside
        sc_scaleBar.TickMinor.TickPosition = NextUI.Component.TickBase.Position.outside
        sc_scaleBar.TickMajor.TickPosition = NextUI.Component.TickBase.Position.outside


        sc_scaleBar.StartValue = 0


        d_range = New CircularRange(TPS_Gauge_circular_frame)
        sc_scaleBar.Range.Add(d_range)
        sc_scaleBar.Pointer.Add(TPS_Gauge_sc_pointer)


        sc_scaleBar.Pointer(0).BasePointer.PointerShapeType = Component.Pointerbase.PointerType.Triangle_Sharp
        sc_scaleBar.Pointer(0).BasePointer.FillColor = System.Drawing.Color.Red
        sc_scaleBar.Pointer(0).BasePointer.BorderColor = System.Drawing.Color.Red
        sc_scaleBar.Pointer(0).BasePointer.Length = 65
        sc_scaleBar.Pointer(0).BasePointer.EndColor = System.Drawing.Color.DarkRed
        sc_scaleBar.Pointer(0).BasePointer.Width = 4

        sc_scaleBar.Pointer(0).CapPointer.CapType = Component.PointerCapBase.PointerCapType.Normal_Circle
        sc_scaleBar.Pointer(0).CapPointer.FillColor = System.Drawing.Color.Blue
        sc_scaleBar.Pointer(0).CapPointer.Diameter = 26
        sc_scaleBar.Pointer(0).CapPointer.Shadow.Offset = 6
        sc_scaleBar.Pointer(0).CapOnTop = True


        d_range.RangePosition = Component.RangeBase.Position.inside
        d_range.OffsetFromScale = 1
        d_range.StartWidth = 6
        d_range.EndWidth = 6
        d_range.StartValue = 0
        ' A single 6 pixel green band covers the whole 0–100 range. Its values are fixed, so
        ' setting EndValue after it does not change where the band ends.
        d_range.EndValue = 100
        d_range.FillColor = ColorTranslator.FromHtml("#00FF66")
        d_range.EnableGradient = False
        d_range.Opaque = 255
        sc_scaleBar.EndValue = 100

    End Sub

    ''' <summary>
    ''' The parameter named Val hides the Val function inside this method. CSng narrows it for the
    ''' pointer. CStr formats the readout with the current culture and full precision, so 12.345
    ''' shows as "12.345" with no rounding, unlike the pressure readout.
    ''' </summary>
    Public Sub TPS_Gauge(ByVal Val As Double)
        TPS_Gauge_sc_pointer.Value = CSng(Val)
        TPS_Gauge_number_frame.Indicator.DisplayValue = CStr(Val)
    End Sub

End Class
