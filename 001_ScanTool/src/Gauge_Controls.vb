' Builds and updates a horizontal knock-sensor gauge on Form1's Base_Knock_Sensor control, whitens
' the backgrounds of the form's gauge base controls, and defines two string-keyed tables that
' answer on/off questions for screen items. Gauge_Knock_Sensor_Setup puts two frames on that base
' control: a horizontal frame holding a 0 to 100 scale bar with a red pointer and a caption, and a
' numerical frame with three digit panels. Knock_Sensor then writes each reading into both that
' pointer and that numeric display, so the setup must run first for the reading to appear on the
' form. MPEM_Default and MPEM_H11 have the same keys and differ only in the Boolean each key
' returns.
Imports NextUI.Component
Imports NextUI.Helper
Imports NextUI.Frame
Imports NextUI.Renderer.RendererGradient
Imports NextUI.Renderer
Imports System.Drawing.Drawing2D


Partial Public Class Gauge_Controls_class

#Region " Knock Sensor"

    ''' <summary>
    ''' Frame that holds the scale bar, pointer and caption. The setup reads its Rect to place the
    ''' caption.
    ''' </summary>
    Dim Knock_Sensor_square_frame As HorizontalFrame
    Dim Knock_Sensor_square_frame2 As NumericalFrame
    ''' <summary>
    ''' Digit panels declared without a type, so they are Object and their members are bound at run
    ''' time. The setup gives all three the same borderless black-on-white style and adds them to
    ''' the numerical frame in the order seg1, seg2, seg3.
    ''' </summary>
    Dim Knock_Sensor_seg1
    Dim Knock_Sensor_seg2
    Dim Knock_Sensor_seg3
    ''' <summary>
    ''' Pointer whose Value Knock_Sensor writes. The setup adds it to the scale bar and styles it
    ''' there.
    ''' </summary>
    Dim Knock_Sensor_sc_pointer As HorizontalPointer

    ''' <summary>
    ''' Wires the knock-sensor gauge into Form1.Base_Knock_Sensor. It adds the horizontal frame
    ''' first and the numerical frame after it, then builds the scale, pointer and caption on the
    ''' horizontal frame.
    ''' </summary>
    Sub Gauge_Knock_Sensor_Setup()

        '
        ' Base_Knock_Sensor
        '
        Form1.Base_Knock_Sensor.Frame.Add(Knock_Sensor_square_frame)
        ' Both frames get the same Gauge_Background_Image, and both outlines are hidden below, so
        ' the two frames on one base control show a common backdrop instead of two boxed areas.
        Knock_Sensor_square_frame.BackImage = Gauge_Background_Image

        'hide the square frame
        Knock_Sensor_square_frame.FrameRenderer.Outline = FrameRender.FrameOutline.None
        Knock_Sensor_square_frame2.FrameRenderer.Outline = FrameRender.FrameOutline.None
        Knock_Sensor_square_frame2.BackImage = Gauge_Background_Image

        With Knock_Sensor_seg1
            .EnableBorder = False
            .BorderWidth = 1
            .FontThickness = 1
            .MainColor = Color.Black
            .BackColor = Color.White
        End With

        With Knock_Sensor_seg2
            .EnableBorder = False
            .BorderWidth = 1
            .FontThickness = 1
            .MainColor = Color.Black
            .BackColor = Color.White
        End With

        With Knock_Sensor_seg3
            .EnableBorder = False
            .BorderWidth = 1
            .FontThickness = 1
            .MainColor = Color.Black
            .BackColor = Color.White
        End With

        'Add numberical
        Form1.Base_Knock_Sensor.Frame.Add(Knock_Sensor_square_frame2)
        ' Panels are added in seg1, seg2, seg3 order, and this order sets where each panel sits in
        ' the indicator that shows DisplayValue.
        Knock_Sensor_square_frame2.Indicator.Panels.Add(Knock_Sensor_seg1)
        Knock_Sensor_square_frame2.Indicator.Panels.Add(Knock_Sensor_seg2)
        Knock_Sensor_square_frame2.Indicator.Panels.Add(Knock_Sensor_seg3)

        'create the scale bar
        Dim sc_base As New HorizontalScaleBar(Knock_Sensor_square_frame)
        Knock_Sensor_square_frame.ScaleCollection.Add(sc_base)

        'major tick setup.
        sc_base.TickMajor.Width = 4
        ' Two major ticks and zero minor ticks are requested. The major tick width is assigned
        ' twice in this block, and the later value of 2 is the one that remains.
        sc_base.MajorTickNumber = 2
        sc_base.MinorTicknumber = 0
        sc_base.TickMajor.Width = 2
        sc_base.TickMajor.Height = 12


        'minor tick setup.
        sc_base.TickMinor.FillColor = Color.Black
        sc_base.TickMinor.Width = 2
        sc_base.TickMinor.Height = 8
        sc_base.TickMinor.OffsetFromScale = 0

        'scale bar setup.
        sc_base.ScaleBarSize = 2
        ' Scale line is 2 units thick and sits 28 units in from the frame edge, leaving room for
        ' the inside labels offset 8 from it.
        sc_base.OffsetFromFrame = 28
        sc_base.StartValue = 0
        sc_base.FillColor = Color.Black
        sc_base.FillGradientType = GradientType.LinearVertical

        'Scale Label setup.
        sc_base.TickLabel.FontColor = Color.Black
        sc_base.TickLabel.OffsetFromScale = 8
        sc_base.TickLabel.LabelPostion = ScaleLabel.Position.InSide

        'Pointer.
        sc_base.TickMinor.TickPosition = TickBase.Position.OutSide
        sc_base.TickMajor.TickPosition = TickBase.Position.OutSide

        ' The added pointer is then reached as Item(0) on this new scale bar and given a red v3
        ' shape, 10 long and 4 wide, drawn at the bottom-right side of the scale.
        sc_base.Pointer.Add(Knock_Sensor_sc_pointer)
        sc_base.Pointer.Item(0).BasePointer.PointerShapeType = PointerBase.PointerType.v3
        sc_base.Pointer.Item(0).BasePointer.FillColor = Color.Red
        sc_base.Pointer.Item(0).BasePointer.BorderColor = Color.Red
        sc_base.Pointer.Item(0).BasePointer.Length = 10
        sc_base.Pointer.Item(0).BasePointer.EndColor = Color.DarkRed
        sc_base.Pointer.Item(0).BasePointer.Width = 4
        sc_base.Pointer.Item(0).PointerPosition = HorizontalPointer.Position.BottomRight

        'Label.
        Dim label1 As New FrameLabel(New Point(CInt(Knock_Sensor_square_frame.Rect.Width / 2 - 40), CInt(Knock_Sensor_square_frame.Rect.Height / 2 - 23)), Knock_Sensor_square_frame)
        Knock_Sensor_square_frame.FrameLabelCollection.Add(label1)
        label1.LabelText = "Knock Sensor"
        label1.LabelFont = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Regular)
        label1.FontColor = Color.Black
        label1.Shadow.Offset = 0

        ' Sets the scale range to 0 through 100. Knock_Sensor readings are therefore drawn against
        ' this range.
        sc_base.StartValue = 0
        sc_base.EndValue = 100
    End Sub

    ''' <summary>
    ''' Shows one reading in two places: it moves the scale pointer to val and writes the same
    ''' number as text into the numerical frame. For example, val = 42 puts the pointer at 42 on the
    ''' 0 to 100 scale and shows "42" in the digit panels.
    ''' </summary>
    Sub Knock_Sensor(ByVal val As Integer)
        Knock_Sensor_sc_pointer.Value = val
        Knock_Sensor_square_frame2.Indicator.DisplayValue = CStr(val)
    End Sub


#End Region

    ''' <summary>
    ''' Sets BackColor to white on seventeen base controls of Form1, including Base_Knock_Sensor,
    ''' which the setup above fills with frames.
    ''' </summary>
    Public Sub Gauge_Back_Color()

        Form1.Base_Engine_Temp_Gauge.BackColor = Color.White
        Form1.Base_Intake_Pressure_Gauge.BackColor = Color.White
        Form1.Base_Atmospheric_Pressure_Gauge.BackColor = Color.White
        Form1.Base_TPS_Gauge.BackColor = Color.White
        Form1.Base_Fuel_Gauge.BackColor = Color.White
        Form1.Base_RPM.BackColor = Color.White
        Form1.Base_Intake_Temp_Gauge.BackColor = Color.White
        Form1.Base_Exhaust_Temp_Gauge.BackColor = Color.White
        Form1.Base_Speed.BackColor = Color.White
        Form1.Base_Radiator_Temp_Gauge.BackColor = Color.White
        Form1.Base_Lake_Temp_Gauge.BackColor = Color.White
        Form1.Base_TOPS_Position.BackColor = Color.White
        Form1.Base_IBV_Position.BackColor = Color.White
        Form1.Base_IACV_Position.BackColor = Color.White
        Form1.Base_VTS_Position.BackColor = Color.White
        Form1.Base_Battery_Voltage.BackColor = Color.White
        Form1.Base_Knock_Sensor.BackColor = Color.White

    End Sub

End Class


''' <summary>
''' Lookup table reached through a default indexed property, so an instance is queried as
''' instance("Vehicle Tab") and returns True or False. This table turns on the model fields, the
''' rental and trip items, and every tab except "DI Faults Tab"; only "Normal Key" among the keys is
''' True.
''' </summary>
Public Class MPEM_Default
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Select Case takes the first matching Case, so a key listed twice, such as "Label
            ' Starboard format", is answered by its first entry. A key that matches no Case leaves
            ' the Get without a Return and yields the Boolean default, False.
            Select Case type
                Case "Dual Engines"
                    Return False

                Case "MPEM_TotalDistance.Visible"
                    Return False

                Case "Label_TotalDistance.Visible"
                    Return False

                Case "MPEM_Model.Visible"
                    Return True

                Case "Label_Model.Visible"
                    Return True

                Case "MPEM_Model_Description.Visible"
                    Return True

                Case "Label Portside"
                    Return False

                Case "Label Starboard format"
                    Return False

                Case "Label Starboard Hours"
                    Return False

                Case "Label Starboard Date"
                    Return False

                Case "MPEM Starboard Date"
                    Return False

                Case "MPEM Starboard Hours"
                    Return False

                Case "Button Reset Starboard"
                    Return False

                Case "Label Portside format"
                    Return False

                Case "Label Starboard format"
                    Return False

                'Packages

                Case "Label_RentalHours"
                    Return True

                Case "MPEM_RentalHours"
                    Return True

                Case "Button_Reset_RentalHours"
                    Return True

                Case "Label_TripHours"
                    Return True

                Case "Label_TripDist1"
                    Return True

                Case "Label_TripDist2"
                    Return True

                Case "MPEM_TripHours"
                    Return True

                Case "MPEM_TripDist1"
                    Return True

                Case "MPEM_TripDist2"
                    Return True

                Case "Button_Reset_TripHours"
                    Return True

                Case "Button_Reset_TripDist1"
                    Return True

                Case "Button_Reset_TripDist2"
                    Return True

                'Diferent tabs 
                Case "Vehicle Tab"
                    Return True

                Case "Keys Tab"
                    Return True

                Case "Settings Tab"
                    Return True

                Case "Faults Tab"
                    Return True

                Case "DI Faults Tab"
                    Return False

                Case "EActivate Tab"
                    Return True

                Case "Monitor Tab"
                    Return True

                Case "History Tab"
                    Return True

                Case "ECM Tab"
                    Return True

                Case "MPEMInfo Tab"
                    Return True

                Case "Config Tab"
                    Return True

                Case "Normal Key"
                    Return True

                Case "Learning Key"
                    Return False

                Case "Rental Key"
                    Return False

            End Select
        End Get
    End Property

End Class


''' <summary>
''' Same keys as MPEM_Default, with a narrower set turned on. The model fields, all trip hours and
''' distance items, and the Faults, EActivate, Monitor, History, ECM and MPEMInfo tabs return False.
''' Rental items, the Vehicle, Keys, Settings and Config tabs, and "Normal Key" stay True.
''' </summary>
Public Class MPEM_H11
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Matching works the same as in MPEM_Default: the first matching Case answers, and a
            ' key that matches no Case yields False.
            Select Case type
                Case "Dual Engines"
                    Return False

                Case "MPEM_TotalDistance.Visible"
                    Return False

                Case "Label_TotalDistance.Visible"
                    Return False

                Case "MPEM_Model.Visible"
                    Return False

                Case "Label_Model.Visible"
                    Return False

                Case "MPEM_Model_Description.Visible"
                    Return False

                Case "Label Portside"
                    Return False

                Case "Label Starboard format"
                    Return False

                Case "Label Starboard Hours"
                    Return False

                Case "Label Starboard Date"
                    Return False

                Case "MPEM Starboard Date"
                    Return False

                Case "MPEM Starboard Hours"
                    Return False

                Case "Button Reset Starboard"
                    Return False

                Case "Label Portside format"
                    Return False

                Case "Label Starboard format"
                    Return False

                'Packages
                Case "Label_RentalHours"
                    Return True

                Case "MPEM_RentalHours"
                    Return True

                Case "Button_Reset_RentalHours"
                    Return True

                Case "Label_TripHours"
                    Return False

                Case "Label_TripDist1"
                    Return False

                Case "Label_TripDist2"
                    Return False

                Case "MPEM_TripHours"
                    Return False

                Case "MPEM_TripDist1"
                    Return False

                Case "MPEM_TripDist2"
                    Return False

                Case "Button_Reset_TripHours"
                    Return False

                Case "Button_Reset_TripDist1"
                    Return False

                Case "Button_Reset_TripDist2"
                    Return False

                'Diferent tabs 
                Case "Vehicle Tab"
                    Return True

                Case "Keys Tab"
                    Return True

                Case "Settings Tab"
                    Return True

                Case "Faults Tab"
                    Return False

                Case "DI Faults Tab"
                    Return False

                Case "EActivate Tab"
                    Return False

                Case "Monitor Tab"
                    Return False

                Case "History Tab"
                    Return False

                Case "ECM Tab"
                    Return False

                Case "MPEMInfo Tab"
                    Return False

                Case "Config Tab"
                    Return True

                Case "Normal Key"
                    Return True

                Case "Learning Key"
                    Return False

                Case "Rental Key"
                    Return False

            End Select
        End Get
    End Property

End Class
