' Reads fault records from a module and three identification fields from a cluster by sending
' request strings and decoding the two-digit hex values that come back. Each reader clears the CAN
' and USB buffers, sends its request, busy-waits on a loop counter until enough bytes are waiting,
' then takes values at fixed offsets. The cluster readers share Packet_Req for that send-and-wait
' step. All results go into shared Form1 state: the fault table, faults_count, text boxes and the
' status label. Every reader returns False after a complete read and True otherwise.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.IO.Ports
Partial Public Class CAN_Functions_class

    ''' <summary>
    ''' Fills Form1.ECU_MPEM_Faults one row per fault, columns 0 to 2 from the list reply. For
    ''' request 0710 it then asks for extended data per fault and copies it into columns 3 to 42 of
    ''' the matching row. Returns result, which stays False on the normal path, or True if any
    ''' exception is caught.
    ''' </summary>
    Private Function Can_load_ECM_Faults_2_ETEC(ByVal pktid As String)
        Dim m, number_of_faults, k As Integer
        Dim t_mil As Integer = 0
        Dim mil_string As String
        Dim Flt As Integer
        Dim Datacheck As String
        Dim byte0 As Byte
        Dim jj, ii As Integer
        Dim index, i As Integer
        Dim done As Boolean
        Dim result As Boolean
        Dim ecu As String
        Dim tempstr As String
        Dim iii As Integer
        Dim tg, th As Integer
        Select Case pktid
            Case "0710"
                ecu = "ECU"

            Case Else
                ecu = "unkown"
        End Select
        Form1.ToolStripStatusLabel2.Text = ml_string(520, "Loading ") & "faults"
        Form1.Update()
        Try
            result = False
            done = False
            CAN_Buffer_Cleaner()
            USB_Buffer_Cleaner()

            ' Only 0710 sends a request and resets faults_count to 0. For any other pktid, rows
            ' are written from the current faults_count onward.
            If pktid = "0710" Then
                MPI_Send("E0FF071001", False)
                'This is the first packet of any fault code read
                Form1.faults_count = 0
            End If

            ' index starts at 0 here. The loop ends after 900000 passes or once more than 9 bytes
            ' are waiting. Parsing goes ahead either way.
            While done = False
                index += 1
                If index = 900000 Then
                    done = True
                    Trace.WriteLine("        Trigger was loop count - TIMEOUT")
                    Trace.Flush()
                End If
                If real_time_bytes_waiting() > 9 Then
                    done = True
                    Trace.WriteLine("        Trigger was enough bytes waiting")
                    Trace.Flush()
                End If

            End While

            Datacheck = MPI_Get(3, True)
            ' With Option Strict Off, a string such as "&h0A" converts implicitly to the Integer
            ' 10. That value picks how many further header values to discard.
            tg = "&h" & MPI_Get(1, True)

            'There must be logic here to tell if ther eis byte0 value in the string
            If tg = 3 Then
                Datacheck = MPI_Get(9, True)
                th = Val("&h" & MPI_Get(1, True))
                If th = 5 Then
                    Datacheck = MPI_Get(1, True)
                Else
                    Datacheck = MPI_Get(1, True)
                    Datacheck = MPI_Get(1, True)
                End If
            ElseIf tg = 2 Then
                Datacheck = MPI_Get(1, True)
            ElseIf tg = 5 Then
                Datacheck = MPI_Get(1, True)
            ElseIf tg = 10 Then
                Datacheck = MPI_Get(1, True)
                Datacheck = MPI_Get(1, True)
            ElseIf tg = 16 Then
                Datacheck = MPI_Get(1, True)
                Datacheck = MPI_Get(1, True)
            Else
                Datacheck = MPI_Get(6, True)
            End If

            mil_string = MPI_Get(1, True).ToString
            ' The next hex value is the fault count, for example "03" gives 3.
            number_of_faults = Val("&h" & mil_string)
            Trace.WriteLine("Fault Count = " & number_of_faults)
            If number_of_faults > 0 Then
                Trace.WriteLine("First Fault")
                Trace.Flush()
                Flt += 1
                ' The first fault follows the count directly with no separator, unlike the later
                ' ones.
                Form1.ECU_MPEM_Faults(Form1.faults_count, 0) = MPI_Get_Byte()
                Form1.ECU_MPEM_Faults(Form1.faults_count, 1) = MPI_Get_Byte()

                byte0 = MPI_Get_Byte()
                Form1.ECU_MPEM_Faults(Form1.faults_count, 2) = byte0
                ' t_mil counts faults whose third value has both 0x20 and 0x40 set. For example,
                ' &H65 And &H60 = &H60 counts, but &H25 does not. t_mil later caps how many
                ' extended-data requests are sent.
                If ((byte0 And &H60) = &H60) Then
                    t_mil += 1
                End If

                If pktid = "0710" Then
                    Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 1
                End If
                Trace.WriteLine("Rest of Faults")
                Trace.Flush()
                ' k is also incremented inside the body, so each pass reads up to two faults. Only
                ' the first of the pair is preceded by 4 discarded values. Flt stops the second
                ' read once all faults are taken. Trace for 4 faults: k=2 reads rows 1 and 2, k=4
                ' reads row 3, and k=6 ends the loop.
                For k = 2 To number_of_faults
                    Flt = Flt + 1
                    Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                    Form1.Update()
                    Datacheck = MPI_Get(4, True).ToString
                    ' faults_count ends as the index of the last filled row, not a count. With 3
                    ' faults starting at 0, it ends at 2.
                    Form1.faults_count = Form1.faults_count + 1
                    For i = 0 To 2
                        'Version 16.2.91
                        If i = 2 Then
                            byte0 = MPI_Get_Byte()
                            Form1.ECU_MPEM_Faults(Form1.faults_count, i) = byte0
                            If ((byte0 And &H60) = &H60) Then
                                t_mil += 1
                            End If
                        Else
                            Form1.ECU_MPEM_Faults(Form1.faults_count, i) = MPI_Get_Byte()
                        End If
                    Next

                    If pktid = "0710" Then
                        Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 1
                    End If

                    k += 1
                    If Flt < number_of_faults Then
                        Flt += 1
                        Form1.faults_count = Form1.faults_count + 1

                        For iii = 0 To 2

                            byte0 = MPI_Get_Byte()
                            Form1.ECU_MPEM_Faults(Form1.faults_count, iii) = byte0
                            If iii = 2 And ((byte0 And &H60) = &H60) Then
                                t_mil += 1
                            End If
                        Next
                        If pktid = "0710" Then
                            Form1.ECU_MPEM_Faults(Form1.faults_count, 54) = 1
                        End If

                    Else
                        Trace.WriteLine("Did not read another because we have them all")
                    End If
                Next
                USB_Buffer_Cleaner()

                'Get the Feature Data
                Trace.WriteLine("Finished list of faults, getting fault data now")
                Trace.Flush()
                Form1.ToolStripStatusLabel2.Text = ml_string(522, "Getting Fault Data")
                Dim get_feature_data_count As Integer = number_of_faults
                If pktid = "0710" Then
                    Dim temp_fault_array_new(50) As Byte
                    done = False
                    ' In 250K mode at most 9 extended records are requested.
                    If Form1.mpem_type = "250K" And get_feature_data_count > 9 Then
                        Trace.WriteLine("Limiting fault details to first 9")
                        get_feature_data_count = 9
                    End If
                    ' Request index m is sent as two hex digits, for example m=10 gives "0A". No
                    ' requests go out when t_mil is 0.
                    For m = 0 To (Math.Min(t_mil, get_feature_data_count) - 1) Step 1
                        tempstr = Hex(m).ToString
                        If Len(tempstr) = 1 Then
                            tempstr = "0" & tempstr
                        End If
                        CAN_Buffer_Cleaner()
                        USB_Buffer_Cleaner()
                        MPI_Send("FEEA071001" & tempstr, False)
                        done = False
                        index = 0
                        ' This wait is shorter than the first one, capped at 15000 passes. It
                        ' needs more than 39 bytes waiting.
                        While done = False
                            index += 1
                            If index = 15000 Then
                                done = True
                                Trace.WriteLine("Timeout on reading extended data")
                                Trace.Flush()
                            End If
                            If real_time_bytes_waiting() > 39 Then
                                done = True
                                Trace.WriteLine("        Trigger was enough bytes waiting")
                                Trace.Flush()
                            End If
                        End While

                        ' If fewer than 40 bytes arrived, this request is skipped and no row is
                        ' updated.
                        If real_time_bytes_waiting() > 39 Then
                            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                            ' Only elements 1 to 40 are filled, so element 0 of
                            ' temp_fault_array_new is never set.
                            For iii = 1 To 40
                                temp_fault_array_new(iii) = Val("&h" & MPI_Get(1, True))
                            Next

                            Form1.ToolStripStatusLabel2.Text = Form1.ToolStripStatusLabel2.Text & " ."
                            Form1.Update()
                            ' The reply is matched to a stored fault by comparing its elements 8
                            ' and 9 with columns 0 and 1 of rows 0 to 39. Every matching row gets
                            ' a copy, placed in columns 3 to 42. Indexes outside the table's
                            ' bounds end in the Catch and return True.
                            For jj = 0 To 39
                                If Form1.ECU_MPEM_Faults(jj, 0) = temp_fault_array_new(8) Then
                                    If Form1.ECU_MPEM_Faults(jj, 1) = temp_fault_array_new(9) Then
                                        For ii = 1 To 40
                                            Form1.ECU_MPEM_Faults(jj, ii + 2) = temp_fault_array_new(ii)
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    Next
                End If

                Form1.ToolStripStatusLabel2.Text = ""
            Else
                ' With no faults, 0710 leaves faults_count at -1. That is consistent with it
                ' holding the last row index.
                Form1.faults_count = Form1.faults_count - 1
            End If
            Can_load_ECM_Faults_2_ETEC = result
        Catch ex As Exception
            Trace.WriteLine("Fault Loading ECM Code has had an error: " & ex.Message)

            Can_load_ECM_Faults_2_ETEC = True
        End Try
    End Function
    ''' <summary>
    ''' Returns False as soon as more than req_len bytes are waiting. Returns True if 800000 loop
    ''' passes go by first. The callers treat True as a failed read.
    ''' </summary>
    Public Function Packet_Req(ByRef req_str As String, ByRef req_len As Integer)
        ' Clearing both buffers first means only bytes answering this request count toward
        ' req_len.
        CAN_Buffer_Cleaner()
        USB_Buffer_Cleaner()
        Dim iters As Integer = 0
        Dim timeoutflag As Boolean = True
        Trace.WriteLine("Requesting Packet")
        Trace.Flush()
        MPI_Send(req_str, False)
        Dim done As Boolean = False
        While done = False
            iters += 1
            If iters = 800000 Then
                done = True
                Trace.WriteLine("Had " & real_time_bytes_waiting() & " but was waiting for " & req_len)
                Trace.WriteLine("        Trigger was loop count - TIMEOUT")
                Trace.Flush()
            End If
            If real_time_bytes_waiting() > req_len Then
                done = True
                Trace.WriteLine("        Trigger was enough bytes waiting")
                Trace.Flush()
                Return False
            End If
        End While
        Return True
    End Function

    Private Function CAN_load_Cluster_Diagnosis_Code_Bytes()
        Dim datacount As Integer
        Dim illegal_flag As Boolean = False
        Form1.ToolStripStatusLabel2.Text = ml_string(523, "Loading Cluster Diagnosis Code Bytes")
        Form1.Update()
        ' The reply layout is 46 skipped values, 4 data values and a 10-value trailer. That totals
        ' 60, which is why datacount must exceed 59.
        illegal_flag = CBool(Packet_Req("FB01", (40 + 19)))
        datacount = real_time_bytes_waiting()
        ' These loaders return False only after a complete read. Too few bytes, a timeout, or a
        ' trailer made only of FF bytes all give True.
        If datacount > 59 Then
            If illegal_flag = False Then


                Dim Datacheck As String
                Dim gooddata As String
                gooddata = MPI_Get(46, True)
                Datacheck = MPI_Get(4, True).ToString
                gooddata = MPI_Get(10, True)
                ' The four values are kept as the raw hex string. They are stored before the
                ' trailer check, so Form1 keeps them even when True is returned.
                Form1.CAN_Cluster_Diagnosis_Code_Bytes = Datacheck
                Form1.TextBox_Cluster_Diagnosis_Code_Bytes.Text = Datacheck
                Trace.WriteLine("Cluster Diagnosis Code Bytes = " & Datacheck)
                ' A trailer made only of "F" characters marks the read as failed.
                If (gooddata.Trim("F"c) = "") Then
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
        Trace.WriteLine("Data Read Complete - Loading Cluster Diagnosis Code Bytes")
        Trace.Flush()
        ' Reaching here means illegal_flag was False, so False is returned.
        Return illegal_flag
    End Function
    Private Function CAN_load_Cluster_BRP_Assembly_Number()
        Dim datacount As Integer
        Dim illegal_flag As Boolean = False
        Form1.ToolStripStatusLabel2.Text = ml_string(524, "Loading Cluster BRP Assembly Number")
        Form1.Update()
        ' The reply must hold more than 29 bytes. The layout is 7 skipped, 3 characters, 4
        ' skipped, 6 characters and a 10-value trailer, 30 in all.
        illegal_flag = CBool(Packet_Req("FB04", 29))
        datacount = real_time_bytes_waiting()
        If datacount > 29 Then
            If illegal_flag = False Then
                Dim gooddata As String
                Dim re1 As String
                Dim re2 As String
                Dim re3 As String
                Dim re4 As String
                Dim re5 As String
                Dim re6 As String
                Dim re7 As String
                Dim re8 As String
                Dim re9 As String
                gooddata = MPI_Get(7, True)
                ' Each hex value becomes one character through Chr, for example "41" gives "A".
                re1 = Chr(Val("&h" & MPI_Get(1, True)))
                re2 = Chr(Val("&h" & MPI_Get(1, True)))
                re3 = Chr(Val("&h" & MPI_Get(1, True)))
                gooddata = MPI_Get(4, True)
                re4 = Chr(Val("&h" & MPI_Get(1, True)))
                re5 = Chr(Val("&h" & MPI_Get(1, True)))
                re6 = Chr(Val("&h" & MPI_Get(1, True)))
                re7 = Chr(Val("&h" & MPI_Get(1, True)))
                re8 = Chr(Val("&h" & MPI_Get(1, True)))
                re9 = Chr(Val("&h" & MPI_Get(1, True)))
                gooddata = MPI_Get(10, True)
                ' The nine characters are shown before the trailer check, so they stay visible
                ' even when True is returned.
                Form1.TextBox_Cluster_BRP_Part_Number.Text = (re1 & re2 & re3 & re4 & re5 & re6 & re7 & re8 & re9)
                If (gooddata.Trim("F"c) = "") Then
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
        Trace.WriteLine("Data Read Complete - Loading Cluster BRP Assembly Number")
        Trace.Flush()
        Return illegal_flag
    End Function
    Private Function CAN_load_Cluster_Supplier_Part_Number()
        Dim datacount As Integer
        Dim illegal_flag As Boolean = False
        Form1.ToolStripStatusLabel2.Text = ml_string(525, "Loading Cluster Supplier Part Number")
        Form1.Update()
        ' This request only waits for more than 19 bytes. The values are taken with the same
        ' layout as the assembly number.
        illegal_flag = CBool(Packet_Req("FB05", 19))
        datacount = real_time_bytes_waiting()
        If datacount > 19 Then
            If illegal_flag = False Then
                Dim gooddata As String
                Dim re1 As String
                Dim re2 As String
                Dim re3 As String
                Dim re4 As String
                Dim re5 As String
                Dim re6 As String
                Dim re7 As String
                Dim re8 As String
                Dim re9 As String
                gooddata = MPI_Get(7, True)
                re1 = Chr(Val("&h" & MPI_Get(1, True)))
                re2 = Chr(Val("&h" & MPI_Get(1, True)))
                re3 = Chr(Val("&h" & MPI_Get(1, True)))
                gooddata = MPI_Get(4, True)
                re4 = Chr(Val("&h" & MPI_Get(1, True)))
                re5 = Chr(Val("&h" & MPI_Get(1, True)))
                re6 = Chr(Val("&h" & MPI_Get(1, True)))
                re7 = Chr(Val("&h" & MPI_Get(1, True)))
                re8 = Chr(Val("&h" & MPI_Get(1, True)))
                re9 = Chr(Val("&h" & MPI_Get(1, True)))
                ' As with the assembly number, the text box is filled before the trailer decides
                ' the return value.
                Form1.TextBox_Cluster_Supplier_Part_Number.Text = (re1 & re2 & re3 & re4 & re5 & re6 & re7 & re8 & re9)
                If (gooddata.Trim("F"c) = "") Then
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
        Trace.WriteLine("Data Read Complete - Loading Cluster Supplier Part Number")
        Trace.Flush()
        ' Only reached when Packet_Req did not time out and the trailer was not all "F", so this
        ' returns False.
        Return illegal_flag
    End Function



End Class
