Partial Public Class CAN_Functions_class

#Region " ECM identification "

    ' The ECM records have the layout of the cluster's FB05 / FB02 / FB07 replies: [7] 3 [4] 6.
    ' Returns the 9 data bytes as hex text, or "" when the reply is short or all FF.
    Private Function Read_ECM_Record(ByVal req As String, ByVal status As String) As String
        Form1.ToolStripStatusLabel2.Text = status
        Form1.Update()
        Dim error_flag As Boolean = Packet_Req(req, 19)
        If real_time_bytes_waiting() > 19 And error_flag = False Then
            Dim header As String = MPI_Get(7, True)
            Dim data As String = MPI_Get(3, True)
            Dim gap As String = MPI_Get(4, True)
            data &= MPI_Get(6, True)
            If header <> "FFFFFFFFFFFFFF" Then
                Trace.WriteLine("Data Read Complete - " & status & " " & data)
                Trace.Flush()
                Return data
            End If
        End If
        Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 20")
        Trace.Flush()
        Return ""
    End Function

    ' 9 characters, like the cluster supplier part number.
    Private Function CAN_load_ECM_HardwareNum(ByVal retry_count As Integer)
        Dim data As String = Read_ECM_Record("F4C1", "Loading ECM Hardware Number")
        If data = "" Then Return True
        Form1.TextBox_ECM_Hardware_Number.Text = ""
        For i = 0 To 16 Step 2
            Form1.TextBox_ECM_Hardware_Number.Text &= Chr(Val("&h" & data.Substring(i, 2)))
        Next
        Return False
    End Function

    ' 10 hex digits, like the cluster security encoding it is compared with and that Marry_Cluster sends.
    Private Function CAN_load_ECM_Module_Comp_Ident(ByVal retry_count As Integer)
        Dim data As String = Read_ECM_Record("F4C2", "Loading ECM Module Compatibility Identification")
        If data = "" Then Return True
        Form1.TextBox_Module_Compatibility_Identification.Text = data.Substring(0, 10)
        Return False
    End Function

    ' "d1/d2/d3 cd5d6", like the cluster code modification fingerprint.
    Private Function CAN_load_ECM_Fingerprint(ByVal retry_count As Integer)
        Dim data As String = Read_ECM_Record("F4C5", "Loading ECM Fingerprint")
        If data = "" Then Return True
        Form1.TextBox_ECM_Fingerprint.Text = data.Substring(0, 2) & "/" & data.Substring(2, 2) & "/" & data.Substring(4, 2) & " " & Chr(Val("&h" & data.Substring(6, 2))) & data.Substring(8, 4)
        Return False
    End Function

#End Region

#Region " Keys "

    ' Keys are kept in the image like the other CAN items: 7 bytes per key from MPEM(1), key k
    ' (0 to 7) at MPEM(7k+1) = type (0 none, 1 Normal, 2 Learning, 3 Rental) and MPEM(7k+2..7k+7)
    ' = key id. Load_Keys shows them and CAN_Write_Keys writes them back.
    Dim Key_Count As Integer

    ' [6] n [3]. The key area is cleared so only the keys read next are shown.
    Private Function Read_Key_Count(ByVal req As String)
        Form1.ToolStripStatusLabel2.Text = "Loading Key Count"
        Form1.Update()
        Key_Count = 0
        For i = 1 To 56
            Form1.MPEM(i) = 0
        Next
        Dim error_flag As Boolean = Packet_Req(req, 9)
        If real_time_bytes_waiting() > 9 And error_flag = False Then
            Dim header As String = MPI_Get(6, True)
            Key_Count = Math.Min(Val("&h" & MPI_Get(1, True)), 8)
            header = MPI_Get(3, True)
            Trace.WriteLine("Key Count = " & Key_Count)
            Return False
        End If
        Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 10")
        Trace.Flush()
        Return True
    End Function

    ' <req> <index> per key: [7] type id1 id2 [4] id3 id4 id5 id6 [2].
    Private Function Read_Keys(ByVal req As String)
        Form1.ToolStripStatusLabel2.Text = "Loading Keys"
        Form1.Update()
        For k = 0 To Key_Count - 1
            If Packet_Req(req & Hex2(k), 19) OrElse real_time_bytes_waiting() < 20 Then
                Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 20")
                Trace.Flush()
                Return True
            End If
            Dim header As String = MPI_Get(7, True)
            For i = 1 To 3
                Form1.MPEM(7 * k + i) = Val("&h" & MPI_Get(1, True))
            Next
            header = MPI_Get(4, True)
            For i = 4 To 7
                Form1.MPEM(7 * k + i) = Val("&h" & MPI_Get(1, True))
            Next
            header = MPI_Get(2, True)
        Next
        Trace.WriteLine("Data Read Complete - Loading Keys")
        Return False
    End Function

    Private Function CAN_Load_Key_Count()
        Return Read_Key_Count("F4C7")
    End Function

    Private Function CAN_load_keys()
        Return Read_Keys("F4C8")
    End Function

    Private Function CAN_Load_Key_Count_etec()
        Return Read_Key_Count("E06A")
    End Function

    Private Function CAN_load_keys_etec()
        Return Read_Keys("E06B")
    End Function

#End Region

#Region " Min / max history "

    ' One raw byte, [6] v [3], like Intake_KPA_Min/Max; Load_CAN_MinMax scales it.
    Private Function Read_MinMax(ByVal req As String, ByVal status As String, ByRef value As Integer)
        Dim VB6_Bytes_Hex As String
        Form1.ToolStripStatusLabel2.Text = status
        Form1.Update()
        Dim ReturnCode As Boolean = Packet_Req(req, 9)
        If Real_Time_Bytes_Waiting() > 9 Then
            VB6_Bytes_Hex = MPI_Get(6, True)
            value = Val("&h" & MPI_Get(1, True))
            VB6_Bytes_Hex = MPI_Get(3, True)
        End If
        Return ReturnCode
    End Function

    Private Function Can_load_ECM_Intake_Temp_Min()
        Return Read_MinMax("F4D4", "Loading Intake Temp Min", Form1.Data_Intake_Temp_Min)
    End Function
    Private Function Can_load_ECM_Intake_Temp_Max()
        Return Read_MinMax("F4D5", "Loading Intake Temp Max", Form1.Data_Intake_Temp_Max)
    End Function
    Private Function Can_load_ECM_Exhaust_Temp_Min()
        Return Read_MinMax("F4D6", "Loading Exhaust Temp Min", Form1.Data_Exhaust_Temp_Min)
    End Function
    Private Function Can_load_ECM_Exhaust_Temp_Max()
        Return Read_MinMax("F4D7", "Loading Exhaust Temp Max", Form1.Data_Exhaust_Temp_Max)
    End Function
    Private Function Can_load_ECM_Engine_Temp_Min()
        Return Read_MinMax("F4D8", "Loading Engine Temp Min", Form1.Data_Engine_Temp_Min)
    End Function
    Private Function Can_load_ECM_Engine_Temp_Max()
        Return Read_MinMax("F4D9", "Loading Engine Temp Max", Form1.Data_Engine_Temp_Max)
    End Function
    Private Function Can_load_ECM_Battery_Min()
        Return Read_MinMax("F4DA", "Loading Battery Min", Form1.Data_Battery_Min)
    End Function
    Private Function Can_load_ECM_Battery_Max()
        Return Read_MinMax("F4DB", "Loading Battery Max", Form1.Data_Battery_Max)
    End Function

#End Region

End Class
