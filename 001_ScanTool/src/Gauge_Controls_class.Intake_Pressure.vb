' Builds and updates an intake-pressure dial made with NextUI. The dial is a circular frame with
' two text labels, a half-circle scale bar with four coloured bands and a diamond pointer, plus a
' three-segment numeric readout frame. Gauge_Intake_Pressure_Gauge_Setup must run first: it
' attaches both frames to Form1.Base_Intake_Pressure_Gauge and adds the shared
' Intake_Pressure_Gauge_sc_pointer field to the scale. Intake_Pressure_Gauge then only writes to
' that pointer and to the readout frame. Both methods branch on Form1.UnitofMeasure, so the scale
' and the values fed to it use the same units.
Imports System.Drawing.Bitmap
Imports NextUI
Partial Public Class Gauge_Controls_class

    ''' <summary>
    ''' One-time wiring of the gauge; calling it again would add the frames, labels, scale, ranges
    ''' and pointer a second time.
    ''' </summary>
    Public Sub Gauge_Intake_Pressure_Gauge_Setup()

        ' Both frames added to the base gauge use the same Gauge_Background_Image and have their
        ' outline set to 0.
        Form1.Base_Intake_Pressure_Gauge.Frame.Add(Intake_Pressure_Gauge_circular_frame)

        Intake_Pressure_Gauge_number_frame.FrameRenderer.Outline = 0
        Intake_Pressure_Gauge_number_frame.BackImage = Gauge_Background_Image
        ' The three segment panels get identical styling, black on white with no border, before
        ' they are added to the readout indicator in the order seg1, seg2, seg3.
        Intake_Pressure_Gauge_seg1.EnableBorder() = False
        Intake_Pressure_Gauge_seg1.BorderWidth = 1
        Intake_Pressure_Gauge_seg1.FontThickness = 1
        Intake_Pressure_Gauge_seg1.MainColor = Color.Black
        Intake_Pressure_Gauge_seg1.BackColor = Color.White
        Intake_Pressure_Gauge_seg2.EnableBorder() = False
        Intake_Pressure_Gauge_seg2.BorderWidth = 1
        Intake_Pressure_Gauge_seg2.FontThickness = 1
        Intake_Pressure_Gauge_seg2.MainColor = Color.Black
        Intake_Pressure_Gauge_seg2.BackColor = Color.White
        Intake_Pressure_Gauge_seg3.EnableBorder() = False
        Intake_Pressure_Gauge_seg3.BorderWidth = 1
        Intake_Pressure_Gauge_seg3.FontThickness = 1
        Intake_Pressure_Gauge_seg3.MainColor = Color.Black
        Intake_Pressure_Gauge_seg3.BackColor = Color.White

        Form1.Base_Intake_Pressure_Gauge.Frame.Add(Intake_Pressure_Gauge_number_frame)

        Intake_Pressure_Gauge_number_frame.Indicator.Panels.Add(Intake_Pressure_Gauge_seg1)
        Intake_Pressure_Gauge_number_frame.Indicator.Panels.Add(Intake_Pressure_Gauge_seg2)
        Intake_Pressure_Gauge_number_frame.Indicator.Panels.Add(Intake_Pressure_Gauge_seg3)

        Intake_Pressure_Gauge_circular_frame.BackImage = Gauge_Background_Image
        Intake_Pressure_Gauge_circular_frame.FrameRenderer.Outline = 0

        ' Labels are centred by subtracting a fixed pixel offset from the frame's midpoint;
        ' "Pressure" gets a larger offset because its text is longer, and it sits 12 pixels lower.
        ' For a 200 by 200 frame, "Intake" lands at (79, 60) and "Pressure" at (69, 72). The
        ' Double result of "/" is implicitly rounded to Integer.
        Dim XValueIn As Integer = (Intake_Pressure_Gauge_circular_frame.Rect.Width / 2) - 21
        Dim YValueIn As Integer = (Intake_Pressure_Gauge_circular_frame.Rect.Height / 2) - 40
        Dim FrameLab0Pos As New Point(XValueIn, YValueIn)

        Dim pLabel0 As New NextUI.Component.FrameLabel(FrameLab0Pos, Intake_Pressure_Gauge_circular_frame)

        Intake_Pressure_Gauge_circular_frame.FrameLabelCollection.Add(pLabel0)

        pLabel0.LabelText = "Intake"
        pLabel0.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        pLabel0.FontColor = Color.Black
        pLabel0.Shadow.Offset = 0

        XValueIn = (Intake_Pressure_Gauge_circular_frame.Rect.Width / 2) - 31
        YValueIn = (Intake_Pressure_Gauge_circular_frame.Rect.Height / 2) - 28
        Dim FrameLab1Pos As New Point(XValueIn, YValueIn)

        Dim pLabel1 As New NextUI.Component.FrameLabel(FrameLab1Pos, Intake_Pressure_Gauge_circular_frame)

        Intake_Pressure_Gauge_circular_frame.FrameLabelCollection.Add(pLabel1)

        pLabel1.LabelText = "Pressure"
        pLabel1.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        pLabel1.FontColor = Color.Black
        pLabel1.Shadow.Offset = 0

        ' The scale is created against the circular frame and registered in its ScaleCollection
        ' before it is configured.
        Dim CircularScalebar As New NextUI.Component.CircularScaleBar(Intake_Pressure_Gauge_circular_frame)
        Intake_Pressure_Gauge_circular_frame.ScaleCollection.Add(CircularScalebar)
        CircularScalebar.TickMajor.Width = 4
        ' Eleven major ticks over a 180 degree sweep give ten intervals of 18 degrees. With the
        ' metric end value of 120, labels fall every 12 units.
        CircularScalebar.MajorTickNumber = 11
        CircularScalebar.TickMajor.Width = 2
        CircularScalebar.TickMajor.Height = 14
        CircularScalebar.TickMinor.FillColor = Color.Black
        CircularScalebar.TickMajor.EndColor = Color.Black
        ' Minor ticks are given zero width and height.
        CircularScalebar.TickMinor.Width = 0
        CircularScalebar.TickMinor.OffsetFromScale = 0
        CircularScalebar.TickMinor.Height = 0
        CircularScalebar.ScaleBarSize = 2
        CircularScalebar.OffsetFromFrame = 4
        CircularScalebar.StartValue = 0
        CircularScalebar.FillColor = Color.Black
        CircularScalebar.FillGradientType = NextUI.Renderer.RendererGradient.GradientType.Radial
        CircularScalebar.TickLabel.TextDirection = NextUI.Component.CircularLabel.Direction.Outward
        CircularScalebar.TickLabel.FontColor = Color.Black
        CircularScalebar.TickLabel.OffsetFromScale = 25
        ' A start angle of 0 with a sweep of 180 draws a half circle.
        CircularScalebar.StartAngle = 0
        CircularScalebar.SweepAngle = 180

        CircularScalebar.TickLabel.LabelPostion = NextUI.Component.ScaleLabel.Position.Outside
        CircularScalebar.TickMinor.TickPosition = NextUI.Component.TickBase.Position.Outside
        CircularScalebar.TickMajor.TickPosition = NextUI.Component.TickBase.Position.Outside
        CircularScalebar.StartValue = 0

        ' The four ranges are added in this exact order, so Range(0) to Range(3) below refer to
        ' red, green, red and green. Indexing by position relies on this order.
        Dim Intake_Pressure_Gauge_RangeRed As New NextUI.Component.CircularRange(Intake_Pressure_Gauge_circular_frame)
        CircularScalebar.Range.Add(Intake_Pressure_Gauge_RangeRed)
        Dim Intake_Pressure_Gauge_RangeGreen As New NextUI.Component.CircularRange(Intake_Pressure_Gauge_circular_frame)
        CircularScalebar.Range.Add(Intake_Pressure_Gauge_RangeGreen)
        Dim Intake_Pressure_Gauge_RangeRed_1 As New NextUI.Component.CircularRange(Intake_Pressure_Gauge_circular_frame)
        CircularScalebar.Range.Add(Intake_Pressure_Gauge_RangeRed_1)
        Dim Intake_Pressure_Gauge_RangeGreen_1 As New NextUI.Component.CircularRange(Intake_Pressure_Gauge_circular_frame)
        CircularScalebar.Range.Add(Intake_Pressure_Gauge_RangeGreen_1)

        ' The pointer is a field so that Intake_Pressure_Gauge can move it later. Pointer(0) is
        ' this object only because the scale's pointer collection was empty before this Add.
        CircularScalebar.Pointer.Add(Intake_Pressure_Gauge_sc_pointer)
        CircularScalebar.Pointer(0).BasePointer.PointerShapeType = NextUI.Component.Pointerbase.PointerType.Diamond
        CircularScalebar.Pointer(0).BasePointer.FillColor = Color.Red
        CircularScalebar.Pointer(0).BasePointer.BorderColor = Color.Red
        CircularScalebar.Pointer(0).BasePointer.Length = 65
        CircularScalebar.Pointer(0).BasePointer.EndColor = Color.DarkRed
        CircularScalebar.Pointer(0).BasePointer.Width = 4
        CircularScalebar.Pointer(0).CapPointer.CapType = NextUI.Component.PointerCapBase.PointerCapType.CircleCap
        CircularScalebar.Pointer(0).CapPointer.FillColor = Color.Blue
        CircularScalebar.Pointer(0).CapPointer.Diameter = 26
        CircularScalebar.Pointer(0).CapPointer.Shadow.Offset = 6
        CircularScalebar.Pointer(0).CapOnTop = True


        ' This is an exact string comparison. Any other value of UnitofMeasure, including a
        ' different case or an empty string, takes the pounds-per-square-inch branch.
        If Form1.UnitofMeasure = "Metric" Then

            ' EndValue must be set before the green bands, because their EndValue copies it.
            CircularScalebar.EndValue = 120

            ' Range(0) and Range(1) form the inner track at offset 1: red from 0 to 6, then green
            ' from 6 to the scale end.
            CircularScalebar.Range(0).RangePosition = NextUI.Component.RangeBase.Position.Inside
            CircularScalebar.Range(0).OffsetFromScale = 1
            CircularScalebar.Range(0).StartWidth = 3
            CircularScalebar.Range(0).EndWidth = 3
            CircularScalebar.Range(0).StartValue = 0
            CircularScalebar.Range(0).EndValue = 6
            CircularScalebar.Range(0).FillColor = Color.Red
            CircularScalebar.Range(0).EnableGradient = False
            CircularScalebar.Range(0).Opaque = 255

            CircularScalebar.Range(1).RangePosition = NextUI.Component.RangeBase.Position.Inside
            CircularScalebar.Range(1).OffsetFromScale = 1
            CircularScalebar.Range(1).StartWidth = 3
            CircularScalebar.Range(1).EndWidth = 3
            CircularScalebar.Range(1).StartValue = 6
            CircularScalebar.Range(1).EndValue = CircularScalebar.EndValue
            CircularScalebar.Range(1).FillColor = System.Drawing.ColorTranslator.FromHtml("#00FF66")
            CircularScalebar.Range(1).EnableGradient = False
            CircularScalebar.Range(1).Opaque = 255

            ' Range(2) and Range(3) form a second track at offset 5: red from 0 to 30, then green
            ' from 30 to the scale end. The red band here is wider than the inner red band.
            CircularScalebar.Range(2).RangePosition = NextUI.Component.RangeBase.Position.Inside
            CircularScalebar.Range(2).OffsetFromScale = 5
            CircularScalebar.Range(2).StartWidth = 3
            CircularScalebar.Range(2).EndWidth = 3
            CircularScalebar.Range(2).StartValue = 0
            CircularScalebar.Range(2).EndValue = 30
            CircularScalebar.Range(2).FillColor = Color.Red
            CircularScalebar.Range(2).EnableGradient = False
            CircularScalebar.Range(2).Opaque = 255

            CircularScalebar.Range(3).RangePosition = NextUI.Component.RangeBase.Position.Inside
            CircularScalebar.Range(3).OffsetFromScale = 5
            CircularScalebar.Range(3).StartWidth = 3
            CircularScalebar.Range(3).EndWidth = 3
            CircularScalebar.Range(3).StartValue = 30
            CircularScalebar.Range(3).EndValue = CircularScalebar.EndValue
            CircularScalebar.Range(3).FillColor = System.Drawing.ColorTranslator.FromHtml("#00FF66")
            CircularScalebar.Range(3).EnableGradient = False
            CircularScalebar.Range(3).Opaque = 255

        Else
            ' The scale end and band thresholds for pounds per square inch are the metric values
            ' divided by 6.895.
            CircularScalebar.EndValue = 120 / 6.895

            ' Worked values: 120 / 6.895 ≈ 17.40 for the scale end, 6 / 6.895 ≈ 0.87 for the inner
            ' threshold and 30 / 6.895 ≈ 4.35 for the outer threshold. The ten tick intervals are
            ' then about 1.74 apart.
            CircularScalebar.Range(0).RangePosition = NextUI.Component.RangeBase.Position.Inside
            CircularScalebar.Range(0).OffsetFromScale = 1
            CircularScalebar.Range(0).StartWidth = 3
            CircularScalebar.Range(0).EndWidth = 3
            CircularScalebar.Range(0).StartValue = 0
            CircularScalebar.Range(0).EndValue = 6 / 6.895
            CircularScalebar.Range(0).FillColor = Color.Red
            CircularScalebar.Range(0).EnableGradient = False
            CircularScalebar.Range(0).Opaque = 255

            CircularScalebar.Range(1).RangePosition = NextUI.Component.RangeBase.Position.Inside
            CircularScalebar.Range(1).OffsetFromScale = 1
            CircularScalebar.Range(1).StartWidth = 3
            CircularScalebar.Range(1).EndWidth = 3
            CircularScalebar.Range(1).StartValue = 6 / 6.895
            ' This reads the already-converted EndValue, so the end value is not divided by 6.895
            ' a second time.
            CircularScalebar.Range(1).EndValue = CircularScalebar.EndValue
            CircularScalebar.Range(1).FillColor = System.Drawing.ColorTranslator.FromHtml("#00FF66")
            CircularScalebar.Range(1).EnableGradient = False
            CircularScalebar.Range(1).Opaque = 255

            CircularScalebar.Range(2).RangePosition = NextUI.Component.RangeBase.Position.Inside
            CircularScalebar.Range(2).OffsetFromScale = 5
            CircularScalebar.Range(2).StartWidth = 3
            CircularScalebar.Range(2).EndWidth = 3
            CircularScalebar.Range(2).StartValue = 0
            CircularScalebar.Range(2).EndValue = 30 / 6.895
            CircularScalebar.Range(2).FillColor = Color.Red
            CircularScalebar.Range(2).EnableGradient = False
            CircularScalebar.Range(2).Opaque = 255

            CircularScalebar.Range(3).RangePosition = NextUI.Component.RangeBase.Position.Inside
            CircularScalebar.Range(3).OffsetFromScale = 5
            CircularScalebar.Range(3).StartWidth = 3
            CircularScalebar.Range(3).EndWidth = 3
            CircularScalebar.Range(3).StartValue = 30 / 6.895
            CircularScalebar.Range(3).EndValue = CircularScalebar.EndValue
            CircularScalebar.Range(3).FillColor = System.Drawing.ColorTranslator.FromHtml("#00FF66")
            CircularScalebar.Range(3).EnableGradient = False
            CircularScalebar.Range(3).Opaque = 255

        End If

    End Sub

    ''' <summary>
    ''' Val2 is taken in the metric scale's units; conversion happens here, not in the caller. It
    ''' assumes Gauge_Intake_Pressure_Gauge_Setup has already added the pointer and the readout
    ''' frame.
    ''' </summary>
    Public Sub Intake_Pressure_Gauge(ByVal Val2 As Double)

        If Form1.UnitofMeasure = "Metric" Then
            ' In metric mode the raw value goes to both the pointer and the readout without
            ' rounding.
            Intake_Pressure_Gauge_sc_pointer.Value = (Val2)
            Intake_Pressure_Gauge_number_frame.Indicator.DisplayValue = (Val2)

        Else
            ' The value is divided by 6.895, rounded to one decimal and formatted with the
            ' invariant culture so the separator is always ".", which is the only separator Val
            ' parses. Math.Round uses banker's rounding on exact midpoints. Example: Val2 = 100
            ' gives 14.503..., which becomes "14.5".
            Dim tempvalue As String = Math.Round(Val(Val(Val2) / 6.895), 1).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' Whole results such as 68.95 / 6.895 = 10 format as "10" and are given a ".0" suffix
            ' here. Val then parses "10.0" back to 10.
            If InStr(tempvalue, ".") = 0 Then tempvalue = tempvalue & ".0"
            ' The pointer receives the rounded value narrowed to Single, so pointer and readout
            ' agree to one decimal.
            Intake_Pressure_Gauge_sc_pointer.Value = CSng(Val(tempvalue))
            Intake_Pressure_Gauge_number_frame.Indicator.DisplayValue = (Val(tempvalue))

        End If
    End Sub

End Class
