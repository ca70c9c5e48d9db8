' Reads a set of identification fields from the cluster and shows them on Form1. Each method posts
' a status-bar message, sends a request code to Packet_Req with an expected reply length, and
' checks real_time_bytes_waiting against that length. It then takes the reply apart with a fixed
' sequence of MPI_Get calls: a leading header, hex-coded data bytes, and status groups between
' them. Data is shown in a Form1 text box, except the language value, which is stored as a number.
' Each method returns True on a short reply, a True result from Packet_Req, or a checked group
' made only of F; otherwise it returns False.
Imports Telerik.Reporting

Partial Public Class CAN_Functions_class

    ''' <summary>
    ''' With no As clause, this function returns Object, so callers receive a boxed Boolean, where
    ''' True means the read did not complete normally.
    ''' </summary>
    Private Function CAN_load_Cluster_Serial_Number()
        ' Update forces an immediate repaint, so the status text is visible before Packet_Req
        ' blocks this thread.
        Form1.ToolStripStatusLabel2.Text = ml_string(526, "Loading Cluster Serial Number")
        Form1.Update()
        Dim timedout As Integer
        Dim datatimeoutflag As Boolean = False
        Dim hexstr As String
        Dim data1 As String = ""
        Dim data2 As String = ""
        Dim data3 As String = ""
        Dim data4 As String = ""
        Dim data5 As String = ""
        Dim data6 As String = ""
        Dim data7 As String = ""
        Dim data8 As String = ""
        Dim data9 As String = ""
        Dim data10 As String = ""
        Dim data11 As String = ""
        Dim data12 As String = ""
        ' Packet_Req's result is kept and tested below: False means the reply may be parsed, and
        ' True leads to the out-of-order branch.
        datatimeoutflag = Packet_Req("FB03", 29)
        timedout = real_time_bytes_waiting()
        ' The MPI_Get counts below add up to 7+3+4+6+4+3+3 = 30, so more than 29 waiting is
        ' exactly enough for the whole reply.
        If timedout > 29 Then
            If datatimeoutflag = False Then

                ' The leading 7 are read only to move past them, and are overwritten at once, so
                ' the character reads below start at the first data byte.
                hexstr = MPI_Get(7, True) 'get 'request received message'

                ' Each byte arrives as hex text and is turned into one character; for example,
                ' "41" becomes Val("&h41") = 65, which is Chr(65) = "A".
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data1 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data2 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data3 = hexstr
                ' This status group is discarded, but it still has to be read so the next six
                ' reads land on data bytes and not status.
                hexstr = MPI_Get(4, True) 'get status

                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data4 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data5 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data6 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data7 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data8 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data9 = hexstr
                hexstr = MPI_Get(4, True) 'get status

                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data10 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data11 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data12 = hexstr
                hexstr = MPI_Get(3, True) 'get status

                ' The three data runs (3+6+3) join into a 12-character serial, shown even when the
                ' trailing status check below then returns True.
                Form1.TextBox_Cluster_Serial_Number.Text = data1 & data2 & data3 & data4 & data5 & data6 & data7 & data8 & data9 & data10 & data11 & data12

                ' Trim("F"c) removes only uppercase F, so "FFF" and an empty string both give ""
                ' and return True, while "00F" leaves "00" and falls through to the completion
                ' trace.
                If hexstr.Trim("F"c) = "" Then
                    Return True
                End If

            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            ' A short reply skips all parsing and leaves the text box unchanged; the count is read
            ' again here only for the log line.
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If


        Trace.WriteLine("Data Read Complete - " & "Loading Cluster Serial Number")
        Trace.Flush()

        ' The flag is always False at this point, because both the True case and every failure
        ' returned earlier.
        Return datatimeoutflag
    End Function
    ''' <summary>
    ''' Same reply layout as the serial number, 7+3+4+6+4+6 = 30 in total, but the third run is six
    ''' characters and no trailing status group is read.
    ''' </summary>
    Private Function Can_load_Cluster_BRP_Calibration_Number()
        Form1.ToolStripStatusLabel2.Text = ml_string(527, "Loading Cluster BRP Calibration Number")
        Form1.Update()
        Dim timedout As Integer
        Dim datatimeoutflag As Boolean = False
        Dim hexstr As String
        Dim data1 As String = ""
        Dim data2 As String = ""
        Dim data3 As String = ""
        Dim data4 As String = ""
        Dim data5 As String = ""
        Dim data6 As String = ""
        Dim data7 As String = ""
        Dim data8 As String = ""
        Dim data9 As String = ""
        Dim data10 As String = ""
        Dim data11 As String = ""
        Dim data12 As String = ""
        Dim data13 As String = ""
        Dim data14 As String = ""
        Dim data15 As String = ""
        Dim statusstr As String = ""
        datatimeoutflag = Packet_Req("FB08", 29)
        timedout = real_time_bytes_waiting()
        If timedout > 29 Then
            If datatimeoutflag = False Then

                hexstr = MPI_Get(7, True) 'get 'request received message'

                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data1 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data2 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data3 = hexstr
                hexstr = MPI_Get(4, True) 'get status

                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data4 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data5 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data6 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data7 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data8 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data9 = hexstr
                ' Unlike the first status group, this one is kept and is the group tested after
                ' the text box is filled.
                statusstr = MPI_Get(4, True) 'get status

                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data10 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data11 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data12 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data13 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data14 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data15 = hexstr
                ' Fifteen characters (3+6+6) are joined for the calibration number.
                Form1.TextBox_Cluster_BRP_Calibration_Number.Text = data1 & data2 & data3 & data4 & data5 & data6 & data7 & data8 & data9 & data10 & data11 & data12 & data13 & data14 & data15

                If statusstr.Trim("F"c) = "" Then
                    Return True
                End If
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If


        Trace.WriteLine("Data Read Complete - " & "Loading Cluster BRP Calibration Number")
        Trace.Flush()

        Return datatimeoutflag
    End Function
    ''' <summary>
    ''' Expects a shorter reply: 7+3+4+6 = 20 in total, which is why the threshold is 19 rather than
    ''' 29.
    ''' </summary>
    Private Function Can_load_Cluster_Supplier_Software_Number()
        Form1.ToolStripStatusLabel2.Text = ml_string(528, "Loading Cluster Supplier Software Number")
        Form1.Update()
        Dim timedout As Integer
        Dim datatimeoutflag As Boolean = False
        Dim hexstr As String
        Dim data1 As String = ""
        Dim data2 As String = ""
        Dim data3 As String = ""
        Dim data4 As String = ""
        Dim data5 As String = ""
        Dim data6 As String = ""
        Dim data7 As String = ""
        Dim data8 As String = ""
        Dim data9 As String = ""
        Dim statusstr As String = ""
        datatimeoutflag = Packet_Req("FB06", 19)
        timedout = real_time_bytes_waiting()
        If timedout > 19 Then
            If datatimeoutflag = False Then

                hexstr = MPI_Get(7, True) 'get 'request received message'

                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data1 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data2 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data3 = hexstr
                ' This method checks the status group between the first and second data runs,
                ' because nothing follows the last run.
                statusstr = MPI_Get(4, True) 'get status

                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data4 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data5 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data6 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data7 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data8 = hexstr
                hexstr = Chr(Val("&h" & MPI_Get(1, True)))
                data9 = hexstr

                ' Nine characters (3+6) form the software number.
                Form1.TextBox_Cluster_Supplier_Software_Number.Text = data1 & data2 & data3 & data4 & data5 & data6 & data7 & data8 & data9

                If statusstr.Trim("F"c) = "" Then
                    Return True
                End If
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If


        Trace.WriteLine("Data Read Complete - " & "Loading Cluster Supplier Software Number")
        Trace.Flush()

        Return datatimeoutflag
    End Function
    ''' <summary>
    ''' Same 20-item size as the supplier number, but most fields are kept as raw hex text instead
    ''' of being converted to characters.
    ''' </summary>
    Private Function Can_load_Cluster_Code_Modification_Fingerprint()
        Form1.ToolStripStatusLabel2.Text = ml_string(529, "Loading Cluster Code Modification Fingerprint")
        Form1.Update()
        Dim timedout As Integer
        Dim datatimeoutflag As Boolean = False
        Dim hexstr As String
        Dim data1 As String = ""
        Dim data2 As String = ""
        Dim data3 As String = ""
        Dim data4 As String = ""
        Dim data5 As String = ""
        Dim data6 As String = ""

        datatimeoutflag = Packet_Req("FB07", 19)
        timedout = real_time_bytes_waiting()
        If timedout > 19 Then
            If datatimeoutflag = False Then

                hexstr = MPI_Get(7, True) 'get 'request received message'

                ' These three are not run through Chr, so their hex text appears as-is in the
                ' output.
                data1 = MPI_Get(1, True)
                data2 = MPI_Get(1, True)
                data3 = MPI_Get(1, True)

                hexstr = MPI_Get(4, True) 'get status

                ' Only this field is converted to a character; the two fields after it stay as hex
                ' text.
                data4 = Chr(Val("&h" & MPI_Get(1, True)))
                data5 = MPI_Get(1, True)
                data6 = MPI_Get(1, True)
                hexstr = MPI_Get(3, True) 'get status
                ' For example, the raw values "12","05","17", then "41" (converted to "A"), then
                ' "00" and "03" give "12/05/17 A0003".
                Form1.TextBox_Cluster_Code_Modification_Fingerprint.Text = data1 & "/" & data2 & "/" & data3 & " " & data4 & data5 & data6

                If hexstr.Trim("F"c) = "" Then
                    Return True
                End If
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If


        ' The completion message repeats the supplier-software wording, so it does not identify
        ' this read in the trace.
        Trace.WriteLine("Data Read Complete - " & "Loading Cluster Supplier Software Number")
        Trace.Flush()

        Return datatimeoutflag
    End Function
    ''' <summary>
    ''' The reply is a 7-item header plus three raw hex fields, 10 in all, checked against a
    ''' threshold of 9.
    ''' </summary>
    Private Function Can_load_Cluster_Delivery_Date()
        Form1.ToolStripStatusLabel2.Text = ml_string(530, "Loading Cluster Delivery Date")
        Form1.Update()
        Dim timedout As Integer
        Dim datatimeoutflag As Boolean = False
        Dim hexstr As String
        Dim data1 As String = ""
        Dim data2 As String = ""
        Dim data3 As String = ""

        datatimeoutflag = Packet_Req("FB18", 9)
        timedout = real_time_bytes_waiting()
        If timedout > 9 Then
            If datatimeoutflag = False Then

                ' No separate status group follows, so the F-check below is made against this
                ' header.
                hexstr = MPI_Get(7, True) 'get 'request received message'

                data1 = MPI_Get(1, True)
                data2 = MPI_Get(1, True)
                data3 = MPI_Get(1, True)

                ' The three hex fields are placed after a fixed "20"; for example, "21","03","15"
                ' give "2021" followed by "0315", or "20210315".
                Form1.TextBox_Cluster_Delivery_Date.Text = "20" & data1 & data2 & data3

                If hexstr.Trim("F"c) = "" Then
                    Return True
                End If
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If


        Trace.WriteLine("Data Read Complete - " & "Loading Cluster Delivery Date")
        Trace.Flush()

        Return datatimeoutflag
    End Function
    ''' <summary>
    ''' The header here is 6 rather than 7, and the single data byte is kept as a number: 6+1+3 = 10
    ''' in total.
    ''' </summary>
    Private Function Can_load_Cluster_Language_Setting()
        Form1.ToolStripStatusLabel2.Text = ml_string(531, "Loading Cluster Language")
        Form1.Update()
        Dim timedout As Integer
        Dim datatimeoutflag As Boolean = False
        Dim hexstr As String
        Dim data1 As Integer

        datatimeoutflag = Packet_Req("FB16", 9)
        timedout = real_time_bytes_waiting()
        If timedout > 9 Then
            If datatimeoutflag = False Then

                hexstr = MPI_Get(6, True) 'get 'request received message'

                ' The value is parsed as hex into an Integer without Chr; for example, "0C" gives
                ' 12.
                data1 = Val("&h" & MPI_Get(1, True))

                hexstr = MPI_Get(3, True) 'get status
                ' The number is stored on Form1 instead of in a text box, and this happens before
                ' the status check, so it is set even when True is returned.
                Form1.Cluster_Language = data1
                If hexstr.Trim("F"c) = "" Then
                    Return True
                End If
            Else
                Trace.WriteLine("Bad Data read data out of order")
                Trace.Flush()
                Return True
            End If
        Else
            Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 40")
            Trace.Flush()
            Return True
        End If


        Trace.WriteLine("Data Read Complete - " & "Loading Cluster Language")
        Trace.Flush()

        Return datatimeoutflag
    End Function
End Class
