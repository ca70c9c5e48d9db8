' Reads the stored fault list from one CAN module, chosen by a packet id string, into the shared
' Form1.ECU_MPEM_Faults table, then asks for per-fault extended data for some modules. Each step
' sends a request with MPI_Send and busy-waits on real_time_bytes_waiting until enough bytes have
' arrived. It then consumes the reply item by item with MPI_Get and MPI_Get_Byte, so every read
' must match the reply layout exactly. Each fault fills one row: columns 0 to 2 hold its three
' bytes and column 54 tags its module, while Form1.faults_count holds the last filled row across
' successive calls. The ECU id 0710 restarts the table at row 0, and each other module appends
' after the rows already filled, so rows added before an 0710 call are written over.
#Region "Imports"
Imports System
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports ScanTool.Win32
Imports System.Diagnostics
Imports ScanTool.NETWrapper
Imports System.Threading
#End Region

Partial Public Class CAN_Functions_class

    ' Variables used by CAN Functions

    Private Function Can_load_ECM_Faults_2(ByVal pktid As String)
        ' ecu_type : 1 = engine : 2 = MPEM
        Dim Response As Boolean ' Indicates if the command was successful
        ' Spin counter for the wait loops; it starts at 0 from its declaration for the first wait
        ' and is reset before each extended-data request.
        Dim timeout As Integer
        ' Never set to True, so the function returns False whenever it runs to its end, timed-out
        ' waits included; True comes only from the Catch.
        Dim LocalResponse As Boolean
        Dim fault_response As String
        Dim i, x, y, z As Integer
        ' Number of faults the module reports, parsed from the hex count byte; it bounds both the
        ' record reads and the extended-data requests.
        Dim fault_count As Integer
        Dim pkt_length As Integer
        Dim trigger As Integer
        Dim pktidtext As String
        ' Records read so far in this call; comparing it with fault_count stops the
        ' two-records-per-pass loop at exactly fault_count.
        Dim num_faults As Integer
        ' Number of extended-data requests to send, starting equal to fault_count.
        Dim record_count As Integer
        Dim data As String

        ' The module name is used only for the status text; an id not listed here still goes on to
        ' wait and read, but sends no request and tags no rows.
        If pktid = "0710" Then
            pktidtext = "ECU"
        ElseIf pktid = "0711" Then
            pktidtext = "MPEM"
        ElseIf pktid = "0713" Then
            pktidtext = "Cluster"
        ElseIf pktid = "0718" Then
            pktidtext = "iBR"
        ElseIf pktid = "071B" Then
            pktidtext = "iBR Mon"
        ElseIf pktid = "0719" Then
            pktidtext = "iS"
        Else
            pktidtext = "unkown"
        End If
        Form1.ToolStripStatusLabel2.Text = ml_string(520, "Loading ") & pktidtext & ml_string(521, " faults")
        ' Update repaints at once so the text shows before the busy-wait loops below hold the
        ' thread.
        Form1.Update()

        Try

            ' Clear any old data and clear buffers
            LocalResponse = False
            Response = False

            ' Both buffers are emptied before sending so the byte-count checks and reads below see
            ' only this module's reply.
            CAN_Buffer_Cleaner()
            USB_Buffer_Cleaner()

            If pktid = "0710" Then
                MPI_Send("FEEF071001", False)
                ' The ECU request starts a new table: faults_count goes to 0, so its first fault
                ' lands in row 0.
                Form1.faults_count = 0

            ElseIf pktid = "0711" Then
                MPI_Send("FEEF071102", False)
                ' Other modules pre-increment, so their first fault goes in the row after the last
                ' one filled; if they report no faults, the Else at the end takes this back.
                Form1.faults_count = Form1.faults_count + 1

            ElseIf pktid = "0713" Then
                MPI_Send("FEEF071304", False)
                Form1.faults_count = Form1.faults_count + 1

            ElseIf pktid = "0718" Then
                MPI_Send("FEEF071809", False)
                Form1.faults_count = Form1.faults_count + 1

            ElseIf pktid = "071B" Then
                MPI_Send("FEEF071B0C", False)
                Form1.faults_count = Form1.faults_count + 1

            ElseIf pktid = "0719" Then
                MPI_Send("FEEF07190A", False)
                Form1.faults_count = Form1.faults_count + 1

            End If


FAULT_PACKET:
            ' Ensure there is a response of 10 bytes waiting
            ' If pktid is cluster we may get 4 byte or 10 byte response
            ' Readback code
            While Response = False
                ' The limit counts loop passes, not time, so its length depends on machine speed;
                ' reaching it only ends the wait, and the reads below go ahead with whatever has
                ' arrived.
                timeout = timeout + 1
                If timeout = 900000 Then
                    Response = True
                    Trace.WriteLine("        Trigger was loop count - TIMEOUT")
                    Trace.Flush()
                End If
                If real_time_bytes_waiting() > 9 Then
                    Response = True
                    Trace.WriteLine("        Trigger was enough bytes waiting")
                    Trace.Flush()
                End If
            End While

            ' Three header items are skipped; the next item is the packet length as hex text.
            fault_response = MPI_Get(3, True)
            ' The hex text is converted to a decimal Integer, so the branches below compare
            ' decimal values: a length byte 0A gives 10 and a length byte 10 gives 16.
            pkt_length = ("&h" & MPI_Get(1, True)) '6=engine 10=mpem 4 cluster (04 is for the response that just says "fault clear")

            ' Each branch skips a different number of items so that the read after the If lands on
            ' the fault count byte.
            If pkt_length = 3 Then '
                fault_response = MPI_Get(9, True)
                ' For length 3, nine items are skipped, then this trigger decides whether one or
                ' two more items come before the count.
                trigger = Val("&h" & MPI_Get(1, True))
                If trigger = 5 Then ' is there a fault to follow?
                    fault_response = MPI_Get(1, True)

                Else  ' message good but no fault to report
                    fault_response = MPI_Get(1, True)
                    fault_response = MPI_Get(1, True)
                End If

            ElseIf pkt_length = 2 Then ' only 1 byte in packet
                fault_response = MPI_Get(1, True)

                ' 1-30-09 Added this to catch the one and only time I saw a packet length of 2 with a failure response (see note below on failure response)
            ElseIf pkt_length = 5 Then  ' failure response
                fault_response = MPI_Get(1, True)

            ElseIf pkt_length = 10 Then
                fault_response = MPI_Get(1, True)    ' Sub ID Service Value (B2)
                fault_response = MPI_Get(1, True)

                ' new protocal 06/02/17 - response changed in bootloader 3
            ElseIf pkt_length = 16 Then '
                fault_response = MPI_Get(1, True)
                fault_response = MPI_Get(1, True)
            Else
                fault_response = MPI_Get(6, True)

            End If

            fault_response = MPI_Get(1, True).ToString
            ' The count is hex text too, so 0C gives 12 faults.
            fault_count = Val("&h" & fault_response)

            ' In this case the byte parsed above is not taken as a count; forcing zero skips the
            ' record reads and the flush drops whatever is left.
            If pkt_length = 2 Then ' there are no faults to report
                fault_count = 0 ' Make sure we check below to see if fault_count is > 0
                USB_Buffer_Cleaner()
            End If

            Trace.WriteLine("Fault Count = " & fault_count)

            ' Given a count get the faults
            If fault_count > 0 Then
                ' Load First fault record
                Trace.WriteLine("First Fault")
                Trace.Flush()
                ' The first record follows the count directly with no gap, unlike later records,
                ' and goes in the row faults_count already points at.
                num_faults = num_faults + 1
                Form1.ECU_MPEM_Faults(Form1.faults_count, 0) = MPI_Get_Byte()
                Form1.ECU_MPEM_Faults(Form1.faults_count, 1) = MPI_Get_Byte()
                Form1.ECU_MPEM_Faults(Form1.faults_count, 2) = MPI_Get_Byte()

                If pktid = "0710" Then
                    ' Column 54 tags the row with its module, 1 for ECU up to 6 for iS in the
                    ' order of the ids above; the extended-data branches find a module's rows by
                    ' this tag.
                    Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 1
                ElseIf pktid = "0711" Then
                    Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 2
                ElseIf pktid = "0713" Then
                    Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 3
                ElseIf pktid = "0718" Then
                    Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 4
                ElseIf pktid = "071B" Then
                    Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 5
                ElseIf pktid = "0719" Then
                    Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 6
                End If


                ' Worked through for fault_count = 5: the first record is read above; pass i = 2
                ' reads records 2 and 3, and pass i = 4 reads records 4 and 5, after which i
                ' reaches 6 and the loop ends. With fault_count = 4, the pass at i = 4 reads only
                ' record 4.
                Trace.WriteLine("Rest of Faults")
                Trace.Flush()
                ' Do the rest of the faults
                For i = 2 To fault_count
                    num_faults = num_faults + 1
                    ' One dot is added to the status text per pass.
                    Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                    Form1.Update()
                    ' Four items come before this record and are skipped.
                    fault_response = MPI_Get(4, True).ToString
                    Form1.faults_count = Form1.faults_count + 1
                    For x = 0 To 2
                        Form1.ECU_MPEM_Faults(Form1.faults_count, x) = MPI_Get_Byte()
                    Next
                    If pktid = "0710" Then
                        Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 1
                    ElseIf pktid = "0711" Then
                        Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 2
                    ElseIf pktid = "0713" Then
                        Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 3
                    ElseIf pktid = "0718" Then
                        Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 4
                    ElseIf pktid = "071B" Then
                        Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 5
                    ElseIf pktid = "0719" Then
                        Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 6
                    End If

                    ' i is also advanced here, so each pass reads one record after a four-item gap
                    ' and, while records remain, a second one straight after it with no gap.
                    i = i + 1
                    If num_faults < fault_count Then

                        num_faults = num_faults + 1
                        Form1.faults_count = Form1.faults_count + 1
                        ' record count is the first number after FF 
                        ' FF 03 20 A1 = record 3 - code 2120 status A1
                        For y = 0 To 2
                            Form1.ECU_MPEM_Faults(Form1.faults_count, y) = MPI_Get_Byte()
                        Next
                        If pktid = "0710" Then
                            Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 1
                        ElseIf pktid = "0711" Then
                            Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 2
                        ElseIf pktid = "0713" Then
                            Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 3
                        ElseIf pktid = "0718" Then
                            Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 4
                        ElseIf pktid = "071B" Then
                            Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 5
                        ElseIf pktid = "0719" Then
                            Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 6
                        End If

                    Else
                        Trace.WriteLine("Did not read another because we have them all")
                    End If
                Next
                ' Leftover bytes are flushed before the extended-data requests start.
                USB_Buffer_Cleaner()
                Trace.WriteLine("Finished list of faults, getting fault data now")
                Trace.Flush()
                ' Go pickup all the sub data for each code
                Form1.ToolStripStatusLabel2.Text = ml_string(522, "Getting Fault Data")

                ' Extended Fault data retrieval

                ' Possible prot_in commands - 
                ' Engine    FE10nn - nn = fault index
                ' Transm.   FE10nn
                ' MPEM      FE20nn
                ' Cluster   FE08nn - not yet confirmed
                ' iBR       FE12nn 
                ' iS        FE14nn - not yet confirmed
                record_count = fault_count
                ' ECU extended data is not requested when the POWERTEK option is installed.
                If pktid = "0710" And CAN_DCB_Options.Has_Installed("POWERTEK") = False Then
                    ' In old code the trigger was different!
                    Dim fault_ext(50) As Byte
                    ' The 250K cap below applies only in this ECU branch and limits how many
                    ' indexes are requested, so faults past the ninth keep no extended data.
                    Response = False

                    ' 250K MPEM only allows a max of 9 freeze frames
                    If Form1.mpem_type = "250K" And record_count > 9 Then
                        Trace.WriteLine("Limiting fault details to first 9")
                        record_count = 9
                    End If
                    For i = 0 To record_count - 1
                        ' Hex, then zero padding, gives two hex digits: index 10 becomes 0A, so
                        ' its request is FEE90710010A.
                        data = Hex(i).ToString ' convert into string, rather than assuming it to be time
                        If Len(data) = 1 Then
                            data = "0" & data
                        End If
                        CAN_Buffer_Cleaner()
                        USB_Buffer_Cleaner()
                        MPI_Send("FEE9071001" & data, False)
                        timeout = 0
                        Response = False
                        ' This wait allows 15000 passes, far fewer than the other waits, and needs
                        ' a full 50-byte reply.
                        While Response = False
                            timeout = timeout + 1
                            If timeout = 15000 Then
                                Response = True
                                Trace.WriteLine("Timeout on reading extended data")
                                Trace.Flush()
                            End If
                            If real_time_bytes_waiting() > 49 Then
                                Response = True
                                Trace.WriteLine("        Trigger was enough bytes waiting")
                                Trace.Flush()
                            End If
                        End While

                        ' Bytes are consumed only when the full reply is present; on a timeout
                        ' this index gets no data, and the cleaners empty the buffers before the
                        ' next request.
                        If real_time_bytes_waiting() > 49 Then
                            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                            ' Get them all off the bus
                            For x = 1 To 50
                                ' fault_ext is filled from index 1, so reply byte n sits at
                                ' fault_ext(n) and index 0 stays unused.
                                fault_ext(x) = Val("&h" & MPI_Get(1, True))
                            Next

                            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                            Form1.Update()

                            ' Match up records
                            For z = 0 To 49
                                ' The reply is matched to rows by its eighth and ninth bytes
                                ' against a row's first two bytes, not by request index, so every
                                ' row among the first 50 with that pair gets the data, whatever
                                ' its module tag.
                                If Form1.ECU_MPEM_Faults(z, 0) = fault_ext(8) AndAlso Form1.ECU_MPEM_Faults(z, 1) = fault_ext(9) Then
                                    ' Reply bytes 1 to 50 go to columns 3 to 52, just after the
                                    ' three fault bytes and below the tag in column 54.
                                    For x = 1 To 50
                                        Form1.ECU_MPEM_Faults(z, x + 2) = fault_ext(x)
                                    Next
                                End If
                            Next
                        End If
                    Next

                ElseIf pktid = "0711" Then
                ElseIf pktid = "0713" Then
                ElseIf pktid = "0718" Then
                    ' iBU extended data PID = 20, shared with MPEM
                    ' Find start of iBR faults
                    Dim iBR_start As Integer = 0
                    ' The first row tagged 4 becomes the base row for the replies below; this
                    ' module's rows sit together because they were appended in one pass above.
                    Dim iBR_end As Integer = 0
                    Dim iBR_started As Boolean = False
                    For i = 0 To 49
                        If Form1.ECU_MPEM_Faults(i, 54) = 4 And iBR_started = False Then
                            iBR_start = i
                            iBR_started = True
                        End If
                        ' When we do find another iBR code it becomes the last known as of yet
                        If iBR_started = True And Form1.ECU_MPEM_Faults(i, 54) = 4 Then
                            iBR_end = i
                        End If
                    Next

                    Dim fault_ext(50) As Byte
                    Response = False
                    Trace.WriteLine("Extended count total = " & record_count.ToString)
                    ' This module is indexed from 1: i = 12 sends FE200C, data holds 12, and the
                    ' values go to row iBR_start + 11.
                    For i = 1 To record_count
                        Trace.WriteLine("working on = " & i.ToString)
                        ' data keeps the decimal index while the request uses hex, so Val(data)
                        ' below gives back i for any size of index.
                        data = i.ToString
                        If Len(data) = 1 Then
                            data = "0" & data
                        End If

                        ' clean rx buffer
                        CAN_Buffer_Cleaner()
                        USB_Buffer_Cleaner()


                        ' this is long as hell if this fails
                        MPI_Send("FE20" & Hex(i).PadLeft(2, "0"c), False)
                        timeout = 0

                        Response = False
                        While Response = False
                            timeout = timeout + 1
                            If timeout = 999000 Then
                                Response = True
                                Trace.WriteLine("Timeout on reading extended data")
                                Trace.WriteLine("Bytes waiting was = " & real_time_bytes_waiting())
                                Trace.Flush()
                            End If
                            ' This wait ends once a 30-byte reply is waiting.
                            If real_time_bytes_waiting() > 29 Then
                                Response = True
                                Trace.WriteLine("        Trigger was enough bytes waiting")
                                Trace.Flush()
                            End If
                        End While
                        If real_time_bytes_waiting() > 29 Then                         ' Verify enough data has been returned
                            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                            ' Get them all off the bus
                            For z = 1 To 30
                                fault_ext(z) = Val("&h" & MPI_Get(1, True))
                            Next
                            ' Reply bytes 10, 17 and 16 go to columns 41, 48 and 49, with column
                            ' 48 taking the later byte.
                            Form1.ECU_MPEM_Faults(iBR_start + Val(data) - 1, 41) = fault_ext(10)
                            Form1.ECU_MPEM_Faults(iBR_start + Val(data) - 1, 48) = fault_ext(17)
                            Form1.ECU_MPEM_Faults(iBR_start + Val(data) - 1, 49) = fault_ext(16)

                        End If
                    Next
                ElseIf pktid = "0719" Then
                    Dim iS_start As Integer = 0
                    Dim iS_end As Integer = 0
                    Dim iS_started As Boolean = False

                    ' Same search as the iBR one, using tag 6; iS_start is the base row for the
                    ' replies below.
                    For i = 0 To 49
                        If Form1.ECU_MPEM_Faults(i, 54) = 6 And iS_started = False Then
                            iS_start = i
                            iS_started = True
                        End If
                        ' When we do find another iS code it becomes the last known as of yet
                        If iS_started = True And Form1.ECU_MPEM_Faults(i, 54) = 6 Then
                            iS_end = i
                        End If
                    Next

                    Dim fault_ext(50) As Byte
                    Response = False
                    Trace.WriteLine("Extended count total = " & record_count.ToString)
                    ' Indexes start at 0 here, and request i fills row iS_start + i.
                    For i = 0 To record_count - 1
                        Trace.WriteLine("working on = " & i.ToString)
                        data = i.ToString
                        If Len(data) = 1 Then
                            data = "0" & data
                        End If

                        ' clean rx buffer
                        CAN_Buffer_Cleaner()
                        USB_Buffer_Cleaner()

                        Dim data1 As String
                        Dim data2 As String

                        ' The iS request names the fault itself rather than an index: its row's
                        ' first two bytes, each as two hex digits, so bytes 0x21 and 0x05 give
                        ' FE222105.
                        data1 = Hex(Form1.ECU_MPEM_Faults(i + iS_start, 0))
                        data2 = Hex(Form1.ECU_MPEM_Faults(i + iS_start, 1))

                        If Len(data1) = 1 Then
                            data1 = "0" & data1
                        End If
                        If Len(data2) = 1 Then
                            data2 = "0" & data2
                        End If

                        MPI_Send("FE22" & data1 + data2, False)
                        timeout = 0

                        Response = False
                        While Response = False
                            timeout = timeout + 1
                            If timeout = 999000 Then
                                Response = True
                                Trace.WriteLine("Timeout on reading extended data")
                                Trace.WriteLine("Bytes waiting was = " & real_time_bytes_waiting())
                                Trace.Flush()
                            End If
                            If real_time_bytes_waiting() > 29 Then
                                Response = True
                                Trace.WriteLine("        Trigger was enough bytes waiting")
                                Trace.Flush()
                            End If
                        End While
                        If real_time_bytes_waiting() > 29 Then                         ' Verify enough data has been returned
                            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                            ' Get them all off the bus
                            For z = 1 To 30
                                fault_ext(z) = Val("&h" & MPI_Get(1, True))
                            Next
                            ' Only reply byte 10 is kept, in column 41.
                            Form1.ECU_MPEM_Faults(iS_start + i, 41) = fault_ext(10)
                            Trace.WriteLine("value was " & fault_ext(10))
                        End If
                    Next

                ElseIf pktid = "071B" Then
                    ' Find start of iBR Mon faults
                    Dim iBR_Mon_start As Integer = 0
                    Dim iBR_Mon_end As Integer = 0
                    Dim iBR_Mon_started As Boolean = False
                    ' Same search again, using tag 5 for the iBR Mon rows.
                    For i = 0 To 49
                        If Form1.ECU_MPEM_Faults(i, 54) = 5 And iBR_Mon_started = False Then
                            iBR_Mon_start = i
                            iBR_Mon_started = True
                        End If
                        ' When we do find another iBR Mon code it becomes the last known as of yet
                        If iBR_Mon_started = True And Form1.ECU_MPEM_Faults(i, 54) = 5 Then
                            iBR_Mon_end = i
                        End If
                    Next

                    Dim fault_ext(50) As Byte
                    Response = False
                    Trace.WriteLine("Extended count total = " & record_count.ToString)
                    ' Indexes start at 0 here too, so request i fills row iBR_Mon_start + i, and
                    ' replies are only 10 bytes long.
                    For i = 0 To record_count - 1
                        Trace.WriteLine("working on = " & i.ToString)
                        data = i.ToString
                        If Len(data) = 1 Then
                            data = "0" & data
                        End If

                        ' clean rx buffer
                        CAN_Buffer_Cleaner()
                        USB_Buffer_Cleaner()


                        ' this is long as hell if this fails
                        MPI_Send("FE21" & Hex(i).PadLeft(2, "0"c), False)
                        timeout = 0
                        Response = False
                        While Response = False
                            timeout = timeout + 1
                            If timeout = 999000 Then
                                Response = True
                                Trace.WriteLine("Timeout on reading extended data")
                                Trace.WriteLine("Bytes waiting was = " & real_time_bytes_waiting())
                                Trace.Flush()
                            End If
                            ' Ten bytes are enough for this shorter reply.
                            If real_time_bytes_waiting() > 9 Then
                                Response = True
                                Trace.WriteLine("        Trigger was enough bytes waiting")
                                Trace.Flush()
                            End If
                        End While
                        If real_time_bytes_waiting() > 9 Then                         ' Verify enough data has been returned
                            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                            ' Get them all off the bus
                            For z = 1 To 10
                                fault_ext(z) = Val("&h" & MPI_Get(1, True))
                            Next
                            ' Bytes 8, 7 and 6 go to columns 41, 48 and 49, a different byte
                            ' layout from the iBR reply stored in the same columns.
                            Form1.ECU_MPEM_Faults(iBR_Mon_start + Val(data), 41) = fault_ext(8)
                            Form1.ECU_MPEM_Faults(iBR_Mon_start + Val(data), 48) = fault_ext(7)
                            Form1.ECU_MPEM_Faults(iBR_Mon_start + Val(data), 49) = fault_ext(6)

                        End If
                    Next
                End If

                Trace.WriteLine("Completed Loading - ECM faults")
                ' Clearing the label ends the progress display for this module.
                Form1.ToolStripStatusLabel2.Text = ""
            Else
                ' With no faults, the pre-increment made when the request was sent is undone, so
                ' faults_count again points at the last filled row; after an ECU call with no
                ' faults it becomes -1, and the next module's increment brings it back to 0.
                Form1.faults_count = Form1.faults_count - 1
            End If

            ' Reached after every completed path, timed-out waits included, and always returns
            ' False.
            Return LocalResponse
        Catch ex As Exception
            ' Any exception, including a row index past the table, is traced and reported as a failed
            ' read. Rows already written and faults_count stay as they are, and the status bar keeps its
            ' progress text.
            Trace.WriteLine("Fault Loading ECM Code has had an error: " & ex.Message)
            ' True here is the only failure signal the caller receives.
            Return True
        End Try
    End Function

End Class
