' Reads one ECM status block and four MPEM blocks over the CAN link and copies the results onto
' Form1 as check flags, hour bytes and text boxes. Each loader follows the same order: show a
' status message, issue Packet_Req with a parameter code, check real_time_bytes_waiting against a
' minimum, then pull fields in sequence with MPI_Get. Fields are consumed strictly in wire order,
' and filler fields are read into throwaway variables only to advance past them. Each loader
' returns True when the count is too low or the packet was flagged bad, and otherwise returns the
' converted Packet_Req flag.
Option Explicit On

Imports System.Math
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class CAN_Functions_class


    ''' <summary>
    ''' Splits a five-byte bit-mapped response into 40 Boolean flags, Form1.VCB1 to VCB5, eight per
    ''' byte with index 0 as the lowest bit. The function has no declared return type, so the
    ''' Boolean is returned as Object.
    ''' </summary>
    Private Function Can_load_ECM_VariantBits()
        '----------------------------------------------------------------
        'FDF4    (5 byte response Bit Mapped) - subsystem calibration status

        Form1.ToolStripStatusLabel2.Text = ml_string(540, "Loading ECM Variant")
        ' Forcing a repaint lets the status text appear before the blocking serial exchange below.
        Form1.Update()

        ' Switch ECM variant controls to false
        For I = 0 To 7
            ' Every flag is cleared first because the decoding below only ever sets flags to True,
            ' so any early return leaves all 40 at False rather than keeping values from an
            ' earlier read.
            Form1.VCB1(I) = False
        Next
        For I = 0 To 7
            Form1.VCB2(I) = False
        Next
        For I = 0 To 7
            Form1.VCB3(I) = False
        Next
        For I = 0 To 7
            Form1.VCB4(I) = False
        Next
        For I = 0 To 7
            Form1.VCB5(I) = False
        Next

        Dim ECU_Variant_Byte1 As Integer
        Dim ECU_Variant_Byte2 As Integer
        Dim ECU_Variant_Byte3 As Integer
        Dim ECU_Variant_Byte4 As Integer
        Dim ECU_Variant_Byte5 As Integer
        Dim Tempint As Integer
        Dim temp_read As String
        Dim Bad_Data_Flag As Boolean = False
        Dim bytes_read As Integer
        ' Start Reading valid Data
        Bad_Data_Flag = CBool(Packet_Req("FDF4", 19))
        ' The count is taken after the request; the 19 passed to Packet_Req is the same threshold
        ' tested on the next line.
        bytes_read = CInt(real_time_bytes_waiting())
        ' The check needs strictly more than 19 units waiting, so exactly 19 still goes to the
        ' failure branch.
        If bytes_read > 19 Then
            ' Headers matched so the data should follow.
            ' test the first byte ECU_Variant_Byte1, all programming is done in Hex.
            temp_read = CStr(MPI_Get(7, True)) ' Byte1 = 7 header bytes
            ' Val on "&h" plus the returned text parses it as hexadecimal, so "A5" becomes 165;
            ' Val stops at the first non-hex character instead of throwing.
            ECU_Variant_Byte1 = CInt(Val("&h" & MPI_Get(1, True))) ' Byte1
            ECU_Variant_Byte2 = CInt(Val("&h" & MPI_Get(1, True)))
            ECU_Variant_Byte3 = CInt(Val("&h" & MPI_Get(1, True)))

            ' A four-unit gap sits between the third and fourth data bytes and is read only to
            ' keep the later reads aligned.
            temp_read = CStr(MPI_Get(4, True)) ' Byte 5 = blank
            ECU_Variant_Byte4 = CInt(Val("&h" & MPI_Get(1, True)))
            ECU_Variant_Byte5 = CInt(Val("&h" & MPI_Get(1, True)))

            ' The trailing read drains the rest of the frame, so the next request does not start
            ' on leftover bytes.
            temp_read = CStr(MPI_Get(4, True)) ' Byte 5 = cksum
            Trace.WriteLine("ECU Variant Byte1 = " & ECU_Variant_Byte1.ToString)
            Trace.WriteLine("ECU Variant Byte2 = " & ECU_Variant_Byte2.ToString)
            Trace.WriteLine("ECU Variant Byte3 = " & ECU_Variant_Byte3.ToString)
            Trace.WriteLine("ECU Variant Byte4 = " & ECU_Variant_Byte4.ToString)
            Trace.WriteLine("ECU Variant Byte5 = " & ECU_Variant_Byte5.ToString)

            'if we accident get FFs (may be transient), then just retry again
            If ECU_Variant_Byte1 = 255 And ECU_Variant_Byte2 = 255 And ECU_Variant_Byte3 = 255 And ECU_Variant_Byte4 = 255 And ECU_Variant_Byte5 = 255 Then
                ' This check runs before Bad_Data_Flag is tested, so an all-255 reply shows the
                ' message box and returns True even if the packet was also flagged bad. A single
                ' 255 byte among other values is accepted as real data.
                Trace.WriteLine("********** ECU RETURNED FF FOR ALL VARIANT BITS **********")
                Trace.Flush()
                MsgBox(ml_string(541, "Something wrong with the variant bits!!! - retrying!"))
                Return True
            End If


            ' When the flag is set, the bytes have already been consumed and traced but none of
            ' the controls are touched.
            If Bad_Data_Flag = False Then ' if bad read dont scan
                ' Load data to the correct general controls

                ' Byte 0, 8 bits 
                Tempint = ECU_Variant_Byte1 And 1
                ' Worked example: a first byte of 0xA5 (165) has bits 0, 2, 5 and 7 set, so
                ' VCB1(0), VCB1(2), VCB1(5) and VCB1(7) become True and the other four stay False.
                ' Each masked test below compares against its own mask value, so it is true only
                ' when that single bit is set.
                If Tempint = 1 Then Form1.VCB1(0) = True
                Tempint = ECU_Variant_Byte1 And 2
                If Tempint = 2 Then Form1.VCB1(1) = True
                Tempint = ECU_Variant_Byte1 And 4
                If Tempint = 4 Then Form1.VCB1(2) = True
                Tempint = ECU_Variant_Byte1 And 8
                If Tempint = 8 Then Form1.VCB1(3) = True
                Tempint = ECU_Variant_Byte1 And 16
                If Tempint = 16 Then Form1.VCB1(4) = True
                Tempint = ECU_Variant_Byte1 And 32
                If Tempint = 32 Then Form1.VCB1(5) = True
                Tempint = ECU_Variant_Byte1 And 64
                If Tempint = 64 Then Form1.VCB1(6) = True
                Tempint = ECU_Variant_Byte1 And 128
                If Tempint = 128 Then Form1.VCB1(7) = True

                ' Byte 2, 8 bits 
                Tempint = ECU_Variant_Byte2 And 1
                If Tempint = 1 Then Form1.VCB2(0) = True
                Tempint = ECU_Variant_Byte2 And 2
                If Tempint = 2 Then Form1.VCB2(1) = True
                Tempint = ECU_Variant_Byte2 And 4
                If Tempint = 4 Then Form1.VCB2(2) = True
                Tempint = ECU_Variant_Byte2 And 8
                If Tempint = 8 Then Form1.VCB2(3) = True
                Tempint = ECU_Variant_Byte2 And 16
                If Tempint = 16 Then Form1.VCB2(4) = True
                Tempint = ECU_Variant_Byte2 And 32
                If Tempint = 32 Then Form1.VCB2(5) = True
                Tempint = ECU_Variant_Byte2 And 64
                If Tempint = 64 Then Form1.VCB2(6) = True
                Tempint = ECU_Variant_Byte2 And 128
                If Tempint = 128 Then Form1.VCB2(7) = True

                ' Byte 3, 8 bits 
                Tempint = ECU_Variant_Byte3 And 1
                If Tempint = 1 Then Form1.VCB3(0) = True
                Tempint = ECU_Variant_Byte3 And 2
                If Tempint = 2 Then Form1.VCB3(1) = True
                Tempint = ECU_Variant_Byte3 And 4
                If Tempint = 4 Then Form1.VCB3(2) = True
                Tempint = ECU_Variant_Byte3 And 8
                If Tempint = 8 Then Form1.VCB3(3) = True
                Tempint = ECU_Variant_Byte3 And 16
                If Tempint = 16 Then Form1.VCB3(4) = True
                Tempint = ECU_Variant_Byte3 And 32
                If Tempint = 32 Then Form1.VCB3(5) = True
                Tempint = ECU_Variant_Byte3 And 64
                If Tempint = 64 Then Form1.VCB3(6) = True
                Tempint = ECU_Variant_Byte3 And 128
                If Tempint = 128 Then Form1.VCB3(7) = True

                ' Byte 4, 8 bits 
                Tempint = ECU_Variant_Byte4 And 1
                If Tempint = 1 Then Form1.VCB4(0) = True
                Tempint = ECU_Variant_Byte4 And 2
                If Tempint = 2 Then Form1.VCB4(1) = True
                Tempint = ECU_Variant_Byte4 And 4
                If Tempint = 4 Then Form1.VCB4(2) = True
                Tempint = ECU_Variant_Byte4 And 8
                If Tempint = 8 Then Form1.VCB4(3) = True
                Tempint = ECU_Variant_Byte4 And 16
                If Tempint = 16 Then Form1.VCB4(4) = True
                Tempint = ECU_Variant_Byte4 And 32
                If Tempint = 32 Then Form1.VCB4(5) = True
                Tempint = ECU_Variant_Byte4 And 64
                If Tempint = 64 Then Form1.VCB4(6) = True
                Tempint = ECU_Variant_Byte4 And 128
                If Tempint = 128 Then Form1.VCB4(7) = True

                ' Byte 5, 8 bits 
                Tempint = ECU_Variant_Byte5 And 1
                If Tempint = 1 Then Form1.VCB5(0) = True
                Tempint = ECU_Variant_Byte5 And 2
                If Tempint = 2 Then Form1.VCB5(1) = True
                Tempint = ECU_Variant_Byte5 And 4
                If Tempint = 4 Then Form1.VCB5(2) = True
                Tempint = ECU_Variant_Byte5 And 8
                If Tempint = 8 Then Form1.VCB5(3) = True
                Tempint = ECU_Variant_Byte5 And 16
                If Tempint = 16 Then Form1.VCB5(4) = True
                Tempint = ECU_Variant_Byte5 And 32
                If Tempint = 32 Then Form1.VCB5(5) = True
                Tempint = ECU_Variant_Byte5 And 64
                If Tempint = 64 Then Form1.VCB5(6) = True
                Tempint = ECU_Variant_Byte5 And 128
                If Tempint = 128 Then Form1.VCB5(7) = True
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If

            '--------------------------------------------------
        Else
            'Failure Code
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            ' Here the count is too low, so nothing is read from the stream and the flags stay
            ' cleared.
            Return True
        End If
        Trace.WriteLine("Data Read Complete - Loading ECM Variant")
        Trace.Flush()
        ' At this point Bad_Data_Flag is False, because the True case already returned inside the
        ' branch above.
        Return Bad_Data_Flag
    End Function

    ''' <summary>
    ''' Decodes a single bit-mapped byte into eight separate CAN_MPEM_Has_ flags on Form1, one
    ''' feature per bit from the lowest bit upward.
    ''' </summary>
    Private Function Can_load_MPEM_Options()
        '----------------------------------------------------------------
        'FA09    IO Status
        Dim bytes_read As Integer
        Dim Tempint As Integer
        Dim MPEM_Variant_Byte1 As Integer
        Dim Bad_Data_Flag As Boolean = False
        Form1.ToolStripStatusLabel2.Text = ml_string(542, "Loading MPEM Options")
        Form1.Update()
        ' Switch MPEM options to false
        CAN_MPEM_Options_Clear()

        ' Start Reading valid Data
        Bad_Data_Flag = CBool(Packet_Req("FA09", 0))
        ' Unlike the ECM read, the threshold here is zero, so any single waiting unit lets
        ' decoding go ahead.
        bytes_read = CInt(real_time_bytes_waiting())

        ' Only the presence of data is checked here, not whether the frame is long enough for the
        ' one byte read below.
        If bytes_read > 0 Then
            If Bad_Data_Flag = False Then ' if bad read don't scan.
                ' get Ready to start calculating

                MPEM_Variant_Byte1 = CInt(Val("&h" & MPI_Get(1, True)))

                Trace.WriteLine("MPEM Variant Byte1 = " & MPEM_Variant_Byte1.ToString)


                ' Worked example: a byte of 0x05 sets only CAN_MPEM_Has_Speed (bit 0) and
                ' CAN_MPEM_Has_Compass (bit 2). These lines never assign False, so clearing stale
                ' flags relies on the CAN_MPEM_Options_Clear call made before the request.
                Tempint = MPEM_Variant_Byte1 And 1
                If Tempint = 1 Then Form1.CAN_MPEM_Has_Speed = True
                Tempint = MPEM_Variant_Byte1 And 2
                If Tempint = 2 Then Form1.CAN_MPEM_Has_Lake_Temp = True
                Tempint = MPEM_Variant_Byte1 And 4
                If Tempint = 4 Then Form1.CAN_MPEM_Has_Compass = True
                Tempint = MPEM_Variant_Byte1 And 8
                If Tempint = 8 Then Form1.CAN_MPEM_Has_Exterior_Temp = True
                Tempint = MPEM_Variant_Byte1 And 16
                If Tempint = 16 Then Form1.CAN_MPEM_Has_VTS = True
                Tempint = MPEM_Variant_Byte1 And 32
                If Tempint = 32 Then Form1.CAN_MPEM_Has_Bilge_Pump = True
                Tempint = MPEM_Variant_Byte1 And 64
                If Tempint = 64 Then Form1.CAN_MPEM_Has_Depth_Sounder = True
                Tempint = MPEM_Variant_Byte1 And 128
                If Tempint = 128 Then Form1.CAN_MPEM_Has_SpareOutput = True
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            'Failure Code
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
        Trace.WriteLine("Data Read Complete - Loading MPEM Options")
        Trace.Flush()
        Return Bad_Data_Flag

    End Function

    ''' <summary>
    ''' Stores the two raw bytes of the key-on hour counter separately in MPEM_Hours_1 and
    ''' MPEM_Hours_2, leaving it to other code to combine them.
    ''' </summary>
    Private Function Can_load_MPEM_Hours()
        '----------------------------------------------------------------
        'FD70	(2 bytes) - Total number of hours recorded for Key On.

        Dim bytes_read As Integer
        Dim Bad_Data_Flag As Boolean = False

        Form1.ToolStripStatusLabel2.Text = ml_string(543, "Loading MPEM Hours")
        Form1.Update()

        ' Start Reading valid Data
        Bad_Data_Flag = CBool(Packet_Req("FD70", 0))
        ' With a threshold of zero, one waiting unit is enough to attempt both byte reads.
        bytes_read = CInt(real_time_bytes_waiting())
        If bytes_read > 0 Then
            If Bad_Data_Flag = False Then ' if bad read don't scan.
                ' CByte on "&h" plus the text parses it as hexadecimal. Unlike Val above, CByte
                ' throws rather than returning a partial value when the text is not a valid hex
                ' number of at most 255.
                Form1.MPEM_Hours_1 = CByte("&h" & MPI_Get(1, True))
                Form1.MPEM_Hours_2 = CByte("&h" & MPI_Get(1, True))
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            'Failure Code
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
        Trace.WriteLine("Data Read Complete - Loading MPEM Hours")
        Trace.Flush()
        Return Bad_Data_Flag

    End Function

    ''' <summary>
    ''' Same shape as the hour reader, but with parameter FD71, and the two bytes go to
    ''' MPEM_Service_1 and MPEM_Service_2 in the order they arrive.
    ''' </summary>
    Private Function Can_load_MPEM_Service_Hours()
        '----------------------------------------------------------------
        'FD71    (2 bytes) - Number of hours since last maintenance.

        Dim bytes_read As Integer
        Dim Bad_Data_Flag As Boolean = False

        Form1.ToolStripStatusLabel2.Text = ml_string(544, "Loading MPEM Service Hours")
        Form1.Update()

        ' Start Reading valid Data
        Bad_Data_Flag = CBool(Packet_Req("FD71", 0))
        bytes_read = CInt(real_time_bytes_waiting())
        If bytes_read > 0 Then
            If Bad_Data_Flag = False Then ' if bad read don't scan.
                ' The first byte read goes to _1 and the second to _2. Swapping these lines would
                ' swap the stored halves without any error.
                Form1.MPEM_Service_1 = CByte("&h" & MPI_Get(1, True))
                Form1.MPEM_Service_2 = CByte("&h" & MPI_Get(1, True))
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            'Failure Code
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
        Trace.WriteLine("Data Read Complete - Loading MPEM Service Hours")
        Trace.Flush()
        Return Bad_Data_Flag

    End Function

    ''' <summary>
    ''' Builds the MPEM software number from five single reads separated by filler fields, and reads
    ''' a one-unit diagnosis version. Both are written straight to text boxes as received, with no
    ''' hex conversion.
    ''' </summary>
    Private Function Can_load_MPEM_Software_Number()
        '----------------------------------------------------------------
        'FA11    MPEM Subsystem Software part number, diagnosis version, checksum
        Dim bytes_read As Integer
        Dim mpem_brp_software_number1, mpem_brp_software_number2, mpem_brp_software_number3, mpem_brp_software_number4, mpem_brp_software_number5 As String
        Dim mpem_brp_diagnosis_version As String
        Dim temp_string As String
        Dim Bad_Data_Flag As Boolean = False

        Form1.ToolStripStatusLabel2.Text = ml_string(545, "Loading MPEM Software Number")
        Form1.Update()

        ' Start Reading valid Data
        Bad_Data_Flag = CBool(Packet_Req("FA11", 39))
        ' The threshold of 39 matches the Packet_Req argument, and the test below again needs
        ' strictly more than that.
        bytes_read = CInt(real_time_bytes_waiting())

        If bytes_read > 39 Then
            If Bad_Data_Flag = False Then ' if bad read dont scan
                ' The first 16 units come before the software-number digits and are discarded only
                ' to reach them.
                temp_string = CStr(MPI_Get(16, True))
                mpem_brp_software_number1 = CStr(MPI_Get(1, True))
                mpem_brp_software_number2 = CStr(MPI_Get(1, True))
                mpem_brp_software_number3 = CStr(MPI_Get(1, True))
                mpem_brp_software_number4 = CStr(MPI_Get(1, True))

                temp_string = CStr(MPI_Get(4, True)) ' Byte 5 = blank
                mpem_brp_software_number5 = CStr(MPI_Get(1, True))
                temp_string = CStr(MPI_Get(9, True))
                mpem_brp_diagnosis_version = CStr(MPI_Get(1, True))
                temp_string = CStr(MPI_Get(5, True)) ' Cksum
                ' The five pieces are joined in the order they were read, so the result is their
                ' plain concatenation with no separators.
                Form1.TextBox_MPEM_BRP_Software_Number.Text = mpem_brp_software_number1 & mpem_brp_software_number2 & mpem_brp_software_number3 & mpem_brp_software_number4 & mpem_brp_software_number5
                Form1.TextBox_MPEM_Diagnosis_Version.Text = mpem_brp_diagnosis_version
                ' The text boxes are already filled before this test, so a final field made only
                ' of F characters still shows the values on screen while the function returns
                ' True.
                If temp_string.Trim("F"c) = "" Then Return True
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            'Failure Code
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If
        Trace.WriteLine("Data Read Complete - Loading MPEM Software Number")
        Trace.Flush()
        Return Bad_Data_Flag

    End Function

End Class
