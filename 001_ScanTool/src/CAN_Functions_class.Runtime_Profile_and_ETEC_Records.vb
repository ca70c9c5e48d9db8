' Reads engine-controller history and min/max records over the CAN link and stores the decoded
' values in Form1 fields. Each method sets a status text, repaints the form, and sends one request
' through Packet_Req with an expected reply length. In most methods it then checks
' Real_Time_Bytes_Waiting against that length before calling MPI_Get in strict sequence,
' discarding framing bytes into VB6_Bytes_Hex and parsing data bytes as hex. The counts passed to
' MPI_Get must match the reply layout, since a miscount shifts every later value. Each method
' returns Packet_Req's result whether or not any bytes were parsed.
Partial Public Class CAN_Functions_class


    ''' <summary>
    ''' Decodes six 16-bit runtime profile values from the F4D0 reply. The fields are zeroed first,
    ''' so a short reply leaves 0 rather than values from an earlier read.
    ''' </summary>
    Private Function Can_load_ECM_Runtime_Profile_History()
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = ml_string(494, "Loading Runtime Profile History")
        ' Update repaints the form so the status text is visible before the request runs.
        Form1.Update()
        Form1.Data_RPM_Profile1 = 0
        Form1.Data_RPM_Profile2 = 0
        Form1.Data_RPM_Profile3 = 0
        Form1.Data_RPM_Profile4 = 0
        Form1.Data_RPM_Profile5 = 0
        Form1.Data_RPM_Profile6 = 0

        Dim ECM_B1_Byte As Integer = 0
        Dim ECM_B2_Byte As Integer = 0
        Dim ECM_B3_Byte As Integer = 0
        Dim ECM_B4_Byte As Integer = 0
        Dim ECM_B5_Byte As Integer = 0
        Dim ECM_B6_Byte As Integer = 0

        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F4D0", 29)
        ' The check needs at least 30 waiting bytes, which is exactly what the reads below
        ' consume: 7+2+1+4+1+2+2+1+4+1+2+3 = 30.
        If Real_Time_Bytes_Waiting() > 29 Then
            VB6_Bytes_Hex = MPI_Get(7, True)
            ECM_B1_Byte = Val("&h" & MPI_Get(2, True))
            Form1.Data_RPM_Profile1 = ECM_B1_Byte
            ' Profile 2 is split: its high byte comes before four discarded bytes and its low byte
            ' comes after them. For example, "0A" then "3C" gives &h0A3C = 2620.
            Dim VB6_Byte As String = MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(4, True)
            'Convert 2 -> Hex
            ECM_B2_Byte = Val("&h" & VB6_Byte & MPI_Get(1, True))
            Form1.Data_RPM_Profile2 = ECM_B2_Byte
            ECM_B3_Byte = Val("&h" & MPI_Get(2, True))
            Form1.Data_RPM_Profile3 = ECM_B3_Byte
            Form1.Data_RPM_Profile4 = Val("&h" & MPI_Get(2, True))
            ' Profile 5 is split across the next four discarded bytes in the same way as profile
            ' 2.
            VB6_Byte = MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(4, True)
            'Convert 2 -> Hex
            Form1.Data_RPM_Profile5 = Val("&h" & VB6_Byte & MPI_Get(1, True))
            Form1.Data_RPM_Profile6 = Val("&h" & MPI_Get(2, True))
            ' Consumes the last three bytes of the 30-byte layout.
            VB6_Bytes_Hex = MPI_Get(3, True)
        End If

        Return ReturnCode

    End Function

    ''' <summary>
    ''' ETEC variant that reads six profile values, each built from three bytes, out of the F4DC
    ''' reply. The fields are zeroed first.
    ''' </summary>
    Private Function Can_load_ECM_Runtime_Profile_History_ETEC()
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = ml_string(494, "Loading Runtime Profile History")
        Form1.Update()
        Form1.Data_RPM_Profile1 = 0
        Form1.Data_RPM_Profile2 = 0
        Form1.Data_RPM_Profile3 = 0
        Form1.Data_RPM_Profile4 = 0
        Form1.Data_RPM_Profile5 = 0
        Form1.Data_RPM_Profile6 = 0

        Dim ECM_B1_Byte As Integer = 0
        Dim ECM_B2_Byte As Integer = 0
        Dim ECM_B3_Byte As Integer = 0
        Dim ECM_B4_Byte As Integer = 0
        Dim ECM_B5_Byte As Integer = 0
        Dim ECM_B6_Byte As Integer = 0

        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F4DC", 49)
        '4f 00 3546 17 0010
        VB6_Bytes_Hex = MPI_Get(7, True)
        Dim ECM_Byte As Integer = 0
        Dim ECM_Byte2 As Integer = 0
        Dim ECM_Byte3 As Integer = 0

        ' The three weights are about 256 apart (4.2667, 1092.29, 279625.858), so each value is
        ' roughly a 24-bit big-endian count times 4.2667. Each product is rounded when stored in
        ' an Integer: bytes 00 01 03 give 0 + 1092 + 13 = 1105. The largest term, 255 × 279625.858
        ' ≈ 71.3 million, fits in an Integer.
        ECM_Byte = Val("&h" & MPI_Get(1, True))
        ECM_Byte2 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = ECM_Byte3 * 4.2667
        ECM_Byte2 = ECM_Byte2 * 1092.29
        ECM_Byte = ECM_Byte * 279625.8580

        Form1.Data_RPM_Profile1 = ECM_Byte + ECM_Byte2 + ECM_Byte3
        ECM_Byte = 0
        ECM_Byte2 = 0
        ECM_Byte3 = 0

        ' Four bytes are discarded before every second group, so groups alternate between
        ' following a skip and following directly on the previous group.
        VB6_Bytes_Hex = MPI_Get(4, True)
        ECM_Byte = Val("&h" & MPI_Get(1, True))
        ECM_Byte2 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = ECM_Byte3 * 4.2667
        ECM_Byte2 = ECM_Byte2 * 1092.29
        ECM_Byte = ECM_Byte * 279625.8580

        Form1.Data_RPM_Profile2 = ECM_Byte + ECM_Byte2 + ECM_Byte3
        ECM_Byte = 0
        ECM_Byte2 = 0
        ECM_Byte3 = 0

        ECM_Byte = Val("&h" & MPI_Get(1, True))
        ECM_Byte2 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = ECM_Byte3 * 4.2667
        ECM_Byte2 = ECM_Byte2 * 1092.29
        ECM_Byte = ECM_Byte * 279625.8580

        Form1.Data_RPM_Profile3 = ECM_Byte + ECM_Byte2 + ECM_Byte3
        ECM_Byte = 0
        ECM_Byte2 = 0
        ECM_Byte3 = 0

        VB6_Bytes_Hex = MPI_Get(4, True)
        ECM_Byte = Val("&h" & MPI_Get(1, True))
        ECM_Byte2 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = ECM_Byte3 * 4.2667
        ECM_Byte2 = ECM_Byte2 * 1092.29
        ECM_Byte = ECM_Byte * 279625.8580

        Form1.Data_RPM_Profile4 = ECM_Byte + ECM_Byte2 + ECM_Byte3
        ECM_Byte = 0
        ECM_Byte2 = 0
        ECM_Byte3 = 0

        ECM_Byte = Val("&h" & MPI_Get(1, True))
        ECM_Byte2 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = ECM_Byte3 * 4.2667
        ECM_Byte2 = ECM_Byte2 * 1092.29
        ECM_Byte = ECM_Byte * 279625.8580

        Form1.Data_RPM_Profile5 = ECM_Byte + ECM_Byte2 + ECM_Byte3
        ECM_Byte = 0
        ECM_Byte2 = 0
        ECM_Byte3 = 0

        VB6_Bytes_Hex = MPI_Get(4, True)
        ECM_Byte = Val("&h" & MPI_Get(1, True))
        ECM_Byte2 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = Val("&h" & MPI_Get(1, True))
        ECM_Byte3 = ECM_Byte3 * 4.2667
        ECM_Byte2 = ECM_Byte2 * 1092.29
        ECM_Byte = ECM_Byte * 279625.8580
        Form1.Data_RPM_Profile6 = ECM_Byte + ECM_Byte2 + ECM_Byte3
        VB6_Bytes_Hex = MPI_Get(3, True)
        ' The reads total 50 bytes: 7 header bytes, six groups of 3, three skips of 4, then 3 and
        ' 10 trailing bytes.
        VB6_Bytes_Hex = MPI_Get(10, True)



        Return ReturnCode
    End Function

    ''' <summary>
    ''' Fills Form1.ETEC_60Sec_History with 483 byte values: three from the first chunk and six from
    ''' each of the 80 chunks that follow.
    ''' </summary>
    Private Function Can_load_History_ETEC()
        Form1.ToolStripStatusLabel2.Text = "Loading History ETEC"
        Form1.Update()


        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F4E2", 809)

        ' At least 810 bytes must be waiting, which matches the 7 + 3 + 80 × (4 + 6) = 810
        ' consumed below.
        If Real_Time_Bytes_Waiting() > 809 Then
            Dim VB6_Bytes_Hex As String
            VB6_Bytes_Hex = MPI_Get(7, True)
            Form1.ETEC_60Sec_History(0) = Val("&h" & MPI_Get(1, True))
            Form1.ETEC_60Sec_History(1) = Val("&h" & MPI_Get(1, True))
            Form1.ETEC_60Sec_History(2) = Val("&h" & MPI_Get(1, True))


            ' ECM_Byte holds the last index written. Starting at 2 makes the first loop write go
            ' to index 3. After 80 passes it reaches 482, so the array needs at least 483
            ' elements.
            Dim ECM_Byte As Integer = 2

            For i = 1 To 80
                ' Discards four bytes at the start of each chunk before its six values.
                VB6_Bytes_Hex = MPI_Get(4, True)
                ECM_Byte += 1
                Form1.ETEC_60Sec_History(ECM_Byte) = Val("&h" & MPI_Get(1, True))
                ECM_Byte += 1
                Form1.ETEC_60Sec_History(ECM_Byte) = Val("&h" & MPI_Get(1, True))
                ECM_Byte += 1
                Form1.ETEC_60Sec_History(ECM_Byte) = Val("&h" & MPI_Get(1, True))
                ECM_Byte += 1
                Form1.ETEC_60Sec_History(ECM_Byte) = Val("&h" & MPI_Get(1, True))
                ECM_Byte += 1
                Form1.ETEC_60Sec_History(ECM_Byte) = Val("&h" & MPI_Get(1, True))
                ECM_Byte += 1
                Form1.ETEC_60Sec_History(ECM_Byte) = Val("&h" & MPI_Get(1, True))

            Next
        End If

        Return ReturnCode

    End Function

    ''' <summary>
    ''' Reads two bytes of break-in remainder and writes a minutes text to Form1.ETEC_Break_In. The
    ''' percent reader writes the same field, so whichever runs last decides what is shown.
    ''' </summary>
    Private Function Can_load_ECM_Breakin_Hours_ETEC()
        Form1.ToolStripStatusLabel2.Text = "Loading Breakin Hours"
        Trace.WriteLine("Loading Breakin Hours")
        Form1.Update()


        Dim ECM_Byte As Integer = 0
        Dim ECM_Byte2 As Integer = 0
        Dim ECM_Byte3 As Integer = 0

        Dim ReturnCode As Boolean

        ' The request places Form1.SEADOO_ECU_ID between "F417" and a fixed hex suffix. The ETEC
        ' readers below differ only in that suffix.
        ReturnCode = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0103223738000000", 9)
        If Real_Time_Bytes_Waiting() > 9 Then
            Dim VB6_Bytes_Hex As String
            VB6_Bytes_Hex = MPI_Get(7, True)
            'Convert 2 -> Hex
            ECM_Byte = "&h" & MPI_Get(1, True)
            ECM_Byte2 = "&h" & MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(1, True)
            ECM_Byte = ECM_Byte * 256
            ECM_Byte2 = ECM_Byte2 * 60
            Try
                ' The result is (b1 × 256 + b2 × 60) / 60, rounded to an Integer. For example, b1
                ' = 1 and b2 = 30 give (256 + 1800) / 60 = 34.27, shown as 34. If the expression
                ' throws, 0 minutes is shown.
                ECM_Byte3 = (ECM_Byte + ECM_Byte2) / 60
            Catch ex As Exception

                ECM_Byte3 = 0
            End Try
            Form1.ETEC_Break_In = "Breakin Left: " & ECM_Byte3 & " Minutes"

        End If

        Return ReturnCode

    End Function

    Private Function Can_load_ECM_Breakin_Percent_ETEC()
        Form1.ToolStripStatusLabel2.Text = "Loading Engine Breakin Percent"
        Trace.WriteLine("Loading Breakin Percent")
        Form1.Update()

        Dim ECM_Byte As Integer = 0
        Dim ECM_Byte2 As Integer = 0
        Dim ECM_Byte3 As Integer = 0

        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0103223732000000", 9)
        If Real_Time_Bytes_Waiting() > 9 Then

            Dim VB6_Bytes_Hex As String
            VB6_Bytes_Hex = MPI_Get(7, True)

            'Convert 2 -> Hex
            ECM_Byte = "&h" & MPI_Get(1, True)
            ECM_Byte2 = "&h" & MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(1, True)
            ' Each product is rounded to an Integer on assignment before the sum. For example, b1
            ' = 2 and b2 = 100 give 51 + 10 = 61, shown as "Breakin Left: 61 %".
            ECM_Byte = ECM_Byte * 25.6
            ECM_Byte2 = ECM_Byte2 * 0.1019
            ECM_Byte3 = ECM_Byte + ECM_Byte2
            Form1.ETEC_Break_In = "Breakin Left: " & ECM_Byte3 & " %"

        End If

        Return ReturnCode

    End Function

    Private Function Can_load_ECM_RPM_Max_ETEC()
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = "Loading RPM Max ETEC"
        Form1.Update()


        Dim ECM_Byte As Integer = 0


        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102211D00000000", 9)
        If Real_Time_Bytes_Waiting() > 9 Then

            ' This reply skips six leading bytes rather than seven: one data byte follows, then
            ' three trailing bytes, ten in total.
            VB6_Bytes_Hex = MPI_Get(6, True)
            'Convert 2 -> Hex
            ECM_Byte = "&h" & MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(3, True)

            ' The single byte is taken as the high byte, so &h1A = 26 gives 6656.
            Form1.Data_RPM_Max = ECM_Byte * 256

        End If

        Return ReturnCode

    End Function

    Private Function Can_load_ECM_Engine_Temp_Max_ETEC()
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = "Loading Engine Temp Max ETEC"
        Form1.Update()


        Dim ECM_Byte As Integer = 0
        Dim ECM_Byte2 As Integer = 0

        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102211E00000000", 9)
        If Real_Time_Bytes_Waiting() > 9 Then
            ' Reply layout: six skipped bytes, two data bytes, two trailing bytes.
            VB6_Bytes_Hex = MPI_Get(6, True)
            'Convert 2 -> Hex
            ECM_Byte = "&h" & MPI_Get(1, True)
            ECM_Byte2 = "&h" & MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(2, True)
            ' b1 counts tens and b2 adds about 0.039 per step (255 × 0.039 ≈ 9.9), so b2 acts as a
            ' fraction of ten. For example, 8 and 128 give 80 + 4.99, which CInt rounds to 85.
            Form1.Data_Engine_Temp_Max = CInt(ECM_Byte * 10 + (ECM_Byte2 * 0.039))

        End If

        Return ReturnCode

    End Function
    ''' <summary>
    ''' Uses the same layout and scaling as the engine temperature reader, but requests a different
    ''' parameter and writes Data_ECM_Temp_Max.
    ''' </summary>
    Private Function Can_load_ECM_Temp_Max_ETEC()
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = "Loading ECM Temp Max ETEC"
        Form1.Update()


        Dim ECM_Byte As Integer = 0
        Dim ECM_Byte2 As Integer = 0

        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102211F00000000", 9)
        If Real_Time_Bytes_Waiting() > 9 Then
            VB6_Bytes_Hex = MPI_Get(6, True)
            'Convert 2 -> Hex
            ECM_Byte = "&h" & MPI_Get(1, True)
            ECM_Byte2 = "&h" & MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(2, True)
            Form1.Data_ECM_Temp_Max = CInt(ECM_Byte * 10 + (ECM_Byte2 * 0.039))

        End If

        Return ReturnCode

    End Function
    Private Function Can_load_ECM_Battery_Max_ETEC()
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = "Loading Battery Max ETEC"
        Form1.Update()


        Dim ECM_Byte As Integer = 0
        Dim ECM_Byte2 As Integer = 0

        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102212100000000", 9)
        If Real_Time_Bytes_Waiting() > 9 Then
            VB6_Bytes_Hex = MPI_Get(6, True)
            'Convert 2 -> Hex
            ECM_Byte = "&h" & MPI_Get(1, True)
            ECM_Byte2 = "&h" & MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(2, True)
            ' Battery value is b1 in steps of 5 plus b2 in steps of 0.02, with no explicit
            ' rounding in the expression. For example, 2 and 128 give 10 + 2.56 = 12.56.
            Form1.Data_Battery_Max_etec = ECM_Byte * 5 + (ECM_Byte2 * 0.02)

        End If

        Return ReturnCode

    End Function
    ''' <summary>
    ''' Stores one raw reply byte, unscaled, as the minimum intake pressure. The field keeps its
    ''' previous value if ten or more bytes are not waiting.
    ''' </summary>
    Private Function Can_load_ECM_Intake_KPA_Min()
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = ml_string(495, "Loading Intake_KPA_Min")
        Form1.Update()


        Dim ECM_Byte As Integer = 0


        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F4D2", 9)
        If Real_Time_Bytes_Waiting() > 9 Then

            VB6_Bytes_Hex = MPI_Get(6, True)
            'Convert 2 -> Hex
            ECM_Byte = "&h" & MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(3, True)

            Form1.Data_Intake_KPA_Min = ECM_Byte

        End If

        Return ReturnCode

    End Function
    ''' <summary>
    ''' Same layout as the minimum reader, but sends request F4D3 and writes Data_Intake_KPA_Max.
    ''' </summary>
    Private Function Can_load_ECM_Intake_KPA_Max()
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = ml_string(496, "Loading Intake_KPA_Max")
        Form1.Update()


        Dim ECM_Byte As Integer = 0


        Dim ReturnCode As Boolean

        ReturnCode = Packet_Req("F4D3", 9)
        If Real_Time_Bytes_Waiting() > 9 Then

            VB6_Bytes_Hex = MPI_Get(6, True)
            'Convert 2 -> Hex
            ECM_Byte = "&h" & MPI_Get(1, True)
            VB6_Bytes_Hex = MPI_Get(3, True)

            Form1.Data_Intake_KPA_Max = ECM_Byte

        End If

        Return ReturnCode

    End Function


End Class
