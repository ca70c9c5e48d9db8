Imports System
Imports System.Windows.Forms
Partial Public Class Evdarel_Functions_Class

    ''' <summary>
    ''' Writes the first 20 characters of MPEM_Vin into MPEM(134) to MPEM(153). The 21 padding
    ''' spaces keep Substring in range even for empty text. A 17-character entry fills 134 to 150,
    ''' and the last three slots get the space code 32.
    ''' </summary>
    Public Sub Save_VIN()

        Dim Str As String
        Dim PadStr As String

        Str = Form1.MPEM_Vin.Text
        PadStr = Str & "                     "
        Form1.MPEM(134) = Asc(PadStr.Substring(0, 1))
        Form1.MPEM(135) = Asc(PadStr.Substring(1, 1))
        Form1.MPEM(136) = Asc(PadStr.Substring(2, 1))
        Form1.MPEM(137) = Asc(PadStr.Substring(3, 1))
        Form1.MPEM(138) = Asc(PadStr.Substring(4, 1))
        Form1.MPEM(139) = Asc(PadStr.Substring(5, 1))
        Form1.MPEM(140) = Asc(PadStr.Substring(6, 1))
        Form1.MPEM(141) = Asc(PadStr.Substring(7, 1))
        Form1.MPEM(142) = Asc(PadStr.Substring(8, 1))
        Form1.MPEM(143) = Asc(PadStr.Substring(9, 1))
        Form1.MPEM(144) = Asc(PadStr.Substring(10, 1))
        Form1.MPEM(145) = Asc(PadStr.Substring(11, 1))
        Form1.MPEM(146) = Asc(PadStr.Substring(12, 1))
        Form1.MPEM(147) = Asc(PadStr.Substring(13, 1))
        Form1.MPEM(148) = Asc(PadStr.Substring(14, 1))
        Form1.MPEM(149) = Asc(PadStr.Substring(15, 1))
        Form1.MPEM(150) = Asc(PadStr.Substring(16, 1))
        Form1.MPEM(151) = Asc(PadStr.Substring(17, 1))
        Form1.MPEM(152) = Asc(PadStr.Substring(18, 1))
        Form1.MPEM(153) = Asc(PadStr.Substring(19, 1))
        ' UCase makes the type test case-insensitive. The DESS and DI branches are empty, so only
        ' 250K and 500K mark the VIN with CAN_NTW_Vin.
        Select Case UCase(Form1.mpem_type)
            Case "DESS"

            Case "DI"

            Case "250K", "500K"
                Form1.CAN_NTW_Vin = True
        End Select

    End Sub
    ''' <summary>
    ''' Stores nine characters of MPEM_Engine in MPEM(231) to MPEM(239). The text is padded with 12
    ''' spaces, so shorter text ends in code 32.
    ''' </summary>
    Public Sub Save_Engine()
        Dim Str As String
        Dim PadStr As String

        Str = Form1.MPEM_Engine.Text
        PadStr = Str & "            "
        Form1.MPEM(231) = Asc(PadStr.Substring(0, 1))
        Form1.MPEM(232) = Asc(PadStr.Substring(1, 1))
        Form1.MPEM(233) = Asc(PadStr.Substring(2, 1))
        Form1.MPEM(234) = Asc(PadStr.Substring(3, 1))
        Form1.MPEM(235) = Asc(PadStr.Substring(4, 1))
        Form1.MPEM(236) = Asc(PadStr.Substring(5, 1))
        Form1.MPEM(237) = Asc(PadStr.Substring(6, 1))
        Form1.MPEM(238) = Asc(PadStr.Substring(7, 1))
        Form1.MPEM(239) = Asc(PadStr.Substring(8, 1))

        Select Case UCase(Form1.mpem_type)
            Case "DESS"
            Case "DI"
            Case "250K", "500K"
                Form1.CAN_NTW_Engine = True
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' When MPEM(249) holds 255, MPEM(97) to MPEM(99) are copied into MPEM(100) to MPEM(102);
    ''' otherwise those three slots are zeroed.
    ''' </summary>
    Public Sub Save_Reset_Service_Portside()
        If Form1.MPEM(249) = Val(255) Then
            Form1.MPEM(100) = Form1.MPEM(97)
            Form1.MPEM(101) = Form1.MPEM(98)
            Form1.MPEM(102) = Form1.MPEM(99)
        Else
            Form1.MPEM(100) = 0
            Form1.MPEM(101) = 0
            Form1.MPEM(102) = 0
        End If
        Dim _Day, _Month, _Year, PadStr As String

        ' Day and month are converted to strings and zero-padded to two digits, so day 7 becomes
        ' "07" and is stored as codes 48 and 55. The year keeps only its last two digits.
        _Day = Date.Now.Day
        If Len(_Day) = 1 Then _Day = "0" & _Day
        _Month = Date.Now.Month
        If Len(_Month) = 1 Then _Month = "0" & _Month
        _Year = Date.Now.Year
        _Year = _Year.Substring(2, 2)

        ' Date layout is YYMMDD in MPEM(106) to MPEM(111), the same slots the starboard and rental
        ' resets write.
        Form1.MPEM(106) = Asc(_Year.Substring(0, 1))
        Form1.MPEM(107) = Asc(_Year.Substring(1, 1))
        Form1.MPEM(108) = Asc(_Month.Substring(0, 1))
        Form1.MPEM(109) = Asc(_Month.Substring(1, 1))
        Form1.MPEM(110) = Asc(_Day.Substring(0, 1))
        Form1.MPEM(111) = Asc(_Day.Substring(1, 1))
        ' The name and date bytes are written before populate_display runs, so the display shows
        ' the new values.
        SetWhoServiced()
        populate_display()
        Select Case UCase(Form1.mpem_type)
            Case "DESS"
            Case "DI"
            Case "250K", "500K"
                ' With the ETEC option installed, only the service hours and date are flagged.
                ' Without it, the service-by name is flagged too.
                If CAN_DCB_options.Has_Installed("ETEC") Then
                    Form1.CAN_NTW_Last_Service_Hours = True
                    Form1.CAN_NTW_Last_Service_Date = True
                Else
                    Form1.CAN_NTW_Last_Service_Date = True
                    Form1.CAN_NTW_Last_Service_By = True
                    Form1.CAN_NTW_Last_Service_Hours = True
                    ' This test compares mpem_type without UCase, so only an exact "250K" sets the
                    ' MPEM hours flag, and it also needs CAN_Detected_MPEM.
                    If Form1.CAN_Detected_MPEM And Form1.mpem_type = "250K" Then
                        Form1.CAN_NTW_MPEM_Last_Service_Hours = True
                    End If
                End If
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Zeroes MPEM(66) to MPEM(68), then stamps the same YYMMDD date and service name as the
    ''' portside reset. No CAN flag is set here.
    ''' </summary>
    Public Sub Save_Reset_Service_Starboard()
        Form1.MPEM(66) = 0
        Form1.MPEM(67) = 0
        Form1.MPEM(68) = 0
        Dim PadStr As String
        Dim _Day As String = Date.Now.Day
        If Len(_Day) = 1 Then _Day = "0" & _Day
        Dim _Month As String = Date.Now.Month
        If Len(_Month) = 1 Then _Month = "0" & _Month
        Dim _Year As String = Date.Now.Year
        _Year = _Year.Substring(2, 2)

        Form1.MPEM(106) = Asc(_Year.Substring(0, 1))
        Form1.MPEM(107) = Asc(_Year.Substring(1, 1))
        Form1.MPEM(108) = Asc(_Month.Substring(0, 1))
        Form1.MPEM(109) = Asc(_Month.Substring(1, 1))
        Form1.MPEM(110) = Asc(_Day.Substring(0, 1))
        Form1.MPEM(111) = Asc(_Day.Substring(1, 1))

        SetWhoServiced()
        populate_display()

    End Sub
    ''' <summary>
    ''' Zeroes MPEM(103) to MPEM(105) and stamps the date and service name. Like the starboard
    ''' reset, it sets no CAN flag.
    ''' </summary>
    Public Sub Save_Reset_Service_Rental()
        Form1.MPEM(103) = 0
        Form1.MPEM(104) = 0
        Form1.MPEM(105) = 0

        Dim _Day As String = Date.Now.Day
        If Len(_Day) = 1 Then _Day = "0" & _Day
        Dim _Month As String = Date.Now.Month
        If Len(_Month) = 1 Then _Month = "0" & _Month
        Dim _Year As String = Date.Now.Year
        _Year = _Year.Substring(2, 2)

        Form1.MPEM(106) = Asc(_Year.Substring(0, 1))
        Form1.MPEM(107) = Asc(_Year.Substring(1, 1))
        Form1.MPEM(108) = Asc(_Month.Substring(0, 1))
        Form1.MPEM(109) = Asc(_Month.Substring(1, 1))
        Form1.MPEM(110) = Asc(_Day.Substring(0, 1))
        Form1.MPEM(111) = Asc(_Day.Substring(1, 1))

        SetWhoServiced()
        populate_display()
    End Sub

    ''' <summary>
    ''' Writes six characters of TextBox_Service_By_Setting into MPEM(243) to MPEM(248). An empty
    ''' box yields six space codes. All three resets call this.
    ''' </summary>
    Private Sub SetWhoServiced()
        Dim Str As String
        Dim PadStr As String
        Str = Form1.TextBox_Service_By_Setting.Text
        PadStr = Str & "          "
        Form1.MPEM(243) = Asc(PadStr.Substring(0, 1))
        Form1.MPEM(244) = Asc(PadStr.Substring(1, 1))
        Form1.MPEM(245) = Asc(PadStr.Substring(2, 1))
        Form1.MPEM(246) = Asc(PadStr.Substring(3, 1))
        Form1.MPEM(247) = Asc(PadStr.Substring(4, 1))
        Form1.MPEM(248) = Asc(PadStr.Substring(5, 1))
    End Sub
    ''' <summary>
    ''' Returns at once while Form1.loading is True, so filling MPEM_Customer during a load does not
    ''' write back into MPEM or set CAN_NTW_Owner.
    ''' </summary>
    Public Sub Save_Owner()
        If Form1.loading = True Then Exit Sub
        Dim Str As String
        Dim PadStr As String

        Str = Form1.MPEM_Customer.Text
        ' The 38 padding spaces cover the 35 slots, MPEM(154) to MPEM(188), so any shorter name is
        ' space-filled.
        PadStr = Str & "                                      "
        Form1.MPEM(154) = Asc(PadStr.Substring(0, 1))
        Form1.MPEM(155) = Asc(PadStr.Substring(1, 1))
        Form1.MPEM(156) = Asc(PadStr.Substring(2, 1))
        Form1.MPEM(157) = Asc(PadStr.Substring(3, 1))
        Form1.MPEM(158) = Asc(PadStr.Substring(4, 1))
        Form1.MPEM(159) = Asc(PadStr.Substring(5, 1))
        Form1.MPEM(160) = Asc(PadStr.Substring(6, 1))
        Form1.MPEM(161) = Asc(PadStr.Substring(7, 1))
        Form1.MPEM(162) = Asc(PadStr.Substring(8, 1))
        Form1.MPEM(163) = Asc(PadStr.Substring(9, 1))
        Form1.MPEM(164) = Asc(PadStr.Substring(10, 1))
        Form1.MPEM(165) = Asc(PadStr.Substring(11, 1))
        Form1.MPEM(166) = Asc(PadStr.Substring(12, 1))
        Form1.MPEM(167) = Asc(PadStr.Substring(13, 1))
        Form1.MPEM(168) = Asc(PadStr.Substring(14, 1))
        Form1.MPEM(169) = Asc(PadStr.Substring(15, 1))
        Form1.MPEM(170) = Asc(PadStr.Substring(16, 1))
        Form1.MPEM(171) = Asc(PadStr.Substring(17, 1))
        Form1.MPEM(172) = Asc(PadStr.Substring(18, 1))
        Form1.MPEM(173) = Asc(PadStr.Substring(19, 1))
        Form1.MPEM(174) = Asc(PadStr.Substring(20, 1))
        Form1.MPEM(175) = Asc(PadStr.Substring(21, 1))
        Form1.MPEM(176) = Asc(PadStr.Substring(22, 1))
        Form1.MPEM(177) = Asc(PadStr.Substring(23, 1))
        Form1.MPEM(178) = Asc(PadStr.Substring(24, 1))
        Form1.MPEM(179) = Asc(PadStr.Substring(25, 1))
        Form1.MPEM(180) = Asc(PadStr.Substring(26, 1))
        Form1.MPEM(181) = Asc(PadStr.Substring(27, 1))
        Form1.MPEM(182) = Asc(PadStr.Substring(28, 1))
        Form1.MPEM(183) = Asc(PadStr.Substring(29, 1))
        Form1.MPEM(184) = Asc(PadStr.Substring(30, 1))
        Form1.MPEM(185) = Asc(PadStr.Substring(31, 1))
        Form1.MPEM(186) = Asc(PadStr.Substring(32, 1))
        Form1.MPEM(187) = Asc(PadStr.Substring(33, 1))
        Form1.MPEM(188) = Asc(PadStr.Substring(34, 1))

        Select Case UCase(Form1.mpem_type)
            Case "DESS"

            Case "DI"

            Case "250K", "500K"
                Form1.CAN_NTW_Owner = True

            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Six characters of MPEM_Purchase_Date go into MPEM(215) to MPEM(220). For 250K or 500K they
    ''' are flagged through CAN_NTW_Delivery_Date.
    ''' </summary>
    Public Sub Save_Purchase_Date()
        Dim Str As String
        Dim PadStr As String

        Str = Form1.MPEM_Purchase_Date.Text
        PadStr = Str & "       "
        Form1.MPEM(215) = Asc(PadStr.Substring(0, 1))
        Form1.MPEM(216) = Asc(PadStr.Substring(1, 1))
        Form1.MPEM(217) = Asc(PadStr.Substring(2, 1))
        Form1.MPEM(218) = Asc(PadStr.Substring(3, 1))
        Form1.MPEM(219) = Asc(PadStr.Substring(4, 1))
        Form1.MPEM(220) = Asc(PadStr.Substring(5, 1))

        Select Case UCase(Form1.mpem_type)
            Case "DESS"
            Case "DI"
            Case "250K", "500K"
                Form1.CAN_NTW_Delivery_Date = True
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Skipped while loading. Unlike the other saves, this one writes into Can_Model_Buffer(0) to
    ''' Can_Model_Buffer(3) rather than MPEM, keeping four characters of MPEM_Model.
    ''' </summary>
    Public Sub Save_Model_Number()
        If Form1.loading = True Then Exit Sub
        Dim Str As String
        Dim PadStr As String

        Str = Form1.MPEM_Model.Text
        PadStr = Str & "       "
        Form1.Can_Model_Buffer(0) = Asc(PadStr.Substring(0, 1))
        Form1.Can_Model_Buffer(1) = Asc(PadStr.Substring(1, 1))
        Form1.Can_Model_Buffer(2) = Asc(PadStr.Substring(2, 1))
        Form1.Can_Model_Buffer(3) = Asc(PadStr.Substring(3, 1))
        Select Case UCase(Form1.mpem_type)
            Case "DESS"
            Case "DI"
            Case "250K", "500K"
                Form1.CAN_NTW_Model_Number = True
            Case Else

        End Select
    End Sub
End Class
