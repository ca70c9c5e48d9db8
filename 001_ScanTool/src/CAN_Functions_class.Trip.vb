' Reads three two-byte trip values, distance A, distance B and hours, from the vehicle over CAN
' and stores them in arrays on Form1. Each loader sets a status message, sends a request with
' Packet_Req, checks that at least two reply bytes are waiting, then reads them one at a time with
' MPI_Get. True means failure and False means success.
Imports ScanTool.Protocol_PWM
Imports ScanTool.Protocol_CAN
Imports ScanTool.Protocol_Misc

Partial Public Class CAN_Functions_class

#Region "readdata"
    ''' <summary>
    ''' Returns True on a short reply and leaves Form1.Trip_Distance_A unchanged; returns False once
    ''' both bytes are stored.
    ''' </summary>
    Function Load_CAN_Trip_Distance_A()


        Form1.ToolStripStatusLabel2.Text = ml_string(593, "Loading Trip Distance A")
        Dim dataloc As Integer
        Dim data_location As Integer
        Dim data_length As Integer
        Dim ok As Boolean = False

        ok = Packet_Req("FD05", 1)

        dataloc = real_time_bytes_waiting()
        If dataloc > 1 Then
            ' The "&h" prefix makes VB convert MPI_Get's hex text to a number on assignment, so
            ' "1A" becomes 26. Each call takes the next waiting byte, so order sets element 0 and
            ' 1.
            Form1.Trip_Distance_A(0) = "&h" & MPI_Get(1, True)
            Form1.Trip_Distance_A(1) = "&h" & MPI_Get(1, True)

            data_location = Form1.Trip_Distance_A(0)
            data_length = Form1.Trip_Distance_A(1)

        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 2")
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Trip Distance A")
        Trace.Flush()

        Return False

    End Function


    Function Load_CAN_Trip_Distance_B()

        Form1.ToolStripStatusLabel2.Text = ml_string(594, "Loading Trip Distance B")
        Dim dataloc As Integer
        Dim ok As Boolean = False

        ' Same sequence as distance A, with a different request code.
        ok = Packet_Req("FD06", 1)

        dataloc = real_time_bytes_waiting()
        If dataloc > 1 Then
            Form1.Trip_Distance_B(0) = "&h" & MPI_Get(1, True)
            Form1.Trip_Distance_B(1) = "&h" & MPI_Get(1, True)

        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 2")
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Trip Distance B")
        Trace.Flush()

        Return False

    End Function


    Function Load_CAN_Trip_Hours()
        Form1.ToolStripStatusLabel2.Text = ml_string(595, "Loading Trip Hours")
        Dim dataloc As Integer
        Dim data_location As Integer
        Dim data_length As Integer
        Dim ok As Boolean = False

        ok = Packet_Req("FD07", 1)

        dataloc = real_time_bytes_waiting()
        If dataloc > 1 Then
            ' The hours bytes are converted into locals first and then copied into
            ' Form1.Trip_Hours.
            data_location = "&h" & MPI_Get(1, True)
            data_length = "&h" & MPI_Get(1, True)

            Form1.Trip_Hours(0) = data_location
            Form1.Trip_Hours(1) = data_length

        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 2")
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Trip Hours")
        Trace.Flush()

        Return False

    End Function

#End Region

End Class
