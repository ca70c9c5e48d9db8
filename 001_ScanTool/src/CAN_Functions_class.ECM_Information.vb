' Reads three blocks of controller data over the CAN link and stores the decoded bytes in arrays
' on Form1. Each function shows a status text and sends a request through Packet_Req along with
' the byte count it expects. It then checks real_time_bytes_waiting against that count and takes
' the reply apart with successive MPI_Get calls, turning each hex string into a number with Val.
' The calls must stay in their order because each one takes the next bytes of the reply, and the
' discarded groups keep later fields aligned. Every function returns True on failure and False
' once the data is stored.
#Region " Imports "

Imports System
Imports System.IO.Ports
Imports System.Drawing.Color
Imports System.Math
Imports System.Windows
Imports ScanTool.Globals
Imports ScanTool.CommonFunctions
Imports ScanTool.ML

#End Region

Partial Public Class CAN_Functions_class

#Region " Load ECU Information "

    ''' <summary>
    ''' Fills CAN_ECU_Hardware_Buffer slots 0 to 31 from the reply to "F4C0". The result has no
    ''' declared type, so callers get a Boolean inside an Object.
    ''' </summary>
    Private Function CAN_load_ECM_Information(ByVal retry_count As Integer)
        Form1.ToolStripStatusLabel2.Text = ml_string(699, "Loading ECM Information")
        ' Update repaints the form before the blocking serial read begins, so the new status text
        ' is visible while the read waits.
        Form1.Update()

        ' Holds the Packet_Req result; True means the request failed, matching the True returned
        ' on every failure path below.
        Dim error_flag As Boolean = False
        Dim cr_is As String
        Dim i As Integer

        'Set up read of 22 messages to device

        error_flag = Packet_Req("F4C0", 59)          'Start diagnostic session, PCM

        ' Clearing all 32 slots first means any early return below leaves zeros rather than values
        ' from an earlier read.
        For i = 0 To 31
            Form1.CAN_ECU_Hardware_Buffer(i) = 0
        Next

        Dim bw As Integer

        bw = real_time_bytes_waiting()

        ' The reply consumed below is 60 bytes: 7 skipped plus 3 values, then four groups of 4
        ' skipped plus 6 values, then 4 skipped plus 5 values, then 1 trailing byte. So "> 59"
        ' means the whole reply is waiting.
        If bw > 59 Then 'not bothering with status messages
            If error_flag = False Then
                ' The all-F comparison shows MPI_Get returns two hex digits per byte. Seven 0xFF
                ' header bytes mean a failed read, and the buffer stays zeroed.
                cr_is = MPI_Get(7, True)
                If cr_is = "FFFFFFFFFFFFFF" Then
                    Return True
                End If

                'parse values
                Form1.CAN_ECU_Hardware_Buffer(0) = Val("&h" & MPI_Get(1, True))  '7
                ' Val with the "&h" prefix parses the hex pair, so "1A" becomes 26. Each call
                ' moves one byte further into the reply.
                Form1.CAN_ECU_Hardware_Buffer(1) = Val("&h" & MPI_Get(1, True))  '8
                Form1.CAN_ECU_Hardware_Buffer(2) = Val("&h" & MPI_Get(1, True))  '9
                ' Dropping these 4 bytes keeps each group aligned. Removing or adding one MPI_Get
                ' here shifts every later slot by one byte.
                cr_is = MPI_Get(4, True)
                Form1.CAN_ECU_Hardware_Buffer(3) = Val("&h" & MPI_Get(1, True))  'a
                Form1.CAN_ECU_Hardware_Buffer(4) = Val("&h" & MPI_Get(1, True))  'b
                Form1.CAN_ECU_Hardware_Buffer(5) = Val("&h" & MPI_Get(1, True))  'c
                Form1.CAN_ECU_Hardware_Buffer(6) = Val("&h" & MPI_Get(1, True))  'd
                Form1.CAN_ECU_Hardware_Buffer(7) = Val("&h" & MPI_Get(1, True))  'e
                Form1.CAN_ECU_Hardware_Buffer(8) = Val("&h" & MPI_Get(1, True))  'f
                cr_is = MPI_Get(4, True)
                Form1.CAN_ECU_Hardware_Buffer(9) = Val("&h" & MPI_Get(1, True))  '10
                Form1.CAN_ECU_Hardware_Buffer(10) = Val("&h" & MPI_Get(1, True))  '11
                Form1.CAN_ECU_Hardware_Buffer(11) = Val("&h" & MPI_Get(1, True))  '12
                Form1.CAN_ECU_Hardware_Buffer(12) = Val("&h" & MPI_Get(1, True))  '13
                Form1.CAN_ECU_Hardware_Buffer(13) = Val("&h" & MPI_Get(1, True))  '14
                Form1.CAN_ECU_Hardware_Buffer(14) = Val("&h" & MPI_Get(1, True))  '15
                cr_is = MPI_Get(4, True)
                Form1.CAN_ECU_Hardware_Buffer(15) = Val("&h" & MPI_Get(1, True))  '16
                Form1.CAN_ECU_Hardware_Buffer(16) = Val("&h" & MPI_Get(1, True))  '17
                Form1.CAN_ECU_Hardware_Buffer(17) = Val("&h" & MPI_Get(1, True))  '18
                Form1.CAN_ECU_Hardware_Buffer(18) = Val("&h" & MPI_Get(1, True))  '19
                Form1.CAN_ECU_Hardware_Buffer(19) = Val("&h" & MPI_Get(1, True))  '1a
                Form1.CAN_ECU_Hardware_Buffer(20) = Val("&h" & MPI_Get(1, True))  '1b
                cr_is = MPI_Get(4, True)
                Form1.CAN_ECU_Hardware_Buffer(21) = Val("&h" & MPI_Get(1, True))  '1c
                Form1.CAN_ECU_Hardware_Buffer(22) = Val("&h" & MPI_Get(1, True))  '1d
                Form1.CAN_ECU_Hardware_Buffer(23) = Val("&h" & MPI_Get(1, True))  '1e
                Form1.CAN_ECU_Hardware_Buffer(24) = Val("&h" & MPI_Get(1, True))  '1f
                Form1.CAN_ECU_Hardware_Buffer(25) = Val("&h" & MPI_Get(1, True))  '20
                Form1.CAN_ECU_Hardware_Buffer(26) = Val("&h" & MPI_Get(1, True))  '21
                cr_is = MPI_Get(4, True)
                Form1.CAN_ECU_Hardware_Buffer(27) = Val("&h" & MPI_Get(1, True))  '22
                Form1.CAN_ECU_Hardware_Buffer(28) = Val("&h" & MPI_Get(1, True))  '23
                Form1.CAN_ECU_Hardware_Buffer(29) = Val("&h" & MPI_Get(1, True))  '24
                Form1.CAN_ECU_Hardware_Buffer(30) = Val("&h" & MPI_Get(1, True))  '25
                Form1.CAN_ECU_Hardware_Buffer(31) = Val("&h" & MPI_Get(1, True))  '26
                ' Slot 31 ends the buffer, so only five values fill the last group. This extra
                ' byte is read and dropped to bring the total to 60.
                cr_is = MPI_Get(1, True)
            Else
                ' Reached when enough bytes arrived but Packet_Req reported an error. The reply is
                ' left unread and the buffer stays zeroed.
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()

                Return True
            End If
        Else
            ' Fewer than 60 bytes are waiting, so nothing is consumed and the buffer keeps the
            ' zeros set above.
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Loading ECM Information")
        Trace.Flush()

        Return error_flag
    End Function

    ''' <summary>
    ''' Sends "E1 25" and needs at least 10 bytes waiting: 6 leading bytes are dropped and the next
    ''' 4 go to ETEC_Variant_Bits slots 0 to 3. There is no all-FF check and the array is not
    ''' cleared first, so a failed read leaves earlier variant bits in place.
    ''' </summary>
    Private Function CAN_load_ETEC_Variant_Bits()
        Form1.ToolStripStatusLabel2.Text = ml_string(959, "Loading ETEC Variant Bits")
        Form1.Update()

        Dim error_flag As Boolean = False
        Dim bytes_waiting As Integer
        Dim cr_is As String

        'Set up read of 2 messages to device

        error_flag = Packet_Req("E1 25", 9)         'MPEM calibration number

        bytes_waiting = real_time_bytes_waiting()

        If bytes_waiting > 9 Then 'not bothering with status messages
            If error_flag = False Then

                ' These six bytes are discarded as a whole before the four data bytes, which gives
                ' the 10 bytes the length check requires.
                cr_is = MPI_Get(6, True)  'FF FF EE 90 25 FE
                'parse values
                'calibration number
                Form1.ETEC_Variant_Bits(0) = Val("&h" & MPI_Get(1, True)) '1
                Form1.ETEC_Variant_Bits(1) = Val("&h" & MPI_Get(1, True)) '2
                Form1.ETEC_Variant_Bits(2) = Val("&h" & MPI_Get(1, True)) '3
                Form1.ETEC_Variant_Bits(3) = Val("&h" & MPI_Get(1, True)) '4
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()

                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Loading ECM Model Number")
        Trace.Flush()

        Return error_flag

    End Function

    ''' <summary>
    ''' Sends "E064" and fills MPEM slots 154 to 188, 35 bytes in all, leaving other MPEM slots
    ''' untouched. MPEM is not cleared first, so on any failure its earlier contents stay.
    ''' </summary>
    Private Function CAN_load_ECM_owner_ETEC(ByVal retry_count As Integer)

        Form1.ToolStripStatusLabel2.Text = ml_string(509, "Loading ECM Owner")
        Form1.Update()

        Dim error_flag As Boolean = False
        Dim bytes_waiting As Integer
        Dim i As Integer
        Dim cr_is As String

        'Set up read of 22 messages to device

        error_flag = Packet_Req("E064", 69)          'ECM Owner.

        i = 0
        bytes_waiting = real_time_bytes_waiting()

        ' This reply consumes 70 bytes: 7 skipped plus 3 values, five groups of 4 skipped plus 6
        ' values, 4 skipped plus 2 values, then a final 4 skipped. So "> 69" means all of it has
        ' arrived.
        If bytes_waiting > 69 Then 'not bothering with status messages
            If error_flag = False Then
                cr_is = MPI_Get(7, True)
                ' As in the hardware read, seven 0xFF bytes at the start mark a failed reply.
                If cr_is = "FFFFFFFFFFFFFF" Then
                    Return True
                End If

                'Parse data
                'Leftover items on frist Line
                Form1.MPEM(154) = Val("&h" & MPI_Get(1, True)) '8 0
                ' The first three values finish the 10-byte opening group, following the 7 bytes
                ' already skipped.
                Form1.MPEM(155) = Val("&h" & MPI_Get(1, True)) '9 7
                Form1.MPEM(156) = Val("&h" & MPI_Get(1, True)) '10 5
                cr_is = MPI_Get(4, True)
                'ECM owner number
                Form1.MPEM(157) = Val("&h" & MPI_Get(1, True)) '11 37
                Form1.MPEM(158) = Val("&h" & MPI_Get(1, True)) '12 63
                Form1.MPEM(159) = Val("&h" & MPI_Get(1, True)) '13 64
                Form1.MPEM(160) = Val("&h" & MPI_Get(1, True)) '14 30
                Form1.MPEM(161) = Val("&h" & MPI_Get(1, True)) '15 33
                Form1.MPEM(162) = Val("&h" & MPI_Get(1, True)) '16 32
                cr_is = MPI_Get(4, True)
                Form1.MPEM(163) = Val("&h" & MPI_Get(1, True)) '17 45
                Form1.MPEM(164) = Val("&h" & MPI_Get(1, True)) '18 65
                Form1.MPEM(165) = Val("&h" & MPI_Get(1, True)) '19 69
                Form1.MPEM(166) = Val("&h" & MPI_Get(1, True)) '20 89
                Form1.MPEM(167) = Val("&h" & MPI_Get(1, True)) '21 63
                Form1.MPEM(168) = Val("&h" & MPI_Get(1, True)) '22 64
                cr_is = MPI_Get(4, True)
                Form1.MPEM(169) = Val("&h" & MPI_Get(1, True)) '23 1
                Form1.MPEM(170) = Val("&h" & MPI_Get(1, True)) '24 0
                Form1.MPEM(171) = Val("&h" & MPI_Get(1, True)) '25 0
                Form1.MPEM(172) = Val("&h" & MPI_Get(1, True)) '26 85
                Form1.MPEM(173) = Val("&h" & MPI_Get(1, True)) '27 86
                Form1.MPEM(174) = Val("&h" & MPI_Get(1, True)) '28 67
                cr_is = MPI_Get(4, True)
                Form1.MPEM(175) = Val("&h" & MPI_Get(1, True)) '29 34
                Form1.MPEM(176) = Val("&h" & MPI_Get(1, True)) '30 45
                Form1.MPEM(177) = Val("&h" & MPI_Get(1, True)) '31 50
                Form1.MPEM(178) = Val("&h" & MPI_Get(1, True)) '32 85
                Form1.MPEM(179) = Val("&h" & MPI_Get(1, True)) '33 86
                Form1.MPEM(180) = Val("&h" & MPI_Get(1, True)) '34 67
                cr_is = MPI_Get(4, True)
                Form1.MPEM(181) = Val("&h" & MPI_Get(1, True)) '35 34
                Form1.MPEM(182) = Val("&h" & MPI_Get(1, True)) '36 45
                Form1.MPEM(183) = Val("&h" & MPI_Get(1, True)) '37 50
                Form1.MPEM(184) = Val("&h" & MPI_Get(1, True)) '38 85
                Form1.MPEM(185) = Val("&h" & MPI_Get(1, True)) '39 86
                Form1.MPEM(186) = Val("&h" & MPI_Get(1, True)) '40 67
                cr_is = MPI_Get(4, True)
                Form1.MPEM(187) = Val("&h" & MPI_Get(1, True)) '41 34
                ' The last group carries only two values. The 4 bytes read after it complete the
                ' 70-byte count so nothing of this reply is left waiting.
                Form1.MPEM(188) = Val("&h" & MPI_Get(1, True)) '42 45
                'ECM Owner Number  - End
                cr_is = MPI_Get(4, True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()

                Return True
            End If
        Else
            ' Fewer than 70 bytes are waiting. Nothing is read, and MPEM keeps whatever it held
            ' before.
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Loading ECM Owner")
        Trace.Flush()

        Return error_flag
    End Function
#End Region

End Class
