' Reads engine identity and usage records from the ECM and puts the decoded values on Form1,
' either as single bytes in the Form1.MPEM array or as combined numbers in the Seadoo_2012_Style
' properties. Every method first shows a status message and repaints Form1, then requests a reply.
' It checks that enough bytes are waiting, reads the reply field by field with MPI_Get and stores
' the parts it keeps. The engine number reader sends its own request with MPI_Send and polls in a
' retry loop; all other readers go through Packet_Req. Each method returns True for a failed read
' or an all-F reply and False when the values were stored, and each ETEC variant writes the same
' MPEM slots as its counterpart.
Imports EasyModbus
Imports System.Threading
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports FTD2XX_NET
Imports System.Math


Partial Public Class CAN_Functions_class
    ''' <summary>
    ''' Requests the 20-byte engine number reply with up to retry_count attempts and stores seven of
    ''' its bytes in MPEM 231 to 237. Returns True if no full reply arrived or the 7-byte header is
    ''' all F, otherwise False.
    ''' </summary>
    Private Function Can_load_ECM_engine_number(ByVal retry_count As Integer)
        Dim Temp_Word As String
        Form1.ToolStripStatusLabel2.Text = ml_string(513, "Loading ECM Engine Number")
        ' Update repaints the form immediately, so the status text appears before the blocking
        ' read below starts.
        Form1.Update()
        Dim ECM_Engine_Number1 As Integer
        Dim ECM_Engine_Number2 As Integer
        Dim ECM_Engine_Number3 As Integer
        Dim ECM_Engine_Number4 As Integer
        Dim ECM_Engine_Number5 As Integer
        Dim ECM_Engine_Number6 As Integer
        Dim ECM_Engine_Number7 As Integer
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim ECM_id_word As String
        Dim loop_count As Integer
        Dim trigger As Boolean
        '---------------------------------------------------------
        Dim attemptcount As Integer
        '---- new code to figure out why the mcu stops communicating
        For attemptcount = 1 To retry_count
            ' Each attempt starts with emptied CAN and USB buffers so leftover bytes from an
            ' earlier reply are not counted toward the 20 needed.
            loop_count = 0
            CAN_Buffer_Cleaner()
            USB_Buffer_Cleaner()
            Trace.WriteLine("Requesting Packet Attempt " & attemptcount)
            Trace.Flush()
            MPI_Send("F4C3", False)
            trigger = False
            ' Busy-wait with no sleep that ends after 50000 polls or once at least 20 bytes are
            ' waiting. The timeout is a poll count rather than a time, so its length depends on
            ' how quickly real_time_bytes_waiting returns.
            Do Until trigger = True
                loop_count = loop_count + 1
                If loop_count = 50000 Then
                    trigger = True
                    Trace.WriteLine("        Trigger was loop count - TIMEOUT")
                    Trace.Flush()
                End If
                If real_time_bytes_waiting() > 19 Then
                    trigger = True
                    Trace.WriteLine("        Trigger was enough bytes waiting")
                    Trace.Flush()
                    ' Setting the loop variable to retry_count makes Next step past the limit, so
                    ' a successful attempt ends the retries, while a timed-out attempt moves on to
                    ' the next one. With retry_count 3 and success on attempt 1, attemptcount
                    ' becomes 3, Next makes it 4, and the loop exits.
                    attemptcount = retry_count
                End If
            Loop
        Next
        ' The byte count is checked again after the loop, which is where running out of attempts
        ' is caught. With retry_count below 1 no request is sent and only bytes already waiting
        ' are considered.
        Bytes_ready = real_time_bytes_waiting()
        If Bytes_ready > 19 Then
            ' The reply is read as 7 header bytes, 3 number bytes, 4 skipped bytes, 4 more number
            ' bytes and 2 trailing bytes, 20 in all, which is why more than 19 must be waiting.
            ' The header test compares against two hex characters per byte.
            ECM_id_word = MPI_Get(7, True)
            If ECM_id_word = "FFFFFFFFFFFFFF" Then
                Return (True)
            End If
            ' Val with the &h prefix parses each byte's hex text, so "1F" becomes 31.
            ECM_Engine_Number1 = Val("&h" & MPI_Get(1, True))
            ECM_Engine_Number2 = Val("&h" & MPI_Get(1, True))
            ECM_Engine_Number3 = Val("&h" & MPI_Get(1, True))
            ECM_id_word = MPI_Get(4, True)
            ECM_Engine_Number4 = Val("&h" & MPI_Get(1, True))
            ECM_Engine_Number5 = Val("&h" & MPI_Get(1, True))
            ECM_Engine_Number6 = Val("&h" & MPI_Get(1, True))
            ECM_Engine_Number7 = Val("&h" & MPI_Get(1, True))
            ECM_id_word = MPI_Get(2, True)
            ' Bytes go to MPEM in reply order with the four-byte gap left out, so slots 231 to 233
            ' hold the first three and 234 to 237 the last four.
            Form1.MPEM(231) = ECM_Engine_Number1
            Form1.MPEM(232) = ECM_Engine_Number2
            Form1.MPEM(233) = ECM_Engine_Number3
            Form1.MPEM(234) = ECM_Engine_Number4
            Form1.MPEM(235) = ECM_Engine_Number5
            Form1.MPEM(236) = ECM_Engine_Number6
            Form1.MPEM(237) = ECM_Engine_Number7
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
        Trace.WriteLine("Data Read Complete - Loading ECM Engine Number")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
    ''' <summary>
    ''' Asks Packet_Req for the engine hours record of the ECU in Form1.SEADOO_ECU_ID and stores its
    ''' two hour bytes separately in MPEM 98 and 99. Returns True on a short reply, a True result
    ''' from Packet_Req or an all-F header.
    ''' </summary>
    Private Function Can_load_ECM_Total_engine_hours(ByVal retry_count As Integer)
        Dim Temp_Word As String
        Form1.ToolStripStatusLabel2.Text = "Loading ECM Engine hours"
        Form1.Update()
        Dim ECM_Total_engine_hours1 As Integer
        Dim ECM_Total_engine_hours2 As Integer
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim ECM_id_word As String
        ' The reply is 6 header bytes, 2 hour bytes and 2 trailing bytes, ten in all, matching the
        ' more-than-9 check below.
        Timeout_flag = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102211E00000000", 9)
        Bytes_ready = real_time_bytes_waiting()
        If Bytes_ready > 9 Then
            ' Packet_Req's result is kept as Timeout_flag, and True is treated as a bad read even
            ' when enough bytes are waiting.
            If Timeout_flag = False Then
                ECM_id_word = MPI_Get(6, True)
                If ECM_id_word = "FFFFFFFFFFFF" Then
                    Return (True)
                End If
                ' The two bytes are stored as they are, not combined into one number here.
                ECM_Total_engine_hours1 = Val("&h" & MPI_Get(1, True))
                ECM_Total_engine_hours2 = Val("&h" & MPI_Get(1, True))
                ECM_id_word = MPI_Get(2, True)
                Form1.MPEM(98) = ECM_Total_engine_hours1
                Form1.MPEM(99) = ECM_Total_engine_hours2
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
        Trace.WriteLine("Data Read Complete-Loading ECM Engine hours")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
    ''' <summary>
    ''' Sends the same request as Can_load_ECM_Total_engine_hours but reads four bytes after the
    ''' header and joins them into one number in Form1.Seadoo_2012_Style_Hours.
    ''' </summary>
    Private Function Can_load_ECM_Total_engine_hours_2012(ByVal retry_count As Integer)
        Dim Temp_Word As String
        Form1.ToolStripStatusLabel2.Text = "Loading ECM Engine hours 2012 Style Hours"
        Form1.Update()
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim word1 As String
        Dim word2 As String
        Dim word3 As String
        Dim word4 As String
        Dim ECM_id_word As String
        Timeout_flag = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102211E00000000", 9)
        Bytes_ready = real_time_bytes_waiting()
        If Bytes_ready > 9 Then
            If Timeout_flag = False Then
                ECM_id_word = MPI_Get(6, True)
                If ECM_id_word = "FFFFFFFFFFFF" Then
                    Return (True)
                End If
                word1 = MPI_Get(1, True)
                word2 = MPI_Get(1, True)
                word3 = MPI_Get(1, True)
                word4 = MPI_Get(1, True)
                ' Single-character bytes are padded to two digits so each byte keeps its place in
                ' the joined hex string. For example "1", "2A", "3", "4" become "012A0304", which
                ' is 19530500, whereas the unpadded "12A34" would read as 76340.
                If Len(word1) = 1 Then
                    word1 = "0" & word1
                End If
                If Len(word2) = 1 Then
                    word2 = "0" & word2
                End If
                If Len(word3) = 1 Then
                    word3 = "0" & word3
                End If
                If Len(word4) = 1 Then
                    word4 = "0" & word4
                End If
                ' word1 supplies the most significant byte of the result.
                Form1.Seadoo_2012_Style_Hours = Val("&h" & word1 & word2 & word3 & word4)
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
        Trace.WriteLine("Data Read Complete-Loading ECM Engine hours")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
    ''' <summary>
    ''' ETEC variant that sends E066 to Packet_Req and expects only two bytes, with no header or
    ''' trailer, then writes them to the same MPEM 98 and 99 slots as the other engine hours reader.
    ''' No all-F check is made on this reply.
    ''' </summary>
    Private Function Can_load_ECM_Total_engine_hours_ETEC(ByVal retry_count As Integer)
        Dim Temp_Word As String
        Form1.ToolStripStatusLabel2.Text = ml_string(514, "Loading ECM Engine hours")
        Form1.Update()
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim ECM_Total_engine_hours1 As Integer
        Dim ECM_Total_engine_hours2 As Integer
        Dim ECM_id_word As String
        Timeout_flag = Packet_Req("E066", 1)
        Bytes_ready = real_time_bytes_waiting()
        ' More than 1 byte waiting means both hour bytes have arrived.
        If Bytes_ready > 1 Then
            If Timeout_flag = False Then
                ECM_Total_engine_hours1 = Val("&h" & MPI_Get(1, True))
                ECM_Total_engine_hours2 = Val("&h" & MPI_Get(1, True))
                Form1.MPEM(98) = ECM_Total_engine_hours1
                Form1.MPEM(99) = ECM_Total_engine_hours2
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
        Trace.WriteLine("Data Read Complete-Loading ECM Engine hours")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
    
    ''' <summary>
    ''' Reads the service hours record with request F4CB, using the same ten-byte layout as the
    ''' engine hours reply; the two hour bytes go to MPEM 101 and 102.
    ''' </summary>
    Private Function Can_load_ECM_Total_service_hours(ByVal retry_count As Integer)
        Dim Temp_Word As String
        Form1.ToolStripStatusLabel2.Text = ml_string(515, "Loading ECM Total Service hours")
        Form1.Update()
        Dim ECM_Total_service_hours1 As Integer
        Dim ECM_Total_service_hours2 As Integer
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim ECM_id_word As String
        Timeout_flag = Packet_Req("F4CB", 9)
        Bytes_ready = real_time_bytes_waiting()
        If Bytes_ready > 9 Then
            If Timeout_flag = False Then
                ECM_id_word = MPI_Get(6, True)
                If ECM_id_word = "FFFFFFFFFFFF" Then
                    Return (True)
                End If
                ECM_Total_service_hours1 = Val("&h" & MPI_Get(1, True))
                ECM_Total_service_hours2 = Val("&h" & MPI_Get(1, True))
                ECM_id_word = MPI_Get(2, True)
                Form1.MPEM(101) = ECM_Total_service_hours1
                Form1.MPEM(102) = ECM_Total_service_hours2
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
        Trace.WriteLine("Data Read Complete - Loading ECM Service hours")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
    ''' <summary>
    ''' Sends the same F4CB request but joins the reply bytes into
    ''' Form1.Seadoo_2012_Style_Service_Hours.
    ''' </summary>
    Private Function Can_load_ECM_Total_service_hours_2012(ByVal retry_count As Integer)
        Dim Temp_Word As String
        Form1.ToolStripStatusLabel2.Text = ml_string(515, "Loading ECM Total Service hours")
        Form1.Update()
        Dim word1 As String
        Dim word2 As String
        Dim word3 As String
        Dim word4 As String
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim ECM_id_word As String
        Timeout_flag = Packet_Req("F4CB", 9)
        Bytes_ready = real_time_bytes_waiting()
        If Bytes_ready > 9 Then
            If Timeout_flag = False Then
                ECM_id_word = MPI_Get(6, True)
                If ECM_id_word = "FFFFFFFFFFFF" Then
                    Return (True)
                End If
                word1 = MPI_Get(1, True)
                word2 = MPI_Get(1, True)
                word3 = MPI_Get(1, True)
                word4 = MPI_Get(1, True)
                If Len(word1) = 1 Then
                    word1 = "0" & word1
                End If
                If Len(word2) = 1 Then
                    word2 = "0" & word2
                End If
                If Len(word3) = 1 Then
                    word3 = "0" & word3
                End If
                If Len(word4) = 1 Then
                    word4 = "0" & word4
                End If
                ' Only the first two bytes form the value, so "1" and "F4" give "01F4", which is
                ' 500. word3 and word4 are still read, so the full ten-byte reply is taken from
                ' the buffer.
                Form1.Seadoo_2012_Style_Service_Hours = Val("&h" & word1 & word2)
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
        Trace.WriteLine("Data Read Complete - Loading ECM Service hours")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
    ''' <summary>
    ''' ETEC variant using request E069, with the same ten-byte layout and all-F check as the F4CB
    ''' reader, writing the same MPEM 101 and 102 slots.
    ''' </summary>
    Private Function Can_load_ECM_Total_service_hours_ETEC(ByVal retry_count As Integer)
        Dim Temp_Word As String
        Form1.ToolStripStatusLabel2.Text = ml_string(515, "Loading ECM Total Service hours")
        Form1.Update()
        Dim ECM_Total_service_hours1 As Integer
        Dim ECM_Total_service_hours2 As Integer
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim ECM_id_word As String
        Timeout_flag = Packet_Req("E069", 9)
        Bytes_ready = real_time_bytes_waiting()
        If Bytes_ready > 9 Then
            If Timeout_flag = False Then
                ECM_id_word = MPI_Get(6, True)
                If ECM_id_word = "FFFFFFFFFFFF" Then
                    Return (True)
                End If
                ECM_Total_service_hours1 = Val("&h" & MPI_Get(1, True))
                ECM_Total_service_hours2 = Val("&h" & MPI_Get(1, True))
                ECM_id_word = MPI_Get(2, True)
                Form1.MPEM(101) = ECM_Total_service_hours1
                Form1.MPEM(102) = ECM_Total_service_hours2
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
        Trace.WriteLine("Data Read Complete - Loading ECM Service hours")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
    ''' <summary>
    ''' Reads the last service date record with request F4CA and stores its first three bytes as six
    ''' character codes in MPEM 106 to 111.
    ''' </summary>
    Private Function Can_load_ECM_last_service_date(ByVal retry_count As Integer)
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim ECM_last_service_date1 As String
        Dim ECM_last_service_date2 As String
        Dim ECM_last_service_date3 As String
        Dim ECM_last_service_date4 As String
        Dim ECM_id_word As String
        Form1.ToolStripStatusLabel2.Text = ml_string(516, "Loading ECM Last Service Date")
        Form1.Update()
        Timeout_flag = Packet_Req("F4CA", 9)
        Bytes_ready = real_time_bytes_waiting()
        If Bytes_ready > 9 Then
            If Timeout_flag = False Then
                ' All four fields are read before the all-F test, so on that early return the
                ' whole ten-byte reply has already left the buffer. The hours readers, by
                ' contrast, return right after the header.
                ECM_id_word = MPI_Get(6, True)
                ECM_last_service_date1 = MPI_Get(1, True).PadLeft(2, "0"c)
                ECM_last_service_date2 = MPI_Get(1, True).PadLeft(2, "0"c)
                ECM_last_service_date3 = MPI_Get(1, True).PadLeft(2, "0"c)
                ' The fourth byte is read without padding and is not stored.
                ECM_last_service_date4 = MPI_Get(1, True)
                If ECM_id_word = "FFFFFFFFFFFF" Then
                    Return (True)
                End If
                ' Each of the first three items is split into its two characters and stored as
                ' character codes, so "0C" gives 48 and 67. A single-digit item is padded with a
                ' leading 0 when read, so "C" is stored as "0C".
                Form1.MPEM(106) = Asc(ECM_last_service_date1.Substring(0, 1))
                Form1.MPEM(107) = Asc(ECM_last_service_date1.Substring(1, 1))
                Form1.MPEM(108) = Asc(ECM_last_service_date2.Substring(0, 1))
                Form1.MPEM(109) = Asc(ECM_last_service_date2.Substring(1, 1))
                Form1.MPEM(110) = Asc(ECM_last_service_date3.Substring(0, 1))
                Form1.MPEM(111) = Asc(ECM_last_service_date3.Substring(1, 1))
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
        Trace.WriteLine("Data Read Complete - Loading ECM Owner")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
    ''' <summary>
    ''' ETEC variant of the last service date reader using request E068; its parsing and its MPEM
    ''' 106 to 111 slots match the F4CA version.
    ''' </summary>
    Private Function Can_load_ECM_last_service_date_ETEC(ByVal retry_count As Integer)
        Dim Bytes_ready As Integer
        Dim Timeout_flag As Boolean = False
        Dim ECM_last_service_date1 As String
        Dim ECM_last_service_date2 As String
        Dim ECM_last_service_date3 As String
        Dim ECM_last_service_date4 As String
        Dim ECM_id_word As String
        Form1.ToolStripStatusLabel2.Text = ml_string(516, "Loading ECM Last Service Date")
        Form1.Update()
        Timeout_flag = Packet_Req("E068", 9)
        Bytes_ready = real_time_bytes_waiting()
        If Bytes_ready > 9 Then
            If Timeout_flag = False Then
                ECM_id_word = MPI_Get(6, True)
                ECM_last_service_date1 = MPI_Get(1, True).PadLeft(2, "0"c)
                ECM_last_service_date2 = MPI_Get(1, True).PadLeft(2, "0"c)
                ECM_last_service_date3 = MPI_Get(1, True).PadLeft(2, "0"c)
                ECM_last_service_date4 = MPI_Get(1, True)
                If ECM_id_word = "FFFFFFFFFFFF" Then
                    Return (True)
                End If
                ' As in the F4CA reader, each padded byte is split into its two hex characters and
                ' stored as their character codes.
                Form1.MPEM(106) = Asc(ECM_last_service_date1.Substring(0, 1))
                Form1.MPEM(107) = Asc(ECM_last_service_date1.Substring(1, 1))
                Form1.MPEM(108) = Asc(ECM_last_service_date2.Substring(0, 1))
                Form1.MPEM(109) = Asc(ECM_last_service_date2.Substring(1, 1))
                Form1.MPEM(110) = Asc(ECM_last_service_date3.Substring(0, 1))
                Form1.MPEM(111) = Asc(ECM_last_service_date3.Substring(1, 1))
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
        Trace.WriteLine("Data Read Complete - Loading ECM Owner")
        Trace.Flush()
        Return (Timeout_flag)
    End Function
End Class
