' Fills Form1's runtime and RPM-profile charts, and its RFI fault grid, from values already stored
' on Form1. Load_CAN_RunHist rebuilds both charts from scratch. It picks the RPM band labels, and
' whether the runtime chart gets any points at all, from whether the "ETEC" option is installed.
' RFI_Faults first writes a fixed 30-row table of fault codes, "Inactive" statuses and
' descriptions. It then walks Form1.MPEM_RFI_ECU_Faults three values at a time, builds a
' six-hex-digit key from each group and passes it to RFI_Fault_Type, so the table must exist
' before those calls are made.
Imports System.Net.Mail
Imports System.Security.Cryptography
Partial Public Class Evdarel_Functions_Class

    ''' <summary>
    ''' Rebuilds the runtime-mode chart and the RPM-band chart on Form1 from the Data_Runtime_* and
    ''' Data_RPM_Profile1..6 values, one point per value, in a fixed order.
    ''' </summary>
    Private Sub Load_CAN_RunHist()

        ' Clearing first is what makes the hard-coded Points(0)..Points(3) indexes below refer to
        ' the points just added, since AddY appends after any existing points.
        Form1.Chart_Runtime.Series(0).Points.Clear()
        ' With "ETEC" installed, this branch is empty, so the runtime chart stays cleared and
        ' shows no points.
        If CAN_DCB_options.Has_Installed("ETEC") Then
        Else
            ' Each AddY is followed by styling of the point at the next index (0 Normal, 1
            ' Learning, 2 Rental, 3 Limp), so adding or reordering a value means shifting every
            ' later index.
            Form1.Chart_Runtime.Series(0).Points.AddY(Form1.Data_Runtime_Normal)
            Form1.Chart_Runtime.Series(0).Points(0).Color = Color.Green
            Form1.Chart_Runtime.Series(0).Points(0).LabelBackColor = Color.White
            Form1.Chart_Runtime.Series(0).Points(0).LabelBorderColor = Color.Black
            Form1.Chart_Runtime.Series(0).Points(0).AxisLabel = "Normal"
            Form1.Chart_Runtime.Series(0).Points.AddY(Form1.Data_Runtime_Learning)
            Form1.Chart_Runtime.Series(0).Points(1).Color = Color.YellowGreen
            Form1.Chart_Runtime.Series(0).Points(1).LabelBackColor = Color.White
            Form1.Chart_Runtime.Series(0).Points(1).LabelBorderColor = Color.Black
            Form1.Chart_Runtime.Series(0).Points(1).AxisLabel = "Learning"
            Form1.Chart_Runtime.Series(0).Points.AddY(Form1.Data_Runtime_Rental)
            Form1.Chart_Runtime.Series(0).Points(2).Color = Color.BlueViolet
            Form1.Chart_Runtime.Series(0).Points(2).LabelBackColor = Color.White
            Form1.Chart_Runtime.Series(0).Points(2).LabelBorderColor = Color.Black
            Form1.Chart_Runtime.Series(0).Points(2).AxisLabel = "Rental"
            Form1.Chart_Runtime.Series(0).Points.AddY(Form1.Data_Runtime_Limp)
            Form1.Chart_Runtime.Series(0).Points(3).Color = Color.Red
            Form1.Chart_Runtime.Series(0).Points(3).LabelBackColor = Color.White
            Form1.Chart_Runtime.Series(0).Points(3).LabelBorderColor = Color.Black
            Form1.Chart_Runtime.Series(0).Points(3).AxisLabel = "Limp"

        End If
        ' Six RPM bands are added in ascending order at indexes 0..5; only the axis labels depend
        ' on the ETEC option, the colours and data fields do not.
        Form1.Chart_RPMProfile.Series(0).Points.Clear()
        Form1.Chart_RPMProfile.Series(0).Points.AddY(Form1.Data_RPM_Profile1)
        Form1.Chart_RPMProfile.Series(0).Points(0).Color = Color.Green
        Form1.Chart_RPMProfile.Series(0).Points(0).LabelBackColor = Color.White
        Form1.Chart_RPMProfile.Series(0).Points(0).LabelBorderColor = Color.Black
        Form1.Chart_RPMProfile.Series(0).Points(0).AxisLabel = "0-1999"
        Form1.Chart_RPMProfile.Series(0).Points.AddY(Form1.Data_RPM_Profile2)
        Form1.Chart_RPMProfile.Series(0).Points(1).Color = Color.Yellow
        Form1.Chart_RPMProfile.Series(0).Points(1).LabelBackColor = Color.White
        Form1.Chart_RPMProfile.Series(0).Points(1).LabelBorderColor = Color.Black
        ' For ETEC the band edges are 2000/3500/5500/6500/7300, otherwise
        ' 2000/4000/6500/7500/8150. Each label's upper bound is one below the next band's start,
        ' e.g. "2000-3499" then "3500-5499".
        If CAN_DCB_options.Has_Installed("ETEC") Then
            Form1.Chart_RPMProfile.Series(0).Points(1).AxisLabel = "2000-3499"
        Else
            Form1.Chart_RPMProfile.Series(0).Points(1).AxisLabel = "2000-3999"
        End If

        Form1.Chart_RPMProfile.Series(0).Points.AddY(Form1.Data_RPM_Profile3)
        Form1.Chart_RPMProfile.Series(0).Points(2).Color = Color.Blue
        Form1.Chart_RPMProfile.Series(0).Points(2).LabelBackColor = Color.White
        Form1.Chart_RPMProfile.Series(0).Points(2).LabelBorderColor = Color.Black
        If CAN_DCB_options.Has_Installed("ETEC") Then
            Form1.Chart_RPMProfile.Series(0).Points(2).AxisLabel = "3500-5499"
        Else
            Form1.Chart_RPMProfile.Series(0).Points(2).AxisLabel = "4000-6499"
        End If

        Form1.Chart_RPMProfile.Series(0).Points.AddY(Form1.Data_RPM_Profile4)
        Form1.Chart_RPMProfile.Series(0).Points(3).Color = Color.Silver
        Form1.Chart_RPMProfile.Series(0).Points(3).LabelBackColor = Color.White
        Form1.Chart_RPMProfile.Series(0).Points(3).LabelBorderColor = Color.Black
        If CAN_DCB_options.Has_Installed("ETEC") Then
            Form1.Chart_RPMProfile.Series(0).Points(3).AxisLabel = "5500-6499"
        Else
            Form1.Chart_RPMProfile.Series(0).Points(3).AxisLabel = "6500-7499"
        End If

        Form1.Chart_RPMProfile.Series(0).Points.AddY(Form1.Data_RPM_Profile5)
        Form1.Chart_RPMProfile.Series(0).Points(4).Color = Color.Purple
        Form1.Chart_RPMProfile.Series(0).Points(4).LabelBackColor = Color.White
        Form1.Chart_RPMProfile.Series(0).Points(4).LabelBorderColor = Color.Black
        If CAN_DCB_options.Has_Installed("ETEC") Then
            Form1.Chart_RPMProfile.Series(0).Points(4).AxisLabel = "6500-7299"
        Else
            Form1.Chart_RPMProfile.Series(0).Points(4).AxisLabel = "7500-8149"
        End If

        Form1.Chart_RPMProfile.Series(0).Points.AddY(Form1.Data_RPM_Profile6)
        Form1.Chart_RPMProfile.Series(0).Points(5).Color = Color.Black
        Form1.Chart_RPMProfile.Series(0).Points(5).LabelBackColor = Color.White
        Form1.Chart_RPMProfile.Series(0).Points(5).LabelBorderColor = Color.Black
        If CAN_DCB_options.Has_Installed("ETEC") Then
            Form1.Chart_RPMProfile.Series(0).Points(5).AxisLabel = "7300+"
        Else
            Form1.Chart_RPMProfile.Series(0).Points(5).AxisLabel = "8150+"
        End If


    End Sub
    ''' <summary>
    ''' Resets the RFI fault grid to a fixed list of 30 known faults marked "Inactive", then hands
    ''' each three-value group from Form1.MPEM_RFI_ECU_Faults to RFI_Fault_Type as a six-character
    ''' hex key.
    ''' </summary>
    Public Sub RFI_Faults()
        Dim temp1, temp2, temp3 As String
        Dim i1 As Integer
        Form1.DataGridView_RFI_Faults.Rows.Clear()
        ' Adds exactly 30 rows after the clear, matching the 30 code/description pairs written
        ' below at indexes 0..29; a new fault needs both another row here and the loop bound at
        ' 126 raised.
        Form1.DataGridView_RFI_Faults.Rows.Add(30)
        ' Column 0 pairs the P-code with the three hex bytes that identify it, in the same "XX XX
        ' XX" order that the loop at 161 produces as a key without spaces.
        Form1.DataGridView_RFI_Faults.Rows(0).Cells(0).Value = "P0604 (FF FF 00)"
        Form1.DataGridView_RFI_Faults.Rows(1).Cells(0).Value = "P0605 (FF FF 1B)"
        Form1.DataGridView_RFI_Faults.Rows(2).Cells(0).Value = "P1600 (FF FE 2B)"
        Form1.DataGridView_RFI_Faults.Rows(3).Cells(0).Value = "P1601 (FF FD 10)"
        Form1.DataGridView_RFI_Faults.Rows(4).Cells(0).Value = "P1602 (FF FD 25)"
        Form1.DataGridView_RFI_Faults.Rows(5).Cells(0).Value = "P0562 (02 14 07)"
        Form1.DataGridView_RFI_Faults.Rows(6).Cells(0).Value = "P0563 (02 14 06)"
        Form1.DataGridView_RFI_Faults.Rows(7).Cells(0).Value = "P0117 (02 0A 1D)"
        Form1.DataGridView_RFI_Faults.Rows(8).Cells(0).Value = "P0118 (02 0A 1E)"
        Form1.DataGridView_RFI_Faults.Rows(9).Cells(0).Value = "P0116 (02 06 1B)"
        Form1.DataGridView_RFI_Faults.Rows(10).Cells(0).Value = "P0122 (02 06 1F)"
        Form1.DataGridView_RFI_Faults.Rows(11).Cells(0).Value = "P0123 (02 06 1C)"
        ' Rows 12 and 13 share the code P0219 and the same description; only the byte triple (02
        ' 1F 23 vs 02 1F 06) tells them apart.
        Form1.DataGridView_RFI_Faults.Rows(12).Cells(0).Value = "P0219 (02 1F 23)"
        Form1.DataGridView_RFI_Faults.Rows(13).Cells(0).Value = "P0219 (02 1F 06)"
        Form1.DataGridView_RFI_Faults.Rows(14).Cells(0).Value = "P0335 (02 01 03)"
        Form1.DataGridView_RFI_Faults.Rows(15).Cells(0).Value = "P0336 (02 01 1B)"
        Form1.DataGridView_RFI_Faults.Rows(16).Cells(0).Value = "P0112 (02 0F 1D)"
        Form1.DataGridView_RFI_Faults.Rows(17).Cells(0).Value = "P0113 (02 0F 1E)"
        Form1.DataGridView_RFI_Faults.Rows(18).Cells(0).Value = "P0107 (02 10 1D)"
        Form1.DataGridView_RFI_Faults.Rows(19).Cells(0).Value = "P0108 (02 10 1E)"
        Form1.DataGridView_RFI_Faults.Rows(20).Cells(0).Value = "P0262 (04 E1 1C)"
        Form1.DataGridView_RFI_Faults.Rows(21).Cells(0).Value = "P0261 (04 E1 1D)"
        Form1.DataGridView_RFI_Faults.Rows(22).Cells(0).Value = "P1200 (04 E1 1E)"
        Form1.DataGridView_RFI_Faults.Rows(23).Cells(0).Value = "P0265 (04 E2 1C)"
        Form1.DataGridView_RFI_Faults.Rows(24).Cells(0).Value = "P0264 (04 E2 1D)"
        Form1.DataGridView_RFI_Faults.Rows(25).Cells(0).Value = "P1201 (04 E2 1E)"
        Form1.DataGridView_RFI_Faults.Rows(26).Cells(0).Value = "P0230 (04 EB 1C)"
        Form1.DataGridView_RFI_Faults.Rows(27).Cells(0).Value = "P0478 (04 DB 1C)"
        Form1.DataGridView_RFI_Faults.Rows(28).Cells(0).Value = "P0477 (04 DB 1D)"
        Form1.DataGridView_RFI_Faults.Rows(29).Cells(0).Value = "P0479 (04 DB 1E)"
        ' Every row starts as "Inactive", so any row that no key from the scan below touches keeps
        ' this status.
        For i1 = 0 To 29
            Form1.DataGridView_RFI_Faults.Rows(i1).Cells(1).Value = "Inactive"
        Next

        ' Column 2 descriptions line up by row index with the codes in column 0, so both lists
        ' must be edited together.
        Form1.DataGridView_RFI_Faults.Rows(0).Cells(2).Value = "RFI engine module RAM or EEPROM defective"
        Form1.DataGridView_RFI_Faults.Rows(1).Cells(2).Value = "RFI engine module EEPROM defective"
        Form1.DataGridView_RFI_Faults.Rows(2).Cells(2).Value = "Closed TPS or ignition offset not programmed"
        Form1.DataGridView_RFI_Faults.Rows(3).Cells(2).Value = "RFI engine module data out of range (1/3 bytes)"
        Form1.DataGridView_RFI_Faults.Rows(4).Cells(2).Value = "RFI engine module data out of range (3/3 bytes)"
        Form1.DataGridView_RFI_Faults.Rows(5).Cells(2).Value = "RFI engine module power-up voltage under lower limit"
        Form1.DataGridView_RFI_Faults.Rows(6).Cells(2).Value = "RFI engine module power-up voltage over upper limit"
        Form1.DataGridView_RFI_Faults.Rows(7).Cells(2).Value = "Engine temperature sensor above upper limit"
        Form1.DataGridView_RFI_Faults.Rows(8).Cells(2).Value = "Engine temperature sensor under lower limit"
        Form1.DataGridView_RFI_Faults.Rows(9).Cells(2).Value = "Engine temperature sensor malfunction"
        Form1.DataGridView_RFI_Faults.Rows(10).Cells(2).Value = "TPS under lower limit"
        Form1.DataGridView_RFI_Faults.Rows(11).Cells(2).Value = "TPS above upper limit"
        Form1.DataGridView_RFI_Faults.Rows(12).Cells(2).Value = "Maximum engine speed exceeded (ignore for 1998 models)"
        Form1.DataGridView_RFI_Faults.Rows(13).Cells(2).Value = "Maximum engine speed exceeded (ignore for 1998 models)"
        Form1.DataGridView_RFI_Faults.Rows(14).Cells(2).Value = "Engine speed signal not detected (Normal when Engine not running)"
        Form1.DataGridView_RFI_Faults.Rows(15).Cells(2).Value = "Engine speed sensor synchronizaion error"
        Form1.DataGridView_RFI_Faults.Rows(16).Cells(2).Value = "Intake temperature sensor above upper limit"
        Form1.DataGridView_RFI_Faults.Rows(17).Cells(2).Value = "Intake temperature sensor under lower limit"
        Form1.DataGridView_RFI_Faults.Rows(18).Cells(2).Value = "Intake pressure sensor under lower limit"
        Form1.DataGridView_RFI_Faults.Rows(19).Cells(2).Value = "Intake pressure sensor above upper limit"
        Form1.DataGridView_RFI_Faults.Rows(20).Cells(2).Value = "MAG fuel injector shorted to battery voltage"
        Form1.DataGridView_RFI_Faults.Rows(21).Cells(2).Value = "MAG fuel injector shorted to ground"
        Form1.DataGridView_RFI_Faults.Rows(22).Cells(2).Value = "MAG fuel injector opened"
        Form1.DataGridView_RFI_Faults.Rows(23).Cells(2).Value = "PTO fuel injector shorted to battery voltage"
        Form1.DataGridView_RFI_Faults.Rows(24).Cells(2).Value = "PTO fuel injector shorted to ground"
        Form1.DataGridView_RFI_Faults.Rows(25).Cells(2).Value = "PTO fuel injector opened"
        Form1.DataGridView_RFI_Faults.Rows(26).Cells(2).Value = "Fuel pump relay shorted to battery voltage"
        Form1.DataGridView_RFI_Faults.Rows(27).Cells(2).Value = "Rave solenoid shorted to battery voltage"
        Form1.DataGridView_RFI_Faults.Rows(28).Cells(2).Value = "Rave solenoid shorted to ground"
        Form1.DataGridView_RFI_Faults.Rows(29).Cells(2).Value = "Rave solenoid opened"
        ' Reading starts at index 1, not 0, so element 0 of MPEM_RFI_ECU_Faults is never read
        ' here.
        i1 = 1
        ' 84 groups of three read indexes 1 through 252; the last group starts at 1 + 83*3 = 250
        ' and ends at 252, so the array must reach index 252.
        For i As Integer = 1 To 84
            temp1 = Hex(Form1.MPEM_RFI_ECU_Faults(i1))
            temp2 = Hex(Form1.MPEM_RFI_ECU_Faults(i1 + 1))
            temp3 = Hex(Form1.MPEM_RFI_ECU_Faults(i1 + 2))
            ' Hex drops leading zeros, so a value under 16 gives a single digit. Padding keeps
            ' each value at two characters: 7 gives "7" and becomes "07".
            If Len(temp1) = 1 Then temp1 = "0" & temp1
            If Len(temp2) = 1 Then temp2 = "0" & temp2
            If Len(temp3) = 1 Then temp3 = "0" & temp3
            ' For values 2, 20 and 7, the key is "02" & "14" & "07" = "021407", the byte triple
            ' shown for P0562 in row 5.
            RFI_Fault_Type(temp1 & temp2 & temp3)
            ' Steps to the start of the next three-value group, independent of the loop counter i,
            ' which only counts groups.
            i1 = i1 + 3
        Next

    End Sub


End Class
