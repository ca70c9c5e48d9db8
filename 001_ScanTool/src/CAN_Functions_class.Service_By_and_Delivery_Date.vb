' Reads service and delivery-date records from the engine controller and stores them into
' Form1.MPEM slots. Each reader shows a status-bar message, sends one request through Packet_Req,
' checks real_time_bytes_waiting, then pulls fields in a fixed order with MPI_Get, so reads must
' match the reply layout. A reply that is all FF counts as empty. Each reader returns True for an
' empty record, a short reply or a failed request, and otherwise returns the request's error
' status.
#Region "Imports"

Imports System
Imports System.Data.OleDb
Imports System.IO.Ports

Imports System.Math

#End Region

Partial Public Class CAN_Functions_class

#Region "Newer Stuff"

    ''' <summary>
    ''' Fills MPEM(243) to MPEM(247) from the reply to request F4CF.
    ''' </summary>
    Private Function Can_load_ECM_last_service_by(ByVal retry_count As Integer)
        Form1.ToolStripStatusLabel2.Text = ml_string(517, "Loading ECM Last Service By")
        Form1.Update()

        Const packet_len As Integer = 19 ' Total of 17 bytes to read
        Dim real_timer As Integer
        Dim year_high As String
        Dim year_low As String
        Dim month As String
        Dim day As String
        Dim id_high As String
        Dim id_low As String

        Dim ecu_id As String
        Dim data As String

        Dim error_status As Boolean = False


        error_status = Packet_Req("F4CF", packet_len)
        real_timer = real_time_bytes_waiting()
        ' The reads below take 7+1+1+1+4+1+1+4 = 20 bytes, so more than 19 bytes must be waiting
        ' before any read starts.
        If real_timer > 19 Then
            If Not error_status Then
                ' MPI_Get returns hex text with two characters per byte, so the 7-byte field is
                ' compared against fourteen F characters. The data and ecu_id fields are still
                ' read so that later fields stay aligned.
                year_high = MPI_Get(7, True)
                year_low = MPI_Get(1, True)
                month = MPI_Get(1, True)
                day = MPI_Get(1, True)
                data = MPI_Get(4, True)
                id_high = MPI_Get(1, True)
                id_low = MPI_Get(1, True)
                ecu_id = MPI_Get(4, True)

                ' A field of all FF is taken as an unwritten record, so MPEM is left untouched.
                If year_high = "FFFFFFFFFFFFFF" Then
                    Return True
                Else
                    ' Val with the "&h" prefix parses the hex text as a number; for example "0C"
                    ' becomes 12.
                    Form1.MPEM(243) = Val("&h" & year_low)
                    Form1.MPEM(244) = Val("&h" & month)
                    Form1.MPEM(245) = Val("&h" & day)
                    Form1.MPEM(246) = Val("&h" & id_high)
                    Form1.MPEM(247) = Val("&h" & id_low)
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

        Trace.WriteLine("Data Read Complete - Loading ECM Owner")
        Trace.Flush()

        ' This point is reached only after the request succeeded, so the value is False.
        Return error_status

    End Function
    ''' <summary>
    ''' Updates only the status text and reports success, so no reply is read and MPEM keeps its
    ''' previous values.
    ''' </summary>
    Private Function Can_load_ECM_last_service_by_ETEC(ByVal retry_count As Integer)
        Form1.ToolStripStatusLabel2.Text = ml_string(517, "Loading ECM Last Service By")
        Form1.Update()

        Return False

    End Function

    ''' <summary>
    ''' Fills MPEM(215) to MPEM(220) from the reply to a request built around the current ECU id.
    ''' </summary>
    Private Function Can_load_ECM_delivery_date(ByVal retry_count As Integer)
        Form1.ToolStripStatusLabel2.Text = ml_string(519, "Loading ECM Delivery Date")
        Form1.Update()

        Const packet_len As Integer = 9 ' Total of 8 bytes to read
        Dim real_timer As Integer
        Dim year_high As String
        Dim year_low As String
        Dim month As String

        Dim ecu_id As String

        Dim error_status As Boolean = False


        ' Form1.SEADOO_ECU_ID is placed between the command prefix and the fixed tail, so it must
        ' already be set before this call.
        error_status = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102211800000000", packet_len)
        Dim total_bytes As Integer = 0 ' needed to make sure that we stripped of the smartcrc byte
        real_timer = real_time_bytes_waiting()
        ' The reads take 6+1+1+1 = 9 bytes, so at least 10 bytes must be waiting.
        If real_timer > 9 Then
            If Not error_status Then
                ecu_id = MPI_Get(6, True)


                If ecu_id = "FFFFFFFFFFFF" Then
                    Return True
                Else
                    year_high = MPI_Get(1, True)
                    year_low = MPI_Get(1, True)
                    month = MPI_Get(1, True)

                    ' The ASCII code of each hex character is stored, not the byte's numeric
                    ' value. For example, a year_high of "1A" stores 49 in MPEM(215) and 65 in
                    ' MPEM(216).
                    Form1.MPEM(215) = Asc(year_high.Substring(0, 1))
                    Form1.MPEM(216) = Asc(year_high.Substring(1, 1))

                    Form1.MPEM(217) = Asc(year_low.Substring(0, 1))
                    Form1.MPEM(218) = Asc(year_low.Substring(1, 1))

                    Form1.MPEM(219) = Asc(month.Substring(0, 1))
                    Form1.MPEM(220) = Asc(month.Substring(1, 1))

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

        Trace.WriteLine("Data Read Complete - ECM Delivery Date")
        Trace.Flush()

        Return error_status

    End Function

    ''' <summary>
    ''' Follows the same path and stores into the same MPEM slots as Can_load_ECM_delivery_date, but
    ''' sends a fixed request.
    ''' </summary>
    Private Function Can_load_ECM_delivery_date_ETEC(ByVal retry_count As Integer)
        Form1.ToolStripStatusLabel2.Text = ml_string(519, "Loading ECM Delivery Date")
        Form1.Update()

        Const packet_len As Integer = 9 ' Total of 8 bytes to read
        Dim real_timer As Integer
        Dim year_high As String
        Dim year_low As String
        Dim month As String

        Dim ecu_id As String

        Dim error_status As Boolean = False


        ' Request E065 carries no ECU id, so SEADOO_ECU_ID is not needed here.
        error_status = Packet_Req("E065", packet_len)
        Dim total_bytes As Integer = 0 ' needed to make sure that we stripped of the smartcrc byte
        real_timer = real_time_bytes_waiting()
        If real_timer > 9 Then
            If Not error_status Then
                ecu_id = MPI_Get(6, True)


                If ecu_id = "FFFFFFFFFFFF" Then
                    Return True
                Else
                    year_high = MPI_Get(1, True)
                    year_low = MPI_Get(1, True)
                    month = MPI_Get(1, True)

                    Form1.MPEM(215) = Asc(year_high.Substring(0, 1))
                    Form1.MPEM(216) = Asc(year_high.Substring(1, 1))

                    Form1.MPEM(217) = Asc(year_low.Substring(0, 1))
                    Form1.MPEM(218) = Asc(year_low.Substring(1, 1))

                    Form1.MPEM(219) = Asc(month.Substring(0, 1))
                    Form1.MPEM(220) = Asc(month.Substring(1, 1))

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

        Trace.WriteLine("Data Read Complete - ECM Delivery Date")
        Trace.Flush()

        Return error_status

    End Function


#End Region

End Class
