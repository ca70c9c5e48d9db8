' Runs one named read against the device and times it. The file also holds one of those reads,
' which loads four runtime counters. CAN_Caller first clears the CAN and USB buffers and advances
' the form's progress bar. It then picks a loader by matching the request text and turns the
' loader's Boolean into True or False. Loaders talk to the device through Packet_Req,
' real_time_bytes_waiting and MPI_Get, and they store what they decode in Form1 fields rather than
' returning it. The fault requests all share one fault reader and differ only in the hex
' identifier string they pass.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class CAN_Functions_class

    ''' <summary>
    ''' CAN_Caller has no As clause, so under Option Strict Off it returns an Object that holds a
    ''' Boolean. The request must match a Case label character for character. Some labels contain
    ''' spaces, such as "Can_load_MPEM Control Number", even where the method they call uses
    ''' underscores.
    ''' </summary>
    Public Function CAN_Caller(ByVal request As String)
        Dim Result As Boolean

        ' The timer covers buffer clearing, the progress step and the loader. The Case Else branch
        ' returns before the timer is stopped, so unknown requests never log an elapsed time.
        Dim stopWatch As Stopwatch = Stopwatch.StartNew()

        Trace.WriteLine("Starting StopWatch")

        ' Both buffers are emptied before each request, so the loader's byte count and reads start
        ' from an empty buffer rather than from bytes left by an earlier request.
        CAN_Buffer_Cleaner()
        Evdarel_Hardware_Functions.USB_Buffer_Cleaner()

        Trace.WriteLine("Loading " & request)
        Trace.Flush()

        ' WinForms throws if Value goes past the bar's Maximum. Whoever queues the requests must
        ' size Maximum to at least the number of CAN_Caller calls made before the bar is reset.
        Form1.ToolStripProgressBar1.Value += 1

        Select Case request

            Case "Can_load_ECM_Breakin_Hours_ETEC"
                ' The loaders are declared without return types, so their Object results are
                ' converted to Boolean on assignment, and any nonzero number becomes True.
                Result = Can_load_ECM_Breakin_Hours_ETEC()
            Case "Can_load_ECM_Breakin_Percent_ETEC"
                Result = Can_load_ECM_Breakin_Percent_ETEC()
            Case "CAN_load_PowerTek_Timing"
                Result = CAN_load_PowerTek_Timing()

        '''''''''''''''''''''VIN
            Case "CAN_load_ECM_Vin"
                ' Many loaders take the same argument of 100. What it controls is defined inside
                ' each loader, not here.
                Result = CAN_load_ECM_Vin(100)
            Case "CAN_load_ECM_Vin_ETEC"
                Result = CAN_load_ECM_Vin_ETEC(100)
            Case "CAN_load_ECM_Information"
                Result = CAN_load_ECM_Information(100)
            Case "CAN_load_ECM_HardwareNum"
                Result = CAN_load_ECM_HardwareNum(100)
            Case "CAN_load_ECM_Module_Comp_Ident"
                Result = CAN_load_ECM_Module_Comp_Ident(100)
            Case "CAN_load_ECM_Fingerprint"
                Result = CAN_load_ECM_Fingerprint(100)

            Case "CAN_Load_Key_Count"
                Result = CAN_Load_Key_Count()

            Case "CAN_load_keys"
                Result = CAN_load_keys()

            Case "CAN_Load_Key_Count_ETEC"
                Result = CAN_Load_Key_Count_etec()

            Case "CAN_load_keys_ETEC"
                Result = CAN_load_keys_etec()

            ' Here, as at the battery and supercharger cases, the Case label differs from the name
            ' of the method it calls. Search by label when tracing a request.
            Case "Can_load_ECM_Variant_Bits_ETEC"
                Result = CAN_load_ETEC_Variant_Bits()

            Case "Can_load_ECM_Faults_ETEC"
                Trace.WriteLine("0710")
                ' The identifier goes to the trace just before the fault read, so the log shows
                ' which module's faults were requested when that read stalls or fails.
                Result = Can_load_ECM_Faults_2_ETEC("0710")

            Case "CAN_load_ECM_owner"
                Result = CAN_load_ECM_owner(100)

            Case "CAN_load_ECM_owner_ETEC"
                Result = CAN_load_ECM_owner_ETEC(100)

            Case "Can_load_ECM_delivery_date"
                Result = Can_load_ECM_delivery_date(100)

            Case "Can_load_ECM_delivery_date_ETEC"
                Result = Can_load_ECM_delivery_date_ETEC(100)

            Case "Can_load_ECM_last_service_date"
                Result = Can_load_ECM_last_service_date(100)

            Case "Can_load_ECM_last_service_date_ETEC"
                Result = Can_load_ECM_last_service_date_ETEC(100)

            Case "Can_load_ECM_last_service_by"
                Result = Can_load_ECM_last_service_by(100)

            Case "Can_load_ECM_last_service_by_ETEC"
                Result = Can_load_ECM_last_service_by_ETEC(100)

            Case "Can_load_ECM_engine_number"
                Result = Can_load_ECM_engine_number(100)

            Case "Can_load_ECM_engine_number_ETEC"
                Result = Can_load_ECM_engine_number_ETEC(100)

            Case "Can_load_ECM_engine_number2"
                Result = Can_load_ECM_engine_number2(100)

            Case "Can_load_ECM_model_number"
                Result = Can_load_ECM_model_number(100)

            Case "Can_load_ECM_model_number_ETEC"
                Result = Can_load_ECM_model_number_ETEC(100)

            Case "Can_load_ECM_Total_engine_hours"
                Result = Can_load_ECM_Total_engine_hours(100)

            Case "Can_load_ECM_Total_engine_hours_2012"
                Result = Can_load_ECM_Total_engine_hours_2012(100)

            Case "Can_load_ECM_Total_engine_hours_ETEC"
                Result = Can_load_ECM_Total_engine_hours_ETEC(100)

            Case "Can_load_ECM_Total_service_hours"
                Result = Can_load_ECM_Total_service_hours(100)

            Case "Can_load_ECM_Total_service_hours_2012"
                Result = Can_load_ECM_Total_service_hours_2012(100)

            Case "Can_load_ECM_Total_service_hours_ETEC"
                Result = Can_load_ECM_Total_service_hours_ETEC(100)

            Case "Can_load_ECM_Faults"
                Trace.WriteLine("0710")
                ' "Can_load_ECM_Faults" and "Can_load_ECM_Faults_2" run the identical call, so
                ' either request name produces the same fault read.
                Result = Can_load_ECM_Faults_2("0710")

            Case "Can_load_ECM_Faults_2"
                Trace.WriteLine("0710")
                Result = Can_load_ECM_Faults_2("0710")

            Case "Can_load_ECM_History"
                ' History is the only loader here called with 25 instead of 100.
                Result = Can_load_ECM_History(25)

            Case "Can_load_History_ETEC"
                Result = Can_load_History_ETEC()

            Case "Can_load_ECM_History2"
                Result = Can_load_ECM_History2()

            Case "Can_load_ECM_VariantBits"
                Result = Can_load_ECM_VariantBits()

                '''''''''''''''''''''''''' max history
            Case "Can_load_ECM_Intake_KPA_Min"
                Result = Can_load_ECM_Intake_KPA_Min()
            Case "Can_load_ECM_Intake_KPA_Max"
                Result = Can_load_ECM_Intake_KPA_Max()
            Case "Can_load_ECM_Intake_Temp_Min"
                Result = Can_load_ECM_Intake_Temp_Min()
            Case "Can_load_ECM_Intake_Temp_Max"
                Result = Can_load_ECM_Intake_Temp_Max()
            Case "Can_load_ECM_Exhaust_Temp_Min"
                Result = Can_load_ECM_Exhaust_Temp_Min()
            Case "Can_load_ECM_Exhaust_Temp_Max"
                Result = Can_load_ECM_Exhaust_Temp_Max()
            Case "Can_load_ECM_Engine_Temp_Min"
                Result = Can_load_ECM_Engine_Temp_Min()
            Case "Can_load_ECM_Engine_Temp_Max"
                Result = Can_load_ECM_Engine_Temp_Max()

            Case "Can_load_ECM_Engine_Temp_Max_ETEC"
                Result = Can_load_ECM_Engine_Temp_Max_ETEC()

            Case "Can_load_ECM_RPM_Max_ETEC"
                Result = Can_load_ECM_RPM_Max_ETEC()

            Case "Can_load_ECM_Temp_Max_ETEC"
                Result = Can_load_ECM_Temp_Max_ETEC()

            Case "Can_load_ECM_Battery_Temp_Max_ETEC"
                Result = Can_load_ECM_Battery_Max_ETEC()

            Case "Can_load_ECM_Battery_Temp_Min"
                Result = Can_load_ECM_Battery_Min()
            Case "Can_load_ECM_Battery_Max"
                Result = Can_load_ECM_Battery_Max()
            Case "Can_load_ECM_Runtime_History"
                Result = Can_load_ECM_Runtime_History()
            Case "Can_load_ECM_Runtime_Profile_History_ETEC"
                Result = Can_load_ECM_Runtime_Profile_History_ETEC()
            Case "Can_load_ECM_Runtime_Profile_History"
                Result = Can_load_ECM_Runtime_Profile_History()

            Case "Can_load_Ignition_Offset"
                Result = Can_load_Ignition_Offset()

            Case "Load_CAN_Trip_Hours"
                Result = Load_CAN_Trip_Hours()

            Case "Load_CAN_Trip_Distance_A"
                Result = Load_CAN_Trip_Distance_A()

            Case "Load_CAN_Trip_Distance_B"
                Result = Load_CAN_Trip_Distance_B()

            Case "Can_load_MPEM Control Number"
                Result = Can_load_MPEM_Control_Number()

            Case "Can_load_MPEM_Software_Number"
                Result = Can_load_MPEM_Software_Number()

            Case "Can_load_MPEM_Options"
                Result = Can_load_MPEM_Options()

            Case "Can_load_MPEM_Hours"
                Result = Can_load_MPEM_Hours()

            Case "Can_load_MPEM_Service_Hours"
                Result = Can_load_MPEM_Service_Hours()

            Case "Can_load_MPEM_Faults"
                Trace.WriteLine("0711")
                ' MPEM faults reuse the ECM fault reader. Only the identifier string changes, and
                ' the cluster, IBR, IS and IBRMON cases below follow the same pattern.
                Result = Can_load_ECM_Faults_2("0711")

            Case "Can_load_Cluster_Diagnosis Code Bytes"
                Result = CAN_load_Cluster_Diagnosis_Code_Bytes()

            Case "Can_load_Cluster_BRP_Assembly_Number"
                Result = CAN_load_Cluster_BRP_Assembly_Number()

            Case "Can_load_Cluster_Supplier_Part_Number"
                Result = CAN_load_Cluster_Supplier_Part_Number()

            Case "Can_load_Cluster_Serial_Number"
                Result = CAN_load_Cluster_Serial_Number()

            Case "Can_load_Cluster_BRP_Calibration_Number"
                Result = Can_load_Cluster_BRP_Calibration_Number()

            Case "Can_load_Cluster_Supplier_Software_Number"
                Result = Can_load_Cluster_Supplier_Software_Number()

            Case "Can_load_Cluster_Code_Modification_Fingerprint"
                Result = Can_load_Cluster_Code_Modification_Fingerprint()

            Case "Can_load_Cluster_Delivery_Date"
                Result = Can_load_Cluster_Delivery_Date()

            Case "Can_load_Cluster_Language_Setting"
                Result = Can_load_Cluster_Language_Setting()

            Case "Can_load_Cluster_Units_Setting"
                Result = Can_load_Cluster_Units_Setting()

            Case "Can_load_Cluster_Compass_Pitch_Setting"
                Result = Can_load_Cluster_Compass_Pitch_Setting()

            Case "Can_load_Cluster_Model_Year_Setting"
                Result = Can_load_Cluster_Model_Year_Setting()

            Case "CAN_load_Cluster_Security_Encoding"
                Result = CAN_load_Cluster_Security_Encoding()

            Case "CAN_load_Cluster_SuperCharger_Hours"
                Result = CAN_load_Cluster_Super_Charger()

            Case "CAN_load_Cluster_Hours"
                Result = CAN_load_Cluster_Hours()

            Case "Can_load_ECM_Faults_Cluster"
                Trace.WriteLine("0713")
                Result = Can_load_ECM_Faults_2("0713")

            Case "Can_load_Faults_IBR"
                Trace.WriteLine("0718")
                Result = Can_load_ECM_Faults_2("0718")

            Case "Can_load_Faults_IS"
                Trace.WriteLine("0719")
                Result = Can_load_ECM_Faults_2("0719")

            Case "Can_load_Faults_IBRMON"
                Trace.WriteLine("071B")
                Result = Can_load_ECM_Faults_2("071B")

            ' An unrecognised request is logged, shown to the user, and then reported as success.
            ' A caller working through a list therefore carries on rather than stopping.
            Case Else
                Trace.WriteLine("Unkown Function Call: " & request)
                MsgBox("Please inform your vender there is an unknown function call " & request & ", they will also need your trace files")
                Return True
        End Select

        stopWatch.Stop()
        Trace.WriteLine("Ending StopWatch: Result = " & stopWatch.ElapsedMilliseconds.ToString & " Milliseconds to complete")

        ' This is equivalent to returning Result itself, but it makes the function yield a plain
        ' True or False instead of an Object that wraps the Boolean.
        If Result = 0 Then 'false is 0 true is -1
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Sends request "F4D1" and, when enough data has arrived, decodes four one-byte counters in
    ''' the fixed order Normal, Learning, Rental, Limp into Form1. The value returned comes only
    ''' from Packet_Req.
    ''' </summary>
    Private Function Can_load_ECM_Runtime_History()

        Form1.ToolStripStatusLabel2.Text = ml_string(493, "Loading Runtime History")
        Form1.Update()

        ' The counters are zeroed before the request. If the reply is too short to parse, the form
        ' shows 0 instead of values left over from an earlier read.
        Form1.Data_Runtime_Normal = 0
        Form1.Data_Runtime_Learning = 0
        Form1.Data_Runtime_Rental = 0
        Form1.Data_Runtime_Limp = 0

        Dim val_temp As Integer
        Dim Result As Boolean
        Dim sTemp As String

        ' The parsing below never changes Result, so the function can return True while all four
        ' counters are still zero.
        Result = Packet_Req("F4D1", 39)

        ' Each record reads 6 + 2 + 2 = 10 characters, so four records consume 40. This check
        ' demands at least 40 waiting before any record is read, so parsing is all or nothing.
        If real_time_bytes_waiting() > 39 Then

            sTemp = MPI_Get(6, True) 'adapter
            ' Under Option Strict Off, the string "&h" plus two hex digits is converted implicitly
            ' to an Integer. For example, "1F" becomes "&h1F", which is 31, so each counter lies
            ' between 0 and 255. Non-hex characters would throw a conversion error here.
            val_temp = "&h" & MPI_Get(2, True)  'first hex byte to int using vb
            ' The checksum is read only to move past it and is never compared. Skipping this read
            ' would shift every later record by two characters.
            sTemp = MPI_Get(2, True) ' checksum
            Form1.Data_Runtime_Normal = val_temp

            ' The second record is always taken as Learning. Reordering these blocks would put
            ' counts into the wrong fields, because the reply gives no label for each record.
            sTemp = MPI_Get(6, True) 'adapter
            val_temp = "&h" & MPI_Get(2, True)  'first hex byte to int using vb
            sTemp = MPI_Get(2, True) ' checksum
            Form1.Data_Runtime_Learning = val_temp

            sTemp = MPI_Get(6, True) 'adapter
            val_temp = "&h" & MPI_Get(2, True)  'first hex byte to int using vb
            sTemp = MPI_Get(2, True) ' checksum
            Form1.Data_Runtime_Rental = val_temp

            sTemp = MPI_Get(6, True) 'adapter
            val_temp = "&h" & MPI_Get(2, True)  'first hex byte to int using vb
            sTemp = MPI_Get(2, True) ' checksum
            ' Limp is the fourth and last record. Anything beyond the 40 characters consumed stays
            ' in the buffer until the next CAN_Caller clears it.
            Form1.Data_Runtime_Limp = val_temp

        End If

        Return Result


    End Function


End Class
