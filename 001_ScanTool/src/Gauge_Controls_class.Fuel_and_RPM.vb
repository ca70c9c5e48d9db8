' Builds and drives two NextUI dashboard gauges, one for fuel percentage and one for engine speed,
' each made of a circular dial frame and a numeric segment-display frame placed on a base control
' of Form1. Each setup method puts both frames on the base and gives them the shared
' Gauge_Background_Image. It then adds two text labels to the dial, one scale with colored ranges,
' and a needle built from a pointer field. The matching update method later writes one reading
' into that pointer field and into the segment indicator. It relies on setup having already
' attached that pointer and those panels.
Imports System.Windows.Forms

Imports NextUI
Imports NextUI.Component
Imports NextUI.Renderer
Imports System.ComponentModel

Partial Public Class Gauge_Controls_class

    'Fuel Gauge

    'RPM Gauge


    Sub Gauge_Fuel_Gauge_Setup()

        Form1.Base_Fuel_Gauge.Frame.Add(Fuel_Gauge_circular_frame)
        'Add segments to the numerical frame
        Fuel_Gauge_number_frame.FrameRenderer.Outline = 0
        ' The same shared background image is used by both frames of both gauges, so replacing
        ' Gauge_Background_Image changes all four.
        Fuel_Gauge_number_frame.BackImage = Gauge_Background_Image
        ' Three panels give the readout room for three characters, enough for any string CStr
        ' makes from 0 through 100, such as "100".
        Fuel_Gauge_seg1.EnableBorder = False : Fuel_Gauge_seg1.BorderWidth = 1
        Fuel_Gauge_seg1.FontThickness = 1 : Fuel_Gauge_seg1.MainColor = Color.Black : Fuel_Gauge_seg1.BackColor = Color.White
        Fuel_Gauge_seg2.EnableBorder = False : Fuel_Gauge_seg2.BorderWidth = 1
        Fuel_Gauge_seg2.FontThickness = 1 : Fuel_Gauge_seg2.MainColor = Color.Black : Fuel_Gauge_seg2.BackColor = Color.White
        Fuel_Gauge_seg3.EnableBorder = False : Fuel_Gauge_seg3.BorderWidth = 1
        Fuel_Gauge_seg3.FontThickness = 1 : Fuel_Gauge_seg3.MainColor = Color.Black : Fuel_Gauge_seg3.BackColor = Color.White
        Form1.Base_Fuel_Gauge.Frame.Add(Fuel_Gauge_number_frame)
        'Add all the segments to the indicator
        With Fuel_Gauge_number_frame
            ' The panels are added in seg1, seg2, seg3 order; the indicator shows DisplayValue
            ' across whichever panels were added here.
            .Indicator.Panels.Add(Fuel_Gauge_seg1)
            .Indicator.Panels.Add(Fuel_Gauge_seg2)
            .Indicator.Panels.Add(Fuel_Gauge_seg3)
        End With
        Fuel_Gauge_circular_frame.BackImage = Gauge_Background_Image
        Fuel_Gauge_circular_frame.FrameRenderer.Outline = 0

        'Add label to the circular frame
        Dim mylabel As NextUI.Component.FrameLabel = New NextUI.Component.FrameLabel(New Point(Fuel_Gauge_circular_frame.Rect.Width / 2 - 19, Fuel_Gauge_circular_frame.Rect.Height / 2 - 40), Fuel_Gauge_circular_frame)
        ' The label position comes from the frame's Rect, so it follows the frame size: for a 200
        ' by 200 frame it lands at (81, 60). The "/" gives a Double that is implicitly converted
        ' for the Point constructor.
        Fuel_Gauge_circular_frame.FrameLabelCollection.Add(mylabel)
        mylabel.LabelText = "Fuel"
        mylabel.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        mylabel.FontColor = Color.Black
        mylabel.Shadow.Offset = 0
        ' The second label sits 12 pixels below the first and 7 further left; the leading spaces
        ' in its text push the percent sign to the right within it.
        Dim mylabel2 As NextUI.Component.FrameLabel = New NextUI.Component.FrameLabel(New Point(Fuel_Gauge_circular_frame.Rect.Width / 2 - 26, Fuel_Gauge_circular_frame.Rect.Height / 2 - 28), Fuel_Gauge_circular_frame)
        Fuel_Gauge_circular_frame.FrameLabelCollection.Add(mylabel2)
        mylabel2.LabelText = "    %"
        mylabel2.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        mylabel2.FontColor = Color.Black
        mylabel2.Shadow.Offset = 0

        ' The scale is bound to the circular frame in its constructor and added to ScaleCollection
        ' before the With block configures it.
        Dim CircularScaleBar As New CircularScaleBar(Fuel_Gauge_circular_frame)
        Fuel_Gauge_circular_frame.ScaleCollection.Add(CircularScaleBar)
        With CircularScaleBar
            .TickMajor.Width = 4
            .MajorTickNumber = 5
            .TickMajor.Width = 2
            .TickMajor.Height = 14
            .TickMinor.FillColor = Color.Black
            ' Minor ticks get zero width and height, so only the major ticks show on this dial.
            .TickMinor.Width = 0
            .TickMinor.OffsetFromScale = 0
            .TickMinor.Height = 0
            .ScaleBarSize = 2
            .OffsetFromFrame = 4
            .StartValue = 0
            .FillColor = Color.Black
            .FillGradientType = RendererGradient.GradientType.CircularHalf
            .TickLabel.TextDirection = 1
            .TickLabel.FontColor = Color.Black
            .TickLabel.OffsetFromScale = 25
            ' A 180 degree sweep makes this a half-circle dial spanning the 0 to 100 value range
            ' set below.
            .StartAngle = 0
            .SweepAngle = 180
            .TickLabel.LabelPostion = CircularLabel.Position.Inside
            .TickMinor.TickPosition = 0
            .TickMajor.TickPosition = 0
            .StartValue = 0
            Dim range1, range2 As NextUI.Component.CircularRange
            ' Add order fixes the indexes used below: range1 is Range(0) and range2 is Range(1).
            range1 = New NextUI.Component.CircularRange(Fuel_Gauge_circular_frame) : .Range.Add(range1)
            range2 = New NextUI.Component.CircularRange(Fuel_Gauge_circular_frame) : .Range.Add(range2)
            ' This is the only pointer added to the scale, so Pointer(0) below refers to
            ' Fuel_Gauge_sc_pointer, the same object Fuel_Gauge moves.
            .Pointer.Add(Fuel_Gauge_sc_pointer)

            .Pointer(0).BasePointer.PointerShapeType = Pointerbase.PointerType.NeedleAndTrail
            .Pointer(0).BasePointer.FillColor = Color.Red
            .Pointer(0).BasePointer.BorderColor = Color.Red
            .Pointer(0).BasePointer.Length = 65
            .Pointer(0).BasePointer.EndColor = Color.DarkRed
            .Pointer(0).BasePointer.Width = 4
            .Pointer(0).CapPointer.CapType = PointerCapBase.PointerCapType.Circle
            .Pointer(0).CapPointer.FillColor = Color.Blue
            .Pointer(0).CapPointer.Diameter = 26
            .Pointer(0).CapPointer.Shadow.Offset = 6
            .Pointer(0).CapOnTop = True
            ' Range(0) is the green band from 20 to 100; Range(1) below is the red band from 0 to
            ' 20, marking low fuel.
            .Range(0).RangePosition = RangeBase.Position.Outside
            .Range(0).OffsetFromScale = 1
            .Range(0).StartWidth = 6
            .Range(0).EndWidth = 6
            .Range(0).StartValue = 20
            .Range(0).EndValue = 100
            .Range(0).FillColor = ColorTranslator.FromHtml("#00FF66")
            .Range(0).EnableGradient = False
            .Range(0).Opaque = 255
            .Range(1).RangePosition = RangeBase.Position.Outside
            .Range(1).OffsetFromScale = 1
            .Range(1).StartWidth = 6
            .Range(1).EndWidth = 6
            .Range(1).StartValue = 0
            .Range(1).EndValue = 20
            .Range(1).FillColor = Color.Red
            .Range(1).EnableGradient = False
            .Range(1).Opaque = 255

            ' With EndValue 100 the scale reads directly in percent, and both ranges lie inside 0
            ' to 100.
            .EndValue = 100

        End With

    End Sub

    ''' <summary>
    ''' Val is used unchanged for both outputs: 35 puts the needle at 35 on the 0 to 100 scale and
    ''' shows "35" on the segment readout.
    ''' </summary>
    Sub Fuel_Gauge(ByVal Val As Integer)

        Fuel_Gauge_sc_pointer.Value = Val
        Fuel_Gauge_number_frame.Indicator.DisplayValue = CStr(Val)

    End Sub

    ''' <summary>
    ''' Builds the engine-speed gauge the same way as the fuel gauge, but with five readout panels,
    ''' a 90 degree dial and three colored ranges.
    ''' </summary>
    Sub Gauge_RPM_Gauge_Setup()

        Form1.Base_RPM.Frame.Add(RPM_Gauge_circular_frame)
        'Add segments to the numerical frame
        RPM_Gauge_number_frame.FrameRenderer.Outline = 0
        RPM_Gauge_number_frame.BackImage = Gauge_Background_Image
        RPM_Gauge_seg1.EnableBorder = False : RPM_Gauge_seg1.BorderWidth = 1
        RPM_Gauge_seg1.FontThickness = 1 : RPM_Gauge_seg1.MainColor = Color.Black : RPM_Gauge_seg1.BackColor = Color.White
        RPM_Gauge_seg2.EnableBorder = False : RPM_Gauge_seg2.BorderWidth = 1
        RPM_Gauge_seg2.FontThickness = 1 : RPM_Gauge_seg2.MainColor = Color.Black : RPM_Gauge_seg2.BackColor = Color.White
        RPM_Gauge_seg3.EnableBorder = False : RPM_Gauge_seg3.BorderWidth = 1
        RPM_Gauge_seg3.FontThickness = 1 : RPM_Gauge_seg3.MainColor = Color.Black : RPM_Gauge_seg3.BackColor = Color.White
        ' Five panels give room for a full five-digit engine speed such as "12000", since
        ' RPM_Gauge shows the raw value, not the scaled one.
        RPM_Gauge_seg4.EnableBorder = False : RPM_Gauge_seg4.BorderWidth = 1
        RPM_Gauge_seg4.FontThickness = 1 : RPM_Gauge_seg4.MainColor = Color.Black : RPM_Gauge_seg4.BackColor = Color.White
        RPM_Gauge_seg5.EnableBorder = False : RPM_Gauge_seg5.BorderWidth = 1
        RPM_Gauge_seg5.FontThickness = 1 : RPM_Gauge_seg5.MainColor = Color.Black : RPM_Gauge_seg5.BackColor = Color.White
        Form1.Base_RPM.Frame.Add(RPM_Gauge_number_frame)
        'Add all the segments to the indicator
        With RPM_Gauge_number_frame
            .Indicator.Panels.Add(RPM_Gauge_seg1)
            .Indicator.Panels.Add(RPM_Gauge_seg2)
            .Indicator.Panels.Add(RPM_Gauge_seg3)
            .Indicator.Panels.Add(RPM_Gauge_seg4)
            .Indicator.Panels.Add(RPM_Gauge_seg5)
        End With
        RPM_Gauge_circular_frame.BackImage = Gauge_Background_Image
        RPM_Gauge_circular_frame.FrameRenderer.Outline = 0

        'Add label to the circular frame
        Dim mylabel As NextUI.Component.FrameLabel = New NextUI.Component.FrameLabel(New Point(RPM_Gauge_circular_frame.Rect.Width / 2 - 18, RPM_Gauge_circular_frame.Rect.Height / 2 - 40), RPM_Gauge_circular_frame)
        RPM_Gauge_circular_frame.FrameLabelCollection.Add(mylabel)
        mylabel.LabelText = "RPM"
        mylabel.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        mylabel.FontColor = Color.Black
        mylabel.Shadow.Offset = 0
        Dim mylabel2 As NextUI.Component.FrameLabel = New NextUI.Component.FrameLabel(New Point(RPM_Gauge_circular_frame.Rect.Width / 2 - 18, RPM_Gauge_circular_frame.Rect.Height / 2 - 28), RPM_Gauge_circular_frame)
        RPM_Gauge_circular_frame.FrameLabelCollection.Add(mylabel2)
        ' The "x100" label matches RPM_Gauge, which divides the reading by 100 before moving the
        ' needle, so the dial reads in hundreds.
        mylabel2.LabelText = "x100"
        mylabel2.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        mylabel2.FontColor = Color.Black
        mylabel2.Shadow.Offset = 0

        Dim CircularScaleBar As New CircularScaleBar(RPM_Gauge_circular_frame)
        RPM_Gauge_circular_frame.ScaleCollection.Add(CircularScaleBar)
        With CircularScaleBar
            .TickMajor.Width = 4
            .MajorTickNumber = 11
            .TickMajor.Width = 2
            .TickMajor.Height = 14
            .TickMinor.FillColor = Color.Black
            ' Unlike the fuel dial, minor ticks here keep a width of 2, so they are drawn between
            ' the major ticks.
            .TickMinor.Width = 2
            .TickMinor.OffsetFromScale = 0
            .ScaleBarSize = 2
            .OffsetFromFrame = 4
            .StartValue = 0
            .FillColor = Color.Black
            .FillGradientType = RendererGradient.GradientType.CircularHalf
            .TickLabel.TextDirection = 1
            .TickLabel.FontColor = Color.Black
            .TickLabel.OffsetFromScale = 25
            ' The dial starts at 45 degrees and sweeps 90, a quarter circle.
            .StartAngle = 45
            .SweepAngle = 90
            .TickLabel.LabelPostion = CircularLabel.Position.Inside
            .TickMinor.TickPosition = 0
            .TickMajor.TickPosition = 0
            .StartValue = 0
            ' An EndValue of 100 in hundreds means the dial runs from 0 to 10000 revolutions per
            ' minute.
            .EndValue = 100

            Dim ThreeWidthRange As NextUI.Component.CircularRange
            ' ThreeWidthRange is the first range added, so it is Range(0): a yellow band from 50
            ' to 70, that is 5000 to 7000 on the raw reading.
            ThreeWidthRange = New NextUI.Component.CircularRange(RPM_Gauge_circular_frame) : .Range.Add(ThreeWidthRange)
            With .Range(0)
                .RangePosition = RangeBase.Position.Outside
                .OffsetFromScale = 0
                .EnableGradient = False
                .StartWidth = 6 : .EndWidth = 6
                .StartValue = 50
                .EndValue = 70
                .Opaque = 255
                .FillColor = ColorTranslator.FromHtml("#FFFF00")
            End With
            Dim OneWidthRange As NextUI.Component.CircularRange
            ' OneWidthRange becomes Range(1), the red band from 70 to 100, which widens from 6 to
            ' 14 toward the top of the scale.
            OneWidthRange = New NextUI.Component.CircularRange(RPM_Gauge_circular_frame) : .Range.Add(OneWidthRange)
            With .Range(1)
                .RangePosition = RangeBase.Position.Outside
                .OffsetFromScale = 0
                .StartWidth = 6 : .EndWidth = 14
                .StartValue = 70
                .EndValue = 100
                .FillColor = Color.Red
                .EnableGradient = False
                .Opaque = 255
            End With
            Dim TwoWidthRange As NextUI.Component.CircularRange
            ' TwoWidthRange becomes Range(2), the green band from 0 to 50, widening from 4 to 6.
            TwoWidthRange = New NextUI.Component.CircularRange(RPM_Gauge_circular_frame) : .Range.Add(TwoWidthRange)
            With .Range(2)
                .RangePosition = RangeBase.Position.Outside
                .OffsetFromScale = 0
                .StartWidth = 4 : .EndWidth = 6
                .StartValue = 0
                .EndValue = 50
                .FillColor = ColorTranslator.FromHtml("#00FF66")
                .EnableGradient = False
                .Opaque = 255
            End With
            ' As on the fuel dial, this single pointer is Pointer(0) and is the object RPM_Gauge
            ' later moves.
            .Pointer.Add(RPM_Gauge_rpm_pointer)

            .Pointer(0).BasePointer.PointerShapeType = Pointerbase.PointerType.NeedleAndTrail
            .Pointer(0).BasePointer.FillColor = Color.Red
            .Pointer(0).BasePointer.BorderColor = Color.Red
            .Pointer(0).BasePointer.Length = 65
            .Pointer(0).BasePointer.EndColor = Color.DarkRed
            .Pointer(0).BasePointer.Width = 4
            .Pointer(0).CapPointer.CapType = PointerCapBase.PointerCapType.Circle
            .Pointer(0).CapPointer.FillColor = Color.Blue
            .Pointer(0).CapPointer.Diameter = 26
            .Pointer(0).CapPointer.Shadow.Offset = 6
            .Pointer(0).CapOnTop = True

        End With
    End Sub

    Sub RPM_Gauge(ByVal val As Integer)
        ' Dividing by 100 maps the raw reading onto the 0 to 100 scale in hundreds: 3450 gives
        ' 34.5 for the needle, while the readout below keeps the full "3450".
        RPM_Gauge_rpm_pointer.Value = val / 100
        RPM_Gauge_number_frame.Indicator.DisplayValue = CStr(val)
    End Sub


End Class
