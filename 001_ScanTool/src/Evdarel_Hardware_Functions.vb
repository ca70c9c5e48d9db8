Imports FTD2XX_NET

' Byte transport to the Evdarel USB interface (FTDI D2XX). Commands and replies are hex text,
' two upper-case digits per byte. None of these throw when no interface is open.
Public Module Evdarel_Hardware_Functions
    ''' <summary>
    ''' Receive waits at most this long for a reply, so a module that answers more slowly than 20 ms
    ''' comes back short or empty.
    ''' </summary>
    Private Const READ_TIMEOUT_MS As Integer = 20
    ''' <summary>
    ''' One handle is shared by every function here: USB_Open opens it, USB_Close closes it, and all
    ''' the others check IsOpen first.
    ''' </summary>
    Private ReadOnly interfaceDevice As New FTDI

    Public Function USB_Open() As Boolean
        Dim n As UInt32
        If interfaceDevice.IsOpen Then Return True
        ' If the driver cannot count devices, or counts none, this returns False without trying to
        ' open anything.
        If interfaceDevice.GetNumberOfDevices(n) <> FTDI.FT_STATUS.FT_OK OrElse n = 0 Then Return False
        ' Only the first device is opened, even when several are attached.
        Return interfaceDevice.OpenByIndex(0) = FTDI.FT_STATUS.FT_OK
    End Function

    Public Function USB_Serial_Number() As String
        Dim s As String = ""
        If interfaceDevice.IsOpen Then interfaceDevice.GetSerialNumber(s)
        Return s
    End Function

    Public Function USB_Is_Connected() As Boolean
        Dim n As UInt32
        ' True only while the handle is open and the driver still reports at least one attached
        ' device.
        Return interfaceDevice.IsOpen AndAlso interfaceDevice.GetNumberOfDevices(n) = FTDI.FT_STATUS.FT_OK AndAlso n > 0
    End Function

    Public Sub USB_Close()
        If interfaceDevice.IsOpen Then interfaceDevice.Close()
    End Sub

    ' Whitespace is dropped, then digits are paired; a lone last digit is sent as 0X. flag is not needed.
    Public Sub MPI_Send(ByVal hex As String, ByVal flag As Boolean)
        If Not interfaceDevice.IsOpen OrElse hex Is Nothing Then Return
        Dim digits As New System.Text.StringBuilder
        For Each c As Char In hex
            If Not Char.IsWhiteSpace(c) Then digits.Append(c)
        Next
        ' Odd digit counts round up. For example, "F2 3" leaves "F23", so (3+1)\2 = 2 bytes: F2
        ' and 03.
        Dim data((digits.Length + 1) \ 2 - 1) As Byte
        For i As Integer = 0 To data.Length - 1
            If 2 * i + 1 < digits.Length Then
                ' Each character that is not a hex digit counts as 0, so "G1" is sent as 01.
                data(i) = CByte(Nibble(digits(2 * i)) * 16 + Nibble(digits(2 * i + 1)))
            Else
                data(i) = CByte(Nibble(digits(2 * i)))
            End If
        Next
        Dim written As UInt32
        interfaceDevice.Write(data, data.Length, written)
    End Sub

    ' Waits a short while for count bytes; on timeout returns the bytes that came (maybe "").
    Public Function MPI_Get(ByVal count As Integer, ByVal flag As Boolean) As String
        ' BitConverter writes "F2-01", and dropping the dashes gives "F201", the same text form
        ' MPI_Send reads.
        Return BitConverter.ToString(Receive(count)).Replace("-", "")
    End Function

    Public Function MPI_Get_Byte() As Byte
        Dim data As Byte() = Receive(1)
        ' A timeout with no byte also returns 0, so it looks the same as a received zero byte.
        Return If(data.Length = 1, data(0), CByte(0))
    End Function

    Public Function real_time_bytes_waiting() As Integer
        Dim n As UInt32
        If interfaceDevice.IsOpen AndAlso interfaceDevice.GetRxBytesAvailable(n) = FTDI.FT_STATUS.FT_OK Then Return CInt(n)
        Return 0
    End Function

    Public Sub USB_Buffer_Cleaner()
        If interfaceDevice.IsOpen Then interfaceDevice.Purge(FTDI.FT_PURGE.FT_PURGE_RX)
    End Sub

    Private Function Receive(ByVal count As Integer) As Byte()
        If count < 1 OrElse Not interfaceDevice.IsOpen Then Return New Byte() {}
        Dim watch As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        ' Sleeps about 1 ms per check until count bytes are queued or the timeout passes, then
        ' reads whatever is there.
        While real_time_bytes_waiting() < count AndAlso watch.ElapsedMilliseconds < READ_TIMEOUT_MS
            System.Threading.Thread.Sleep(1)
        End While
        Dim data(count - 1) As Byte, got As UInt32
        interfaceDevice.Read(data, CUInt(count), got)
        ' A short read shrinks the array to the bytes received; got = 0 gives ReDim data(-1), an
        ' empty array.
        ReDim Preserve data(CInt(got) - 1)
        Return data
    End Function

    Private Function Nibble(ByVal c As Char) As Integer
        ' IndexOf gives -1 for a character that is not a hex digit, and Max turns that into 0.
        Return Math.Max(0, "0123456789ABCDEF".IndexOf(Char.ToUpperInvariant(c)))
    End Function
End Module
