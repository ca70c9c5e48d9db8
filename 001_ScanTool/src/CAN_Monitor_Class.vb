' Polls an engine controller or gauge cluster over the CAN link, one reading per call, and pushes
' each decoded value into Form1's gauge data properties, LED check boxes and labels. Each reader
' that talks to the device works the same way: CAN_Functions.Packet_Req sends a request code, a
' False result is taken as the go-ahead, and then MPI_Get takes reply data off in order as hex
' text that Val turns into numbers. The count and order of those MPI_Get calls must match the
' reply layout, or every later field is read from the wrong place. Option strings checked through
' CAN_DCB_Options.Has_Installed decide whether a panel is shown and, for several readings, which
' of the "IS MONITOR", "POWERTEK" or default request codes and scalings are used. A failed request
' only writes a trace line, so the gauge keeps its last value.
Imports MPCLibrary.MPCLibrary
Imports FTD2XX_NET
Imports Microsoft.Win32
Imports System.Threading
Imports FTD2XX_NET.FTDI
Imports System.Runtime.InteropServices
Imports System.Math
Imports FTChipIDNet
''' <summary>
''' Keeps no reading state of its own between calls; each Sub is one request-and-decode round trip
''' and can be called again on the next poll.
''' </summary>
Public Class CAN_Monitor_class

    ''' <summary>
    ''' Option lookups that decide panel visibility and protocol branch in almost every reader; this
    ''' is a fresh instance created with the class.
    ''' </summary>
    Dim CAN_DCB_Options As CAN_DCB_Options_class = New CAN_DCB_Options_class
    ''' <summary>
    ''' Only CAN_Monitor_Speed_Gauge_Cluster consults this separate cluster option set; every other
    ''' reader, including the other cluster ones, uses CAN_DCB_Options.
    ''' </summary>
    Dim CAN_DCB_Cluster_Options As CAN_Cluster_DCB_Options_class = New CAN_Cluster_DCB_Options_class
    ''' <summary>
    ''' Copied from Form1's default instance when this object is built, so Form1.Gauge_Controls must
    ''' already be assigned by then; if it is Nothing, CAN_Monitor_Clear and the knock and
    ''' atmospheric readers throw a NullReferenceException.
    ''' </summary>
    Dim Gauge_Controls As Gauge_Controls_class = Form1.Gauge_Controls
    ''' <summary>
    ''' Every request goes through Packet_Req on this object; its Boolean result is treated as an
    ''' error flag, and reply data is read only when it comes back False.
    ''' </summary>
    Dim CAN_Functions As CAN_Functions_class = New CAN_Functions_class
    ''' <summary>
    ''' Supplies iS_Temp_Conv, which the IS MONITOR temperature branches use to convert their raw
    ''' byte.
    ''' </summary>
    Dim functions As Evdarel_Functions_Class = New Evdarel_Functions_Class

    Dim endthread As Boolean

    ''' <summary>
    ''' Puts the DESS label back to its neutral colours and text; CAN_Monitor_DESS_Status_Flag later
    ''' recolours it and decides its visibility.
    ''' </summary>
    Sub CAN_Indictor_Clear()
        Form1.Monitor_DESS_Status.BackColor = Color.White
        Form1.Monitor_DESS_Status.ForeColor = Color.LightGreen
        Form1.Monitor_DESS_Status.Text = "DESS Status = Unknown"
    End Sub

    ''' <summary>
    ''' Zeroes every gauge first and then sets each panel's visibility from the installed options,
    ''' so a new session starts with blank gauges and only the configured panels on screen.
    ''' </summary>
    Sub CAN_Monitor_Clear()
        Gauge_Controls.Intake_Pressure_Gauge(0) 'Blank the Intake Pressure Gauge
        Gauge_Controls.RPM_Gauge(0) 'Blank the Engine Speed Gauge
        Gauge_Controls.Fuel_Gauge(0) 'Blank the Fuel gauge
        Gauge_Controls.TPS_Gauge(0) 'Blank the TPS gauge
        Gauge_Controls.Intake_Temp(0) 'Blank the Intake Temp gauge
        Gauge_Controls.Exhaust_Temp(0)
        Gauge_Controls.Engine_Temp(0) 'Blank the Engine Temp gauge
        Gauge_Controls.Speed_Gauge(0) 'Blank the Speed gauge
        Gauge_Controls.Radiator_Temp(0) 'Blank the Radiator Temp gauge
        Gauge_Controls.Lake_Temp(0) 'Blank the Lake Temp gauge
        Gauge_Controls.TOPS_Position(0)
        Gauge_Controls.IBV_Position(0)
        Gauge_Controls.IACV_Position(0)
        Gauge_Controls.VTS_Position(0)
        Gauge_Controls.Battery_Voltage(0) 'Blank the Battery Voltage Gauge
        Gauge_Controls.Knock_Sensor(0)
        Gauge_Controls.Atmospheric_Pressure_Gauge(0)

        ' These settings hold only until the next poll, because each reader sets its own panel's
        ' Visible again on every call from its show argument and the same option name.
        Form1.Base_RPM.Visible = CAN_DCB_Options.Has_Installed("RPM")
        Form1.Base_Engine_Temp_Gauge.Visible = CAN_DCB_Options.Has_Installed("ENGINE TEMP")
        Form1.Base_Intake_Temp_Gauge.Visible = CAN_DCB_Options.Has_Installed("INTAKE TEMP")
        Form1.Base_Exhaust_Temp_Gauge.Visible = CAN_DCB_Options.Has_Installed("EXHAUST TEMP")
        Form1.Base_Battery_Voltage.Visible = CAN_DCB_Options.Has_Installed("BATTERY VOLTAGE")
        Form1.Base_Intake_Pressure_Gauge.Visible = CAN_DCB_Options.Has_Installed("INTAKE AIR PRESSURE")
        Form1.Base_TPS_Gauge.Visible = CAN_DCB_Options.Has_Installed("TPS")
        Form1.Base_IACV_Position.Visible = CAN_DCB_Options.Has_Installed("IACV POSITION")
        Form1.Base_Knock_Sensor.Visible = CAN_DCB_Options.Has_Installed("KNOCK SENSOR")
        Form1.Base_Atmospheric_Pressure_Gauge.Visible = CAN_DCB_Options.Has_Installed("ATMOSPHERIC PRESSURE")
        Form1.Base_IBV_Position.Visible = CAN_DCB_Options.Has_Installed("IBV POSITION")
        Form1.Base_TOPS_Position.Visible = CAN_DCB_Options.Has_Installed("TOPS POSITION")
        Form1.Base_Lake_Temp_Gauge.Visible = CAN_DCB_Options.Has_Installed("LAKE TEMP")
        ' The radiator panel is made visible here without an option check, whereas
        ' CAN_Monitor_Radiator_Gauge hides it on every call.
        Form1.Base_Radiator_Temp_Gauge.Visible = True
        Form1.Base_Speed.Visible = CAN_DCB_Options.Has_Installed("SPEED")
        Form1.Base_Fuel_Gauge.Visible = CAN_DCB_Options.Has_Installed("FUEL LEVEL")
        Form1.Base_VTS_Position.Visible = CAN_DCB_Options.Has_Installed("VTS")
    End Sub

    ''' <summary>
    ''' Hides every gauge panel regardless of options; gauge values, LED states and the DESS label
    ''' are left as they are.
    ''' </summary>
    Sub CAN_Monitor_Off()
        Form1.Base_RPM.Visible = False
        Form1.Base_Engine_Temp_Gauge.Visible = False
        Form1.Base_Intake_Temp_Gauge.Visible = False
        Form1.Base_Exhaust_Temp_Gauge.Visible = False
        Form1.Base_Battery_Voltage.Visible = False
        Form1.Base_Intake_Pressure_Gauge.Visible = False
        Form1.Base_TPS_Gauge.Visible = False
        Form1.Base_IACV_Position.Visible = False
        Form1.Base_Knock_Sensor.Visible = False
        Form1.Base_Atmospheric_Pressure_Gauge.Visible = False
        Form1.Base_IACV_Position.Visible = False
        Form1.Base_IBV_Position.Visible = False
        Form1.Base_TOPS_Position.Visible = False
        Form1.Base_Lake_Temp_Gauge.Visible = False
        Form1.Base_Radiator_Temp_Gauge.Visible = False
        Form1.Base_Speed.Visible = False
        Form1.Base_Fuel_Gauge.Visible = False
        Form1.Base_VTS_Position.Visible = False
    End Sub

    ''' <summary>
    ''' The branch is chosen by option order: IS MONITOR is tested first, then POWERTEK, then the
    ''' default, and only the first match runs. In each branch, show False or "RPM" not installed
    ''' hides the panel without sending any request.
    ''' </summary>
    Sub CAN_Monitor_RPM(ByVal show As Boolean)
        Dim Data_Raw_1 As Integer
        Dim Data_Raw_2 As String
        Dim Data_Raw_3 As Integer
        Dim Data_Raw_4 As String
        Dim Data_Raw_Temp As String
        Dim Data_Conv_RPM_2 As Integer
        Dim result As Boolean

        If CAN_DCB_Options.Has_Installed("IS MONITOR") Then
            If show And CAN_DCB_Options.Has_Installed("RPM") Then
                Form1.Base_RPM.Visible = True
                Trace.WriteLine("iS Monitor-Reading RPM")

                ' The IS MONITOR reply is read as two single bytes, the low-order part first and
                ' the high-order part second.
                result = CAN_Functions.Packet_Req("F622", 1)
                If result = False Then
                    ' Val returns a Double, and storing it in an Integer rounds, so each scaled
                    ' term below is rounded on its own before the two are added.
                    Data_Raw_1 = Val("&h" & MPI_Get(1, True)) '  reads first the data
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    ' Worked example: a first byte "80" (128) gives 128 * 0.2509 = 32.115, stored
                    ' as 32; a second byte "10" (16) gives 16 * 64 = 1024; the gauge then receives
                    ' 1056.
                    Data_Raw_1 = Data_Raw_1 * 0.2509
                    Data_Raw_3 = Data_Raw_3 * 64

                    Data_Conv_RPM_2 = Data_Raw_1 + Data_Raw_3
                    Form1.Data_RPM_Gauge = Data_Conv_RPM_2 '  write the data
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Form1.Base_RPM.Visible = False
                Trace.WriteLine("Monitor RPM Disabled")
            End If
        ElseIf CAN_DCB_Options.Has_Installed("POWERTEK") Then
            If show And CAN_DCB_Options.Has_Installed("RPM") Then
                Form1.Base_RPM.Visible = True
                Trace.WriteLine("Monitor-Reading RPM")
                ' The POWERTEK reply carries a single byte that is multiplied by 256, so the gauge
                ' moves in steps of 256; for example "0C" (12) becomes 3072.
                result = CAN_Functions.Packet_Req("E130", 0)
                If result = False Then
                    Data_Raw_2 = MPI_Get(1, True)
                    Data_Conv_RPM_2 = Val("&h" & Data_Raw_2)
                    Data_Conv_RPM_2 = Data_Conv_RPM_2 * &H100
                    Form1.Data_RPM_Gauge = Data_Conv_RPM_2
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Form1.Base_RPM.Visible = False
                Trace.WriteLine("Monitor RPM Disabled")
            End If
        Else
            If show And CAN_DCB_Options.Has_Installed("RPM") Then
                Form1.Base_RPM.Visible = True
                Trace.WriteLine("Monitor-Reading RPM")
                ' The default reply puts its value after seven leading units, which are read into
                ' Data_Raw_Temp and dropped; one more unit after the value is read and dropped as
                ' well, so the reply is fully taken off before the next request.
                result = CAN_Functions.Packet_Req("F607", 9)
                If result = False Then
                    Data_Raw_Temp = MPI_Get(7, True)
                    Data_Raw_2 = MPI_Get(1, True)
                    Data_Raw_4 = MPI_Get(1, True)
                    ' The second byte read is placed in front of the first, so the value is low
                    ' byte first on the wire: with two-digit hex bytes "E8" then "03", the text
                    ' becomes "&h03E8", which is 1000.
                    Data_Conv_RPM_2 = Val("&h" & Data_Raw_4 & Data_Raw_2)
                    Data_Raw_Temp = MPI_Get(1, True)
                    Form1.Data_RPM_Gauge = Data_Conv_RPM_2
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Form1.Base_RPM.Visible = False
                Trace.WriteLine("Monitor RPM Disabled")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads engine speed from the cluster rather than from the engine controller, with no option
    ''' check at all; when show is False it does nothing, so the panel keeps whatever visibility it
    ''' had before.
    ''' </summary>
    Sub CAN_Monitor_RPM_Cluster(ByVal show As Boolean)
        Dim Data_Raw As String
        Dim Data_Conv_Raw As Integer
        Dim result As Boolean

        If show Then
            Form1.Base_RPM.Visible = True
            Trace.WriteLine("Monitor-Reading RPM from Cluster")
            result = CAN_Functions.Packet_Req("FD11", 0)
            If result = False Then
                Data_Raw = MPI_Get(1, True)
                ' The byte is read as hex, in hundreds of RPM. Example: "2D" gives 4500.
                Data_Conv_Raw = CInt(Val("&h" & Data_Raw) * 100)
                Form1.Data_RPM_Gauge = Data_Conv_Raw
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same three-way option order as CAN_Monitor_RPM: IS MONITOR first, then POWERTEK, then the
    ''' default request code, each with its own decoding.
    ''' </summary>
    Sub CAN_Monitor_Engine_Temp(ByVal show As Boolean)
        Dim Data_Raw_2 As Integer
        Dim Data_Raw_3 As Integer
        Dim result As Boolean
        Dim Data_Raw_1 As String

        If CAN_DCB_Options.Has_Installed("IS MONITOR") Then
            If show And CAN_DCB_Options.Has_Installed("ENGINE TEMP") Then
                Form1.Base_Engine_Temp_Gauge.Visible = True
                Trace.WriteLine("iS Monitor-Reading Engine Temp")
                result = CAN_Functions.Packet_Req("F620", 0)
                If result = False Then
                    Data_Raw_2 = Val("&h" & MPI_Get(1, True))
                    ' The raw IS MONITOR byte is handed to iS_Temp_Conv, and its result is what
                    ' reaches the gauge.
                    Data_Raw_2 = functions.iS_Temp_Conv(Data_Raw_2)
                    Form1.Data_Engine_Temp = Data_Raw_2
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Form1.Base_Engine_Temp_Gauge.Visible = False
                Trace.WriteLine("Monitor Engine Temp Disabled")
            End If
        ElseIf CAN_DCB_Options.Has_Installed("POWERTEK") Then
            If show And CAN_DCB_Options.Has_Installed("ENGINE TEMP") Then
                Form1.Base_Engine_Temp_Gauge.Visible = True
                Trace.WriteLine("Monitor-Reading ENGINE TEMP")
                result = CAN_Functions.Packet_Req("E132", 0)
                If result = False Then
                    Data_Raw_2 = Val("&h" & MPI_Get(1, True))
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    ' The POWERTEK reading spans two bytes, high byte first: "01" then "2C" gives
                    ' 1 * 256 + 44 = 300.
                    Form1.Data_Engine_Temp = Data_Raw_2 * &H100 + Data_Raw_3 '  write the data
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Form1.Base_Engine_Temp_Gauge.Visible = False
                Trace.WriteLine("Monitor ENGINE TEMP Disabled")
            End If
        Else
            If show And CAN_DCB_Options.Has_Installed("ENGINE TEMP") Then
                Form1.Base_Engine_Temp_Gauge.Visible = True
                Trace.WriteLine("Monitor-Reading Engine Temp")
                result = CAN_Functions.Packet_Req("F601", 0)
                If result = False Then
                    Data_Raw_2 = Val("&h" & MPI_Get(1, True))
                    ' The default byte carries a fixed offset of 60, so "5A" (90) shows as 30 and
                    ' a raw 0 shows as -60.
                    Data_Raw_2 = Data_Raw_2 - 60
                    Form1.Data_Engine_Temp = Data_Raw_2
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Form1.Base_Engine_Temp_Gauge.Visible = False
                Trace.WriteLine("Monitor Engine Temp Disabled")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same option order as the engine temperature reader, and uses the same kind of
    ''' conversion per branch except for POWERTEK, which shows its byte with no scaling or offset.
    ''' </summary>
    Sub CAN_Monitor_Intake_Temp(ByVal show As Boolean)
        Dim Data_Raw_3 As Integer
        Dim result As Boolean
        Dim Data_Raw_1 As String

        If CAN_DCB_Options.Has_Installed("IS MONITOR") Then
            If show And CAN_DCB_Options.Has_Installed("INTAKE TEMP") Then
                Trace.WriteLine("iS Monitor-Reading Intake Temp")
                Form1.Base_Intake_Temp_Gauge.Visible = True
                result = CAN_Functions.Packet_Req("F621", 0)
                If result = False Then
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    Data_Raw_3 = functions.iS_Temp_Conv(Data_Raw_3)
                    Form1.Data_Intake_Temp = Data_Raw_3
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor Intake Temp Disabled")
                Form1.Base_Intake_Temp_Gauge.Visible = False
            End If
        ElseIf CAN_DCB_Options.Has_Installed("POWERTEK") Then
            If show And CAN_DCB_Options.Has_Installed("INTAKE TEMP") Then
                Form1.Base_Intake_Temp_Gauge.Visible = True
                Trace.WriteLine("Monitor-Reading INTAKE TEMP")
                result = CAN_Functions.Packet_Req("E131", 0)
                If result = False Then
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    ' The POWERTEK byte goes to the gauge exactly as read: "1E" shows as 30.
                    Form1.Data_Intake_Temp = Data_Raw_3
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Form1.Base_Intake_Temp_Gauge.Visible = False
                Trace.WriteLine("Monitor INTAKE TEMP Disabled")
            End If
        Else
            If show And CAN_DCB_Options.Has_Installed("INTAKE TEMP") Then
                Trace.WriteLine("Monitor-Reading Intake Temp")
                Form1.Base_Intake_Temp_Gauge.Visible = True
                result = CAN_Functions.Packet_Req("F602", 0)
                If result = False Then
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    ' Same offset of 60 as the engine temperature default branch: "46" (70) shows
                    ' as 10.
                    Data_Raw_3 = Data_Raw_3 - 60
                    Form1.Data_Intake_Temp = Data_Raw_3
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor Intake Temp Disabled")
                Form1.Base_Intake_Temp_Gauge.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only two branches exist here, so a POWERTEK setup falls through to the default F603 request
    ''' and its offset of 60. The IS MONITOR branch depends on the option "iS EXHAUST TEMP", while
    ''' CAN_Monitor_Clear sets this panel from "EXHAUST TEMP".
    ''' </summary>
    Sub CAN_Monitor_Exhaust_Temp(ByVal show As Boolean)
        Dim Data_Raw_3 As Integer
        Dim result As Boolean
        Dim Data_Raw_1 As String

        If CAN_DCB_Options.Has_Installed("IS MONITOR") Then
            If show And CAN_DCB_Options.Has_Installed("iS EXHAUST TEMP") Then
                Trace.WriteLine("Monitor-Reading Exhaust Temp")
                Form1.Base_Exhaust_Temp_Gauge.Visible = True
                result = CAN_Functions.Packet_Req("F626", 0)
                ' The waiting count from real_time_bytes_waiting is stored on the form right after
                ' the request and before the result is checked, so it is updated even when the
                ' read fails.
                Form1.bytes_waiting = CInt(real_time_bytes_waiting())
                If result = False Then
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    Data_Raw_3 = functions.iS_Temp_Conv(Data_Raw_3)
                    Form1.Data_Exhaust_Temp = Data_Raw_3
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor Exhaust Temp Disabled")
                Form1.Base_Exhaust_Temp_Gauge.Visible = False
            End If
        Else
            If show And CAN_DCB_Options.Has_Installed("EXHAUST TEMP") Then
                Trace.WriteLine("Monitor-Reading Exhaust Temp")
                Form1.Base_Exhaust_Temp_Gauge.Visible = True
                result = CAN_Functions.Packet_Req("F603", 0)
                Form1.bytes_waiting = CInt(real_time_bytes_waiting())
                If result = False Then
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    Data_Raw_3 = Data_Raw_3 - 60
                    Form1.Data_Exhaust_Temp = Data_Raw_3
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor Exhaust Temp Disabled")
                Form1.Base_Exhaust_Temp_Gauge.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Data_Raw_3 is a Double here, so the fractional voltage survives the scaling instead of being
    ''' rounded to a whole number.
    ''' </summary>
    Sub CAN_Monitor_Battery_Voltage(ByVal show As Boolean)
        Dim Data_Raw_3 As Double
        Dim result As Boolean
        Dim Data_Raw_1 As String

        If CAN_DCB_Options.Has_Installed("IS MONITOR") Then
            If show And CAN_DCB_Options.Has_Installed("BATTERY VOLTAGE") Then
                Form1.Base_Battery_Voltage.Visible = True
                Trace.WriteLine("iS Monitor-Reading Battery Voltage")
                result = CAN_Functions.Packet_Req("F625", 0)
                Form1.bytes_waiting = CInt(real_time_bytes_waiting())
                If result = False Then
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    ' The IS MONITOR byte is in tenths of a volt: "8C" (140) shows as 14.0.
                    Data_Raw_3 = Data_Raw_3 / 10
                    Form1.Data_Battery = Data_Raw_3
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor Battery Voltage Disabled")
                Form1.Base_Battery_Voltage.Visible = False
            End If
        Else
            If show And CAN_DCB_Options.Has_Installed("BATTERY VOLTAGE") Then
                Form1.Base_Battery_Voltage.Visible = True
                Trace.WriteLine("Monitor-Reading Battery Voltage")
                result = CAN_Functions.Packet_Req("F604", 0)
                Form1.bytes_waiting = CInt(real_time_bytes_waiting())
                If result = False Then
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                    ' The default byte is scaled by 0.784 and then divided by 10: a raw 180 gives
                    ' 141.12, then 14.112.
                    Data_Raw_3 = Data_Raw_3 * 0.784
                    Data_Raw_3 = Data_Raw_3 / 10
                    Form1.Data_Battery = Data_Raw_3
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor Battery Voltage Disabled")
                Form1.Base_Battery_Voltage.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decodes one status byte from the cluster into five LEDs, using bits 0x01, 0x02, 0x08, 0x10
    ''' and 0x20; bits 0x04, 0x40 and 0x80 are not looked at.
    ''' </summary>
    Sub CAN_Monitor_Cluster_Bit_Flags_1()
        Dim MaskData As Integer
        Trace.WriteLine("Monitor-Reading Bit Flags 1")
        Dim result As Boolean = CAN_Functions.Packet_Req("FD13", 0)
        Form1.bytes_waiting = CInt(real_time_bytes_waiting())
        If result = False Then
            Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
            ' A value of FF is taken as no valid data, and all five LEDs keep their previous state
            ' instead of all being switched on.
            If Data_Raw_3 < &HFF Then
                MaskData = Data_Raw_3 And &H1
                If MaskData = 1 Then
                    Form1.Led_Cluster_Low_Oil.Checked = True
                Else
                    Form1.Led_Cluster_Low_Oil.Checked = False
                End If

                MaskData = Data_Raw_3 And &H2
                If MaskData = 2 Then
                    Form1.Led_Cluster_Engine_Warming.Checked = True
                Else
                    Form1.Led_Cluster_Engine_Warming.Checked = False
                End If

                MaskData = Data_Raw_3 And &H8
                If MaskData = 8 Then
                    Form1.Led_Cluster_Low_Fuel.Checked = True
                Else
                    Form1.Led_Cluster_Low_Fuel.Checked = False
                End If

                MaskData = Data_Raw_3 And &H10
                If MaskData = &H10 Then
                    Form1.Led_Cluster_Handle.Checked = True
                Else
                    Form1.Led_Cluster_Handle.Checked = False
                End If

                MaskData = Data_Raw_3 And &H20
                If MaskData = &H20 Then
                    Form1.Led_Cluster_Thumb.Checked = True
                Else
                    Form1.Led_Cluster_Thumb.Checked = False
                End If
            Else
                Trace.WriteLine("Received FF for Bit_Flags 1")
            End If ' value = 0XFF

        Else
            Trace.WriteLine("Bad Data read")
            Trace.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Decodes a block reply from the cluster. It goes ahead only when more than 59 units are
    ''' waiting and the request succeeded; otherwise it returns silently, with no trace line and no
    ''' change to any LED or gauge.
    ''' </summary>
    Sub can_monitor_Cluster_iS_WITHOUT_SUSP_Bits()
        Dim MaskData As Integer
        Dim Data_Raw_2 As String
        Dim Data_Raw_3 As Integer
        Dim Data_Raw_4 As Integer
        Dim bits_1_5_7 As String
        Dim Data_Raw_6 As Integer
        Dim bytes_waiting As Integer
        Dim result = False

        result = CAN_Functions.Packet_Req("FEF0", 59)
        bytes_waiting = CInt(real_time_bytes_waiting())
        If bytes_waiting > 59 AndAlso result = False Then
            ' The reads below consume 35 + 1 + 2 + 1 + 1 + 5 + 1 + 14 = 60 units, which matches
            ' the more-than-59 check; any change to one count has to be balanced elsewhere to keep
            ' the later fields aligned.
            Data_Raw_2 = MPI_Get(35, True) '  first blank 35 bytes
            ' bits_1_5_7 is a String, so the number from Val is stored as decimal text and turned
            ' back into a number by each And below; hex "35" is stored as "53".
            bits_1_5_7 = Val("&h" & MPI_Get(1, True))  '  get bits 1 - 5 - 7
            Data_Raw_2 = MPI_Get(2, True) '  the next 2 bytes are babs or handlebar grips up down
            Data_Raw_3 = Val("&h" & MPI_Get(1, True)) '  get abs speed in  )value 0 to 255 in some arb speed unit
            Data_Raw_4 = Val("&h" & MPI_Get(1, True)) '  get radar speed in yet some other speed unit
            Data_Raw_2 = MPI_Get(5, True) '  nest 5 bytes are 1 byte day lamps (bit 7) - VTS limit switches - some unknown bits
            Data_Raw_6 = Val("&h" & MPI_Get(1, True)) '  now the fuel level (value 0 to 125)
            Data_Raw_2 = MPI_Get(14, True) '  blank out rest by reading them 14 byte

            '*****************
            'Decode the 8 bits now
            '*****************
            'Bit1 and 2
            'This is up button or dwn button data is dealt by another call back routine

            '*****************
            'Begin decoding information by masking the Data
            'First determine if the monitor is valid and what it is.
            '*****************

            MaskData = bits_1_5_7 And 1
            ' Each bit is tested on its own. For hex "35" (53, binary 110101), bits 1, 4, 16 and
            ' 32 are set, so Up, Set, VTS Up and VTS Down light up while Down, Mode and Cruise go
            ' off.
            If MaskData = 1 Then
                Form1.Led_Cluster_Up.Checked = True
            Else
                Form1.Led_Cluster_Up.Checked = False
            End If

            MaskData = bits_1_5_7 And 2
            If MaskData = 2 Then
                Form1.Led_Cluster_Down.Checked = True
            Else
                Form1.Led_Cluster_Down.Checked = False
            End If

            MaskData = bits_1_5_7 And 4
            If MaskData = 4 Then
                Form1.Led_Cluster_Set_Button.Checked = True
            Else
                Form1.Led_Cluster_Set_Button.Checked = False
            End If

            MaskData = bits_1_5_7 And 8
            If MaskData = 8 Then
                Form1.Led_Cluster_Mode_Button.Checked = True
            Else
                Form1.Led_Cluster_Mode_Button.Checked = False
            End If

            '--------Begin Bit 5 processing

            'VTS Up
            MaskData = bits_1_5_7 And &H10
            If MaskData = &H10 Then
                Form1.LED_Cluster_VTS_Up.Checked = True
            Else
                Form1.LED_Cluster_VTS_Up.Checked = False
            End If
            'VTS Down
            MaskData = bits_1_5_7 And &H20
            If MaskData = &H20 Then
                Form1.LED_Cluster_VTS_Down.Checked = True
            Else
                Form1.LED_Cluster_VTS_Down.Checked = False
            End If
            '       Cruise Control
            MaskData = bits_1_5_7 And &H40
            If MaskData = &H40 Then
                Form1.Led_Cluster_Cruise.Checked = True
            Else
                Form1.Led_Cluster_Cruise.Checked = False
            End If

            '*****************
            'Read off the bytes 8 and 9 to get speed
            '*****************
            Dim Data_Conv_Speed_8, Data_Conv_Speed_9 As Integer

            ' The two speed terms are rounded to whole numbers separately before being added: an
            ' abs byte of 2 gives 51.32, stored as 51; a radar byte of 200 gives 20.38, stored as
            ' 20; the gauge receives 71.
            Data_Conv_Speed_8 = Data_Raw_3 * 25.66 ' determine the speed unit
            Data_Conv_Speed_9 = Data_Raw_4 * 0.1019 ' determine the speed unit without the need for trim done in abs gauge

            Form1.Data_Speed_Gauge = Data_Conv_Speed_8 + Data_Conv_Speed_9 ' write the data

            '*****************
            'Read off the fuel level
            ' and
            'return the values
            '*****************
            Form1.Data_Fuel_Level = Data_Raw_6 'output value
        End If 'checked returned data for correct values - if bytes waiting > right size
    End Sub

    ''' <summary>
    ''' Uses the same request and the same 60-unit check as the version without suspension bits, but
    ''' the fields sit at different positions. Bits 0x40 and 0x80 drive the suspension LEDs instead
    ''' of cruise, and the byte read into Data_Raw_6 is what reaches the fuel level.
    ''' </summary>
    Sub can_monitor_Cluster_iS_WITH_SUSP_Bits()
        Dim MaskData As Integer
        Dim Data_Raw_1 As String
        Dim Data_Raw_2 As String
        Dim Data_Raw_3 As Integer
        Dim Data_Raw_4 As Integer
        Dim bits_1_5_7 As String
        Dim Data_Raw_6 As Integer
        Dim bytes_waiting As Integer
        Dim result = False

        result = CAN_Functions.Packet_Req("FEF0", 59)
        bytes_waiting = CInt(real_time_bytes_waiting())
        If bytes_waiting > 59 AndAlso result = False Then
            ' The reads below consume 4 + 1 + 1 + 2 + 1 + 1 + 5 + 1 + 44 = 60 units; the button
            ' byte sits at offset 5, not at offset 35 as in the layout without suspension bits.
            Data_Raw_2 = MPI_Get(4, True)
            ' This byte is read into Data_Raw_1 and is not passed on to the form.
            Data_Raw_1 = Val("&h" & MPI_Get(1, True))
            bits_1_5_7 = Val("&h" & MPI_Get(1, True))  '  get bits 1 - 5 - 7
            Data_Raw_2 = MPI_Get(2, True)
            Data_Raw_3 = Val("&h" & MPI_Get(1, True)) '  get abs speed in  )value 0 to 255 in some arb speed unit
            Data_Raw_4 = Val("&h" & MPI_Get(1, True)) '  get radar speed (in MPH!)
            Data_Raw_2 = MPI_Get(5, True) '  second to last bytes are Suspension Rate #1
            Data_Raw_6 = Val("&h" & MPI_Get(1, True)) '  Suspension Rate #2
            Data_Raw_2 = MPI_Get(44, True)


            '*****************
            'Decode the 8 bits now
            '*****************
            'Bit1 and 2
            'This is up button or dwn button data is dealt by another call back routine

            '*****************
            'Begin decoding information by masking the Data
            'First determine if the monitor is valid and what it is.
            '*****************

            MaskData = bits_1_5_7 And 1
            If MaskData = 1 Then
                Form1.Led_Cluster_Up.Checked = True
            Else
                Form1.Led_Cluster_Up.Checked = False
            End If

            MaskData = bits_1_5_7 And 2
            If MaskData = 2 Then
                Form1.Led_Cluster_Down.Checked = True
            Else
                Form1.Led_Cluster_Down.Checked = False
            End If

            MaskData = bits_1_5_7 And 4
            If MaskData = 4 Then
                Form1.Led_Cluster_Set_Button.Checked = True
            Else
                Form1.Led_Cluster_Set_Button.Checked = False
            End If

            MaskData = bits_1_5_7 And 8
            If MaskData = 8 Then
                Form1.Led_Cluster_Mode_Button.Checked = True
            Else
                Form1.Led_Cluster_Mode_Button.Checked = False
            End If

            '--------Begin Bit 5 processing

            'VTS Up
            MaskData = bits_1_5_7 And &H10
            If MaskData = &H10 Then
                Form1.LED_Cluster_VTS_Up.Checked = True
            Else
                Form1.LED_Cluster_VTS_Up.Checked = False
            End If
            'VTS Down
            MaskData = bits_1_5_7 And &H20
            If MaskData = &H20 Then
                Form1.LED_Cluster_VTS_Down.Checked = True
            Else
                Form1.LED_Cluster_VTS_Down.Checked = False
            End If
            '       Suspension Rate Up = up && Down = Down
            MaskData = bits_1_5_7 And &H40
            If MaskData = &H40 Then
                Form1.LED_Cluster_Suspension_Up.Checked = True
            Else
                Form1.LED_Cluster_Suspension_Up.Checked = False
            End If

            ' The top bit is tested only in this layout; the version without suspension bits never
            ' reads bit 0x80 of this byte.
            MaskData = bits_1_5_7 And &H80
            If MaskData = &H80 Then
                Form1.LED_Cluster_Suspension_Down.Checked = True
            Else
                Form1.LED_Cluster_Suspension_Down.Checked = False
            End If

            '*****************
            'Read off the bytes 8 and 9 to get speed
            '*****************
            Dim Data_Conv_Speed_8, Data_Conv_Speed_9 As Integer

            ' Same speed formula and rounding as in can_monitor_Cluster_iS_WITHOUT_SUSP_Bits, so
            ' both layouts give the same speed from the same two bytes.
            Data_Conv_Speed_8 = Data_Raw_3 * 25.66 ' determine the speed unit
            Data_Conv_Speed_9 = Data_Raw_4 * 0.1019 ' determine the speed unit without the need for trim done in abs gauge

            Form1.Data_Speed_Gauge = Data_Conv_Speed_8 + Data_Conv_Speed_9 ' write the data

            '*****************
            'Read off the fuel level
            ' and
            'return the values
            '*****************

            Form1.Data_Fuel_Level = Data_Raw_6 'output value
        End If 'checked returned data for correct values - if bytes waiting > right size
    End Sub

    ''' <summary>
    ''' Reads speed and fuel level from the same block request as the other two cluster layouts, but
    ''' decodes no buttons and touches no LEDs. It also needs more than 59 units waiting and returns
    ''' silently otherwise.
    ''' </summary>
    Sub can_monitor_Cluster_iS_NO_Bits()
        Dim Data_Raw_1 As Integer
        Dim bytes_waiting As Integer
        Dim Data_Raw_2 As String
        Dim Data_Raw_3 As Integer
        Dim Data_Raw_4 As Integer
        Dim result = False

        result = CAN_Functions.Packet_Req("FEF0", 59)
        bytes_waiting = CInt(real_time_bytes_waiting())
        If bytes_waiting > 59 AndAlso result = False Then
            ' The reads consume 36 + 2 + 1 + 1 + 5 + 1 + 14 = 60 units; the two speed bytes sit at
            ' offsets 38 and 39, and the fuel byte comes after five more skipped units.
            Data_Raw_2 = MPI_Get(36, True)
            Data_Raw_2 = MPI_Get(2, True) '  Bits 10 and 11
            Data_Raw_3 = Val("&h" & MPI_Get(1, True)) '  get abs speed in  )value 0 to 255 in some arb speed unit
            Data_Raw_4 = Val("&h" & MPI_Get(1, True)) '  get radar speed (in MPH!)
            Data_Raw_2 = MPI_Get(5, True)
            Data_Raw_1 = Val("&h" & MPI_Get(1, True))
            Data_Raw_2 = MPI_Get(14, True)

            '*****************
            'Read off the bytes 8 and 9 to get speed
            '*****************
            Dim Data_Conv_Speed_8, Data_Conv_Speed_9 As Integer

            Data_Conv_Speed_8 = Data_Raw_3 * 25.66 ' determine the speed unit
            Data_Conv_Speed_9 = Data_Raw_4 * 0.1019 ' determine the speed unit without the need for trim done in abs gauge

            ' Same rounding as the other layouts: each scaled byte becomes a whole number before
            ' the two are summed.
            Form1.Data_Speed_Gauge = Data_Conv_Speed_8 + Data_Conv_Speed_9 ' write the data

            '*****************
            'Read off the fuel level
            ' and
            'return the values
            '*****************

            Form1.Data_Fuel_Level = Data_Raw_1 'output value
        End If 'checked returned data for correct values - if bytes waiting > right size
    End Sub

    ''' <summary>
    ''' Decodes bits 0x01 to 0x40 of a second cluster status byte; bit 0x80 is not used. The Set and
    ''' Mode LEDs are also written by the cluster block readers, so the reader that runs last
    ''' decides what they show.
    ''' </summary>
    Sub CAN_Monitor_Cluster_Bit_Flags_2()
        Dim MaskData As Integer
        Trace.WriteLine("Monitor-Reading Bit Flags 1")
        Dim result As Boolean = CAN_Functions.Packet_Req("FD14", 0)
        Form1.bytes_waiting = CInt(real_time_bytes_waiting())
        If result = False Then
            Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
            ' As with the first cluster flag byte, FF leaves all seven LEDs in their previous
            ' state.
            If Data_Raw_3 < &HFF Then
                MaskData = Data_Raw_3 And &H1 ' set button
                If MaskData = 1 Then
                    Form1.Led_Cluster_Set_Button.Checked = True

                Else
                    Form1.Led_Cluster_Set_Button.Checked = False
                End If

                MaskData = Data_Raw_3 And 2 'mode button
                If MaskData = 2 Then
                    Form1.Led_Cluster_Mode_Button.Checked = True
                Else
                    Form1.Led_Cluster_Mode_Button.Checked = False
                End If

                MaskData = Data_Raw_3 And 4 ' high beam
                If MaskData = 4 Then
                    Form1.Led_Cluster_High_Beam.Checked = True

                Else
                    Form1.Led_Cluster_High_Beam.Checked = False
                End If

                MaskData = Data_Raw_3 And 8 'handle up
                If MaskData = 8 Then
                    Form1.Led_Cluster_Handle_Up.Checked = True
                Else
                    Form1.Led_Cluster_Handle_Up.Checked = False
                End If

                MaskData = Data_Raw_3 And 16  'handle down
                If MaskData = 16 Then
                    Form1.Led_Cluster_Handle_Down.Checked = True
                Else
                    Form1.Led_Cluster_Handle_Down.Checked = False
                End If

                '----------
                MaskData = Data_Raw_3 And 32 'thumb up
                If MaskData = 32 Then
                    Form1.Led_Cluster_Thumb_Up.Checked = True

                Else
                    Form1.Led_Cluster_Thumb_Up.Checked = False
                End If

                MaskData = Data_Raw_3 And 64  'thumb down
                If MaskData = 64 Then
                    Form1.Led_Cluster_Thumb_Down.Checked = True
                Else
                    Form1.Led_Cluster_Thumb_Down.Checked = False
                End If
            Else
                Trace.WriteLine("Received FF for Bit_Flags 1")
            End If ' value = 0XFF

        Else
            Trace.WriteLine("Bad Data read")
            Trace.Flush()
        End If


    End Sub

    ''' <summary>
    ''' Reads the engine controller's first flag byte and maps only bits 0x01, 0x20 and 0x80; a
    ''' reply of FF is skipped so the LEDs keep their last state.
    ''' </summary>
    Sub CAN_Monitor_Bit_Flags_1()
        Dim MaskData As Integer
        Trace.WriteLine("Monitor-Reading Bit Flags 1")
        Dim result As Boolean = CAN_Functions.Packet_Req("F605", 0)
        Form1.bytes_waiting = CInt(real_time_bytes_waiting())
        If result = False Then
            Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
            If Data_Raw_3 < &HFF Then
                MaskData = Data_Raw_3 And &H1
                If MaskData = 1 Then ' IS IDLE speed switch high
                    Form1.LED_ECU_Idle_Speed.Checked = True
                Else
                    Form1.LED_ECU_Idle_Speed.Checked = False
                End If

                '------IS TOPS
                MaskData = Data_Raw_3 And &H20
                If MaskData = &H20 Then ' IS TOPS switch low pitch
                    Form1.LED_ECU_TOPS.Checked = True
                Else
                    Form1.LED_ECU_TOPS.Checked = False
                End If

                MaskData = Data_Raw_3 And &H80
                If MaskData = &H80 Then ' IS DRWNED
                    Form1.LED_ECU_Drowned.Checked = True
                Else
                    Form1.LED_ECU_Drowned.Checked = False
                End If

            Else
                Trace.WriteLine("Received FF for Bit_Flags 1")
            End If ' value = 0XFF

        Else
            Trace.WriteLine("Bad Data read")
            Trace.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Same request and decoding as CAN_Monitor_Bit_Flags_1, plus bit 0x10 for the start button.
    ''' CAN_Monitor_Bit_Flags_3 also sets LED_ECU_Start_Button, from bit 0x08 of a different
    ''' request, so whichever runs later wins.
    ''' </summary>
    Sub CAN_Monitor_Bit_Flags_1a()
        Dim MaskData As Integer
        Trace.WriteLine("Monitor-Reading Bit Flags 1")
        Dim result As Boolean = CAN_Functions.Packet_Req("F605", 0)
        Form1.bytes_waiting = CInt(real_time_bytes_waiting())
        If result = False Then
            Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
            If Data_Raw_3 < &HFF Then
                MaskData = Data_Raw_3 And &H1
                If MaskData = 1 Then ' IS IDLE speed switch high
                    Form1.LED_ECU_Idle_Speed.Checked = True
                Else
                    Form1.LED_ECU_Idle_Speed.Checked = False
                End If

                MaskData = Data_Raw_3 And &H10
                If MaskData = &H10 Then  'IS START BUTTON
                    Form1.LED_ECU_Start_Button.Checked = True
                Else
                    Form1.LED_ECU_Start_Button.Checked = False
                End If

                '------IS TOPS
                MaskData = Data_Raw_3 And &H20
                If MaskData = &H20 Then ' IS TOPS switch low pitch
                    Form1.LED_ECU_TOPS.Checked = True
                Else
                    Form1.LED_ECU_TOPS.Checked = False
                End If

                MaskData = Data_Raw_3 And &H80
                If MaskData = &H80 Then ' IS DRWNED
                    Form1.LED_ECU_Drowned.Checked = True
                Else
                    Form1.LED_ECU_Drowned.Checked = False
                End If

            Else
                Trace.WriteLine("Received FF for Bit_Flags 1")
            End If ' value = 0XFF

        Else
            Trace.WriteLine("Bad Data read")
            Trace.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Data_Raw_2 and Data_Raw_3 are Doubles here, so fractional results reach the gauge unrounded.
    ''' </summary>
    Sub CAN_Monitor_Intake_Pressure(ByVal show As Boolean)
        Dim Data_Conv_Pressure_3 As Double
        Dim Data_Raw_2 As Double
        Dim Data_Raw_3 As Double
        Dim result As Boolean
        Dim Data_Raw_1 As String
        'these values are a-d counts (0-255) for intake pressure
        'now we have 16 bit value with only 11-12 bits having values

        If CAN_DCB_Options.Has_Installed("IS MONITOR") Then
            If show And CAN_DCB_Options.Has_Installed("INTAKE AIR PRESSURE") Then
                Trace.WriteLine("iS Monitor-Reading Intake Pressure")
                Form1.Base_Intake_Pressure_Gauge.Visible = True
                result = CAN_Functions.Packet_Req("F623", 0)
                Form1.bytes_waiting = CInt(real_time_bytes_waiting())
                If result = False Then

                    Data_Raw_2 = Val("&h" & MPI_Get(1, True)) ' first byte
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True)) ' second byte

                    ' In the IS MONITOR reply the first byte is a fraction in 255ths and the
                    ' second is the whole part: "80" (128) then "0E" (14) gives 0.502 + 14 =
                    ' 14.502. A first byte of 0 gives a fraction of 0 either way.
                    If Data_Raw_2 > 0 Then
                        Data_Raw_2 = Data_Raw_2 / 255
                    End If
                    Data_Raw_3 = Data_Raw_3

                    Data_Conv_Pressure_3 = Data_Raw_2 + Data_Raw_3
                    Form1.Data_Intake_Pressure_Gauge = Data_Conv_Pressure_3 'pressure in PSI
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor Intake Pressure Disabled")
                Form1.Base_Intake_Pressure_Gauge.Visible = False
            End If
        Else
            If show And CAN_DCB_Options.Has_Installed("INTAKE AIR PRESSURE") Then
                Trace.WriteLine("Monitor-Reading Intake Pressure")
                Form1.Base_Intake_Pressure_Gauge.Visible = True
                result = CAN_Functions.Packet_Req("F609", 0)
                Form1.bytes_waiting = CInt(real_time_bytes_waiting())
                If result = False Then

                    Data_Raw_2 = Val("&h" & MPI_Get(1, True)) ' first byte
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True)) ' second byte

                    ' In the default reply the second byte counts steps of 25.6 and the first
                    ' counts steps of 0.1: "64" (100) then "01" gives 10 + 25.6 = 35.6.
                    Data_Raw_3 = Data_Raw_3 * 25.6

                    If Data_Raw_2 > 0 Then
                        Data_Raw_2 = Data_Raw_2 * 0.1
                    End If

                    Data_Conv_Pressure_3 = Data_Raw_2 + Data_Raw_3
                    Form1.Data_Intake_Pressure_Gauge = Data_Conv_Pressure_3 'pressure in PSI
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor Intake Pressure Disabled")
                Form1.Base_Intake_Pressure_Gauge.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has a single protocol: the request text is "F417", then Form1.SEADOO_ECU_ID, then a fixed
    ''' suffix, so the ID has to be set before this is called. Unlike most readers here, it does not
    ''' update Form1.bytes_waiting.
    ''' </summary>
    Sub CAN_Monitor_RPM_ETEC(ByVal show As Boolean)
        If show And CAN_DCB_Options.Has_Installed("RPM") Then
            Form1.Base_RPM.Visible = True
            Trace.WriteLine("Monitor-Reading RPM")
            Dim result As Boolean = CAN_Functions.Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0103223770000000", 9)
            If result = False Then
                ' Same framing as the default branch of CAN_Monitor_RPM: seven leading units
                ' dropped, two value bytes, one trailing unit dropped.
                Dim Data_Raw_Temp As String = MPI_Get(7, True)
                Dim Data_Raw_2 As String = MPI_Get(1, True)
                Dim Data_Raw_3 As String = MPI_Get(1, True)
                ' Here the first byte read is the high one, the opposite of the default branch of
                ' CAN_Monitor_RPM: "03" then "E8" gives "&h03E8", which is 1000.
                Dim Data_Conv_RPM_2 As Integer = Val("&h" & Data_Raw_2 & Data_Raw_3)
                Data_Raw_Temp = MPI_Get(1, True)
                Form1.Data_RPM_Gauge = Data_Conv_RPM_2
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_RPM.Visible = False
            Trace.WriteLine("Monitor RPM Disabled")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same ECU-addressed request form as CAN_Monitor_RPM_ETEC with a different suffix. It
    ''' writes both the TPS gauge value and a text label.
    ''' </summary>
    Sub CAN_Monitor_TPS_Position_ETEC(ByVal show As Boolean)
        Dim Data_Raw_2 As Double
        Dim Data_Raw_3 As Double
        Dim Data_Conv_TPS_2 As Double
        Dim result As Boolean
        Dim Data_Raw_1 As String
        If show And CAN_DCB_Options.Has_Installed("TPS") Then
            Form1.Base_TPS_Gauge.Visible = True
            Trace.WriteLine("Monitor-Reading TPS Position")
            result = CAN_Functions.Packet_Req("F417" & Form1.SEADOO_ECU_ID & "010322373B000000", 9)
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_1 = MPI_Get(7, True)
                Data_Raw_2 = Val("&h" & MPI_Get(1, True))
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                Data_Raw_1 = MPI_Get(1, True)
                ' A first byte of 255 stands for -25.6 rather than 255 * 25.6, so small negative
                ' openings can occur: 255 with a second byte "FB" (251) gives -25.6 + 25.1 = -0.5.
                If Data_Raw_2 = 255 Then
                    Data_Raw_2 = -25.6
                Else
                    ' Normal case: a first byte of 1 and a second byte "2C" (44) give 25.6 + 4.4 =
                    ' 30.0.
                    Data_Raw_2 = Data_Raw_2 * 25.6
                End If
                Data_Raw_3 = Data_Raw_3 * 0.1
                Data_Conv_TPS_2 = Data_Raw_2 + Data_Raw_3
                Form1.Data_TPS = Data_Conv_TPS_2 'output value
                Form1.Label_CAN_TPS_ETEC.Text = "Throttle Opening: " & Data_Conv_TPS_2
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Trace.WriteLine("Monitor TPS Position Disabled")
            Form1.Base_TPS_Gauge.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Turns on the TPS panel when "TPS VOLTAGE" is installed, but writes only the voltage label;
    ''' Form1.Data_TPS is not changed.
    ''' </summary>
    Sub CAN_Monitor_TPS_Voltage_ETEC(ByVal show As Boolean)
        Dim Data_Raw_2 As Double
        Dim Data_Raw_3 As Double
        Dim Data_Conv_TPS_2 As Double
        Dim result As Boolean
        Dim Data_Raw_1 As String
        If show And CAN_DCB_Options.Has_Installed("TPS VOLTAGE") Then
            Form1.Base_TPS_Gauge.Visible = True
            Trace.WriteLine("Monitor-Reading TPS Position")
            result = CAN_Functions.Packet_Req("F417" & Form1.SEADOO_ECU_ID & "010322373A000000", 9)
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_1 = MPI_Get(7, True)
                Data_Raw_2 = Val("&h" & MPI_Get(1, True))
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                Data_Raw_1 = MPI_Get(1, True)
                ' The first byte counts 1.25 V steps and the second counts 5/1024 V steps: 2 and
                ' "40" (64) give 2.5 + 0.3125 = 2.8125, which rounds to 2.81.
                Data_Raw_2 = Data_Raw_2 * 1.25
                Data_Raw_3 = Data_Raw_3 * (5 / 1024)
                Data_Conv_TPS_2 = Data_Raw_2 + (Data_Raw_3)
                Data_Conv_TPS_2 = Round(Data_Conv_TPS_2, 2)
                ' Negative results are shown as 0.
                If Data_Conv_TPS_2 < 0 Then
                    Data_Conv_TPS_2 = 0
                End If
                Form1.Label_CAN_VLT_ETEC.Text = "Throttle Voltage: " & Data_Conv_TPS_2
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Trace.WriteLine("Monitor TPS Position Disabled")
            Form1.Base_TPS_Gauge.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same three-way option order as the other engine readers; each branch uses its own request
    ''' code and scaling, and each updates both the TPS gauge value and the label text.
    ''' </summary>
    Sub CAN_Monitor_TPS_Position(ByVal show As Boolean)
        Dim Data_Conv_TPS_2 As Double
        Dim Data_Raw_2 As Double
        Dim Data_Raw_3 As Double
        Dim result As Boolean
        Dim Data_Raw_1 As String
        If CAN_DCB_Options.Has_Installed("IS MONITOR") Then
            If show And CAN_DCB_Options.Has_Installed("TPS") Then
                Form1.Base_TPS_Gauge.Visible = True
                Trace.WriteLine("iS Monitor-Reading TPS Position")
                result = CAN_Functions.Packet_Req("F624", 0)
                Form1.bytes_waiting = CInt(real_time_bytes_waiting())
                If result = False Then

                    Data_Raw_2 = Val("&h" & MPI_Get(1, True))
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True))

                    ' IS MONITOR scaling: "80" (128) gives 3.137 and "02" gives 12.5, for a total
                    ' of about 15.64.
                    Data_Raw_2 = Data_Raw_2 * 0.02451
                    Data_Raw_3 = Data_Raw_3 * 6.25

                    Data_Conv_TPS_2 = Data_Raw_2 + Data_Raw_3
                    Form1.Data_TPS = Data_Conv_TPS_2 'output value
                    Form1.Label_CAN_TPS.Text = "Throttle Opening: " & Data_Conv_TPS_2
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor TPS Position Disabled")
                Form1.Base_TPS_Gauge.Visible = False
            End If
        ElseIf CAN_DCB_Options.Has_Installed("POWERTEK") Then
            If show And CAN_DCB_Options.Has_Installed("TPS") Then
                Form1.Base_TPS_Gauge.Visible = True
                Trace.WriteLine("Monitor-Reading TPS Position")
                result = CAN_Functions.Packet_Req("F4DE", 0)
                If result = False Then
                    Data_Raw_2 = Val("&h" & MPI_Get(1, True))
                    ' The POWERTEK reading is a single byte in half steps: "C8" (200) gives 100.
                    Data_Conv_TPS_2 = Data_Raw_2 * 0.5
                    Form1.Data_TPS = Data_Conv_TPS_2 'output value
                    Form1.Label_CAN_TPS.Text = "Throttle Opening: " & Data_Conv_TPS_2
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor TPS Position Disabled")
                Form1.Base_TPS_Gauge.Visible = False
            End If
        Else
            If show And CAN_DCB_Options.Has_Installed("TPS") Then
                Form1.Base_TPS_Gauge.Visible = True
                Trace.WriteLine("Monitor-Reading TPS Position")
                result = CAN_Functions.Packet_Req("F610", 0)
                Form1.bytes_waiting = CInt(real_time_bytes_waiting())
                If result = False Then
                    Data_Raw_2 = Val("&h" & MPI_Get(1, True)) '   get the first byte (bits 3-10)
                    Data_Raw_3 = Val("&h" & MPI_Get(1, True)) '   get the second byte (bits 12-14)

                    ' Default scaling: "80" (128) gives 0.3328 and "40" (64) gives 43.008, for a
                    ' total of about 43.34.
                    Data_Raw_2 = Data_Raw_2 * 0.0026
                    Data_Raw_3 = Data_Raw_3 * 0.672

                    Data_Conv_TPS_2 = Data_Raw_2 + Data_Raw_3
                    Form1.Data_TPS = Data_Conv_TPS_2 'output value
                    Form1.Label_CAN_TPS.Text = "Throttle Opening: " & Data_Conv_TPS_2
                Else
                    Trace.WriteLine("Bad Data read")
                    Trace.Flush()
                End If
            Else
                Trace.WriteLine("Monitor TPS Position Disabled")
                Form1.Base_TPS_Gauge.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only bit 0x08 of this byte is decoded, into the reverse LED; FF leaves the LED unchanged.
    ''' </summary>
    Sub CAN_Monitor_Bit_Flags_2()
        Dim MaskData As Integer
        Trace.WriteLine("Monitor-Reading Bit Flags 2")
        Dim result As Boolean = CAN_Functions.Packet_Req("F611", 0)
        Form1.bytes_waiting = CInt(real_time_bytes_waiting())
        If result = False Then
            Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
            If Data_Raw_3 < &HFF Then
                MaskData = Data_Raw_3 And 8
                If MaskData = 8 Then ' IS reverse gear
                    Form1.LED_ECU_Reverse.Checked = True

                Else
                    Form1.LED_ECU_Reverse.Checked = False
                End If
            Else
                Trace.WriteLine("Read FF from the Bit Flags 2")
            End If

        Else
            Trace.WriteLine("Bad Data read")
            Trace.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Reads a DESS flag byte and shows at most one status message, even when several bits are set.
    ''' </summary>
    Sub CAN_Monitor_DESS_Status_Flag()
        Dim Data_Raw_3 As Integer
        Dim MaskData As Integer
        Dim Display As Boolean
        Trace.WriteLine("Monitor-Reading DESS Status Flag")
        Dim result As Boolean = CAN_Functions.Packet_Req("F612", 0)
        ' Display stays False unless one of the six tested bits is set, and it alone decides
        ' whether the label is shown at the end.
        Display = False
        Form1.bytes_waiting = CInt(real_time_bytes_waiting())
        If result = False Then
            ' Unlike the other flag readers, this one does not skip a value of FF; FF sets all six
            ' bits, so the label ends on "De-Activated".
            Data_Raw_3 = Val("&h" & MPI_Get(1, True))
            ' Bits are tested from 0x80 down to 0x04, and each match overwrites the text and
            ' colour, so the lowest set bit wins: "84" first gives "Invalid" and then ends as
            ' "De-Activated" in green-yellow.
            MaskData = Data_Raw_3 And &H80
            If MaskData = &H80 Then
                Form1.Monitor_DESS_Status.ForeColor = Color.OrangeRed
                Form1.Monitor_DESS_Status.Text = "DESS Status = Invalid"
                Display = True
            End If

            MaskData = Data_Raw_3 And &H40
            If MaskData = &H40 Then
                Form1.Monitor_DESS_Status.ForeColor = Color.OrangeRed
                Form1.Monitor_DESS_Status.Text = "DESS Status = Bad CRC"
                Display = True
            End If

            MaskData = Data_Raw_3 And &H20
            If MaskData = &H20 Then
                Form1.Monitor_DESS_Status.ForeColor = Color.OrangeRed
                Form1.Monitor_DESS_Status.Text = "DESS Status = Open Circuit"
                Display = True
            End If

            MaskData = Data_Raw_3 And &H10
            If MaskData = &H10 Then
                Form1.Monitor_DESS_Status.ForeColor = Color.OrangeRed
                Form1.Monitor_DESS_Status.Text = "DESS Status = Shorted to Battery"
                Display = True
            End If

            MaskData = Data_Raw_3 And &H8
            If MaskData = &H8 Then
                Form1.Monitor_DESS_Status.ForeColor = Color.OrangeRed
                Form1.Monitor_DESS_Status.Text = "DESS Status = Shorted to Ground"
                Display = True
            End If

            MaskData = Data_Raw_3 And &H4
            If MaskData = &H4 Then
                Form1.Monitor_DESS_Status.ForeColor = Color.GreenYellow
                Form1.Monitor_DESS_Status.Text = "DESS Status = De-Activated"
                Display = True
            End If
        Else
            Trace.WriteLine("Bad Data read")
            Trace.Flush()
        End If

        ' With no tested bit set, or after a failed read, the label is hidden and its text reset,
        ' but its ForeColor keeps whatever the last match set.
        If Display Then
            Form1.Monitor_DESS_Status.Visible = True
        Else
            Form1.Monitor_DESS_Status.Visible = False
            Form1.Monitor_DESS_Status.Text = "DESS Status = unknown"
        End If
    End Sub

    ''' <summary>
    ''' Maps bits 0x01, 0x08, 0x10 and 0x20 of a third flag byte to oil, start, stop and DESS switch
    ''' LEDs; FF leaves all four unchanged.
    ''' </summary>
    Sub CAN_Monitor_Bit_Flags_3()
        Dim MaskData As Integer
        Trace.WriteLine("Monitor-Reading Bit Flags 3")
        Dim result As Boolean = CAN_Functions.Packet_Req("F613", 0)
        Form1.bytes_waiting = CInt(real_time_bytes_waiting())
        If result = False Then
            Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
            If Data_Raw_3 < &HFF Then
                MaskData = Data_Raw_3 And 1  'IS low oil
                If MaskData = 1 Then
                    Form1.LED_ECU_Low_Oil.Checked = True 'low oil pressure
                Else
                    Form1.LED_ECU_Low_Oil.Checked = False
                End If

                MaskData = Data_Raw_3 And 8
                If MaskData = 8 Then 'IS direct start button
                    Form1.LED_ECU_Start_Button.Checked = True
                Else
                    Form1.LED_ECU_Start_Button.Checked = False
                End If

                'Stop Button
                MaskData = Data_Raw_3 And 16
                If MaskData = 16 Then  'IS stop button
                    Form1.LED_ECU_Stop_Button.Checked = True
                Else
                    Form1.LED_ECU_Stop_Button.Checked = False
                End If

                MaskData = Data_Raw_3 And &H20
                If MaskData = &H20 Then 'IS DESS Switch
                    Form1.LED_ECU_DESS_Switch.Checked = True
                Else
                    Form1.LED_ECU_DESS_Switch.Checked = False

                End If
            Else
                Trace.WriteLine("Read FF from the Bit_Flags_3")
            End If

        Else
            Trace.WriteLine("Bad Data read")
            Trace.Flush()
        End If
    End Sub

    ''' <summary>
    ''' Only the two lowest bits are decoded, into the engine controller's VTS up and down LEDs; a
    ''' reply of FF is skipped.
    ''' </summary>
    Sub CAN_Monitor_Bit_Flags_4()
        Dim MaskData As Integer
        Trace.WriteLine("Monitor-Reading Bit Flags 4")
        Dim result As Boolean = CAN_Functions.Packet_Req("F617", 0)
        Form1.bytes_waiting = CInt(real_time_bytes_waiting())
        If result = False Then
            Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
            If Data_Raw_3 < &HFF Then
                'VTS Up
                MaskData = Data_Raw_3 And 1
                If MaskData = 1 Then
                    Form1.LED_ECU_VTS_Up.Checked = True
                Else
                    Form1.LED_ECU_VTS_Up.Checked = False
                End If
                'vts Down
                MaskData = Data_Raw_3 And 2
                If MaskData = 2 Then
                    Form1.LED_ECU_VTS_Dwn.Checked = True
                Else
                    Form1.LED_ECU_VTS_Dwn.Checked = False
                End If
            Else
                Trace.WriteLine("Read FF from the Bit_Flags_4")
            End If

        Else
            Trace.WriteLine("Bad Data read")
            Trace.Flush()
        End If
    End Sub

    ''' <summary>
    ''' The raw byte goes to the form without scaling: "64" gives 100.
    ''' </summary>
    Sub CAN_Monitor_IACV_Position(ByVal show As Boolean)
        If show And CAN_DCB_Options.Has_Installed("IACV POSITION") Then
            Form1.Base_IACV_Position.Visible = True
            Trace.WriteLine("Monitor-Reading IACV Position")
            Dim result As Boolean = CAN_Functions.Packet_Req("F614", 0)
            Dim Data_Raw_3 As Integer
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                Form1.Data_IACV_Position = Data_Raw_3
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_IACV_Position.Visible = False
            Trace.WriteLine("Monitor IACV disabled")
        End If
    End Sub

    ''' <summary>
    ''' Unlike most readers, this one writes the result straight to Gauge_Controls instead of a
    ''' Form1 data property.
    ''' </summary>
    Sub CAN_Monitor_Knock_Sensor(ByVal show As Boolean)
        If show And CAN_DCB_Options.Has_Installed("KNOCK SENSOR") Then
            Trace.WriteLine("Monitor-Reading Knock Sensor")
            Form1.Base_Knock_Sensor.Visible = True
            Dim result As Boolean = CAN_Functions.Packet_Req("F615", 0)
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
                ' The scaled value is rounded to a whole number before the offset is added: a raw
                ' 10 gives 13.65, stored as 14, then 33.
                Data_Raw_3 = Data_Raw_3 * 1.365
                Data_Raw_3 += 19
                Gauge_Controls.Knock_Sensor(Data_Raw_3)
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Trace.WriteLine("Monitor Knock Sensor Disabled")
            Form1.Base_Knock_Sensor.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The raw byte is passed straight to the atmospheric gauge on Gauge_Controls, with no scaling.
    ''' </summary>
    Sub CAN_Monitor_Atmospheric_Pressure(ByVal show As Boolean)
        If show And CAN_DCB_Options.Has_Installed("ATMOSPHERIC PRESSURE") Then
            Form1.Base_Atmospheric_Pressure_Gauge.Visible = True
            Trace.WriteLine("Monitor-Reading Atmospheric Pressure")
            Dim result As Boolean = CAN_Functions.Packet_Req("F616", 0)
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Dim Data_Raw_3 As Integer = Val("&h" & MPI_Get(1, True))
                Gauge_Controls.Atmospheric_Pressure_Gauge(Data_Raw_3)
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_Atmospheric_Pressure_Gauge.Visible = False
            Trace.WriteLine("Monitor Atmospheric Pressure Gauge")
        End If
    End Sub

    ''' <summary>
    ''' The raw FA04 byte becomes the fuel level unchanged; the cluster block readers also write
    ''' Data_Fuel_Level, so the reader that runs last decides what is shown.
    ''' </summary>
    Sub CAN_Monitor_Fuel_Gauge(ByVal Show As Boolean)
        If Show And CAN_DCB_Options.Has_Installed("FUEL LEVEL") Then
            Form1.Base_Fuel_Gauge.Visible = True
            Trace.WriteLine("Monitor-Reading FUEL LEVEL")
            Dim result As Boolean = CAN_Functions.Packet_Req("FA04", 0)
            Dim Data_Raw_3 As Integer
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                Form1.Data_Fuel_Level = Data_Raw_3
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_Fuel_Gauge.Visible = False
            Trace.WriteLine("Monitor FUEL LEVEL")
        End If
    End Sub

    ''' <summary>
    ''' Reads the cluster's fuel byte, but its panel depends on the "FUEL LEVEL" option in
    ''' CAN_DCB_Options, not in the cluster option set.
    ''' </summary>
    Sub CAN_Monitor_Fuel_Gauge_Cluster(ByVal Show As Boolean)
        If Show And CAN_DCB_Options.Has_Installed("FUEL LEVEL") Then
            Form1.Base_Fuel_Gauge.Visible = True
            Trace.WriteLine("Monitor-Reading Cluster FUEL LEVEL")
            Dim result As Boolean = CAN_Functions.Packet_Req("FD10", 0)
            Dim Data_Raw_3 As Integer
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                Form1.Data_Fuel_Level = Data_Raw_3
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_Fuel_Gauge.Visible = False
            Trace.WriteLine("Monitor FUEL LEVEL")
        End If
    End Sub

    ''' <summary>
    ''' The only reader that uses CAN_DCB_Cluster_Options; its byte is multiplied by 100, so "05"
    ''' shows as 500.
    ''' </summary>
    Sub CAN_Monitor_Speed_Gauge_Cluster(ByVal Show As Boolean)
        If Show And CAN_DCB_Cluster_Options.Has_Installed("SPEED") Then
            Form1.Base_Speed.Visible = True
            Trace.WriteLine("Monitor-Reading Cluster Speed")
            Dim result As Boolean = CAN_Functions.Packet_Req("FD12", 0)
            Dim Data_Raw_3 As Integer
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                Form1.Data_Speed_Gauge = Data_Raw_3 * 100
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_Speed.Visible = False
            Trace.WriteLine("Monitor Cluster Speed")
        End If
    End Sub

    ''' <summary>
    ''' Both units come back from a single MPI_Get(2) call and are parsed as one hex number, first
    ''' byte high: "01" then "2C" would give 300.
    ''' </summary>
    Sub CAN_Monitor_Speed_Gauge(ByVal Show As Boolean)
        If Show And CAN_DCB_Options.Has_Installed("SPEED") Then
            Form1.Base_Speed.Visible = True
            Trace.WriteLine("Monitor-Reading Speed")
            Dim result As Boolean = CAN_Functions.Packet_Req("FA06", 0)
            Dim Data_Raw_3 As Integer
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_3 = Val("&h" & MPI_Get(2, True))
                Form1.Data_Speed_Gauge = Data_Raw_3
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_Speed.Visible = False
            Trace.WriteLine("Monitor Speed")
        End If
    End Sub

    ''' <summary>
    ''' Hides the radiator panel on every call, whatever Show is, and sends no request.
    ''' </summary>
    Sub CAN_Monitor_Radiator_Gauge(ByVal Show As Boolean)
        Form1.Base_Radiator_Temp_Gauge.Visible = False
    End Sub

    ''' <summary>
    ''' The raw lake temperature byte is shown with no offset, unlike the default engine and intake
    ''' temperature readings.
    ''' </summary>
    Sub CAN_Monitor_Lake_Temp(ByVal Show As Boolean)
        If Show And CAN_DCB_Options.Has_Installed("LAKE TEMP") Then
            Form1.Base_Lake_Temp_Gauge.Visible = True
            Trace.WriteLine("Monitor-Reading LAKE TEMP")
            Dim result As Boolean = CAN_Functions.Packet_Req("FA05", 0)
            Dim Data_Raw_3 As Integer
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                Form1.Data_Lake_Temp = Data_Raw_3
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_Lake_Temp_Gauge.Visible = False
            Trace.WriteLine("Monitor LAKE TEMP")
        End If
    End Sub

    ''' <summary>
    ''' Hides the TOPS panel on every call without sending a request; Show is not used.
    ''' </summary>
    Sub CAN_Monitor_TOPS_Position(ByVal Show As Boolean)
        Form1.Base_TOPS_Position.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the IBV panel on every call without sending a request; Show is not used.
    ''' </summary>
    Sub CAN_Monitor_IBV_Position(ByVal Show As Boolean)
        Form1.Base_IBV_Position.Visible = False
    End Sub

    ''' <summary>
    ''' The raw VTS byte is passed to the form unchanged.
    ''' </summary>
    Sub CAN_Monitor_VTS_Position(ByVal Show As Boolean)
        If Show And CAN_DCB_Options.Has_Installed("VTS") Then
            Form1.Base_VTS_Position.Visible = True
            Trace.WriteLine("Monitor-Reading VTS Position")
            Dim result As Boolean = CAN_Functions.Packet_Req("FA03", 0)
            Dim Data_Raw_3 As Integer
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                Form1.Data_VTS_Position = Data_Raw_3
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Form1.Base_VTS_Position.Visible = False
            Trace.WriteLine("Monitor VTS")
        End If
    End Sub

    ''' <summary>
    ''' Checks no installed option and does not skip FF, so a reply of FF lights all four MPEM LEDs.
    ''' When Show is False it only writes a trace line, leaving the LEDs as they were.
    ''' </summary>
    Sub CAN_Monitor_Indicator_Flags(ByVal Show As Boolean)
        If Show Then
            Trace.WriteLine("Monitor-Reading Indicator Flags")
            Dim result As Boolean = CAN_Functions.Packet_Req("FA07", 0)
            Dim Data_Raw_3 As Integer
            Dim block_set As Integer
            Dim mode As Integer
            Dim vts_up As Integer
            Dim vts_down As Integer
            Form1.bytes_waiting = CInt(real_time_bytes_waiting())
            If result = False Then
                Data_Raw_3 = Val("&h" & MPI_Get(1, True))
                ' The four lowest bits map in order to set, mode, VTS up and VTS down: "05" lights
                ' Set and VTS Up and switches off the other two.
                block_set = Data_Raw_3 And 1
                If block_set = 1 Then
                    Form1.Led_MPEM_Set_Button.Checked = True 'cruse control set
                Else
                    Form1.Led_MPEM_Set_Button.Checked = False
                End If

                mode = Data_Raw_3 And 2
                If mode = 2 Then
                    Form1.Led_MPEM_Mode_Button.Checked = True 'cruse control mode
                Else
                    Form1.Led_MPEM_Mode_Button.Checked = False
                End If

                vts_up = Data_Raw_3 And 4
                If vts_up = 4 Then
                    Form1.Led_MPEM_VTS_Up.Checked = True
                Else
                    Form1.Led_MPEM_VTS_Up.Checked = False
                End If

                vts_down = Data_Raw_3 And 8
                If vts_down = 8 Then
                    Form1.Led_MPEM_VTS_Down.Checked = True
                Else
                    Form1.Led_MPEM_VTS_Down.Checked = False
                End If
            Else
                Trace.WriteLine("Bad Data read")
                Trace.Flush()
            End If
        Else
            Trace.WriteLine("Monitor VTS")
        End If
    End Sub

End Class
