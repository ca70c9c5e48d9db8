Imports System.IO.Ports
Imports System.Drawing.Color
Imports System.Math
Imports System.DateTime
Imports System.Data.OleDb

Partial Public Class Evdarel_Functions_Class
    ''' <summary>
    ''' Fills the Min/Max grid on Form1 for CAN-connected units. Column 0 holds the label, column 1
    ''' the minimum and column 2 the maximum. The row layout and the scaling of raw values depend on
    ''' which options CAN_DCB_options reports as installed.
    ''' </summary>
    Private Sub Load_CAN_MinMax()
        ' The "ETEC" branch shows only maximum values, and every Min cell is set to "NA".
        If CAN_DCB_options.Has_Installed("ETEC") = True Then         'E to E type 
            ' Clearing first keeps repeated calls from stacking rows. The Add(5) must come before
            ' any Rows(n) access, since indexing a row that does not exist throws.
            Form1.DataGridView_MinMax.Rows.Clear()
            ' Five rows are created, but this branch writes only rows 0 to 3, so row 4 stays
            ' blank.
            Form1.DataGridView_MinMax.Rows.Add(5)
            Form1.DataGridView_MinMax.Rows(0).Cells(0).Value = "Battery Volt"
            Form1.DataGridView_MinMax.Rows(0).Cells(1).Value = "NA"
            ' Uses the separate Data_Battery_Max_etec field with no scaling. The "0.00" format
            ' always prints two decimals with a leading zero, so 12.6 becomes "12.60".
            Form1.DataGridView_MinMax.Rows(0).Cells(2).Value = System.String.Format("{0:0.00}", Form1.Data_Battery_Max_etec)
            ' UnitofMeasure is compared to the exact string "Metric". Any other value, including
            ' one that differs only in case, falls through to the Fahrenheit path.
            If Form1.UnitofMeasure = "Metric" Then
                Form1.DataGridView_MinMax.Rows(1).Cells(0).Value = "Engine Temp (C)"
                Dim temp As Double = Form1.Data_Engine_Temp_Max
                Form1.DataGridView_MinMax.Rows(1).Cells(1).Value = "NA"
                ' The "#.##" format drops trailing zeros and the leading zero, so 0.5 shows as
                ' ".5" and 0 shows as an empty cell.
                Form1.DataGridView_MinMax.Rows(1).Cells(2).Value = System.String.Format("{0:#.##}", temp)
            Else
                Form1.DataGridView_MinMax.Rows(1).Cells(0).Value = "Engine Temp (F)"
                Dim temp As Double = Form1.Data_Engine_Temp_Max
                Form1.DataGridView_MinMax.Rows(1).Cells(1).Value = "NA"
                ' Celsius to Fahrenheit: 90 °C gives 90 * 1.8 + 32 = 194.
                Form1.DataGridView_MinMax.Rows(1).Cells(2).Value = System.String.Format("{0:#.##}", temp * 1.8 + 32)
            End If
            ' ECM temperature follows the same pattern as engine temperature and reads
            ' Data_ECM_Temp_Max with no scaling.
            If Form1.UnitofMeasure = "Metric" Then
                Form1.DataGridView_MinMax.Rows(2).Cells(0).Value = "ECM Temp (C)"
                Dim temp As Double = Form1.Data_ECM_Temp_Max
                Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = "NA"
                Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = System.String.Format("{0:#.##}", temp)
            Else
                Form1.DataGridView_MinMax.Rows(2).Cells(0).Value = "ECM Temp (F)"
                Dim temp As Double = Form1.Data_ECM_Temp_Max
                Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = "NA"
                Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = System.String.Format("{0:#.##}", temp * 1.8 + 32)
            End If
            ' RPM uses "{0:#}", which rounds to a whole number, and a zero maximum prints as an
            ' empty cell.
            Form1.DataGridView_MinMax.Rows(3).Cells(0).Value = "RPM"
            Form1.DataGridView_MinMax.Rows(3).Cells(1).Value = "NA"
            Form1.DataGridView_MinMax.Rows(3).Cells(2).Value = System.String.Format("{0:#}", Form1.Data_RPM_Max)
        Else                        'not E to E type
            Form1.DataGridView_MinMax.Rows.Clear()
            Form1.DataGridView_MinMax.Rows.Add(5)
            ' "IS HISTORY" sends temperatures through iS_Temp_Conv and scales battery by 0.1. The
            ' row layout and the kPa/psi handling are the same in both sub-branches.
            If CAN_DCB_options.Has_Installed("IS HISTORY") = True Then
                If Form1.UnitofMeasure = "Metric" Then                   ' metric data display
                    Form1.DataGridView_MinMax.Rows(0).Cells(0).Value = "Intake KPA"
                    ' In metric, the stored kPa values are shown with plain ToString and no
                    ' rounding.
                    Form1.DataGridView_MinMax.Rows(0).Cells(1).Value = Form1.Data_Intake_KPA_Min.ToString
                    Form1.DataGridView_MinMax.Rows(0).Cells(2).Value = Form1.Data_Intake_KPA_Max.ToString
                Else
                    Form1.DataGridView_MinMax.Rows(0).Cells(0).Value = "Intake PSI"
                    ' Divides by 6.895 kPa per psi: a raw 100 kPa shows as 100 / 6.895 ≈ 14.5,
                    ' printed "14.5".
                    Form1.DataGridView_MinMax.Rows(0).Cells(1).Value = System.String.Format("{0:#.##}", Form1.Data_Intake_KPA_Min / 6.895)
                    Form1.DataGridView_MinMax.Rows(0).Cells(2).Value = System.String.Format("{0:#.##}", Form1.Data_Intake_KPA_Max / 6.895)
                End If
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_MinMax.Rows(1).Cells(0).Value = "Intake Temp (C)"
                    ' Intake, exhaust and engine temperatures in this branch go through
                    ' iS_Temp_Conv. Its result is treated as Celsius, which is why the Fahrenheit
                    ' path applies * 1.8 + 32 to it.
                    Dim int_low_t As Double = iS_Temp_Conv(Form1.Data_Intake_Temp_Min)
                    Dim int_high_t As Double = iS_Temp_Conv(Form1.Data_Intake_Temp_Max)
                    Form1.DataGridView_MinMax.Rows(1).Cells(1).Value = System.String.Format("{0:#.##}", int_low_t)
                    Form1.DataGridView_MinMax.Rows(1).Cells(2).Value = System.String.Format("{0:#.##}", int_high_t)
                Else
                    Form1.DataGridView_MinMax.Rows(1).Cells(0).Value = "Intake Temp (F)"
                    Dim int_low_t As Double = iS_Temp_Conv(Form1.Data_Intake_Temp_Min)
                    Dim int_high_t As Double = iS_Temp_Conv(Form1.Data_Intake_Temp_Max)
                    Form1.DataGridView_MinMax.Rows(1).Cells(1).Value = System.String.Format("{0:#.##}", int_low_t * 1.8 + 32)
                    Form1.DataGridView_MinMax.Rows(1).Cells(2).Value = System.String.Format("{0:#.##}", int_high_t * 1.8 + 32)
                End If
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_MinMax.Rows(2).Cells(0).Value = "Exhaust Temp (C)"
                    Dim e_low_t As Double = iS_Temp_Conv(Form1.Data_Exhaust_Temp_Min)
                    Dim e_high_t As Double = iS_Temp_Conv(Form1.Data_Exhaust_Temp_Max)
                    Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = System.String.Format("{0:#.##}", e_low_t)
                    Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = System.String.Format("{0:#.##}", e_high_t)
                Else
                    Form1.DataGridView_MinMax.Rows(2).Cells(0).Value = "Exhaust Temp (F)"
                    Dim e_low_t As Double = iS_Temp_Conv(Form1.Data_Exhaust_Temp_Min)
                    Dim e_high_t As Double = iS_Temp_Conv(Form1.Data_Exhaust_Temp_Max)
                    Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = System.String.Format("{0:#.##}", e_low_t * 1.8 + 32)
                    Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = System.String.Format("{0:#.##}", e_high_t * 1.8 + 32)
                End If
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_MinMax.Rows(3).Cells(0).Value = "Engine Temp (C)"
                    Dim engine_low_t As Double = iS_Temp_Conv(Form1.Data_Engine_Temp_Min)
                    Dim engine_high_t As Double = iS_Temp_Conv(Form1.Data_Engine_Temp_Max)
                    Form1.DataGridView_MinMax.Rows(3).Cells(1).Value = System.String.Format("{0:#.##}", engine_low_t)
                    Form1.DataGridView_MinMax.Rows(3).Cells(2).Value = System.String.Format("{0:#.##}", engine_high_t)
                Else
                    Form1.DataGridView_MinMax.Rows(3).Cells(0).Value = "Engine Temp (F)"
                    Dim engine_low_t As Double = iS_Temp_Conv(Form1.Data_Engine_Temp_Min)
                    Dim engine_high_t As Double = iS_Temp_Conv(Form1.Data_Engine_Temp_Max)
                    Form1.DataGridView_MinMax.Rows(3).Cells(1).Value = System.String.Format("{0:#.##}", engine_low_t * 1.8 + 32)
                    Form1.DataGridView_MinMax.Rows(3).Cells(2).Value = System.String.Format("{0:#.##}", engine_high_t * 1.8 + 32)
                End If
                ' Battery values in this branch are scaled by 0.1, so raw 125 becomes 12.5 and
                ' prints "12.50".
                Dim lowbattery As Double = Form1.Data_Battery_Min * 0.1
                Dim highbattery As Double = Form1.Data_Battery_Max * 0.1
                Form1.DataGridView_MinMax.Rows(4).Cells(0).Value = "Battery Volt"
                Form1.DataGridView_MinMax.Rows(4).Cells(1).Value = System.String.Format("{0:0.00}", lowbattery)
                Form1.DataGridView_MinMax.Rows(4).Cells(2).Value = System.String.Format("{0:0.00}", highbattery)
            Else                        'not is history
                If Form1.UnitofMeasure = "Metric" Then                   ' metric data display
                    Form1.DataGridView_MinMax.Rows(0).Cells(0).Value = "Intake KPA"
                    Form1.DataGridView_MinMax.Rows(0).Cells(1).Value = Form1.Data_Intake_KPA_Min.ToString
                    Form1.DataGridView_MinMax.Rows(0).Cells(2).Value = Form1.Data_Intake_KPA_Max.ToString
                Else
                    Form1.DataGridView_MinMax.Rows(0).Cells(0).Value = "Intake PSI"
                    Form1.DataGridView_MinMax.Rows(0).Cells(1).Value = System.String.Format("{0:#.##}", Form1.Data_Intake_KPA_Min / 6.895)
                    Form1.DataGridView_MinMax.Rows(0).Cells(2).Value = System.String.Format("{0:#.##}", Form1.Data_Intake_KPA_Max / 6.895)
                End If
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_MinMax.Rows(1).Cells(0).Value = "Intake Temp (C)"
                    Dim int_low_t As Double = Form1.Data_Intake_Temp_Min
                    Dim int_high_t As Double = Form1.Data_Intake_Temp_Max
                    ' Subtracting 60 gives Celsius: raw 85 shows as 25, and a raw value below 60
                    ' gives a negative reading.
                    Form1.DataGridView_MinMax.Rows(1).Cells(1).Value = System.String.Format("{0:#.##}", int_low_t - 60)
                    Form1.DataGridView_MinMax.Rows(1).Cells(2).Value = System.String.Format("{0:#.##}", int_high_t - 60)
                Else
                    Form1.DataGridView_MinMax.Rows(1).Cells(0).Value = "Intake Temp (F)"
                    Dim int_low_t As Double = Form1.Data_Intake_Temp_Min
                    Dim int_high_t As Double = Form1.Data_Intake_Temp_Max
                    ' The offset is removed before the Fahrenheit conversion, so raw 85 gives (85
                    ' - 60) * 1.8 + 32 = 77.
                    Form1.DataGridView_MinMax.Rows(1).Cells(1).Value = System.String.Format("{0:#.##}", (int_low_t - 60) * 1.8 + 32)
                    Form1.DataGridView_MinMax.Rows(1).Cells(2).Value = System.String.Format("{0:#.##}", (int_high_t - 60) * 1.8 + 32)
                End If
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_MinMax.Rows(2).Cells(0).Value = "Exhaust Temp (C)"
                    Dim e_low_t As Double = Form1.Data_Exhaust_Temp_Min
                    Dim e_high_t As Double = Form1.Data_Exhaust_Temp_Max
                    Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = System.String.Format("{0:#.##}", e_low_t - 60)
                    Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = System.String.Format("{0:#.##}", e_high_t - 60)
                Else
                    Form1.DataGridView_MinMax.Rows(2).Cells(0).Value = "Exhaust Temp (F)"
                    Dim e_low_t As Double = Form1.Data_Exhaust_Temp_Min
                    Dim e_high_t As Double = Form1.Data_Exhaust_Temp_Max
                    Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = System.String.Format("{0:#.##}", (e_low_t - 60) * 1.8 + 32)
                    Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = System.String.Format("{0:#.##}", (e_high_t - 60) * 1.8 + 32)
                End If
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_MinMax.Rows(3).Cells(0).Value = "Engine Temp (C)"
                    Dim engine_low_t As Double = Form1.Data_Engine_Temp_Min
                    Dim engine_high_t As Double = Form1.Data_Engine_Temp_Max
                    Form1.DataGridView_MinMax.Rows(3).Cells(1).Value = System.String.Format("{0:#.##}", engine_low_t - 60)
                    Form1.DataGridView_MinMax.Rows(3).Cells(2).Value = System.String.Format("{0:#.##}", engine_high_t - 60)
                Else
                    Form1.DataGridView_MinMax.Rows(3).Cells(0).Value = "Engine Temp (F)"
                    Dim engine_low_t As Double = Form1.Data_Engine_Temp_Min
                    Dim engine_high_t As Double = Form1.Data_Engine_Temp_Max
                    Form1.DataGridView_MinMax.Rows(3).Cells(1).Value = System.String.Format("{0:#.##}", (engine_low_t - 60) * 1.8 + 32)
                    Form1.DataGridView_MinMax.Rows(3).Cells(2).Value = System.String.Format("{0:#.##}", (engine_high_t - 60) * 1.8 + 32)
                End If
                ' Battery raw values are divided by 12.75 here instead of scaled by 0.1, so raw
                ' 153 gives 12.00.
                Dim lowbattery As Double = Form1.Data_Battery_Min / 12.75
                Dim highbattery As Double = Form1.Data_Battery_Max / 12.75
                Form1.DataGridView_MinMax.Rows(4).Cells(0).Value = "Battery Volt"
                Form1.DataGridView_MinMax.Rows(4).Cells(1).Value = System.String.Format("{0:0.00}", lowbattery)
                Form1.DataGridView_MinMax.Rows(4).Cells(2).Value = System.String.Format("{0:0.00}", highbattery)
            End If                      ' end is history
        End If
    End Sub
    ''' <summary>
    ''' Fills the same Min/Max grid for DI units with seven rows, adding PTO TPS and MAG TPS rows
    ''' after the five shared ones. Unlike the CAN method, it checks no installed options, only
    ''' UnitofMeasure and di_mpem_type.
    ''' </summary>
    Private Sub Load_DI_MinMax()
        Form1.DataGridView_MinMax.Rows.Clear()
        ' Seven rows must exist before rows 5 and 6 are indexed below.
        Form1.DataGridView_MinMax.Rows.Add(7)
        If Form1.UnitofMeasure = "Metric" Then                   ' metric data display
            Form1.DataGridView_MinMax.Rows(0).Cells(0).Value = "Intake KPA"
            ' The metric intake value is halved after a round trip through ToString and CDbl. The
            ' result is stored as a Double rather than a formatted string, so raw 201 shows as
            ' 100.5 using the grid's own formatting.
            Form1.DataGridView_MinMax.Rows(0).Cells(1).Value = (CDbl(Form1.Data_Intake_KPA_Min.ToString) / 2)
            Form1.DataGridView_MinMax.Rows(0).Cells(2).Value = CDbl(Form1.Data_Intake_KPA_Max.ToString) / 2
        Else
            Form1.DataGridView_MinMax.Rows(0).Cells(0).Value = "Intake PSI"
            ' Halving comes before the kPa-to-psi division, so raw 200 gives 100 / 6.895 ≈ 14.5.
            Form1.DataGridView_MinMax.Rows(0).Cells(1).Value = System.String.Format("{0:#.##}", (Form1.Data_Intake_KPA_Min / 2) / 6.895)
            Form1.DataGridView_MinMax.Rows(0).Cells(2).Value = System.String.Format("{0:#.##}", (Form1.Data_Intake_KPA_Max / 2) / 6.895)
        End If
        ' Intake temperature is used as stored for Celsius, and only the Fahrenheit path converts
        ' it.
        If Form1.UnitofMeasure = "Metric" Then
            Form1.DataGridView_MinMax.Rows(1).Cells(0).Value = "Intake Temp (C)"
            Dim int_low_t As Double = Form1.Data_Intake_Temp_Min
            Dim int_high_t As Double = Form1.Data_Intake_Temp_Max
            ' The "#." format shows no decimal digits, so temperatures in this method are rounded
            ' to whole numbers, and a value of 0 prints as an empty cell.
            Form1.DataGridView_MinMax.Rows(1).Cells(1).Value = System.String.Format("{0:#.}", int_low_t)
            Form1.DataGridView_MinMax.Rows(1).Cells(2).Value = System.String.Format("{0:#.}", int_high_t)
        Else
            Form1.DataGridView_MinMax.Rows(1).Cells(0).Value = "Intake Temp (F)"
            Dim int_low_t As Double = Form1.Data_Intake_Temp_Min
            Dim int_high_t As Double = Form1.Data_Intake_Temp_Max
            Form1.DataGridView_MinMax.Rows(1).Cells(1).Value = System.String.Format("{0:#.}", int_low_t * 1.8 + 32)
            Form1.DataGridView_MinMax.Rows(1).Cells(2).Value = System.String.Format("{0:#.}", int_high_t * 1.8 + 32)
        End If
        ' When di_mpem_type is 3, the exhaust row gets "NA" in both value cells. Its label cell is
        ' not written in that case, so the label stays empty.
        Select Case Form1.di_mpem_type
            Case 3
                Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = "NA"
                Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = "NA"
            Case Else
                If Form1.UnitofMeasure = "Metric" Then
                    Form1.DataGridView_MinMax.Rows(2).Cells(0).Value = "Exhaust Temp (C)"
                    Dim e_low_t As Double = Form1.Data_Exhaust_Temp_Min
                    Dim e_high_t As Double = Form1.Data_Exhaust_Temp_Max
                    ' Raw exhaust values are doubled to get Celsius, so raw 300 shows as 600.
                    Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = System.String.Format("{0:#.}", e_low_t * 2)
                    Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = System.String.Format("{0:#.}", e_high_t * 2)
                Else
                    Form1.DataGridView_MinMax.Rows(2).Cells(0).Value = "Exhaust Temp (F)"
                    Dim e_low_t As Double = Form1.Data_Exhaust_Temp_Min
                    Dim e_high_t As Double = Form1.Data_Exhaust_Temp_Max
                    ' Doubling happens before the Fahrenheit conversion, so raw 300 gives 600 *
                    ' 1.8 + 32 = 1112.
                    Form1.DataGridView_MinMax.Rows(2).Cells(1).Value = System.String.Format("{0:#.}", (e_low_t * 2) * 1.8 + 32)
                    Form1.DataGridView_MinMax.Rows(2).Cells(2).Value = System.String.Format("{0:#.}", (e_high_t * 2) * 1.8 + 32)
                End If
        End Select
        ' Engine temperature here is used as stored for Celsius, with no offset or scaling, unlike
        ' the exhaust row.
        If Form1.UnitofMeasure = "Metric" Then
            Form1.DataGridView_MinMax.Rows(3).Cells(0).Value = "Engine Temp (C)"
            Dim engine_low_t As Double = Form1.Data_Engine_Temp_Min
            Dim engine_high_t As Double = Form1.Data_Engine_Temp_Max
            Form1.DataGridView_MinMax.Rows(3).Cells(1).Value = System.String.Format("{0:#.}", engine_low_t)
            Form1.DataGridView_MinMax.Rows(3).Cells(2).Value = System.String.Format("{0:#.}", engine_high_t)
        Else
            Form1.DataGridView_MinMax.Rows(3).Cells(0).Value = "Engine Temp (F)"
            Dim engine_low_t As Double = Form1.Data_Engine_Temp_Min
            Dim engine_high_t As Double = Form1.Data_Engine_Temp_Max
            Form1.DataGridView_MinMax.Rows(3).Cells(1).Value = System.String.Format("{0:#.}", engine_low_t * 1.8 + 32)
            Form1.DataGridView_MinMax.Rows(3).Cells(2).Value = System.String.Format("{0:#.}", engine_high_t * 1.8 + 32)
        End If
        ' DI battery readings are divided by 10, so raw 128 becomes 12.8. The "#.#" format keeps
        ' one decimal and drops a trailing zero, so 12.0 prints as "12".
        Dim lowbattery As Double = Form1.Data_Battery_Min / 10
        Dim highbattery As Double = Form1.Data_Battery_Max / 10
        Form1.DataGridView_MinMax.Rows(4).Cells(0).Value = "Battery Volt"
        Form1.DataGridView_MinMax.Rows(4).Cells(1).Value = System.String.Format("{0:#.#}", lowbattery)
        Form1.DataGridView_MinMax.Rows(4).Cells(2).Value = System.String.Format("{0:#.#}", highbattery)
        Form1.DataGridView_MinMax.Rows(5).Cells(0).Value = "PTO TPS"
        ' PTO TPS and MAG TPS values are shown as stored, rounded to whole numbers, with no unit
        ' conversion in either unit system.
        Form1.DataGridView_MinMax.Rows(5).Cells(1).Value = System.String.Format("{0:#.}", Form1.Data_PTO_TPS_Min)
        Form1.DataGridView_MinMax.Rows(5).Cells(2).Value = System.String.Format("{0:#.}", Form1.Data_PTO_TPS_Max)
        Form1.DataGridView_MinMax.Rows(6).Cells(0).Value = "MAG TPS"
        Form1.DataGridView_MinMax.Rows(6).Cells(1).Value = System.String.Format("{0:#.}", Form1.Data_MAG_TPS_Min)
        Form1.DataGridView_MinMax.Rows(6).Cells(2).Value = System.String.Format("{0:#.}", Form1.Data_MAG_TPS_Max)
    End Sub


End Class
