Partial Public Class CAN_Functions_class

    ' Each writer sends back what its reader loads, in the reader's byte order.

    Private Function Hex2(ByVal value As Integer) As String
        Return Right("0" & Hex(value), 2)
    End Function

    ' Bit n = flag n, as the readers decode them.
    Private Function Bits_Hex(ByVal flags() As Boolean) As String
        Dim b As Integer = 0
        For i = 0 To 7
            If flags(i) Then b = b Or (1 << i)
        Next
        Return Hex2(b)
    End Function

    ' The five FDF4 variant bytes.
    Public Sub CAN_Write_ECU_options()
        MPI_Send("F8 0A" & Bits_Hex(Form1.VCB1) & Bits_Hex(Form1.VCB2) & Bits_Hex(Form1.VCB3) & Bits_Hex(Form1.VCB4) & Bits_Hex(Form1.VCB5), False)
    End Sub

    ' The four E1 25 variant bytes.
    Public Sub CAN_Write_ETEC_options()
        MPI_Send("E1 26" & Hex2(Form1.ETEC_Variant_Bits(0)) & Hex2(Form1.ETEC_Variant_Bits(1)) & Hex2(Form1.ETEC_Variant_Bits(2)) & Hex2(Form1.ETEC_Variant_Bits(3)), False)
    End Sub

    ' The whole key area, MPEM(1..56): 8 keys of type + 6-byte id.
    Public Sub CAN_Write_Keys()
        MPI_Send(If(CAN_DCB_Options.Has_Installed("ETEC"), "E1 28", "F8 0B") & Form1.get_hex_n_ascii_MPEM(1, 56), False)
    End Sub

    ' The FA09 option byte.
    Public Sub CAN_Write_MPEM_Options()
        MPI_Send("FA 19" & Bits_Hex({Form1.CAN_MPEM_Has_Speed, Form1.CAN_MPEM_Has_Lake_Temp, Form1.CAN_MPEM_Has_Compass, Form1.CAN_MPEM_Has_Exterior_Temp, Form1.CAN_MPEM_Has_VTS, Form1.CAN_MPEM_Has_Bilge_Pump, Form1.CAN_MPEM_Has_Depth_Sounder, Form1.CAN_MPEM_Has_SpareOutput}), False)
    End Sub

    ' The cluster settings, each the value its FBxx reader maps to the combo box entry.
    Public Sub CAN_Write_Cluster_Language_Setting()
        MPI_Send("FB 26" & Hex2(Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex), False)
    End Sub

    Public Sub CAN_Write_Cluster_Units_Setting()
        MPI_Send("FB 32" & Hex2(1 - Form1.ComboBox_CAN_Cluster_Units.SelectedIndex), False)
    End Sub

    Public Sub CAN_Write_Cluster_Compass_Pitch_Setting()
        MPI_Send("FB 25" & If(Form1.ComboBox_CAN_Cluster_Compass_Pitch.SelectedIndex = 1, "33", "29"), False)
    End Sub

    Public Sub CAN_Write_MPEM_Cluster_Model_Year_Setting()
        MPI_Send("FB 30" & Hex2(Form1.ComboBox_CAN_Cluster_Model_Year.SelectedIndex), False)
    End Sub

End Class
