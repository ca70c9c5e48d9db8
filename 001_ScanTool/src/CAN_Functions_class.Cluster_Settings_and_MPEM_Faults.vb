' Reads instrument cluster settings and the MPEM control number and fault records over the CAN
' link, writing each result straight into Form1 controls or arrays. Most loaders share one
' pattern: they show a status message, send a request with Packet_Req, confirm enough bytes are
' waiting, then take the reply apart with MPI_Get as a fixed sequence of skipped header, value and
' trailer. The fault loader instead clears the buffers, sends its request with MPI_Send and polls
' for the reply itself. All reads consume one shared receive stream, so the number and order of
' MPI_Get calls must match the reply layout exactly. Each function returns True when a read fails
' and False when it succeeds.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.IO.Ports
Imports System.Math
Imports FTD2XX_NET.FTDI


Partial Public Class CAN_Functions_class


    ''' <summary>
    ''' With no As clause and Option Strict Off, the result is an Object that holds the Boolean. The
    ''' setting is applied to the form before the trailer check, so a True return can follow a
    ''' change to the combo box.
    ''' </summary>
    Private Function Can_load_Cluster_Units_Setting()
        Form1.ToolStripStatusLabel2.Text = ml_string(532, "Loading Cluster Units")
        ' Update repaints the form so the status text is visible before the blocking serial
        ' request runs.
        Form1.Update()

        Dim count As Integer
        Dim MPI_ERROR As Boolean = False

        MPI_ERROR = Packet_Req("FB22", 9)

        count = real_time_bytes_waiting()
        ' More than 9 bytes must be waiting. The byte count is checked before the request error
        ' flag, so a short reply is logged as too few bytes even when Packet_Req also reported an
        ' error.
        If count > 9 Then
            If MPI_ERROR = False Then
                Dim Test As String
                Dim h As Integer

                ' The first six units are the reply header and are discarded. The seventh is the
                ' setting value, which Val parses as hexadecimal because of the &h prefix.
                Test = MPI_Get(6, True)
                h = Val("&h" & MPI_Get(1, True))

                ' The three units after the value form a trailer, which is used only for the all-F
                ' check below.
                Test = MPI_Get(3, True)
                ' The mapping is inverted here: a device value of 0 selects combo index 1, and 1
                ' selects index 0. Any other value leaves the current selection unchanged.
                If h = 0 Then
                    Form1.ComboBox_CAN_Cluster_Units.SelectedIndex = 1
                End If
                If h = 1 Then
                    Form1.ComboBox_CAN_Cluster_Units.SelectedIndex = 0
                End If

                ' A trailer made only of F characters, or one that is empty, is treated as a read
                ' that went unanswered, so the function returns True.
                If Test.Trim("F"c) = "" Then Return (True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return (True)
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return (True)
        End If

        Trace.WriteLine("Data Read Complete - Loading Cluster Units")
        Trace.Flush()
        Return (MPI_ERROR)
    End Function

    Private Function Can_load_Cluster_Compass_Pitch_Setting()
        Form1.ToolStripStatusLabel2.Text = ml_string(533, "Loading Cluster Compass Pitch")
        Form1.Update()

        Dim count As Integer

        Dim MPI_ERROR As Boolean = False

        MPI_ERROR = Packet_Req("FB15", 9)

        count = real_time_bytes_waiting()
        If count > 9 Then
            If MPI_ERROR = False Then
                Dim Test As String
                Dim h As Integer

                Test = MPI_Get(6, True)

                h = Val("&h" & MPI_Get(1, True))
                Test = MPI_Get(3, True)
                ' Only the raw values &H29 and &H33 are recognised, and they select index 0 and
                ' index 1. Anything else leaves the combo box as it was.
                If h = &H29 Then
                    Form1.ComboBox_CAN_Cluster_Compass_Pitch.SelectedIndex = 0
                End If
                If h = &H33 Then
                    Form1.ComboBox_CAN_Cluster_Compass_Pitch.SelectedIndex = 1
                End If

                If Test.Trim("F"c) = "" Then Return (True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return (True)
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return (True)
        End If

        Trace.WriteLine("Data Read Complete - Loading Cluster Compass Pitch")
        Trace.Flush()
        Return (MPI_ERROR)
    End Function

    Private Function Can_load_Cluster_Model_Year_Setting()
        Form1.ToolStripStatusLabel2.Text = ml_string(534, "Loading Cluster Model Year")
        Form1.Update()

        Dim count As Integer

        Dim MPI_ERROR As Boolean = False
        MPI_ERROR = Packet_Req("FB20", 9)

        count = real_time_bytes_waiting()
        If count > 9 Then
            If MPI_ERROR = False Then
                Dim Test As String
                Dim h As Integer

                Test = MPI_Get(6, True)
                h = Val("&h" & MPI_Get(1, True))

                Test = MPI_Get(3, True)
                ' The device value maps directly to the combo index, unlike the inverted units
                ' setting.
                If h = 0 Then
                    Form1.ComboBox_CAN_Cluster_Model_Year.SelectedIndex = 0
                End If
                If h = 1 Then
                    Form1.ComboBox_CAN_Cluster_Model_Year.SelectedIndex = 1
                End If

                If Test.Trim("F"c) = "" Then Return (True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return (True)
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return (True)
        End If

        Trace.WriteLine("Data Read Complete - Loading Cluster Model Year")
        Trace.Flush()
        Return (MPI_ERROR)
    End Function

    Private Function CAN_load_Cluster_Super_Charger()
        Form1.ToolStripStatusLabel2.Text = ml_string(535, "Loading Cluster Super Charger Hours")
        Form1.Update()

        Dim count As Integer

        Dim temp_byte_1, temp_byte_2, temp_byte_3 As Byte
        Dim MPI_ERROR As Boolean = False
        Dim Test As String

        MPI_ERROR = Packet_Req("FB14", 9)

        count = real_time_bytes_waiting()
        If count > &H9 Then
            If MPI_ERROR = False Then
                Test = MPI_Get(6, True)
                ' A header of twelve F characters means no data came back, so the function returns
                ' True before it touches the hours array.
                If Test = "FFFFFFFFFFFF" Then Return (True)
                ' Storing the Double from Val in a Byte relies on Option Strict Off for the
                ' implicit conversion. A parsed value above 255 would throw an OverflowException.
                temp_byte_1 = Val("&h" & MPI_Get(1, True))
                temp_byte_2 = Val("&h" & MPI_Get(1, True))
                temp_byte_3 = Val("&h" & MPI_Get(1, True))
                Test = MPI_Get(1, True)
                ' Only the first two value bytes are stored, and slot 2 is always set to 0
                ' whatever the reply holds. The unit read after the three value bytes serves as
                ' the trailer.
                Form1.cluster_super_charger_hours(0) = temp_byte_1
                Form1.cluster_super_charger_hours(1) = temp_byte_2
                Form1.cluster_super_charger_hours(2) = 0
                If Test.Trim("F"c) = "" Then Return (True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return (True)
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return (True)
        End If

        Trace.WriteLine("Data Read Complete - Loading Cluster Super Charger Hours")
        Trace.Flush()
        Return (MPI_ERROR)
    End Function

    Private Function CAN_load_Cluster_Hours()
        Form1.ToolStripStatusLabel2.Text = ml_string(536, "Loading Cluster Hours")
        Form1.Update()

        Dim count As Integer

        Dim temp_byte_1, temp_byte_2, temp_byte_3 As Byte
        Dim MPI_ERROR As Boolean = False
        Dim Test As String
        MPI_ERROR = Packet_Req("FB12", 9)

        count = real_time_bytes_waiting()
        If count > &H9 Then
            If MPI_ERROR = False Then
                Test = MPI_Get(6, True)
                ' This follows the same layout as the super charger read, but the bytes go into
                ' cluster_hours.
                If Test = "FFFFFFFFFFFF" Then Return (True)
                temp_byte_1 = Val("&h" & MPI_Get(1, True))
                temp_byte_2 = Val("&h" & MPI_Get(1, True))
                temp_byte_3 = Val("&h" & MPI_Get(1, True))
                Test = MPI_Get(1, True)
                Form1.cluster_hours(0) = temp_byte_1
                Form1.cluster_hours(1) = temp_byte_2
                Form1.cluster_hours(2) = 0
                If Test.Trim("F"c) = "" Then Return (True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return (True)
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return (True)
        End If

        Trace.WriteLine("Data Read Complete - Loading Cluster Hours")
        Trace.Flush()
        Return (MPI_ERROR)
    End Function

    Private Function CAN_load_Cluster_Security_Encoding()
        Form1.ToolStripStatusLabel2.Text = ml_string(537, "Loading Cluster Security Encoding")
        Form1.Update()
        Dim count As Integer

        Dim data As String
        Dim MPI_ERROR As Boolean = False

        ' This request passes 19, and the check below needs more than &H13 (19) bytes waiting,
        ' which is a longer reply than the single-value settings.
        MPI_ERROR = Packet_Req("FB02", 19)

        count = real_time_bytes_waiting()
        If count > &H13 Then
            If MPI_ERROR = False Then
                Dim Temp_data As String

                ' The layout is seven header units skipped, three data units, four units skipped,
                ' two more data units, then four trailer units. The five data units are joined
                ' exactly as MPI_Get returns them, with no conversion.
                Temp_data = MPI_Get(7, True)
                data = MPI_Get(3, True)
                Temp_data = MPI_Get(4, True)
                data = data & MPI_Get(2, True)
                Temp_data = MPI_Get(4, True)
                Form1.TextBox_Cluster_Security_Encoding.Text = data
                If Temp_data.Trim("F"c) = "" Then Return (True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return (True)
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return (True)
        End If

        Trace.WriteLine("Data Read Complete - Loading Cluster Security Encoding")
        Trace.Flush()
        Return (MPI_ERROR)
    End Function

    '-------------------------------------------------------------------------------
    'CAN functions

    Private Function Can_load_MPEM_Control_Number()
        Form1.ToolStripStatusLabel2.Text = ml_string(538, "Loading MPEM Control Number")
        Form1.Update()

        Dim count As Integer

        Dim data As String
        Dim temp_data, temp_data_1, temp_data_2, temp_data_3, temp_data_4 As String
        Dim MPI_ERROR As Boolean = False

        MPI_ERROR = Packet_Req("FA01", 19)

        count = real_time_bytes_waiting()
        If count > &H13 Then
            If MPI_ERROR = False Then

                temp_data = MPI_Get(7, True)
                ' Each data unit is parsed as hex and turned into a character. For example, a unit
                ' of "41" gives Val("&h41") = 65, and Chr(65) = "A". Five such characters form the
                ' control number.
                data = Chr(Val("&h" & MPI_Get(1, True)))
                temp_data_1 = Chr(Val("&h" & MPI_Get(1, True)))
                temp_data_2 = Chr(Val("&h" & MPI_Get(1, True)))
                ' These four units separate the two character groups. The last four units are the
                ' trailer checked below.
                temp_data = MPI_Get(4, True)
                temp_data_3 = Chr(Val("&h" & MPI_Get(1, True)))
                temp_data_4 = Chr(Val("&h" & MPI_Get(1, True)))
                temp_data = MPI_Get(4, True)
                Form1.TextBox_MPEM_Control_Number.Text = data & temp_data_1 & temp_data_2 & temp_data_3 & temp_data_4
                If temp_data.Trim("F"c) = "" Then Return (True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return (True)
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return (True)
        End If

        Trace.WriteLine("Data Read Complete - Loading MPEM Control Number")
        Trace.Flush()
        Return (MPI_ERROR)
    End Function


    Private Function Can_load_MPEM_Faults()

        Form1.ToolStripStatusLabel2.Text = ml_string(539, "Loading MPEM faults")
        Form1.Update()

        ' MPI_ERROR is never reassigned in this function, so the success path returns False and
        ' the Catch returns True.
        Dim MPI_ERROR As Boolean = False

        Dim Looper As Integer
        Dim count As Integer
        Dim mpi_test_model As Boolean
        Dim backline As String
        Dim h As Integer

        Dim remaining_bytes As Integer

        ' Both receive buffers are emptied before sending, so the header read below starts with
        ' this reply rather than with leftover bytes.
        CAN_Buffer_Cleaner()
        USB_Buffer_Cleaner()
        MPI_Send("FA10", False)
        ' This busy-waits until more than 9 bytes arrive or 15000 iterations pass. On a timeout
        ' the loop still exits and parsing goes ahead, and a failed read then lands in the Catch.
        While Not mpi_test_model
            Looper = Looper + 1
            If Looper = 15000 Then
                mpi_test_model = True
                Trace.WriteLine("        Trigger was loop count - TIMEOUT")
                Trace.Flush()
            End If
            If real_time_bytes_waiting() > 9 Then
                mpi_test_model = True
                Trace.WriteLine("        Trigger was enough bytes waiting")
                Trace.Flush()
            End If
        End While
        Try
            backline = MPI_Get(6, True)   'Get Header
            ' After the six-unit header, one hex unit gives remaining_bytes, which controls how
            ' many fault records the loop below reads.
            remaining_bytes = Val("&h" & MPI_Get(1, True).ToString())
            ' When faults_count is nonzero it is advanced first, so the new record goes into the
            ' next row. When it is 0, the first record is written into row 0.
            If Form1.faults_count <> 0 Then
                Form1.faults_count = Form1.faults_count + 1
            End If
            ' Each record is three bytes taken with MPI_Get_Byte into columns 0 to 2. Column 54 is
            ' set to 2 as the text line marker.
            Form1.ECU_MPEM_Faults(Form1.faults_count, 0) = MPI_Get_Byte()
            Form1.ECU_MPEM_Faults(Form1.faults_count, 1) = MPI_Get_Byte()
            Form1.ECU_MPEM_Faults(Form1.faults_count, 2) = MPI_Get_Byte()
            Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 2 'what line of text it goes to
            count = 0
            ' h is also incremented inside the body, so each pass covers two counts and stores two
            ' records after skipping four units. For example, remaining_bytes = 5 gives passes at
            ' h = 2 and h = 4, which is four records plus the first, five rows in all.
            ' remaining_bytes = 1 gives no passes and stores only the first record.
            For h = 2 To remaining_bytes
                Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                Form1.Update()
                backline = MPI_Get(4, True).ToString()
                ' faults_count is advanced before every write, so after the loop it indexes the
                ' last record stored.
                Form1.faults_count = Form1.faults_count + 1

                For Looper = 0 To 2
                    Form1.ECU_MPEM_Faults(Form1.faults_count, Looper) = MPI_Get_Byte() '0 to 2
                Next
                Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 2
                h = h + 1

                Form1.faults_count = Form1.faults_count + 1
                For Looper = 0 To 2
                    Form1.ECU_MPEM_Faults(Form1.faults_count, Looper) = MPI_Get_Byte()
                Next
                Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 2
            Next h
            Trace.WriteLine("Finished list of faults")
            Trace.Flush()
            Form1.ToolStripStatusLabel2.Text = ""
            Return (MPI_ERROR)
        Catch ex As Exception
            ' Any read or indexing failure ends up here and returns True, including a timed-out
            ' wait or faults_count running past the bounds of ECU_MPEM_Faults. Rows already
            ' written are left in place.
            Trace.WriteLine("Fault Loading MPEM Code has had an error: " & ex.Message)
            Return (True)
        End Try

    End Function   'CAN_Fault_Function


End Class
