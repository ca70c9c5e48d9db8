Imports System.IO
Imports System.Net

Partial Public Class Evdarel_Functions_Class

    ' True when the read-back image is the one written; every differing byte is traced.
    Function mpem_compare() As Boolean
        mpem_compare = True
        For i = 1 To 256
            If Form1.MPEM(i) <> Form1.MPEM_Verify(i) Then
                Trace.WriteLine("MPEM(" & i & ") written " & Form1.MPEM(i) & " read back " & Form1.MPEM_Verify(i))
                mpem_compare = False
            End If
        Next
    End Function

    ' Blanks the vehicle fields that populate_display fills again from the image.
    Sub clear_display()
        Form1.MPEM_Vin.Text = ""
        Form1.MPEM_Engine.Text = ""
        Form1.MPEM_Customer.Text = ""
        Form1.MPEM_Purchase_Date.Text = ""
        Form1.MPEM_TotalHours.Text = ""
        Form1.MPEM_TotalMin.Text = ""
        Form1.MPEM_AppCode.Text = ""
        Form1.Update()
    End Sub

    ' F1 98 leaves the interface's boot state, so the flash it holds runs.
    Sub start_evdarel_flash()
        Trace.WriteLine("Starting Flash")
        MPI_Send("F1 98", False)
    End Sub

    ' Reports the licence figures (credits, used VINs, level) for this interface to the licence host.
    Sub Set_Current_info()
        Trace.WriteLine("Sending current info")
        Try
            Dim theRequest As WebRequest = HttpWebRequest.Create("http://licensing.example/current_info.php?serial=" + Form1.chip_ID + "&a=" + Form1.web_a + "&u=" + Form1.web_u + "&l=" + Form1.web_l)
            theRequest.Credentials = CredentialCache.DefaultCredentials
            Using theResponse As WebResponse = theRequest.GetResponse, theResponseReader As New StreamReader(theResponse.GetResponseStream)
                Trace.WriteLine("Current info answer: " & theResponseReader.ReadToEnd.Trim)
            End Using
        Catch
            Trace.WriteLine("Unable to connect to www.licensing.example")
        End Try
    End Sub

    ' Key k (0 to 7) is MPEM(7k+1) = type and MPEM(7k+2..7k+7) = key id (CAN_Functions_class.ECM_Records_Keys_and_MinMax.vb);
    ' the rows are the eight of Init_Key_Grid.
    Sub Load_Keys()
        Dim key_type() As String = {"", "Normal", "Learning", "Rental"}
        For k = 0 To 7
            Dim id As String = ""
            For i = 2 To 7
                id &= Right("0" & Hex(Form1.MPEM(7 * k + i)), 2)
            Next
            Dim t As Integer = Form1.MPEM(7 * k + 1)
            Form1.DataGridView_Keys.Rows(k).Cells(1).Value = If(t < 4, key_type(t), Hex(t))
            Form1.DataGridView_Keys.Rows(k).Cells(2).Value = If(t = 0, "", id)
        Next
    End Sub

End Class
