Option Strict Off
Option Explicit On

' The DI and RFI module data that BRP_Populate_Display shows by application code (MPEM(249)):
' read on the DESS/DI bus right after the image, one F2 request per block (README).
Partial Public Class Form1

    Private Sub BRP_Read_DI_RFI()
        If MPEM(249) = &H12 Then
            ' The fault list depends on the DI type, known only now: 33 rows for type 2, else 32.
            functions.init_DI_Fault_Grid()
            Dim status(If(di_mpem_type = 2, 32, 31)) As Integer
            BRP_Read_Block("F2 35", status)
            For i = 0 To status.Length - 1
                If status(i) <> 0 Then DI_Fault_DataGridView.Rows(i).Cells(1).Value = "Active"
            Next
            ' Raw min, max pairs in the order of Load_DI_MinMax's rows, which scales them.
            Dim m(13) As Integer
            BRP_Read_Block("F2 36", m)
            Data_Intake_KPA_Min = m(0) : Data_Intake_KPA_Max = m(1) : Data_Intake_Temp_Min = m(2) : Data_Intake_Temp_Max = m(3)
            Data_Exhaust_Temp_Min = m(4) : Data_Exhaust_Temp_Max = m(5) : Data_Engine_Temp_Min = m(6) : Data_Engine_Temp_Max = m(7)
            Data_Battery_Min = m(8) : Data_Battery_Max = m(9) : Data_PTO_TPS_Min = m(10) : Data_PTO_TPS_Max = m(11) : Data_MAG_TPS_Min = m(12) : Data_MAG_TPS_Max = m(13)
        ElseIf MPEM(249) = &HA Then
            BRP_Read_Block("F2 21", MPEM_RFI_ECU_Information)
            BRP_Read_Block("F2 22", MPEM_RFI_ECU_Faults, 1)
            BRP_Read_Block("F2 23", MPEM_RFI_ECU_TPS_Zero_position)
            Dim history = {MPEM_RFI_60Sec_History_1, MPEM_RFI_60Sec_History_2, MPEM_RFI_60Sec_History_3, MPEM_RFI_60Sec_History_4, MPEM_RFI_60Sec_History_5,
                           MPEM_RFI_60Sec_History_6, MPEM_RFI_60Sec_History_7, MPEM_RFI_60Sec_History_8, MPEM_RFI_60Sec_History_9, MPEM_RFI_60Sec_History_10}
            For n = 1 To 10
                BRP_Read_Block("F2 24 " & n.ToString("X2"), history(n - 1))
            Next
        End If
    End Sub

    ' One byte of the reply per element of data, from index first on, as the image is read.
    Private Sub BRP_Read_Block(ByVal request As String, ByVal data() As Integer, Optional ByVal first As Integer = 0)
        Trace.WriteLine("Reading " & request)
        MPI_Send(request, False)
        For i = first To data.Length - 1
            data(i) = Val("&h" & MPI_Get(1, True))
        Next
    End Sub

End Class
