' Builds and feeds four NextUI displays on Form1. One is a lake temperature gauge with a
' horizontal scale, a pointer and a numeric readout. The other three are position readouts that
' show only a label and a three-panel number. Each display has a setup method that attaches two
' styled frames to its base gauge on Form1, and an update method that takes a raw integer and
' writes it to the pointer or readout that setup attached. The frames only appear on the gauge
' once setup has run. Form1.UnitofMeasure is read in both steps: setup picks the lake temperature
' scale range from it, and Lake_Temp uses it to decide whether to convert the value to Fahrenheit.
Imports NextUI
Imports Telerik.ReportViewer.WinForms.TelerikReportViewer
Imports System.Drawing.Image
Partial Public Class Gauge_Controls_class

#Region "Lake Temp"
    'code added to support LAKE_TEMP parameter
    ''' <summary>
    ''' This adds the pointer frame and then the numeric frame to the base gauge, and hangs a new
    ''' scale bar and label on the first frame. Running it again adds a second scale bar and label.
    ''' </summary>
    Public Sub Gauge_Lake_Temp_Setup()
        ' Frame 1 ends up carrying the scale bar, pointer and title label, while frame 2 carries
        ' only the three digit panels; Lake_Temp writes to both.
        Form1.Base_Lake_Temp_Gauge.Frame.Add(Lake_Temp_square_frame)
        'define square frame objects property
        Lake_Temp_square_frame.BackImage = Gauge_Background_Image
        Lake_Temp_square_frame.FrameRenderer.Outline = Renderer.FrameRender.FrameOutline.DoubleLines
        Lake_Temp_square_frame2.FrameRenderer.Outline = Renderer.FrameRender.FrameOutline.DoubleLines
        Lake_Temp_square_frame2.BackImage = Gauge_Background_Image
        'define numeric indicator for square frame 
        Lake_Temp_seg1.EnableBorder = False
        Lake_Temp_seg1.BorderWidth = 1
        Lake_Temp_seg1.FontThickness = 1
        Lake_Temp_seg1.MainColor = Color.Black
        Lake_Temp_seg1.BackColor = Color.White

        Lake_Temp_seg2.EnableBorder = False
        Lake_Temp_seg2.BorderWidth = 1
        Lake_Temp_seg2.FontThickness = 1
        Lake_Temp_seg2.MainColor = Color.Black
        Lake_Temp_seg2.BackColor = Color.White

        Lake_Temp_seg3.EnableBorder = False
        Lake_Temp_seg3.BorderWidth = 1
        Lake_Temp_seg3.FontThickness = 1
        Lake_Temp_seg3.MainColor = Color.Black
        Lake_Temp_seg3.BackColor = Color.White

        ' The indicator on frame 2 receives the whole string Lake_Temp builds with CStr. For
        ' example, raw 85 shows "25" in metric and "77" otherwise, and raw 0 shows "-60".
        Form1.Base_Lake_Temp_Gauge.Frame.Add(Lake_Temp_square_frame2)
        Lake_Temp_square_frame2.Indicator.Panels.Add(Lake_Temp_seg1)
        Lake_Temp_square_frame2.Indicator.Panels.Add(Lake_Temp_seg2)
        Lake_Temp_square_frame2.Indicator.Panels.Add(Lake_Temp_seg3)
        ' The bar is a local, so after setup it is reachable only through the frame's
        ' ScaleCollection; Lake_Temp never touches the bar and moves only the pointer hung on it.
        Dim Lake_Temp_sc_bar As New NextUI.Component.HorizontalScaleBar(Lake_Temp_square_frame)
        Lake_Temp_square_frame.ScaleCollection.Add(Lake_Temp_sc_bar)
        Lake_Temp_sc_bar.TickMajor.Width = 4
        Lake_Temp_sc_bar.MajorTickNumber = 5
        Lake_Temp_sc_bar.MinorTicknumber = 4
        Lake_Temp_sc_bar.TickMajor.Width = 2
        Lake_Temp_sc_bar.TickMajor.Height = 12
        Lake_Temp_sc_bar.TickMinor.FillColor = Color.Black
        Lake_Temp_sc_bar.TickMinor.Width = 2
        Lake_Temp_sc_bar.TickMinor.Height = 8
        Lake_Temp_sc_bar.TickMinor.OffsetFromScale = 0
        Lake_Temp_sc_bar.ScaleBarSize = 2
        Lake_Temp_sc_bar.OffsetFromFrame = 28
        ' This start value is overwritten by the unit block at the end of this method, so the
        ' final range always comes from UnitofMeasure.
        Lake_Temp_sc_bar.StartValue = 0
        Lake_Temp_sc_bar.FillColor = Color.Black
        Lake_Temp_sc_bar.FillGradientType = Renderer.RendererGradient.GradientType.LinearVertical
        Lake_Temp_sc_bar.TickLabel.FontColor = Color.Black

        Lake_Temp_sc_bar.TickLabel.OffsetFromScale = 8
        Lake_Temp_sc_bar.TickLabel.LabelPostion = Component.ScaleLabel.Position.Outside
        Lake_Temp_sc_bar.TickMinor.TickPosition = Component.TickBase.Position.Outside
        Lake_Temp_sc_bar.TickMajor.TickPosition = Component.TickBase.Position.Outside
        'add main pointer to scale bar
        Lake_Temp_sc_bar.Pointer.Add(Lake_Temp_sc_pointer)
        ' Pointer(0) is the pointer added on the line above, the only pointer on this newly
        ' created bar.
        Lake_Temp_sc_bar.Pointer(0).BasePointer.PointerShapeType = Component.Pointerbase.PointerType.Triangle
        Lake_Temp_sc_bar.Pointer(0).BasePointer.FillColor = Color.Red
        Lake_Temp_sc_bar.Pointer(0).BasePointer.BorderColor = Color.Red
        Lake_Temp_sc_bar.Pointer(0).BasePointer.Length = 10
        Lake_Temp_sc_bar.Pointer(0).BasePointer.EndColor = Color.DarkRed
        Lake_Temp_sc_bar.Pointer(0).BasePointer.Width = 4
        Lake_Temp_sc_bar.Pointer(0).PointerPosition = Component.HorizontalPointer.Position.Bottom
        '---------------------------------
        'add label to frame 1
        Dim Lake_Temp_label As New NextUI.Component.FrameLabel(New Point(Lake_Temp_square_frame.Rect.Width / 2 - 40, Lake_Temp_square_frame.Rect.Height / 2 - 23), Lake_Temp_square_frame) 'define label property
        ' The position is the frame centre shifted left 40 and up 23; for a 200 by 100 rect that
        ' is (60, 27). The divisions by 2 give doubles that become integers when passed to Point.
        Lake_Temp_square_frame.FrameLabelCollection.Add(Lake_Temp_label)
        Lake_Temp_label.LabelText = "Lake Temp"
        Lake_Temp_label.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)


        Lake_Temp_label.FontColor = Color.Black
        Lake_Temp_label.Shadow.Offset = 0
        '----------------------------------------
        If Form1.UnitofMeasure = "Metric" Then

            ' The range is fixed from UnitofMeasure at setup time only. If the unit changes later,
            ' Lake_Temp converts values for the new unit but the scale keeps the range chosen
            ' here.
            Lake_Temp_sc_bar.StartValue = 0 ' 0C
            Lake_Temp_sc_bar.EndValue = 100
        Else

            ' 32 to 212 is the metric 0 to 100 passed through the same 1.8 * x + 32 that Lake_Temp
            ' applies, so a given reading sits at the same spot on either scale.
            Lake_Temp_sc_bar.StartValue = 32 ' 0C
            Lake_Temp_sc_bar.EndValue = 212
        End If
        '----------------------------------------

    End Sub
    ''' <summary>
    ''' Turns a raw integer into the value shown by both the pointer and the numeric readout. The
    ''' steps are: replace 254 and 255 with 0, subtract 60, then, unless the unit is "Metric",
    ''' convert with 1.8 * x + 32. Both branches do the first two steps identically.
    ''' </summary>
    Public Sub Lake_Temp(ByVal val As Integer)
        If Form1.UnitofMeasure = "Metric" Then
            ' Both 254 and 255 become 0 before the offset, so they display as -60 in metric and
            ' -76 otherwise (1.8 * -60 + 32). Any other value goes straight to the offset,
            ' including values above 255 or below 0.
            If (val = 254) Then
                val = 0
            End If
            If (val = 255) Then
                val = 0
            End If
            ' Worked example: raw 85 becomes 25, which is both the pointer value and the text
            ' shown.
            val = val - 60  ' offset

            ' Nothing here limits the value to the scale range; raw 0 gives -60, below the
            ' StartValue of 0 set in setup.
            Lake_Temp_sc_pointer.Value = val
            Lake_Temp_square_frame2.Indicator.DisplayValue = CStr(val)
        Else
            ' Same substitution and offset as the metric branch; only the conversion below
            ' differs.
            If (val = 254) Then
                val = 0
            End If
            If (val = 255) Then
                val = 0
            End If
            val = val - 60  ' offset

            ' The product is a Double assigned back to the Integer val, so it is rounded to a
            ' whole number. Raw 61 gives 1, then 33.8, then 34. Since 1.8 * x never ends in
            ' exactly .5 for an integer x, no halfway case arises. The pointer and readout both
            ' get the rounded value.
            val = 1.8 * val + 32 '9.0 / 5.0 + 32
            Lake_Temp_sc_pointer.Value = val
            Lake_Temp_square_frame2.Indicator.DisplayValue = CStr(val)
        End If

    End Sub
#End Region

#Region "TOPS Position"
    'code added to support TOPS_POSITION parameter
    ''' <summary>
    ''' This sets up a label and a three panel numeric readout, with no scale or pointer. The label
    ''' sits at the top left of the frame at (0, 6).
    ''' </summary>
    Public Sub Gauge_TOPS_Position_Setup()
        ' Same two-frame, three-panel layout as the lake temperature gauge, but with no scale bar
        ' or pointer, so frame 1 holds only the label.
        Form1.Base_TOPS_Position.Frame.Add(TOPS_Position_square_frame)
        'define square frame objects property
        TOPS_Position_square_frame.BackImage = Gauge_Background_Image
        TOPS_Position_square_frame.FrameRenderer.Outline = Renderer.FrameRender.FrameOutline.DoubleLines
        TOPS_Position_square_frame2.FrameRenderer.Outline = Renderer.FrameRender.FrameOutline.DoubleLines
        TOPS_Position_square_frame2.BackImage = Gauge_Background_Image
        'define numeric indicator for square frame 
        TOPS_Position_seg1.EnableBorder = False
        TOPS_Position_seg1.BorderWidth = 1
        TOPS_Position_seg1.FontThickness = 1
        TOPS_Position_seg1.MainColor = Color.Black
        TOPS_Position_seg1.BackColor = Color.White

        TOPS_Position_seg2.EnableBorder = False
        TOPS_Position_seg2.BorderWidth = 1
        TOPS_Position_seg2.FontThickness = 1
        TOPS_Position_seg2.MainColor = Color.Black
        TOPS_Position_seg2.BackColor = Color.White

        TOPS_Position_seg3.EnableBorder = False
        TOPS_Position_seg3.BorderWidth = 1
        TOPS_Position_seg3.FontThickness = 1
        TOPS_Position_seg3.MainColor = Color.Black
        TOPS_Position_seg3.BackColor = Color.White

        Form1.Base_TOPS_Position.Frame.Add(TOPS_Position_square_frame2)
        TOPS_Position_square_frame2.Indicator.Panels.Add(TOPS_Position_seg1)
        TOPS_Position_square_frame2.Indicator.Panels.Add(TOPS_Position_seg2)
        TOPS_Position_square_frame2.Indicator.Panels.Add(TOPS_Position_seg3)

        '---------------------------------
        'add label to frame 1
        Dim TOPS_Position_label As New NextUI.Component.FrameLabel(New Point(0, 6), TOPS_Position_square_frame) 'define label property
        ' The label sits at a fixed point rather than being centred from the frame size as the
        ' lake temperature label is, so it does not move if the frame is resized.
        TOPS_Position_square_frame.FrameLabelCollection.Add(TOPS_Position_label)
        TOPS_Position_label.LabelText = "TOPS Position ="
        TOPS_Position_label.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)


        TOPS_Position_label.FontColor = Color.Black
        TOPS_Position_label.Shadow.Offset = 0
        '----------------------------------------
        If Form1.UnitofMeasure = "Metric" Then
        Else
        End If
        '----------------------------------------

    End Sub
    ''' <summary>
    ''' Both branches write the raw value unchanged: there is no 254/255 substitution, offset or
    ''' unit conversion here, so raw 254 shows as "254".
    ''' </summary>
    Public Sub TOPS_Position(ByVal val As Integer)
        If Form1.UnitofMeasure = "Metric" Then
            TOPS_Position_square_frame2.Indicator.DisplayValue = CStr(val)
        Else
            TOPS_Position_square_frame2.Indicator.DisplayValue = CStr(val)
        End If

    End Sub
#End Region

#Region "IBV Position"
    'code added to support IBV_POSITION parameter
    Public Sub Gauge_IBV_Position_Setup()
        ' Builds the same frame pair, digit panels and fixed-position label as the TOPS setup, but
        ' never reads UnitofMeasure.
        Form1.Base_IBV_Position.Frame.Add(IBV_Position_square_frame)
        'define square frame objects property
        IBV_Position_square_frame.BackImage = Gauge_Background_Image
        IBV_Position_square_frame.FrameRenderer.Outline = Renderer.FrameRender.FrameOutline.DoubleLines
        IBV_Position_square_frame2.FrameRenderer.Outline = Renderer.FrameRender.FrameOutline.DoubleLines
        IBV_Position_square_frame2.BackImage = Gauge_Background_Image
        'define numeric indicator for square frame 
        IBV_Position_seg1.EnableBorder = False
        IBV_Position_seg1.BorderWidth = 1
        IBV_Position_seg1.FontThickness = 1
        IBV_Position_seg1.MainColor = Color.Black
        IBV_Position_seg1.BackColor = Color.White

        IBV_Position_seg2.EnableBorder = False
        IBV_Position_seg2.BorderWidth = 1
        IBV_Position_seg2.FontThickness = 1
        IBV_Position_seg2.MainColor = Color.Black
        IBV_Position_seg2.BackColor = Color.White

        IBV_Position_seg3.EnableBorder = False
        IBV_Position_seg3.BorderWidth = 1
        IBV_Position_seg3.FontThickness = 1
        IBV_Position_seg3.MainColor = Color.Black
        IBV_Position_seg3.BackColor = Color.White

        ' Frame 2 is added to the base gauge before its panels are attached, the same order used
        ' by the other setups in this class.
        Form1.Base_IBV_Position.Frame.Add(IBV_Position_square_frame2)
        IBV_Position_square_frame2.Indicator.Panels.Add(IBV_Position_seg1)
        IBV_Position_square_frame2.Indicator.Panels.Add(IBV_Position_seg2)
        IBV_Position_square_frame2.Indicator.Panels.Add(IBV_Position_seg3)

        '---------------------------------
        'add label to frame 1
        Dim IBV_Position_label As New NextUI.Component.FrameLabel(New Point(0, 6), IBV_Position_square_frame) 'define label property
        IBV_Position_square_frame.FrameLabelCollection.Add(IBV_Position_label)
        IBV_Position_label.LabelText = "IBV Position ="
        IBV_Position_label.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)


        IBV_Position_label.FontColor = Color.Black
        IBV_Position_label.Shadow.Offset = 0

    End Sub
    ''' <summary>
    ''' Like TOPS_Position, it shows the raw integer as text whatever the unit setting, with no
    ''' offset or special handling of 254 or 255.
    ''' </summary>
    Public Sub IBV_Position(ByVal val As Integer)
        If Form1.UnitofMeasure = "Metric" Then
            IBV_Position_square_frame2.Indicator.DisplayValue = CStr(val)
        Else
            IBV_Position_square_frame2.Indicator.DisplayValue = CStr(val)
        End If

    End Sub
#End Region

#Region "IACV Position"
    'code added to support IACV_POSITION parameter
    Public Sub Gauge_IACV_Position_Setup()
        ' Mirrors the TOPS setup: frame 1 gets only the label at (0, 6), and frame 2 gets the
        ' three digit panels that IACV_Position writes to.
        Form1.Base_IACV_Position.Frame.Add(IACV_Position_square_frame)
        'define square frame objects property
        IACV_Position_square_frame.BackImage = Gauge_Background_Image
        IACV_Position_square_frame.FrameRenderer.Outline = Renderer.FrameRender.FrameOutline.DoubleLines
        IACV_Position_square_frame2.FrameRenderer.Outline = Renderer.FrameRender.FrameOutline.DoubleLines
        IACV_Position_square_frame2.BackImage = Gauge_Background_Image
        'define numeric indicator for square frame 
        IACV_Position_seg1.EnableBorder = False
        IACV_Position_seg1.BorderWidth = 1
        IACV_Position_seg1.FontThickness = 1
        IACV_Position_seg1.MainColor = Color.Black
        IACV_Position_seg1.BackColor = Color.White

        IACV_Position_seg2.EnableBorder = False
        IACV_Position_seg2.BorderWidth = 1
        IACV_Position_seg2.FontThickness = 1
        IACV_Position_seg2.MainColor = Color.Black
        IACV_Position_seg2.BackColor = Color.White

        IACV_Position_seg3.EnableBorder = False
        IACV_Position_seg3.BorderWidth = 1
        IACV_Position_seg3.FontThickness = 1
        IACV_Position_seg3.MainColor = Color.Black
        IACV_Position_seg3.BackColor = Color.White

        ' IACV_Position can only show a value after this line has attached frame 2 to Form1's base
        ' gauge.
        Form1.Base_IACV_Position.Frame.Add(IACV_Position_square_frame2)
        IACV_Position_square_frame2.Indicator.Panels.Add(IACV_Position_seg1)
        IACV_Position_square_frame2.Indicator.Panels.Add(IACV_Position_seg2)
        IACV_Position_square_frame2.Indicator.Panels.Add(IACV_Position_seg3)

        '---------------------------------
        'add label to frame 1
        Dim IACV_Position_label As New NextUI.Component.FrameLabel(New Point(0, 6), IACV_Position_square_frame) 'define label property
        IACV_Position_square_frame.FrameLabelCollection.Add(IACV_Position_label)
        IACV_Position_label.LabelText = "IACV Position ="
        IACV_Position_label.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)


        IACV_Position_label.FontColor = Color.Black
        IACV_Position_label.Shadow.Offset = 0
        '----------------------------------------
        If Form1.UnitofMeasure = "Metric" Then
        Else
        End If
        '----------------------------------------

    End Sub
    ''' <summary>
    ''' Writes the raw integer to the readout unchanged in either unit. Unlike Lake_Temp, it does
    ''' not check for 254 or 255 or apply an offset.
    ''' </summary>
    Public Sub IACV_Position(ByVal val As Integer)
        If Form1.UnitofMeasure = "Metric" Then

            IACV_Position_square_frame2.Indicator.DisplayValue = CStr(val)
        Else

            IACV_Position_square_frame2.Indicator.DisplayValue = CStr(val)
        End If

    End Sub
#End Region

End Class
