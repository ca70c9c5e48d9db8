' Reads engine-module history from the bus into Form1.ECM_History, and builds write commands that
' go out through MPI_Send. Two history loaders each send a request and then take reply bytes in
' strict order with MPI_Get and MPI_Get_Byte. Each reply packet is read as header bytes that are
' thrown away, then six data bytes. The first loader fills the buffer downward from index 482 and
' the second fills it upward from index 1. The write routines read Form1.MPEM, Can_Model_Buffer or
' a text box and turn them into hex command text. One set starts with "E1" and another with "F8",
' and several pairs use the same MPEM ranges.
Partial Public Class CAN_Functions_class

        ''' <summary>
        ''' Returns True whenever the read is judged bad and False only after a full read. Each
        ''' reply packet is taken as ten bytes: four header bytes are skipped and six data bytes are
        ''' stored.
        ''' </summary>
        Private Function Can_load_ECM_History(ByVal retry_count As Integer)
        Dim cnt As Integer
        Dim page As Integer
        Dim bad_page As Byte
        Dim print_line As String
        Dim buffer_pointer As Integer
        Dim data_valid As Boolean
        Form1.ToolStripStatusLabel2.Text = ml_string(547, "Loading ECM History")
        Form1.Update()
        ' The Packet_Req result starts data_valid, which works here as a failure flag: a True
        ' value leads to a True return.
        data_valid = Packet_Req("F4E0", 809)
        buffer_pointer = 479

        cnt = real_time_bytes_waiting()
        ' More than 809 waiting bytes means at least 810, which is 81 ten-byte packets.
        If cnt > 809 Then
            print_line = MPI_Get(3, True)
            ' The fourth header byte of the first packet must read "11"; any other value marks the
            ' read as out of order.
            If MPI_Get(1, True) <> "11" Then
                data_valid = True
                Trace.WriteLine("#1 Bad Data read data out of order" + bad_page.ToString)
            End If
            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text + " ."
            ' The pointer goes 479, 480, 481, 482 and then back to 481 and 480, so the fifth and
            ' sixth bytes land on 481 and 480 and the pointer is left at 480.
            Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()
            buffer_pointer += 1
            Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()
            buffer_pointer += 1
            Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()
            buffer_pointer += 1
            Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()
            buffer_pointer -= 1
            Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()
            buffer_pointer -= 1
            Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()
            cnt -= 10
            page += 1
            ' Each later packet skips four header bytes and stores six bytes downward. With
            ' exactly 810 bytes, cnt falls 800, 790, … 0 over 80 packets while the pointer falls
            ' 480 → 0, so both stop conditions are met together.
            While (cnt > 9 AndAlso buffer_pointer > 0)
                Trace.WriteLine("More Data Packets")
                print_line = MPI_Get(4, True)

                buffer_pointer -= 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer -= 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer -= 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer -= 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer -= 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer -= 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                cnt -= 10
                page += 1
            End While
            page = 0
            ' The history grid is emptied and given 200 blank rows before any result is returned,
            ' whatever that result is.
            Form1.DataGridView_History.Rows.Clear()
            Form1.DataGridView_History.Rows.Add(200)
            If data_valid Then
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
        Trace.WriteLine("Data Read Complete - ECM History")
        Trace.Flush()
        Return data_valid

    End Function
    ''' <summary>
    ''' Sends F4E1 and waits for more than 1209 bytes, then reads 123 packets forward into
    ''' ECM_History starting at index 1. Returns True when too few bytes arrived.
    ''' </summary>
    Private Function Can_load_ECM_History2()
        Dim cnt As Integer
        Dim page As Integer
        Dim print_line As String
        Dim buffer_pointer As Integer
        Dim data_valid As Boolean
        Dim trigger As Boolean
        Dim count As Integer
        Form1.ToolStripStatusLabel2.Text = ml_string(548, "Loading ECM History2")
        Form1.Update()
        count = 0

        buffer_pointer = 0
        MPI_Send("F4E1", False)
        ' The wait is a plain counted spin with no sleep, so the 900000-pass timeout lasts as long
        ' as the CPU takes to run those passes. Any of the 900000 passes ends the wait once the
        ' byte count is reached.
        While (trigger = False)
            count = count + 1
            If count = 900000 Then
                trigger = True
                Trace.WriteLine("        Trigger was loop count - TIMEOUT")
                Trace.Flush()
            End If

            If real_time_bytes_waiting() > 1209 Then
                trigger = True
                Trace.WriteLine("        Trigger was enough bytes waiting")
                Trace.Flush()
            End If

        End While

        cnt = real_time_bytes_waiting()
        ' Bytes used: 2 + 5 header bytes and 3 data bytes, then 120 packets of 4 + 6 bytes, which
        ' is 1210 in total. That matches the "more than 1209" test.
        If cnt > 1209 Then
            print_line = MPI_Get(2, True)
            print_line = MPI_Get(5, True)

            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text + " ."
            ' Index 0 is not written here; the first three data bytes go to indices 1–3.
            buffer_pointer = 1

            Form1.ECM_History(buffer_pointer) = CInt(MPI_Get_Byte())
            buffer_pointer += 1
            Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()
            buffer_pointer += 1
            Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

            ' Each of the 120 packets adds six bytes going upward, so the last byte lands on index
            ' 3 + 720 = 723.
            For counter As Integer = 1 To 120
                Trace.WriteLine("More Data Packets")
                Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text + " ."
                print_line = MPI_Get(4, True)

                buffer_pointer += 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer += 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer += 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer += 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer += 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

                buffer_pointer += 1
                Form1.ECM_History(buffer_pointer) = MPI_Get_Byte()

            Next

            page = 0
            If data_valid Then
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
        Trace.WriteLine("Data Read Complete - ECM History")
        Trace.Flush()
        ' data_valid is never set in this method, so the full-read path returns False.
        Return data_valid

    End Function
    ''' <summary>
    ''' Sends FB60, then the ten-character compatibility text from the form, then eight zero digits.
    ''' Any other length shows an error and sends nothing.
    ''' </summary>
    Sub Marry_Cluster()
        Dim MCI As String
        MCI = Form1.TextBox_Module_Compatibility_Identification.Text

        Trace.WriteLine("Marry Cluster Command Sent")
        Trace.Flush()
        ' complete matching cluster based off of vin write followed
        If Len(MCI) = 10 Then
            MPI_Send("FB60" + MCI + "00000000", False)
        Else
            MsgBox(ml_string(550, "Error: We expected the Module Compatibility Identification in the ecu to be 10 digits long"))
        End If
    End Sub
    ''' <summary>
    ''' Sends E1 02 followed by the hex text of MPEM positions 134–153, the same range Write_Vin
    ''' uses with F8 03.
    ''' </summary>
    Sub ETEC_Write_Vin()
        Dim vin As String
        vin = Form1.get_hex_n_ascii_MPEM(134, 153)
        MPI_Send("E1 02" + vin, False)
    End Sub
    ''' <summary>
    ''' Uses MPEM positions 154–188 under E1 01; Write_Owner sends the same range under F8 04.
    ''' </summary>
    Sub ETEC_Write_Customer_Number()
        Dim cn As String
        cn = Form1.get_hex_n_ascii_MPEM(154, 188)
        MPI_Send("E1 01" + cn, False)
    End Sub
    Sub ETEC_Write_Model_Number()
        Dim model1 As String
        Dim model2 As String
        Dim model3 As String
        Dim model4 As String
        ' Each model byte becomes two hex digits, for example 10 → "A" → "0A", so four bytes give
        ' eight characters.
        model1 = Hex(Form1.Can_Model_Buffer(0)).PadLeft(2, "0"c)
        model2 = Hex(Form1.Can_Model_Buffer(1)).PadLeft(2, "0"c)
        model3 = Hex(Form1.Can_Model_Buffer(2)).PadLeft(2, "0"c)
        model4 = Hex(Form1.Can_Model_Buffer(3)).PadLeft(2, "0"c)
        MPI_Send("E1 03" + model1 + model2 + model3 + model4, False)
    End Sub
    Sub ETEC_Write_Engine()
        Dim en As String
        'E1 04 XX XX XX XX	Used to update the engine serial number	Evolution
        en = Form1.get_hex_n_ascii_MPEM(231, 231)
        ' Position 231 is kept in full, but only the last character of each of positions 232–237
        ' is appended.
        en += Form1.get_hex_n_ascii_MPEM(232, 232).Substring(Form1.get_hex_n_ascii_MPEM(232, 232).Length - 1)
        en += Form1.get_hex_n_ascii_MPEM(233, 233).Substring(Form1.get_hex_n_ascii_MPEM(233, 233).Length - 1)
        en += Form1.get_hex_n_ascii_MPEM(234, 234).Substring(Form1.get_hex_n_ascii_MPEM(234, 234).Length - 1)
        en += Form1.get_hex_n_ascii_MPEM(235, 235).Substring(Form1.get_hex_n_ascii_MPEM(235, 235).Length - 1)
        en += Form1.get_hex_n_ascii_MPEM(236, 236).Substring(Form1.get_hex_n_ascii_MPEM(236, 236).Length - 1)
        en += Form1.get_hex_n_ascii_MPEM(237, 237).Substring(Form1.get_hex_n_ascii_MPEM(237, 237).Length - 1)
        en = "E1 04" + en
        MPI_Send(en, False)
    End Sub
    ''' <summary>
    ''' Positions 215–220 hold three pairs of ASCII digit characters. Each pair becomes a number and
    ''' then a two-digit string, for example &amp;H30,&amp;H37 → "07" → 7 → "07".
    ''' </summary>
    Sub ETEC_Write_Delivery_Date()
        'E1 22 XX XX XX	Updates the Delivery Date	Evolution
        Dim yy_str As String
        Dim mm_str As String
        Dim dd_str As String
        Dim yy, mm, dd As Integer
        ' Chr(Val("&h" + Hex(b))) gives the character whose code is the byte b.
        yy_str = Chr(Val("&h" + Hex(Form1.MPEM(215))))
        yy_str = yy_str + Chr(Val("&h" + Hex(Form1.MPEM(216)))).ToString
        ' if yy < 80 then 1900 else 2000
        mm_str = Chr(Val("&h" + Hex(Form1.MPEM(217))))
        mm_str = mm_str + Chr(Val("&h" + Hex(Form1.MPEM(218)))).ToString

        dd_str = Chr(Val("&h" + Hex(Form1.MPEM(219))))
        dd_str = dd_str + Chr(Val("&h" + Hex(Form1.MPEM(220)))).ToString
        ' Val reads leading digits only, so a pair with no leading digit becomes 0 and is sent as
        ' "00".
        yy = Val(yy_str)
        mm = Val(mm_str)
        dd = Val(dd_str)
        yy_str = yy
        mm_str = mm
        dd_str = dd
        ' Single-digit values get a leading zero so that each field stays two characters long.
        If Len(yy_str) = 1 Then yy_str = "0" & yy_str
        If Len(mm_str) = 1 Then mm_str = "0" & mm_str
        If Len(dd_str) = 1 Then dd_str = "0" & dd_str
        MPI_Send("E1 22" + yy_str + mm_str + dd_str, False)
    End Sub
    Sub ETEC_Write_Last_Service_By()
    End Sub

    ''' <summary>
    ''' Uses the same digit-pair conversion as the delivery date, on MPEM positions 106–111, and
    ''' sends under E1 24.
    ''' </summary>
    Sub ETEC_Write_Last_Service_Date()
        Dim yy_str As String
        Dim mm_str As String
        Dim dd_str As String
        Dim yy, mm, dd As Integer
        yy_str = Chr(Val("&h" + Hex(Form1.MPEM(106))))
        yy_str = yy_str + Chr(Val("&h" + Hex(Form1.MPEM(107)))).ToString
        ' if yy < 80 then 1900 else 2000
        mm_str = Chr(Val("&h" + Hex(Form1.MPEM(108))))
        mm_str = mm_str + Chr(Val("&h" + Hex(Form1.MPEM(109)))).ToString

        dd_str = Chr(Val("&h" + Hex(Form1.MPEM(110))))
        dd_str = dd_str + Chr(Val("&h" + Hex(Form1.MPEM(111)))).ToString
        yy = Val(yy_str)
        mm = Val(mm_str)
        dd = Val(dd_str)
        yy_str = yy
        mm_str = mm
        dd_str = dd
        If Len(yy_str) = 1 Then yy_str = "0" & yy_str
        If Len(mm_str) = 1 Then mm_str = "0" & mm_str
        If Len(dd_str) = 1 Then dd_str = "0" & dd_str
        MPI_Send("E1 24" + yy_str + mm_str + dd_str, False)
    End Sub
    Sub ETEC_Write_Last_Service_Hours()
        ' could be also be 8 bit commands
        'E1 27 00 00 00 hhhhmm	Updates the Last Service Hours	Evolution
        'E1 27 XX   in binary coded decimal
        'E1 28 XX XX XXhhmm	Used to update the Last Service Hours, 3 byte version	Triumph
        Trace.WriteLine("ETEC Write Last Service Hours")
        ' The command, the two hour bytes from positions 98 and 99, and a closing "00" are passed
        ' as four separate MPI_Send calls in this order.
        MPI_Send("E1 27", False)
        MPI_Send(Form1.get_hex_n_ascii_MPEM(98, 98), False)
        MPI_Send(Form1.get_hex_n_ascii_MPEM(99, 99), False)
        MPI_Send("00", False)

    End Sub
    ''' <summary>
    ''' Returns 1 for a rejected character code and 0 for an accepted one. Accepted codes are 0,
    ''' &amp;H20, and &amp;H2F through &amp;H7B: "41" (65) gives 0, "2E" (46) gives 1 and "7C" (124)
    ''' gives 1.
    ''' </summary>
    Function chk_vin_digit(ByVal hexstring As String)
        Trace.WriteLine("Testing " & hexstring)
        Dim number As Integer
        number = Val("&h" + hexstring)
        ' test if value is greater than 123 then it is not valid
        If number > &H7B Then Return 1
        ' test if less then 32 but not 0
        If number < &H20 And number > &H0 Then Return 1
        ' test if less than 47 (/) but gretaer than 32 (Space) 33-46
        If number > &H20 And number < &H2F Then Return 1
        ' all values of 48 through 122 are valid
        Return 0
    End Function
    ''' <summary>
    ''' Sends MPEM positions 154–188 under F8 04.
    ''' </summary>
    Sub Write_Owner()
        Dim ow As String

        ow = Form1.get_hex_n_ascii_MPEM(154, 188)
        MPI_Send("F8 04" + ow, False)
    End Sub
    Sub Write_Vin()
        Dim vin As String
        vin = Form1.get_hex_n_ascii_MPEM(134, 153)
        ' A "00" is added after the VIN here, which the E1 02 version does not do.
        MPI_Send("F8 03" + vin + "00", False)
    End Sub
    Sub Write_Last_Service_By()
        Dim by As String
        ' Last-serviced-by text comes from MPEM positions 243–247.
        by = Form1.get_hex_n_ascii_MPEM(243, 247)
        MPI_Send("F8 08" + by, False)
    End Sub
    Sub Write_Last_Service_Hours()

        'F8 10 XX YY 00	Used to update the Last Service Hours	Outlaw and XCR/XCRT
        Trace.WriteLine("writing service hours")
        ' The layout is the same as the E1 27 version: command, position 98, position 99, then
        ' "00".
        MPI_Send("F810", False)
        MPI_Send(Form1.get_hex_n_ascii_MPEM(98, 98), False)
        MPI_Send(Form1.get_hex_n_ascii_MPEM(99, 99), False)
        MPI_Send("00", False)
        ' UCase makes the "500K" check ignore case; only that type also gets FEE8.
        If UCase(Form1.mpem_type) = "500K" Then
            MPI_Send("FEE8", False)
        End If
        ' reset the maint light, only if service is written. 
        Trace.WriteLine("reseting maint light!")
        ' F82B is sent after every service-hours write, whatever the module type.
        MPI_Send("F82B", False)
    End Sub
    ''' <summary>
    ''' Both hour fields become two-digit hex, for example 5 and 200 → "05" and "C8", which gives
    ''' "FD 72 05C8".
    ''' </summary>
    Sub Write_MPEM_Last_Service_Hours()
        Dim temp As String
        Dim temp2 As String
        temp = Hex(Form1.MPEM_Hours_1)
        If Len(temp) = 1 Then temp = "0" & temp

        temp2 = Hex(Form1.MPEM_Hours_2)
        If Len(temp2) = 1 Then temp2 = "0" & temp2


        MPI_Send("FD 72 " + temp + temp2, False)
    End Sub
    Sub Write_Engine()
        Dim en As String
        ' This will convert the ascii to hex that is already in the MPEM
        en = Form1.get_hex_n_ascii_MPEM(231, 237)

        ' Hex text of positions 231–237 is placed between F8 06 and a fixed " 37 41" ending.
        en = "F8 06 " + en + " 37 41"
        MPI_Send(en, False)
    End Sub
    Sub Write_Engine2()
        Dim en As String
        Dim temp3 As String
        Dim temp4 As String
        Dim temp5 As String

        ' Chr is given the byte's decimal text, which turns back into the number, so MPEM(231) =
        ' &H37 → "55" → "7".
        temp3 = Chr(Form1.MPEM(231).ToString)
        temp4 = Chr(Form1.MPEM(232).ToString) + Chr(Form1.MPEM(233).ToString)
        temp5 = Chr(Form1.MPEM(234).ToString) + Chr(Form1.MPEM(235).ToString)
        Dim temp6 As String
        temp6 = Chr(Form1.MPEM(236).ToString) + Chr(Form1.MPEM(237).ToString)
        ' Only temp3 is ever one character, so it alone gets the "0" prefix, for example "7" →
        ' "07". The paired fields are always two characters long.
        If Len(temp3) = 1 Then temp3 = "0" & temp3
        If Len(temp4) = 1 Then temp4 = "0" & temp4
        If Len(temp5) = 1 Then temp5 = "0" & temp5
        If Len(temp6) = 1 Then temp6 = "0" & temp6
        en = "F8 55 " & temp3 & temp4 & temp5 & temp6
        MPI_Send(en, False)
    End Sub

    ''' <summary>
    ''' Same four-byte, two-digit encoding as ETEC_Write_Model_Number, sent under F8 07.
    ''' </summary>
    Sub Write_Model_Number()
        Dim model1 As String
        Dim model2 As String
        Dim model3 As String
        Dim model4 As String
        model1 = Hex(Form1.Can_Model_Buffer(0)).PadLeft(2, "0"c)
        model2 = Hex(Form1.Can_Model_Buffer(1)).PadLeft(2, "0"c)
        model3 = Hex(Form1.Can_Model_Buffer(2)).PadLeft(2, "0"c)
        model4 = Hex(Form1.Can_Model_Buffer(3)).PadLeft(2, "0"c)
        MPI_Send("F8 07" + model1 + model2 + model3 + model4, False)
    End Sub
    ''' <summary>
    ''' Same digit-pair conversion of MPEM positions 215–220 as ETEC_Write_Delivery_Date, sent under
    ''' F8 05.
    ''' </summary>
    Sub Write_Delivery_Date()
        Dim yy_str As String
        Dim mm_str As String
        Dim dd_str As String
        Dim yy, mm, dd As Integer
        yy_str = Chr(Val("&h" + Hex(Form1.MPEM(215))))
        yy_str = yy_str + Chr(Val("&h" + Hex(Form1.MPEM(216)))).ToString
        ' if yy < 80 then 1900 else 2000
        mm_str = Chr(Val("&h" + Hex(Form1.MPEM(217))))
        mm_str = mm_str + Chr(Val("&h" + Hex(Form1.MPEM(218)))).ToString

        dd_str = Chr(Val("&h" + Hex(Form1.MPEM(219))))
        dd_str = dd_str + Chr(Val("&h" + Hex(Form1.MPEM(220)))).ToString
        yy = Val(yy_str)
        mm = Val(mm_str)
        dd = Val(dd_str)
        yy_str = yy
        mm_str = mm
        dd_str = dd
        If Len(yy_str) = 1 Then yy_str = "0" & yy_str
        If Len(mm_str) = 1 Then mm_str = "0" & mm_str
        If Len(dd_str) = 1 Then dd_str = "0" & dd_str
        MPI_Send("F8 05" + yy_str + mm_str + dd_str, False)
    End Sub


End Class
