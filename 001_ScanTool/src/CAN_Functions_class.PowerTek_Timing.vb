' Requests the PowerTek timing reply, parses one field of it as hex and stores it on Form1 as hex
' text.
Imports System.IO.Ports
Imports System.DateTime
Imports System.Convert
Imports System.Data.DataTable
Imports System.Math
Imports System.Globalization.CultureInfo

Partial Public Class CAN_Functions_class

    Private Function CAN_load_PowerTek_Timing()
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(960, "Loading Timing")
        Form1.Update()
        Dim timing_byte As Integer
        Dim b As Boolean
        Dim e As String
        b = Packet_Req("E120", 9)
        If real_time_bytes_waiting() > 9 Then
            e = MPI_Get(7, True)

            ' Prefixing "&h" makes the implicit Integer conversion parse hex, so "1A" becomes 26.
            timing_byte = "&h" & MPI_Get(1, True)
            e = MPI_Get(2, True)

            Form1.Timing_Offset = Hex(timing_byte).ToString()
            Trace.WriteLine("Timing offset read was: " + timing_byte.ToString)
            Trace.Flush()
        End If
        ' Returns the request result even if too few bytes arrived and the offset was left
        ' unchanged.
        Return b
    End Function
End Class
