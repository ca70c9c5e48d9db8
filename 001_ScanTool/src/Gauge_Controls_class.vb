' Builds the objects behind a panel of engine gauges, then runs a separate setup step for each
' gauge. The bitmap field is loaded from a resource embedded with this type when an instance is
' created. The constructor then builds each gauge. Dials use a CircularFrame with a
' CircularPointer, and bar gauges use a HorizontalFrame with a HorizontalPointer. Each gauge also
' gets its own NumericalFrame holding seven-segment digit panels. Gauge_Setup is a later call that
' invokes one setup routine per gauge, in the same order the constructor builds them.
Imports System.Drawing
Imports NextUI.Component
Imports NextUI.Frame

Partial Public Class Gauge_Controls_class

    'image variables
    Dim Gauge_Background_Image As Bitmap = New Bitmap(Me.GetType(), "gaugebackground.bmp")

#Region "Variables"


    'frames
    Dim Engine_Temp_square_frame As HorizontalFrame
    ''' <summary>
    ''' Each bar gauge pairs a HorizontalFrame, which its pointer and any scale bar are built on,
    ''' with a NumericalFrame that holds only its digit panels; the suffix 2 marks the digit frame.
    ''' </summary>
    Dim Engine_Temp_square_frame2 As NumericalFrame
    ''' <summary>
    ''' Dial gauges use the same pairing: the CircularFrame carries the pointer and the
    ''' NumericalFrame carries the digits.
    ''' </summary>
    Dim Intake_Pressure_Gauge_circular_frame As CircularFrame
    Dim Intake_Pressure_Gauge_number_frame As NumericalFrame
    Dim Atmospheric_Pressure_Gauge_circular_frame As CircularFrame
    Dim Atmospheric_Pressure_Gauge_number_frame As NumericalFrame
    Dim TPS_Gauge_circular_frame As CircularFrame
    Dim TPS_Gauge_number_frame As NumericalFrame
    Dim Fuel_Gauge_circular_frame As CircularFrame
    Dim Fuel_Gauge_number_frame As NumericalFrame
    Dim RPM_Gauge_circular_frame As CircularFrame
    Dim RPM_Gauge_number_frame As NumericalFrame
    Dim Intake_Temp_square_frame As HorizontalFrame
    Dim Intake_Temp_square_frame2 As NumericalFrame
    Dim Exhaust_Temp_square_frame As HorizontalFrame
    Dim Exhaust_Temp_square_frame2 As NumericalFrame
    Dim Speed_Gauge_circular_frame As CircularFrame
    Dim Speed_Gauge_number_frame As NumericalFrame
    Dim Lake_Temp_square_frame As HorizontalFrame
    Dim Lake_Temp_square_frame2 As NumericalFrame
    Dim Radiator_Temp_square_frame As HorizontalFrame
    Dim Radiator_Temp_square_frame2 As NumericalFrame
    ''' <summary>
    ''' TOPS and IBV get both frames but no pointer field, so the constructor gives them digits
    ''' only.
    ''' </summary>
    Dim TOPS_Position_square_frame As HorizontalFrame
    Dim TOPS_Position_square_frame2 As NumericalFrame
    Dim IBV_Position_square_frame As HorizontalFrame
    Dim IBV_Position_square_frame2 As NumericalFrame

    Dim VTS_Position_square_frame As HorizontalFrame
    Dim VTS_Position_square_frame2 As NumericalFrame
    Dim Battery_Voltage_square_frame As HorizontalFrame
    Dim Battery_Voltage_square_frame2 As NumericalFrame
    ''' <summary>
    ''' IACV is likewise digit-only, with no pointer declared.
    ''' </summary>
    Dim IACV_Position_square_frame As HorizontalFrame
    Dim IACV_Position_square_frame2 As NumericalFrame
    'Scale Bars
    Dim Engine_Temp_scalebar As HorizontalScaleBar
    'pointers
    Dim Engine_Temp_sc_pointer As HorizontalPointer
    ''' <summary>
    ''' Each dial pointer is constructed on the CircularFrame of its own gauge, never on that
    ''' gauge's number frame.
    ''' </summary>
    Dim Intake_Pressure_Gauge_sc_pointer As CircularPointer
    Dim Atmospheric_Pressure_Gauge_sc_pointer As CircularPointer
    Dim TPS_Gauge_sc_pointer As CircularPointer
    Dim Fuel_Gauge_sc_pointer As CircularPointer
    Dim RPM_Gauge_rpm_pointer As CircularPointer
    Dim Intake_Temp_sc_pointer As HorizontalPointer
    Dim Exhaust_Temp_sc_pointer As HorizontalPointer
    Dim Speed_Gauge_Speed_pointer As CircularPointer
    Dim Radiator_Temp_sc_pointer As HorizontalPointer

    Dim Lake_Temp_sc_pointer As HorizontalPointer
    Dim VTS_Position_sc_pointer As HorizontalPointer
    Dim Battery_Voltage_sc_pointer As HorizontalPointer

    'segment displays
    Dim Engine_Temp_seg1
    ''' <summary>
    ''' These segment fields and the ones below have no As clause, so they are typed Object and
    ''' every member call on them is late-bound, which only compiles with Option Strict Off.
    ''' </summary>
    Dim Engine_Temp_seg2
    Dim Engine_Temp_seg3
    Dim Intake_Temp_seg1
    Dim Intake_Temp_seg2
    Dim Intake_Temp_seg3
    Dim Exhaust_Temp_seg1
    Dim Exhaust_Temp_seg2
    Dim Exhaust_Temp_seg3
    Dim Lake_Temp_seg1
    Dim Lake_Temp_seg2
    Dim Lake_Temp_seg3
    Dim Radiator_Temp_seg1
    Dim Radiator_Temp_seg2
    Dim Radiator_Temp_seg3
    Dim Fuel_Gauge_seg1
    Dim Fuel_Gauge_seg2
    Dim Fuel_Gauge_seg3
    Dim Speed_Gauge_seg1
    Dim Speed_Gauge_seg2
    Dim Speed_Gauge_seg3
    ''' <summary>
    ''' RPM has five segment fields where every other readout has three, matching the wider number
    ''' frame the constructor gives it.
    ''' </summary>
    Dim RPM_Gauge_seg1
    Dim RPM_Gauge_seg2
    Dim RPM_Gauge_seg3
    Dim RPM_Gauge_seg4
    Dim RPM_Gauge_seg5
    Dim Intake_Pressure_Gauge_seg1
    Dim Intake_Pressure_Gauge_seg2
    Dim Intake_Pressure_Gauge_seg3
    Dim TOPS_Position_seg1
    Dim TOPS_Position_seg2
    Dim TOPS_Position_seg3
    Dim IBV_Position_seg1
    Dim IBV_Position_seg2
    Dim IBV_Position_seg3
    Dim IACV_Position_seg1
    Dim IACV_Position_seg2
    Dim IACV_Position_seg3
    Dim VTS_Position_seg1
    Dim VTS_Position_seg2
    Dim VTS_Position_seg3
    Dim Battery_Voltage_seg1
    Dim Battery_Voltage_seg2
    Dim Battery_Voltage_seg3
#End Region

    ''' <summary>
    ''' Field initializers, including the embedded background bitmap, run before this body. Within
    ''' each block the frames are created first because the pointers, scale bar and digit panels
    ''' take a frame as a constructor argument and would otherwise receive Nothing.
    ''' </summary>
    Public Sub New()

        ' Every bar gauge below reuses this same 202 by 40 rectangle at the origin.
        Engine_Temp_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        ' Only the engine temperature bar gets a scale bar in this constructor.
        Engine_Temp_scalebar = New HorizontalScaleBar(Engine_Temp_square_frame)


        ' The digit box is centred under the bar: x 82 plus half its 35 width gives 99.5, close to
        ' 101, the middle of the 202-wide bar, and y 38 puts it at the bar's lower edge of 40.
        Engine_Temp_square_frame2 = New NumericalFrame(New Rectangle(New Point(82, 38), New Size(35, 25)))
        Engine_Temp_sc_pointer = New HorizontalPointer(Engine_Temp_square_frame)

        ' Three DigitalPanel7Segment objects are built on the same NumericalFrame, so the count of
        ' panels here sets how many digit panels the readout has.
        Engine_Temp_seg1 = New DigitalPanel7Segment(Engine_Temp_square_frame2)
        Engine_Temp_seg2 = New DigitalPanel7Segment(Engine_Temp_square_frame2)
        Engine_Temp_seg3 = New DigitalPanel7Segment(Engine_Temp_square_frame2)

        ' Every dial is created with 175, so all dials share one size and one number box layout.
        Intake_Pressure_Gauge_circular_frame = New CircularFrame(New Point(0, 0), 175)
        ' At x 70 with width 35 the box spans 70 to 105, centred on 87.5, which is half of the 175
        ' given to the dial frame.
        Intake_Pressure_Gauge_number_frame = New NumericalFrame(New Rectangle(New Point(70, 100), New Size(35, 25)))
        Intake_Pressure_Gauge_sc_pointer = New CircularPointer(Intake_Pressure_Gauge_circular_frame)

        Intake_Pressure_Gauge_seg1 = New DigitalPanel7Segment(Intake_Pressure_Gauge_number_frame)
        Intake_Pressure_Gauge_seg2 = New DigitalPanel7Segment(Intake_Pressure_Gauge_number_frame)
        Intake_Pressure_Gauge_seg3 = New DigitalPanel7Segment(Intake_Pressure_Gauge_number_frame)

        ' Here the panels come before the pointer. The order among pointer and panels does not
        ' matter, because each only needs its own frame to exist first.
        Atmospheric_Pressure_Gauge_circular_frame = New CircularFrame(New Point(0, 0), 175)
        Atmospheric_Pressure_Gauge_number_frame = New NumericalFrame(New Rectangle(New Point(70, 100), New Size(35, 25)))
        Atmospheric_Pressure_Gauge_seg1 = New DigitalPanel7Segment(Atmospheric_Pressure_Gauge_number_frame)
        Atmospheric_Pressure_Gauge_seg2 = New DigitalPanel7Segment(Atmospheric_Pressure_Gauge_number_frame)
        Atmospheric_Pressure_Gauge_seg3 = New DigitalPanel7Segment(Atmospheric_Pressure_Gauge_number_frame)
        Atmospheric_Pressure_Gauge_sc_pointer = New CircularPointer(Atmospheric_Pressure_Gauge_circular_frame)

        TPS_Gauge_circular_frame = New CircularFrame(New Point(0, 0), 175)
        TPS_Gauge_number_frame = New NumericalFrame(New Rectangle(New Point(70, 100), New Size(35, 25)))
        TPS_Gauge_seg1 = New DigitalPanel7Segment(TPS_Gauge_number_frame)
        TPS_Gauge_seg2 = New DigitalPanel7Segment(TPS_Gauge_number_frame)
        TPS_Gauge_seg3 = New DigitalPanel7Segment(TPS_Gauge_number_frame)
        TPS_Gauge_sc_pointer = New CircularPointer(TPS_Gauge_circular_frame)

        Fuel_Gauge_circular_frame = New CircularFrame(New Point(0, 0), 175)
        Fuel_Gauge_number_frame = New NumericalFrame(New Rectangle(New Point(70, 100), New Size(35, 25)))
        Fuel_Gauge_seg1 = New DigitalPanel7Segment(Fuel_Gauge_number_frame)
        Fuel_Gauge_seg2 = New DigitalPanel7Segment(Fuel_Gauge_number_frame)
        Fuel_Gauge_seg3 = New DigitalPanel7Segment(Fuel_Gauge_number_frame)
        Fuel_Gauge_sc_pointer = New CircularPointer(Fuel_Gauge_circular_frame)

        RPM_Gauge_circular_frame = New CircularFrame(New Point(0, 0), 175)
        ' RPM uses a larger box, 60 by 35 at (56, 121). Its centre, 56 plus 30, is 86, still near
        ' the 87.5 midline, and it sits lower and wider to take five digit panels.
        RPM_Gauge_number_frame = New NumericalFrame(New Rectangle(New Point(56, 121), New Size(60, 35)))
        RPM_Gauge_seg1 = New DigitalPanel7Segment(RPM_Gauge_number_frame)
        RPM_Gauge_seg2 = New DigitalPanel7Segment(RPM_Gauge_number_frame)
        RPM_Gauge_seg3 = New DigitalPanel7Segment(RPM_Gauge_number_frame)
        RPM_Gauge_seg4 = New DigitalPanel7Segment(RPM_Gauge_number_frame)
        RPM_Gauge_seg5 = New DigitalPanel7Segment(RPM_Gauge_number_frame)
        RPM_Gauge_rpm_pointer = New CircularPointer(RPM_Gauge_circular_frame)
        ' Intake, exhaust, radiator and lake temperature repeat the engine temperature layout
        ' exactly, except that none of them gets a scale bar.
        Intake_Temp_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        Intake_Temp_square_frame2 = New NumericalFrame(New Rectangle(New Point(82, 38), New Size(35, 25)))
        Intake_Temp_seg1 = New DigitalPanel7Segment(Intake_Temp_square_frame2)
        Intake_Temp_seg2 = New DigitalPanel7Segment(Intake_Temp_square_frame2)
        Intake_Temp_seg3 = New DigitalPanel7Segment(Intake_Temp_square_frame2)
        Intake_Temp_sc_pointer = New HorizontalPointer(Intake_Temp_square_frame)

        Exhaust_Temp_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        Exhaust_Temp_square_frame2 = New NumericalFrame(New Rectangle(New Point(82, 38), New Size(35, 25)))
        Exhaust_Temp_seg1 = New DigitalPanel7Segment(Exhaust_Temp_square_frame2)
        Exhaust_Temp_seg2 = New DigitalPanel7Segment(Exhaust_Temp_square_frame2)
        Exhaust_Temp_seg3 = New DigitalPanel7Segment(Exhaust_Temp_square_frame2)
        Exhaust_Temp_sc_pointer = New HorizontalPointer(Exhaust_Temp_square_frame)

        Speed_Gauge_circular_frame = New CircularFrame(New Point(0, 0), 175)
        ' Speed reuses the RPM box size and position but builds three digit panels on it, not
        ' five.
        Speed_Gauge_number_frame = New NumericalFrame(New Rectangle(New Point(56, 121), New Size(60, 35)))
        Speed_Gauge_seg1 = New DigitalPanel7Segment(Speed_Gauge_number_frame)
        Speed_Gauge_seg2 = New DigitalPanel7Segment(Speed_Gauge_number_frame)
        Speed_Gauge_seg3 = New DigitalPanel7Segment(Speed_Gauge_number_frame)
        Speed_Gauge_Speed_pointer = New CircularPointer(Speed_Gauge_circular_frame)

        Radiator_Temp_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        Radiator_Temp_square_frame2 = New NumericalFrame(New Rectangle(New Point(82, 38), New Size(35, 25)))
        Radiator_Temp_seg1 = New DigitalPanel7Segment(Radiator_Temp_square_frame2)
        Radiator_Temp_seg2 = New DigitalPanel7Segment(Radiator_Temp_square_frame2)
        Radiator_Temp_seg3 = New DigitalPanel7Segment(Radiator_Temp_square_frame2)
        Radiator_Temp_sc_pointer = New HorizontalPointer(Radiator_Temp_square_frame)

        Lake_Temp_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        Lake_Temp_square_frame2 = New NumericalFrame(New Rectangle(New Point(82, 38), New Size(35, 25)))
        Lake_Temp_seg1 = New DigitalPanel7Segment(Lake_Temp_square_frame2)
        Lake_Temp_seg2 = New DigitalPanel7Segment(Lake_Temp_square_frame2)
        Lake_Temp_seg3 = New DigitalPanel7Segment(Lake_Temp_square_frame2)
        Lake_Temp_sc_pointer = New HorizontalPointer(Lake_Temp_square_frame)

        ' TOPS places its digits at (90, 0), at the top of the bar area rather than under it, and
        ' no pointer is created.
        TOPS_Position_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        TOPS_Position_square_frame2 = New NumericalFrame(New Rectangle(New Point(90, 0), New Size(35, 25)))
        TOPS_Position_seg1 = New DigitalPanel7Segment(TOPS_Position_square_frame2)
        TOPS_Position_seg2 = New DigitalPanel7Segment(TOPS_Position_square_frame2)
        TOPS_Position_seg3 = New DigitalPanel7Segment(TOPS_Position_square_frame2)

        ' IBV copies the TOPS layout, with digits at (90, 0) and no pointer.
        IBV_Position_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        IBV_Position_square_frame2 = New NumericalFrame(New Rectangle(New Point(90, 0), New Size(35, 25)))
        IBV_Position_seg1 = New DigitalPanel7Segment(IBV_Position_square_frame2)
        IBV_Position_seg2 = New DigitalPanel7Segment(IBV_Position_square_frame2)
        IBV_Position_seg3 = New DigitalPanel7Segment(IBV_Position_square_frame2)

        IACV_Position_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        ' IACV moves its digit frame to x 100, ten pixels right of TOPS and IBV, and also gets no
        ' pointer.
        IACV_Position_square_frame2 = New NumericalFrame(New Rectangle(New Point(100, 0), New Size(35, 25)))
        IACV_Position_seg1 = New DigitalPanel7Segment(IACV_Position_square_frame2)
        IACV_Position_seg2 = New DigitalPanel7Segment(IACV_Position_square_frame2)
        IACV_Position_seg3 = New DigitalPanel7Segment(IACV_Position_square_frame2)

        ' VTS returns to the full bar layout, with a pointer on the bar frame and digits at (82,
        ' 38).
        VTS_Position_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        VTS_Position_square_frame2 = New NumericalFrame(New Rectangle(New Point(82, 38), New Size(35, 25)))
        VTS_Position_seg1 = New DigitalPanel7Segment(VTS_Position_square_frame2)
        VTS_Position_seg2 = New DigitalPanel7Segment(VTS_Position_square_frame2)
        VTS_Position_seg3 = New DigitalPanel7Segment(VTS_Position_square_frame2)
        VTS_Position_sc_pointer = New HorizontalPointer(VTS_Position_square_frame)

        ' Battery voltage uses the same bar layout as VTS.
        Battery_Voltage_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        Battery_Voltage_square_frame2 = New NumericalFrame(New Rectangle(New Point(82, 38), New Size(35, 25)))
        Battery_Voltage_seg1 = New DigitalPanel7Segment(Battery_Voltage_square_frame2)
        Battery_Voltage_seg2 = New DigitalPanel7Segment(Battery_Voltage_square_frame2)
        Battery_Voltage_seg3 = New DigitalPanel7Segment(Battery_Voltage_square_frame2)
        Battery_Voltage_sc_pointer = New HorizontalPointer(Battery_Voltage_square_frame)

        ' The knock sensor is the last gauge built, with a bar frame, a digit frame at (82, 38),
        ' three digit panels and a pointer.
        Knock_Sensor_square_frame = New HorizontalFrame(New Rectangle(New Point(0, 0), New Size(202, 40)))
        Knock_Sensor_square_frame2 = New NumericalFrame(New Rectangle(New Point(82, 38), New Size(35, 25)))
        Knock_Sensor_seg1 = New DigitalPanel7Segment(Knock_Sensor_square_frame2)
        Knock_Sensor_seg2 = New DigitalPanel7Segment(Knock_Sensor_square_frame2)
        Knock_Sensor_seg3 = New DigitalPanel7Segment(Knock_Sensor_square_frame2)
        Knock_Sensor_sc_pointer = New HorizontalPointer(Knock_Sensor_square_frame)

    End Sub
    ''' <summary>
    ''' Meant to be called after construction; it makes one call per gauge, seventeen in all, in the
    ''' order the constructor builds them. Calling it again repeats every routine.
    ''' </summary>
    Public Sub Gauge_Setup()


        ' The dial routines follow the engine temperature routine, in the same sequence as the
        ' dial blocks in New.
        Gauge_Engine_Temp_Setup()
        Gauge_Intake_Pressure_Gauge_Setup()
        Gauge_Atmospheric_Pressure_Gauge_Setup()
        Gauge_TPS_Gauge_Setup()
        Gauge_Fuel_Gauge_Setup()
        Gauge_RPM_Gauge_Setup()
        Gauge_Intake_Temp_Setup()
        Gauge_Exhaust_Temp_Setup()
        Gauge_Speed_Gauge_Setup()
        Gauge_Radiator_Temp_Setup()
        Gauge_Lake_Temp_Setup()
        ' The digit-only gauges, TOPS, IBV and IACV, are set up between lake temperature and VTS,
        ' matching their place in the constructor.
        Gauge_TOPS_Position_Setup()
        Gauge_IBV_Position_Setup()
        Gauge_IACV_Position_Setup()
        Gauge_VTS_Position_Setup()
        Gauge_Battery_Voltage_Setup()
        ' The knock sensor is set up last, matching its position as the final block in New.
        Gauge_Knock_Sensor_Setup()

    End Sub

End Class
