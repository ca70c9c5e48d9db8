' Reads a VIN from the engine controller's reply stream and stores it as bytes in Form1.MPEM slots
' 134 to 153, with one reader per request type, "F480" and "E061". Each reader sends its request
' through Packet_Req and only parses once at least 40 items are waiting. It then pulls items from
' MPI_Get in a fixed sequence, because each call consumes the next items and the call order is the
' packet layout. The hex text is converted into MPEM bytes, the tail is blanked when chk_vin_digit
' trips, and spaces are zeroed. An all-zero result makes the user go through NeedVin unless Flavor
' is "SBT". Both readers return True on failure and False on success; CAN_Buffer_Cleaner sends "F4
' 12" twice and discards each two-item reply.
Option Strict Off
Option Explicit On

Partial Public Class CAN_Functions_class
    ''' <summary>
    ''' Has no As clause, so under Option Strict Off it returns Object holding a Boolean. True means
    ''' the read failed: too few bytes, a bad request or sequence, or NeedVin not confirmed. False
    ''' means MPEM 134 to 153 now holds the VIN block.
    ''' </summary>
    Private Function CAN_load_ECM_Vin(ByVal retry_count As Integer)
        Dim packet1 As String
        Dim packet2 As String
        Dim packet3 As String
        Dim packet4 As String
        Dim VIN1 As String
        Dim VIN2 As String
        Dim VIN3 As String
        Dim VIN4 As String
        Dim VIN5 As String
        Dim VIN6 As String
        Dim VIN7 As String
        Dim VIN8 As String
        Dim VIN9 As String
        Dim VIN10 As String
        Dim VIN11 As String
        Dim VIN12 As String
        Dim VIN13 As String
        Dim VIN14 As String
        Dim VIN15 As String
        Dim VIN16 As String
        Dim VIN17 As String
        Dim VIN_position As Byte
        Dim VIN_position_str As String
        Dim VIN_position2 As Byte
        Dim VIN_position_str2 As String
        Dim VIN_position3 As Byte
        Dim VIN_position_str3 As String
        Dim VIN_position4 As Byte
        Dim VIN_position4_str As String
        Dim Temp1, Temp2, Temp3, Temp4, Temp5 As String
        Dim VIN_error As Boolean
        Dim packet_err As Boolean
        Form1.ToolStripStatusLabel2.Text = ml_string(546, "Loading VIN Number")
        ' Repaints the form so the new status text is visible before the request below runs.
        Form1.Update()
        '                    1         2         3         4         5         6
        '           12345678901234567890123456789012345678901234567890123456789
        '           F4 1E 48 1A 49 02 01 xx xx xx xx xx xx 36 46 39 34 48 44 31
        '           F4 1E 48 1A 49 02 02 48 46 30 30 30 30 30 30 38 41 49 39 30
        '           F4 1E 48 1A 49 02 03 38 30 30 31 32 33 32 37 32 58 58 58 58
        '           F4 1E 48 1A 49 02 04 58 58 58 58 58 xx
        VIN_error = False
        ' packet_err starts from the request result, so a failed request and an out-of-order
        ' packet both end in the same "out of order" branch below.
        packet_err = CBool(Packet_Req("F480", 39))
        ' More than 39 means at least 40 items. The MPI_Get counts below add to exactly 40, ten
        ' per packet, with the fourth packet padded by two.
        If real_time_bytes_waiting() > 39 Then
            Trace.WriteLine("Parcing 1st VIN Packet")
            Trace.Flush()
            ' Each packet opens with three skipped items followed by one sequence item; the
            ' sequence item is checked so a shifted stream is not stored as VIN text.
            Temp1 = CStr(MPI_Get(3, True)) ' remove error bytes 
            VIN_position = CByte(MPI_Get(1, True))
            ' Compares numerically with 10, because CDbl turns the string into a number.
            If VIN_position <> CDbl("10") Then
                packet_err = True
                Trace.WriteLine("#1 Bad VIN read data out of order" & VIN_position.ToString)
            End If

            Temp1 = CStr(MPI_Get(3, True)) ' remove 2 packet seq bytes and first vin position
            VIN9 = CStr(MPI_Get(1, True))
            ' Despite its name this item is VIN text, the second character stored, at MPEM(135).
            VIN_position_str = CStr(MPI_Get(1, True))
            VIN10 = CStr(MPI_Get(1, True))

            Trace.WriteLine("Parcing 2nd VIN Packet")
            Trace.Flush()

            Temp2 = CStr(MPI_Get(3, True)) 'remove error bytes 
            VIN_position2 = CByte(MPI_Get(1, True))

            ' The byte is compared by its decimal text, so the item must convert to 21 exactly;
            ' the later packets expect 22 and 23.
            If VIN_position2.ToString <> "21" Then
                packet_err = True
                Trace.WriteLine("#2 Bad VIN read data out of order" & VIN_position2.ToString)
            End If

            VIN11 = CStr(MPI_Get(1, True))
            VIN12 = CStr(MPI_Get(1, True))
            VIN13 = CStr(MPI_Get(1, True))
            VIN14 = CStr(MPI_Get(1, True))
            VIN15 = CStr(MPI_Get(1, True))
            VIN16 = CStr(MPI_Get(1, True))

            Trace.WriteLine("Parcing 3rd VIN Packet")
            Trace.Flush()
            Temp3 = CStr(MPI_Get(3, True)) 'remove error bytes 
            VIN_position3 = CByte(MPI_Get(1, True))
            If VIN_position3.ToString <> "22" Then
                packet_err = True
                Trace.WriteLine("#3 Bad VIN read data out of order" & VIN_position3.ToString)
            End If

            ' Temp4 is kept, not discarded: it becomes the tenth character at MPEM(143).
            Temp4 = CStr(MPI_Get(1, True))
            VIN1 = CStr(MPI_Get(1, True))
            VIN2 = CStr(MPI_Get(1, True))
            VIN3 = CStr(MPI_Get(1, True))
            VIN4 = CStr(MPI_Get(1, True))
            VIN5 = CStr(MPI_Get(1, True))

            Trace.WriteLine("Parcing 4th VIN Packet")
            Trace.Flush()
            Temp5 = CStr(MPI_Get(3, True)) 'remove error bytes 
            VIN_position4 = CByte(MPI_Get(1, True))
            If VIN_position4.ToString <> "23" Then
                packet_err = True
                Trace.WriteLine("#4 Bad VIN read data out of order " & VIN_position4.ToString)
            End If

            VIN6 = CStr(MPI_Get(1, True))
            VIN7 = CStr(MPI_Get(1, True))
            VIN8 = CStr(MPI_Get(1, True))
            ' VIN8 is never stored, only tested by chk_vin_digit; VIN17 is consumed to keep the
            ' stream aligned.
            VIN17 = CStr(MPI_Get(1, True))

            ' These two pad items bring the fourth packet to ten and the total to 40.
            Temp1 = CStr(MPI_Get(2, True))  'pad space

            Trace.Flush()
            If packet_err = False Then
                ' Characters go into 134 to 150 in the order they were received. Each item is hex
                ' text parsed by Val("&h" & ...), so "36" gives 54, which CByte stores as that
                ' byte.
                Form1.MPEM(134) = CByte(Val("&h" & VIN9)) ' FEVIN1 0x0a 1
                Form1.MPEM(135) = CByte(Val("&h" & VIN_position_str)) ' FEVIN2 0x42 2
                Form1.MPEM(136) = CByte(Val("&h" & VIN10)) ' FEVIN3 0x30 3
                Form1.MPEM(137) = CByte(Val("&h" & VIN11)) ' FEVIN4 0x30 4
                Form1.MPEM(138) = CByte(Val("&h" & VIN12)) ' FEVIN5 0x31 5
                Form1.MPEM(139) = CByte(Val("&h" & VIN13)) ' FEVIN6 0x32 6
                Form1.MPEM(140) = CByte(Val("&h" & VIN14)) ' FEVIN7 0x33 7
                Form1.MPEM(141) = CByte(Val("&h" & VIN15)) ' FEVIN8 0x34 8
                Form1.MPEM(142) = CByte(Val("&h" & VIN16)) ' FEVIN9 0x35 9
                Form1.MPEM(143) = CByte(Val("&h" & Temp4)) ' FEVIN10 0x36 10
                Form1.MPEM(144) = CByte(Val("&h" & VIN1)) ' FEVIN11 0x37 11
                Form1.MPEM(145) = CByte(Val("&h" & VIN2)) ' FEVIN12 0x38 12
                Form1.MPEM(146) = CByte(Val("&h" & VIN3)) ' FEVIN13 0x39 13
                Form1.MPEM(147) = CByte(Val("&h" & VIN4)) ' FEVIN14 0x20 14
                Form1.MPEM(148) = CByte(Val("&h" & VIN5)) ' FEVIN15 0x37 15
                Form1.MPEM(149) = CByte(Val("&h" & VIN6)) ' FEVIN16 0x35 16
                Form1.MPEM(150) = CByte(Val("&h" & VIN7)) ' FEVIN17 0x32 17

                ' Slots 151 to 153 are zero padding, completing the 20-slot block 134 to 153 that
                ' the checks below cover.
                Form1.MPEM(151) = 0
                Form1.MPEM(152) = 0
                Form1.MPEM(153) = 0

                ' VB's Or evaluates all six calls. VIN3 to VIN7 are the characters stored at 146
                ' to 150, and VIN8 is the item after them. If any call returns True, everything
                ' from slot 146 on is zeroed, leaving only the first twelve characters.
                If chk_vin_digit(VIN3) Or chk_vin_digit(VIN4) Or chk_vin_digit(VIN5) _
                    Or chk_vin_digit(VIN6) Or chk_vin_digit(VIN7) Or chk_vin_digit(VIN8) Then
                    Form1.MPEM(146) = 0
                    Form1.MPEM(147) = 0
                    Form1.MPEM(148) = 0
                    Form1.MPEM(149) = 0
                    Form1.MPEM(150) = 0
                    Form1.MPEM(151) = 0
                    Form1.MPEM(152) = 0
                    Form1.MPEM(153) = 0
                End If

                ' A space, hex "20" parsing to 32, becomes 0, so a space-filled VIN counts as
                ' empty in the all-zero test.
                For i As Integer = 134 To 153
                    If (Form1.MPEM(i) = 32) Then Form1.MPEM(i) = 0
                Next

                VIN_error = False
                ' For the "SBT" flavor an empty block is accepted without prompting.
                If Form1.Flavor <> "SBT" Then
                    If Form1.MPEM(134) = 0 And Form1.MPEM(135) = 0 And Form1.MPEM(136) = 0 And _
                    Form1.MPEM(137) = 0 And Form1.MPEM(138) = 0 And Form1.MPEM(139) = 0 And _
                    Form1.MPEM(140) = 0 And Form1.MPEM(141) = 0 And Form1.MPEM(142) = 0 And _
                    Form1.MPEM(143) = 0 And Form1.MPEM(144) = 0 And Form1.MPEM(145) = 0 And _
                    Form1.MPEM(146) = 0 And Form1.MPEM(147) = 0 And Form1.MPEM(148) = 0 And _
                    Form1.MPEM(149) = 0 And Form1.MPEM(150) = 0 And Form1.MPEM(151) = 0 And _
                    Form1.MPEM(152) = 0 And Form1.MPEM(153) = 0 Then

                        ' Any result other than OK fails the read. On OK the function returns
                        ' False without reading MPEM again.
                        If NeedVin.ShowDialog <> Windows.Forms.DialogResult.OK Then
                            VIN_error = True
                        End If

                    End If
                Else
                    VIN_error = False
                End If
                If VIN_error = True Then
                    Return True
                End If
                Return False
            Else
                Trace.WriteLine("Bad VIN read data out of order")
                Trace.Flush()
                ' The message box blocks until dismissed; MPEM is not written on this path.
                MsgBox(ml_string(700, "Bad VIN read data out of order"))
                Return True
            End If
        Else
            ' real_time_bytes_waiting is called again here, so the logged count is a fresh reading
            ' and can differ from the one tested above.
            Trace.WriteLine("Bad VIN read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Same flow and return values as CAN_load_ECM_Vin, but for the "E061" request, whose items
    ''' arrive under different variable names. Its MPI_Get counts add to 39.
    ''' </summary>
    Private Function CAN_load_ECM_Vin_ETEC(ByVal retry_count As Integer)
        Dim packet1 As String
        Dim packet2 As String
        Dim packet3 As String
        Dim packet4 As String
        Dim VIN1 As String
        Dim VIN2 As String
        Dim VIN3 As String
        Dim VIN4 As String
        Dim VIN5 As String
        Dim VIN6 As String
        Dim VIN7 As String
        Dim VIN8 As String
        Dim VIN9 As String
        Dim VIN10 As String
        Dim VIN11 As String
        Dim VIN12 As String
        Dim VIN13 As String
        Dim VIN14 As String
        Dim VIN15 As String
        Dim VIN16 As String
        Dim VIN17 As String
        Dim VIN18 As String
        Dim VIN19 As String
        Dim VIN_error As Boolean
        Dim packet_err As Boolean
        Form1.ToolStripStatusLabel2.Text = ml_string(546, "Loading VIN Number")
        Form1.Update()
        '                    1         2         3         4         5         6
        '           12345678901234567890123456789012345678901234567890123456789
        '           F4 1E 48 16 49 02 01 xx 51 43 59 4C 44 52 59 56 36 54 52 45
        '           F4 1E 48 16 49 02 02 50 41 30 31 37 32 36 38 38 34 33 36 31
        '           F4 1E 48 16 49 02 03 31 00 xx xx xx xx xx xx xx xx xx xx xx
        VIN_error = False
        packet_err = CBool(Packet_Req("E061", 39))
        If real_time_bytes_waiting() > 39 Then
            Trace.WriteLine("Parcing 1st VIN Packet")
            Trace.Flush()
            ' The first packet skips seven items before its three characters, and each later
            ' packet skips four leading items; none of these skipped items is checked for
            ' sequence.
            packet1 = CStr(MPI_Get(7, True)) ' Silence
            VIN1 = CStr(MPI_Get(1, True))
            VIN8 = CStr(MPI_Get(1, True))
            VIN9 = CStr(MPI_Get(1, True))
            packet2 = CStr(MPI_Get(4, True)) 'Silence
            ' Variable numbers do not follow VIN positions; only the call order matters, and the
            ' stores below use the same order as these reads.
            VIN7 = CStr(MPI_Get(1, True))
            VIN6 = CStr(MPI_Get(1, True))
            VIN5 = CStr(MPI_Get(1, True))
            VIN4 = CStr(MPI_Get(1, True))
            VIN3 = CStr(MPI_Get(1, True))
            VIN2 = CStr(MPI_Get(1, True))
            packet3 = CStr(MPI_Get(4, True)) 'Silence
            VIN16 = CStr(MPI_Get(1, True))
            VIN13 = CStr(MPI_Get(1, True))
            VIN12 = CStr(MPI_Get(1, True))
            VIN11 = CStr(MPI_Get(1, True))
            VIN10 = CStr(MPI_Get(1, True))
            VIN17 = CStr(MPI_Get(1, True))
            packet4 = CStr(MPI_Get(4, True)) 'Silence
            VIN14 = CStr(MPI_Get(1, True))
            VIN15 = CStr(MPI_Get(1, True))
            ' VIN18 is only tested by chk_vin_digit. VIN19 and the final single item are consumed
            ' but not stored.
            VIN18 = CStr(MPI_Get(1, True))
            VIN19 = CStr(MPI_Get(1, True))
            packet1 = CStr(MPI_Get(1, True))
            Trace.Flush()
            ' Here packet_err can only come from the request result, since no sequence item is
            ' checked.
            If packet_err = False Then
                ' The stored order VIN1, VIN8, VIN9, VIN7 … VIN15 is the receive order, so MPEM
                ' gets the characters as they arrived.
                Form1.MPEM(134) = CByte(Val("&h" & VIN1)) ' FEVIN1 0x51
                Form1.MPEM(135) = CByte(Val("&h" & VIN8)) ' FEVIN2 0x43
                Form1.MPEM(136) = CByte(Val("&h" & VIN9)) ' FEVIN3 0x59
                Form1.MPEM(137) = CByte(Val("&h" & VIN7)) ' FEVIN4 0x4C
                Form1.MPEM(138) = CByte(Val("&h" & VIN6)) ' FEVIN5 0x44
                Form1.MPEM(139) = CByte(Val("&h" & VIN5)) ' FEVIN6 0x52
                Form1.MPEM(140) = CByte(Val("&h" & VIN4)) ' FEVIN7 0x59
                Form1.MPEM(141) = CByte(Val("&h" & VIN3)) ' FEVIN8 0x56
                Form1.MPEM(142) = CByte(Val("&h" & VIN2)) ' FEVIN9 0x36
                Form1.MPEM(143) = CByte(Val("&h" & VIN16)) ' FEVIN10 0x54
                Form1.MPEM(144) = CByte(Val("&h" & VIN13)) ' FEVIN11 0x52
                Form1.MPEM(145) = CByte(Val("&h" & VIN12)) ' FEVIN12 0x45
                Form1.MPEM(146) = CByte(Val("&h" & VIN11)) ' FEVIN13 0x50
                Form1.MPEM(147) = CByte(Val("&h" & VIN10)) ' FEVIN14 0x41
                Form1.MPEM(148) = CByte(Val("&h" & VIN17)) ' FEVIN15 0x30
                Form1.MPEM(149) = CByte(Val("&h" & VIN14)) ' FEVIN16 0x31
                Form1.MPEM(150) = CByte(Val("&h" & VIN15)) ' FEVIN17 0x32
                Form1.MPEM(151) = 0
                Form1.MPEM(152) = 0
                Form1.MPEM(153) = 0

                ' As in the first reader, the five characters stored at 146 to 150 are tested
                ' together with the item after them (VIN18). A hit zeroes slots 146 to 153.
                If chk_vin_digit(VIN11) Or chk_vin_digit(VIN10) Or chk_vin_digit(VIN17) _
                    Or chk_vin_digit(VIN14) Or chk_vin_digit(VIN15) Or chk_vin_digit(VIN18) Then
                    Form1.MPEM(146) = 0
                    Form1.MPEM(147) = 0
                    Form1.MPEM(148) = 0
                    Form1.MPEM(149) = 0
                    Form1.MPEM(150) = 0
                    Form1.MPEM(151) = 0
                    Form1.MPEM(152) = 0
                    Form1.MPEM(153) = 0
                End If

                ' Spaces become 0 so a space-filled VIN triggers the empty check below.
                For i As Integer = 134 To 153
                    If (Form1.MPEM(i) = 32) Then Form1.MPEM(i) = 0
                Next

                VIN_error = False
                If Form1.Flavor <> "SBT" Then
                    If Form1.MPEM(134) = 0 And Form1.MPEM(135) = 0 And Form1.MPEM(136) = 0 And _
                    Form1.MPEM(137) = 0 And Form1.MPEM(138) = 0 And Form1.MPEM(139) = 0 And _
                    Form1.MPEM(140) = 0 And Form1.MPEM(141) = 0 And Form1.MPEM(142) = 0 And _
                    Form1.MPEM(143) = 0 And Form1.MPEM(144) = 0 And Form1.MPEM(145) = 0 And _
                    Form1.MPEM(146) = 0 And Form1.MPEM(147) = 0 And Form1.MPEM(148) = 0 And _
                    Form1.MPEM(149) = 0 And Form1.MPEM(150) = 0 And Form1.MPEM(151) = 0 And _
                    Form1.MPEM(152) = 0 And Form1.MPEM(153) = 0 Then

                        ' A cancelled prompt fails the read. On OK, False is returned whatever
                        ' MPEM holds.
                        If NeedVin.ShowDialog <> Windows.Forms.DialogResult.OK Then
                            VIN_error = True
                        End If

                    End If
                Else
                    VIN_error = False
                End If
                If VIN_error = True Then
                    Return True
                End If
                Return False
            Else
                Trace.WriteLine("Bad VIN read data out of order")
                Trace.Flush()
                MsgBox(ml_string(700, "Bad VIN read data out of order"))
                Return True
            End If
        Else
            ' The message says "of 40" because the threshold above is more than 39 items.
            Trace.WriteLine("Bad VIN read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Sends "F4 12" twice and reads two items after each send, discarding both replies. It passes
    ''' False to MPI_Send and MPI_Get, where the VIN readers pass True to MPI_Get.
    ''' </summary>
    Public Sub CAN_Buffer_Cleaner()
        Dim temp1 As String
        Dim temp2 As String
        MPI_Send("F4 12", False)
        temp1 = CStr(MPI_Get(2, False))
        MPI_Send("F4 12", False)
        temp2 = CStr(MPI_Get(2, False))
    End Sub
End Class
