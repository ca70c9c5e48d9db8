' Reads ECM identification over CAN (owner and dealer bytes, model number and engine number) for
' two families of request identifiers, the F4xx ones and the E0xx ones. Each method sets a status
' text and sends a two-byte identifier, either through Packet_Req or through its own send-and-poll
' loop. It then checks that enough bytes are waiting, discards header and spacer bytes, and
' decodes the hex text returned by MPI_Get into Form1.MPEM or Form1.Can_Model_Buffer. Both model
' readers write Can_Model_Buffer(0) to (3), and both engine readers write MPEM(231) to (237), so
' whichever runs last decides what those slots hold. Every method returns True when the reply is
' short or Packet_Req reports a problem, and returns False after storing data.
Partial Public Class CAN_Functions_class

    ''' <summary>
    ''' Fills Form1.MPEM(154) to MPEM(188) from the F4C6 reply. Decoding runs only when Packet_Req
    ''' returns False and at least 70 bytes are waiting, so good is still False when the last Return
    ''' runs. The method therefore gives False on success and True on every failure path, including
    ''' an all-FF header.
    ''' </summary>
    Private Function CAN_load_ECM_owner(ByVal retry_count As Integer) 'For ford only requests ECM owner and ECM dealer number

        Dim t, tt, i As Integer
        Dim good As Boolean = False


        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(509, "Loading ECM Owner")
        ' Update repaints the form at once so the new status text shows before the blocking read
        ' starts.
        Form1.Update()

        'F4C6 Automatic Transmission - Cal ID
        'F4C5 Manual Transmission - Cal ID
        good = Packet_Req("F4C6", 69)
        Dim kk As String
        tt = 0
        t = Evdarel_Hardware_Functions.real_time_bytes_waiting
        If t > 69 Then
            If good = False Then
                'time delay read 14
                kk = Evdarel_Hardware_Functions.MPI_Get(7, True)
                If kk = "FFFFFFFFFFFFFF" Then
                    Return True
                End If
                'read next

                Form1.MPEM(154) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(155) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(156) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))

                'read next
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)

                Form1.MPEM(157) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(158) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(159) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(160) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(161) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(162) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))

                'read next 
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)

                Form1.MPEM(163) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(164) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(165) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(166) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(167) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(168) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))

                'read next 
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)


                Form1.MPEM(169) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(170) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(171) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(172) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(173) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(174) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                'read next 
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)


                Form1.MPEM(175) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(176) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(177) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(178) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(179) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(180) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))


                'read next 
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)


                Form1.MPEM(181) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(182) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(183) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(184) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(185) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(186) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))


                'read next 
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)

                Form1.MPEM(187) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.MPEM(188) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                ' This last spacer is read only to drain the reply after MPEM(188) is filled.
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)

            Else
                ' Reached when Packet_Req returned True, in which case nothing is read from the
                ' buffer.
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & Evdarel_Hardware_Functions.real_time_bytes_waiting & " of 40")
            Trace.Flush()
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Loading ECM Owner")
        Trace.Flush()
        Return good
    End Function

    ''' <summary>
    ''' Reads the F4C4 reply into Can_Model_Buffer(0) to (3), with the same False-on-success and
    ''' True-on-failure convention as the owner reader.
    ''' </summary>
    Private Function Can_load_ECM_model_number(ByVal retry_count As Integer) 'Gets ECM Model Number 



        Dim t As Integer
        Dim good As Boolean = False


        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(510, "Loading ECM Model Number")
        Form1.Update()

        'F4C4 EEC Model Number
        'F4C3 ECM PW 1st 16 bytes
        good = Packet_Req("F4C4", 19)
        Dim kk As String
        t = Evdarel_Hardware_Functions.real_time_bytes_waiting
        ' At least 20 bytes are needed: 8 header, 2 data, 4 spacer, 2 data, 4 spacer, which is
        ' exactly what the reads below consume.
        If t > 19 Then
            If good = False Then
                'time delay read 16
                kk = Evdarel_Hardware_Functions.MPI_Get(8, True)
                ' 8 header bytes appear as 16 hex characters; all F means an empty reply, and the
                ' buffer keeps its old values.
                If kk = "FFFFFFFFFFFFFFFF" Then
                    Return True
                End If
                'read next
                Form1.Can_Model_Buffer(0) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.Can_Model_Buffer(1) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))

                'read next
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)

                Form1.Can_Model_Buffer(2) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
                Form1.Can_Model_Buffer(3) = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))

                'read next 
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)

            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & Evdarel_Hardware_Functions.real_time_bytes_waiting & " of 40")
            Trace.Flush()
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Loading ECM Model Number")
        Trace.Flush()
        Return good
    End Function

    ''' <summary>
    ''' Unlike the Packet_Req readers, this method runs its own request loop for F4DF and then
    ''' decodes 4 bytes into MPEM(231) to (234). The good flag is never set, so the method returns
    ''' False after storing data and True when too few bytes arrive or the header is all FF.
    ''' </summary>
    Private Function Can_load_ECM_engine_number2(ByVal retry_count As Integer) As Object 'Gets ECM engine number

        Dim t As Integer
        Dim good As Boolean = False
        Dim timeout As Integer

        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(511, "Loading ECM Engine Number2")
        Form1.Update()
        'F4DF EEC CID2
        For i = 1 To retry_count Step 1
            timeout = 0
            ' Both buffers are emptied before each send, so the byte count polled below reflects
            ' only the reply to this attempt.
            CAN_Buffer_Cleaner()
            Evdarel_Hardware_Functions.USB_Buffer_Cleaner()
            Trace.WriteLine("Requesting Packet Attempt " & i)
            Trace.Flush()
            Dim done As Boolean = False
            Evdarel_Hardware_Functions.MPI_Send("F4DF", False)
            Do While done = False
                timeout = timeout + 1
                ' The timeout counts loop passes rather than elapsed time, so how long an attempt
                ' waits depends on how fast real_time_bytes_waiting returns.
                If timeout = 50000 Then
                    done = True
                    Trace.WriteLine("        Trigger was loop count - TIMEOUT")
                    Trace.Flush()
                End If
                If Evdarel_Hardware_Functions.real_time_bytes_waiting > 9 Then
                    done = True
                    Trace.WriteLine("        Trigger was enough bytes waiting")
                    Trace.Flush()
                    ' Setting the counter to retry_count makes Next step past the limit, so no
                    ' further attempts are sent once 10 or more bytes are waiting.
                    i = retry_count
                End If

            Loop


        Next

        Dim kk As String
        Dim b1, b2, b3, b4 As Integer
        t = Evdarel_Hardware_Functions.real_time_bytes_waiting
        ' 10 bytes are needed here: a 6-byte header (12 hex characters) followed by 4 data bytes.
        If t > 9 Then
            kk = Evdarel_Hardware_Functions.MPI_Get(6, True)
            If kk = "FFFFFFFFFFFF" Then
                Return True
            End If

            b1 = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
            b2 = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
            b3 = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))
            b4 = Val("&h" & Evdarel_Hardware_Functions.MPI_Get(1, True))

            ' The 4 raw byte values are stored as numbers. Slots 235 to 237 are zeroed so that
            ' characters left there by the ETEC engine reader do not remain.
            Form1.MPEM(231) = b1
            Form1.MPEM(232) = b2
            Form1.MPEM(233) = b3
            Form1.MPEM(234) = b4

            Form1.MPEM(235) = 0
            Form1.MPEM(236) = 0
            Form1.MPEM(237) = 0
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & Evdarel_Hardware_Functions.real_time_bytes_waiting & " of 40")
            Trace.Flush()
            Return True
        End If


        Trace.WriteLine("Data Read Complete - Loading ECM Engine Number")
        Trace.Flush()
        Return good
    End Function


    ''' <summary>
    ''' Reads the E0FB reply using the same 20-byte layout as the F4C4 model reader. The difference
    ''' is that it does not check the header for all FF, so an all-FF data field is stored as 255 in
    ''' each slot.
    ''' </summary>
    Private Function Can_load_ECM_model_number_ETEC(ByVal retry_count As Integer) 'Gets ECM Model Number 

        Dim t As Integer
        Dim good As Boolean = False


        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(510, "Loading ECM Model Number")
        Form1.Update()


        'E0FB: ECM Model Part Number 
        'E0FA: ECM Data Name
        good = Packet_Req("E0FB", 19)
        Dim kk As String
        t = Evdarel_Hardware_Functions.real_time_bytes_waiting
        If t > 19 Then
            If good = False Then
                ' The 8 header bytes are discarded without inspection before the two data pairs
                ' are read.
                kk = Evdarel_Hardware_Functions.MPI_Get(8, True)
                Dim ABC, ABC2, ABC3, ABC4 As String

                ABC = Evdarel_Hardware_Functions.MPI_Get(1, True).ToString
                Form1.Can_Model_Buffer(0) = Val("&h" & ABC)

                ABC2 = Evdarel_Hardware_Functions.MPI_Get(1, True)
                Form1.Can_Model_Buffer(1) = Val("&h" & ABC2)

                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)

                ABC3 = Evdarel_Hardware_Functions.MPI_Get(1, True)
                Form1.Can_Model_Buffer(2) = Val("&h" & ABC3)

                ABC4 = Evdarel_Hardware_Functions.MPI_Get(1, True)
                Form1.Can_Model_Buffer(3) = Val("&h" & ABC4)

                ' This final 4-byte spacer is read only to consume the rest of the reply.
                kk = Evdarel_Hardware_Functions.MPI_Get(4, True)
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & Evdarel_Hardware_Functions.real_time_bytes_waiting & " of 40")
            Trace.Flush()
            Return True
        End If

        Trace.WriteLine("Data Read Complete - Loading ECM Model Number")
        Trace.Flush()
        Return good
    End Function


    ''' <summary>
    ''' Requests E0F6 with the same polled retry loop as the F4DF reader, then turns 4 reply bytes
    ''' into 7 character codes in MPEM(231) to (237). It returns False on success and True when
    ''' bytes are short or the header is all FF.
    ''' </summary>
    Private Function Can_load_ECM_engine_number_ETEC(ByVal retry_count As Integer) 'Gets ECM Model Number 


        Dim t As Integer
        Dim byte1, byte2, byte3, byte4, byte5, byte6 As String

        Dim good As Boolean = False


        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(513, "Loading ECM Engine Number")
        Form1.Update()

        Dim timeout As Integer

        ' Each pass clears the buffers, sends the request and spins for up to 50000 passes; the
        ' counter is set to retry_count once at least 10 bytes are waiting, which ends the loop.
        For i = 1 To retry_count Step 1
            timeout = 0
            CAN_Buffer_Cleaner()
            Evdarel_Hardware_Functions.USB_Buffer_Cleaner()
            Trace.WriteLine("Requesting Packet Attempt " & i)
            Trace.Flush()

            Dim done As Boolean = False
            'E0F8: Silicon Serial Number
            'E0F7: ECM Serial Number ( CID 1 )
            'E0F6: Exhauster Pump Serial Number ( CID 2 )

            Evdarel_Hardware_Functions.MPI_Send("E0F6", False)
            Do While done = False
                timeout = timeout + 1
                If timeout = 50000 Then
                    done = True
                    Trace.WriteLine("        Trigger was loop count - TIMEOUT")
                    Trace.Flush()
                End If
                If Evdarel_Hardware_Functions.real_time_bytes_waiting > 9 Then
                    done = True
                    Trace.WriteLine("        Trigger was enough bytes waiting")
                    Trace.Flush()
                    i = retry_count
                End If
            Loop
        Next
        Dim kk As String
        t = Evdarel_Hardware_Functions.real_time_bytes_waiting
        If t > 9 Then
            kk = Evdarel_Hardware_Functions.MPI_Get(6, True)

            If kk = "FFFFFFFFFFFF" Then
                Return True
            End If

            ' The bytes are kept as hex text rather than converted to numbers, because their
            ' individual digits are what get stored.
            byte1 = Evdarel_Hardware_Functions.MPI_Get(1, True)
            byte2 = Evdarel_Hardware_Functions.MPI_Get(1, True)
            byte3 = Evdarel_Hardware_Functions.MPI_Get(1, True)
            byte4 = Evdarel_Hardware_Functions.MPI_Get(1, True)


            Dim Arg1, Arg2 As String
            Dim Brg1, Brg2 As String
            Dim Crg1, Crg2 As String
            Dim Drg1, Drg2 As String


            Arg1 = 0
            Arg2 = 0
            Brg1 = 0
            Brg2 = 0
            Crg1 = 0
            Crg2 = 0
            Drg1 = 0
            Drg2 = 0

            ' A one-character reading is padded with a leading "0", for example "7" becomes "07".
            ' This keeps the Mid calls from taking an empty second digit.
            If Len(byte1) = 1 Then byte1 = 0 & byte1
            ' Each hex digit is kept as its character, so a byte read as "A7" gives "A" and "7".
            Arg1 = Mid(byte1, 1, 1)
            Arg2 = Mid(byte1, 2, 1)


            If Len(byte2) = 1 Then byte2 = 0 & byte2
            Brg1 = Mid(byte2, 1, 1)
            Brg2 = Mid(byte2, 2, 1)

            If Len(byte3) = 1 Then byte3 = 0 & byte3
            Crg1 = Mid(byte3, 1, 1)
            Crg2 = Mid(byte3, 2, 1)

            If Len(byte4) = 1 Then byte4 = 0 & byte4
            Drg1 = Mid(byte4, 1, 1)
            Drg2 = Mid(byte4, 2, 1)

            ' Only 7 of the 8 digits are stored, because the first digit of byte1 (Arg1) is
            ' dropped. For example, bytes "01", "23", "45", "67" store Asc codes 49 to 55, which
            ' are the characters 1 to 7. A digit such as "A" would store 65.
            Form1.MPEM(231) = Asc(Arg2)
            Form1.MPEM(232) = Asc(Brg1)
            Form1.MPEM(233) = Asc(Brg2)
            Form1.MPEM(234) = Asc(Crg1)
            Form1.MPEM(235) = Asc(Crg2)
            Form1.MPEM(236) = Asc(Drg1)
            Form1.MPEM(237) = Asc(Drg2)

        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & Evdarel_Hardware_Functions.real_time_bytes_waiting & " of 40")
            Trace.Flush()
            Return True
        End If
        ' good is still False at this point, so reaching here reports success.
        Trace.WriteLine("Data Read Complete - Loading ECM Engine Number")
        Trace.Flush()
        Return good
    End Function

End Class
