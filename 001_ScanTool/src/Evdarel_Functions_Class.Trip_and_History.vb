' Turns raw byte buffers held on Form1 into display text: trip hours and the two trip distances
' become label strings, and engine history buffers are unpacked into rows of DataGridView_History.
' Multi-byte values are read with element 0 as the high byte, so a value is element(0) * 256 +
' element(1). Form1.UnitofMeasure set to "Metric" selects metric output; any other value gives
' imperial units. The Load_ methods read Form1's arrays directly, so those arrays must be filled
' before the methods are called. Option Strict Off lets the code convert freely between strings
' and numbers, which the minute and digit handling below relies on.
Option Strict Off
Option Explicit On

Imports FTD2XX_NET
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class Evdarel_Functions_Class

    ''' <summary>
    ''' Builds the text shown by Load_Trip_Hours, in the form "H Hours  M Min", from the two
    ''' Trip_Hours bytes.
    ''' </summary>
    Public Function get_hours_Trip() As String

        Dim DecimalDigit1, DecimalDigit2 As Integer
        Dim Hours As String
        Dim Iminutes As Double
        Dim isdecimal As Boolean
        Dim TotalMinutes As Decimal
        Dim Minstring As String = ""
        isdecimal = False
        ' With both bytes zero the fixed text is returned and the division is skipped.
        If Form1.Trip_Hours(1) = 0 And Form1.Trip_Hours(0) = 0 Then
            Minstring = "0 Hours  0 Min"
        Else
            ' The two bytes form a count of minutes, high byte first; dividing by 60 gives hours
            ' with a fraction, kept as a Decimal.
            TotalMinutes = Form1.Trip_Hours(0) * 256
            TotalMinutes = TotalMinutes + Form1.Trip_Hours(1)
            TotalMinutes = TotalMinutes / 60
            Dim decpoint As Integer
            Dim Str_TotalMinutes As String = TotalMinutes.ToString
            ' Decimal.ToString uses the current culture, so the separator can be either a point or
            ' a comma, and both are checked.
            If InStr(Str_TotalMinutes, ".") Or InStr(Str_TotalMinutes, ",") Then
                If InStr(Str_TotalMinutes, ".") Then
                    isdecimal = True
                    ' decpoint is one past the separator, so Substring(0, decpoint - 1) keeps only
                    ' the whole hours, e.g. "2" from "2.5".
                    decpoint = Str_TotalMinutes.ToString.IndexOf(".") + 1
                    Hours = Str_TotalMinutes.ToString.Substring(0, decpoint - 1)
                Else
                    isdecimal = True
                    decpoint = Str_TotalMinutes.ToString.IndexOf(",") + 1
                    Hours = Str_TotalMinutes.ToString.Substring(0, decpoint - 1)
                End If
            Else
                Hours = Str_TotalMinutes.ToString
            End If
            Minstring = Minstring & Hours & " Hours "
            If isdecimal = True Then
                If InStr(Str_TotalMinutes, ".") Or InStr(Str_TotalMinutes, ",") Then
                    If InStr(Str_TotalMinutes, ".") Then
                        Str_TotalMinutes = TotalMinutes.ToString
                        decpoint = Str_TotalMinutes.IndexOf(".")
                        ' Only the first two fractional digits are used; DecimalDigit2 keeps its
                        ' default of 0 when the fraction has a single digit, as in "2.5".
                        DecimalDigit1 = Str_TotalMinutes.Substring(decpoint + 1, 1)
                        If Len(Str_TotalMinutes) > decpoint + 2 Then
                            DecimalDigit2 = Str_TotalMinutes.Substring(decpoint + 2, 1)
                        End If
                        ' The two digits are read as a fraction of an hour and scaled by 60, e.g.
                        ' 150 minutes gives 2.5, then ".50" * 60 = 30, so the result is "2 Hours
                        ' 30 Min".
                        Iminutes = Val(60 * ("." & DecimalDigit1 & DecimalDigit2).ToString)
                        ' Convert.ToInt16 rounds to the nearest whole minute, e.g. 100 minutes
                        ' gives 1.666..., then .66 * 60 = 39.6, which becomes 40.
                        Iminutes = Convert.ToInt16(Iminutes)
                        Minstring = Minstring & " " & Iminutes.ToString & " Min"
                    Else
                        Str_TotalMinutes = TotalMinutes.ToString
                        decpoint = Str_TotalMinutes.IndexOf(",")
                        DecimalDigit1 = Str_TotalMinutes.Substring(decpoint + 1, 1)
                        If Len(Str_TotalMinutes) > decpoint + 2 Then
                            DecimalDigit2 = Str_TotalMinutes.Substring(decpoint + 2, 1)
                        End If
                        ' Same as the point branch, for cultures whose decimal separator is a
                        ' comma.
                        Iminutes = Val(60 * ("," & DecimalDigit1 & DecimalDigit2).ToString)
                        Iminutes = Convert.ToInt16(Iminutes)
                        Minstring = Minstring & " " & Iminutes.ToString & " Min"

                    End If
                End If

            End If
        End If

        Return Minstring
    End Function

    ''' <summary>
    ''' Shows the trip-hours controls, then fills the value from get_hours_Trip.
    ''' </summary>
    Public Sub Load_Trip_Hours()

        Form1.Button_Reset_TripHours.Visible = True
        Form1.MPEM_TripHours.Visible = True
        Form1.Label_TripHours.Visible = True
        Form1.MPEM_TripHours.Text = get_hours_Trip()

    End Sub
    Public Sub Load_Trip_Distance_A()
        Form1.Label_TripDist1.Visible = True
        Form1.MPEM_TripDist1.Visible = True
        Form1.Button_Reset_TripDist1.Visible = True
        Dim b1 As Integer
        Dim b2 As Integer
        Dim result As Integer
        ' 2.56 per low byte and 655.36 (256 * 2.56) per high byte give (high * 256 + low) * 2.56.
        ' Each part is rounded to an Integer on its own, e.g. high 1 and low 100 give 655 + 256 =
        ' 911 KM.
        b1 = Form1.Trip_Distance_A(1) * 2.56
        b2 = Form1.Trip_Distance_A(0) * 655.36
        result = b1 + b2

        If Form1.UnitofMeasure = "Metric" Then
            Form1.MPEM_TripDist1.Text = result.ToString & "KM"
        Else
            ' The kilometre total is converted to miles and formatted with "#####", which drops
            ' the fraction (911 KM gives "566") and gives an empty number when the result is 0.
            Form1.MPEM_TripDist1.Text = Format(result * 0.621371192, "#####") & " Miles"
        End If
    End Sub
    ''' <summary>
    ''' Same decoding and display as Load_Trip_Distance_A, using the Trip_Distance_B bytes and the
    ''' second set of trip controls.
    ''' </summary>
    Public Sub Load_Trip_Distance_B()
        Form1.Label_TripDist2.Visible = True
        Form1.MPEM_TripDist2.Visible = True
        Form1.Button_Reset_TripDist2.Visible = True
        Dim b1 As Integer
        Dim b2 As Integer
        Dim result As Integer
        b1 = Form1.Trip_Distance_B(1) * 2.56
        b2 = Form1.Trip_Distance_B(0) * 655.36
        result = b1 + b2
        If Form1.UnitofMeasure = "Metric" Then
            Form1.MPEM_TripDist2.Text = result.ToString & "KM"
        Else
            Form1.MPEM_TripDist2.Text = Format(result * 0.621371192, "#####") & " Miles"
        End If
    End Sub

    Public Sub Load_CAN_History_ETEC()
        Dim i As Integer
        Dim array_counter As Integer
        Dim ar(500) As Integer
        Dim array_byte As Byte
        array_counter = -1
        ' The grid is rebuilt from scratch here, so this method does not depend on any earlier
        ' column layout.
        Form1.DataGridView_History.Rows.Clear()
        Form1.DataGridView_History.Columns.Clear()
        Form1.DataGridView_History.Columns.Add("T", "T")
        Form1.DataGridView_History.Columns.Add("RPM", "RPM")
        Form1.DataGridView_History.Columns.Add("Engine Temp", "Engine Temp")
        Form1.DataGridView_History.Columns.Add("TPS", "TPS")
        Form1.DataGridView_History.Columns.Add("Oil Low", "Oil Low")
        Form1.DataGridView_History.Columns.Add("Knock Cor", "Knock Cor")
        ' 200 rows are added, but only the first 120 are filled below.
        Form1.DataGridView_History.Rows.Add(200)

        For i = 0 To 119
            ar(i) = Form1.ETEC_60Sec_History(i)

        Next
        ' Each row uses four consecutive bytes. array_counter starts at -1 and is incremented
        ' before every read, so row i reads indices 4i to 4i+3 and the 120 rows use bytes 0 to
        ' 479, one row per half second.
        For i = 0 To 119
            Form1.DataGridView_History.Rows(i).Cells(0).Value = (Format(i * 0.5, "0.##")) 'T
            array_counter = array_counter + 1
            ' RPM is byte * 32 + 500, e.g. 100 gives 3700.
            Form1.DataGridView_History.Rows(i).Cells(1).Value = (Format(Form1.ETEC_60Sec_History(array_counter) * 32 + 500, "#.##")) 'RPM
            array_counter = array_counter + 1
            If Form1.UnitofMeasure = "Metric" Then
                Form1.DataGridView_History.Rows(i).Cells(2).Value = (Format(Form1.ETEC_60Sec_History(array_counter) * 4, "#.##") & " C") 'Engine Temp
            Else
                ' Temperature is byte * 4 in Celsius. The Fahrenheit branch converts that value,
                ' e.g. 25 gives 100 C, shown as 212 F. A zero byte formats as empty before the
                ' unit because of "#.##".
                Form1.DataGridView_History.Rows(i).Cells(2).Value = (Format((Form1.ETEC_60Sec_History(array_counter) * 4) * 1.8 + 32, "#.##") & " F") 'Engine Temp
            End If

            array_counter = array_counter + 1
            Form1.DataGridView_History.Rows(i).Cells(3).Value = (Format(Form1.ETEC_60Sec_History(array_counter) * 2, "#.##") & " %") 'TPS
            array_counter = array_counter + 1
            array_byte = Form1.ETEC_60Sec_History(array_counter)
            ' Bit 7 of the fourth byte is shown as the Oil Low flag.
            If (array_byte And &H80) = &H80 Then
                Form1.DataGridView_History.Rows(i).Cells(4).Value = ("True")
            Else
                Form1.DataGridView_History.Rows(i).Cells(4).Value = ("False")
            End If
            ' Shifting a Byte left then right drops bit 7, leaving the low seven bits, which are
            ' scaled by 0.5. For example &H86 gives Oil Low True and Knock Cor 3.
            array_byte = array_byte << 1
            array_byte = array_byte >> 1
            Form1.DataGridView_History.Rows(i).Cells(5).Value = (array_byte * 0.5) 'Knock Cor
        Next
    End Sub
    ''' <summary>
    ''' Writes into DataGridView_History without clearing it or adding rows or columns, so the grid
    ''' must already have at least 121 rows and five columns.
    ''' </summary>
    Public Sub Load_CAN_History()

        Dim array_counter As Integer
        Dim timecounter As Double
        timecounter = 60
        Dim KPa As Integer
        Dim Temp As Integer
        Dim TPS As Integer
        Dim MAP As Integer
        For i = 0 To 482
            ' Appends dots to the status label as the loop advances; Form1.Update at index 100
            ' repaints the form so the progress shows while the loop is still running.
            If i = 10 Then Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
            If i = 50 Then Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
            If i = 100 Then
                Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                Form1.Update()
            End If
            If i = 200 Then Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
            If i = 300 Then Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
            If i = 400 Then Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."


            KPa = Form1.ECM_History(i + 0)
            TPS = Form1.ECM_History(i + 2)
            Temp = Form1.ECM_History(i + 1)
            MAP = Form1.ECM_History(i + 3)
            ' Adding 3 here, plus the 1 added by Next, moves i in steps of four. Each row reads
            ' one four-byte group, from i = 0 to i = 480, giving 121 rows and times from 60 down
            ' to 0.
            i = i + 3
            Form1.DataGridView_History.Rows(array_counter).Cells(0).Value = (Format(timecounter, "0.##"))
            ' A zero byte is shown as "N/A" in every column rather than as a converted value.
            If Val(Temp.ToString) <> 0 Then
                ' Temp is scaled by 0.64 * 100, i.e. 64 per unit, e.g. 50 gives 3200.
                Form1.DataGridView_History.Rows(array_counter).Cells(1).Value = (Val((Val(Temp.ToString) * 0.64) * 100).ToString)
            Else
                Form1.DataGridView_History.Rows(array_counter).Cells(1).Value = "N/A"
            End If
            If Val(MAP.ToString) <> 0 Then
                Form1.DataGridView_History.Rows(array_counter).Cells(2).Value = (Val((Val(MAP.ToString) * 0.33)).ToString & Chr(176))
            Else
                Form1.DataGridView_History.Rows(array_counter).Cells(2).Value = "N/A"
            End If
            If Val(TPS.ToString) <> 0 Then
                If Form1.UnitofMeasure = "Metric" Then
                    ' The byte has an offset of 60, e.g. 150 gives 90°C, or 90 * 1.8 + 32 = 194°F.
                    Form1.DataGridView_History.Rows(array_counter).Cells(3).Value = (Val((Val(TPS.ToString) - 60)).ToString & Chr(176) & "C")
                Else
                    Form1.DataGridView_History.Rows(array_counter).Cells(3).Value = (Val(((Val((Val(TPS.ToString) - 60))) * 1.8) + 32) & Chr(176) & "F")
                End If
            Else
                Form1.DataGridView_History.Rows(array_counter).Cells(3).Value = "N/A"
            End If
            If Val(KPa.ToString) <> 0 Then
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_History.Rows(array_counter).Cells(4).Value = (KPa.ToString & " KPA")
                Else
                    ' kPa is converted to PSI and rounded to one decimal, e.g. 100 gives 14.5.
                    Dim sValue As String = Math.Round((Val(Val(KPa.ToString) / 6.895)), 1).ToString
                    ' Math.Round drops a zero fraction, so the culture's separator and "0" are
                    ' appended to keep one decimal, e.g. 69 kPa gives 10.0 PSI.
                    If InStr(sValue, System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) = 0 Then
                        sValue = sValue & System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator & "0"
                    End If
                    Form1.DataGridView_History.Rows(array_counter).Cells(4).Value = (sValue & " PSI")
                End If
            Else
                Form1.DataGridView_History.Rows(array_counter).Cells(4).Value = "N/A"
            End If
            timecounter = timecounter - 0.5
            array_counter = array_counter + 1
        Next


    End Sub
    ''' <summary>
    ''' Clears only the rows, so the existing columns, at least seven, are reused. The history is
    ''' stored as six blocks of 120 bytes starting at index 1, and row k takes sample k from every
    ''' block.
    ''' </summary>
    Public Sub Load_CAN_History2()
        Dim array_counter As Integer
        Dim timecounter As Double
        timecounter = 59.5
        Dim i As Integer
        Dim counter As Integer
        counter = 0

        Form1.DataGridView_History.Rows.Clear()
        Form1.DataGridView_History.Rows.Add(200)
        ' The time column counts down from 59.5 to 0 in half-second steps, one value per row.
        For i = 0 To 119
            Form1.DataGridView_History.Rows(0 + i).Cells(0).Value = (Format(timecounter, "0.##"))
            timecounter = timecounter - 0.5
            array_counter = array_counter + 1
        Next
        counter = 0
        ' Bytes 1 to 120 hold temperature with an offset of 60; a zero byte is shown as "0" here
        ' rather than "N/A".
        For i = 1 To 120
            If Val(Form1.ECM_History(i).ToString) <> 0 Then
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_History.Rows(counter).Cells(3).Value = (Val((Val(Form1.ECM_History(i).ToString) - 60)).ToString & Chr(176) & "C") 'Temp
                Else
                    Form1.DataGridView_History.Rows(counter).Cells(3).Value = (Val(((Val((Val(Form1.ECM_History(i).ToString) - 60))) * 1.8) + 32) & Chr(176) & "F") 'Temp

                End If
            Else
                Form1.DataGridView_History.Rows(counter).Cells(3).Value = "0" 'Temp

            End If
            counter = counter + 1
        Next
        counter = 0
        ' Bytes 121 to 240 are RPM at 39 per unit, e.g. 50 gives 1950.
        For i = 121 To 240
            Dim varRPM As Integer
            If Val(Form1.ECM_History(i)) <> 0 Then
                varRPM = Form1.ECM_History(i)
                Form1.DataGridView_History.Rows(counter).Cells(1).Value = ((varRPM * 39)).ToString 'RPM
            Else
                Form1.DataGridView_History.Rows(counter).Cells(1).Value = "0" 'RPM
            End If
            counter = counter + 1
        Next
        counter = 0
        ' Bytes 241 to 360 are kPa, shown directly or converted to PSI with the same one-decimal
        ' padding as Load_CAN_History.
        For i = 241 To 360
            If Val(Form1.ECM_History(i).ToString) <> 0 Then
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_History.Rows(counter).Cells(4).Value = (Form1.ECM_History(i).ToString & " KPA")
                Else
                    Dim sValue As String = Math.Round((Val(Val(Form1.ECM_History(i).ToString) / 6.895)), 1).ToString
                    If InStr(sValue, System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) = 0 Then
                        sValue = sValue & System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator & "0"
                    End If
                    Form1.DataGridView_History.Rows(counter).Cells(4).Value = (sValue & " PSI")
                End If
            Else
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_History.Rows(counter).Cells(4).Value = ("0 KPA")
                Else
                    Form1.DataGridView_History.Rows(counter).Cells(4).Value = ("0 PSI")
                End If
            End If
            counter = counter + 1
        Next
        counter = 0
        ' Bytes 361 to 480 are scaled by 0.39 into a percentage, e.g. 200 gives 78 %, and written
        ' to column 5.
        For i = 361 To 480
            Dim varTPS As Integer
            If Val(Form1.ECM_History(i)) <> 0 Then
                varTPS = Form1.ECM_History(i)
                Form1.DataGridView_History.Rows(counter).Cells(5).Value = ((varTPS * 0.39).ToString & " %") 'MAF
            Else
                Form1.DataGridView_History.Rows(counter).Cells(5).Value = ("0" & " %") 'MAF
            End If

            counter = counter + 1
        Next
        counter = 0
        ' Bytes 481 to 600 use the same 0.39 scaling, written to column 2.
        For i = 481 To 600
            Dim varPedal As Integer
            If Val(Form1.ECM_History(i)) <> 0 Then
                varPedal = Form1.ECM_History(i)
                Form1.DataGridView_History.Rows(counter).Cells(2).Value = ((varPedal * 0.39).ToString & " %") 'Pedal
            Else
                Form1.DataGridView_History.Rows(counter).Cells(2).Value = ("0" & " %") 'Pedal
            End If
            counter = counter + 1
        Next
        counter = 0
        ' Bytes 601 to 720 use the same 0.39 scaling, written to column 6, so ECM_History must
        ' hold at least 721 elements.
        For i = 601 To 720
            Dim varEGR As Integer
            If Val(Form1.ECM_History(i)) <> 0 Then
                varEGR = Form1.ECM_History(i)
                Form1.DataGridView_History.Rows(counter).Cells(6).Value = ((varEGR * 0.39).ToString & " %") 'EGR
            Else
                Form1.DataGridView_History.Rows(counter).Cells(6).Value = ("0" & " %") 'EGR
            End If
            counter = counter + 1
        Next
    End Sub
End Class
