' Stand-in written for this project: the members of the FTDI D2XX .NET wrapper that
' Evdarel_Hardware_Functions calls, in the wrapper's shape. There is no USB here: the
' "device" is InterfaceStandIn, present while EVDAREL_DEVICE names an existing scenario file.
Namespace FTD2XX_NET
    Public Class FTDI
        Public Enum FT_STATUS
            FT_OK = 0
            FT_DEVICE_NOT_FOUND = 2
            FT_DEVICE_NOT_OPENED = 3
            FT_OTHER_ERROR = 18
        End Enum

        Public Class FT_PURGE
            Public Const FT_PURGE_RX As Byte = 1
            Public Const FT_PURGE_TX As Byte = 2
        End Class

        Private opened As Boolean

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return opened
            End Get
        End Property

        Public Function GetNumberOfDevices(ByRef devcount As UInt32) As FT_STATUS
            devcount = If(InterfaceStandIn.ScenarioPath() Is Nothing, 0UI, 1UI)
            Return FT_STATUS.FT_OK
        End Function

        Public Function OpenByIndex(ByVal index As UInt32) As FT_STATUS
            If opened Then Close()
            If index <> 0 OrElse InterfaceStandIn.ScenarioPath() Is Nothing Then Return FT_STATUS.FT_DEVICE_NOT_FOUND
            Try
                InterfaceStandIn.Open()
            Catch ex As Exception
                ' A scenario that cannot be read or parsed, such as a FormatException naming the
                ' file and line, goes to standard error and the trace and becomes FT_OTHER_ERROR,
                ' with IsOpen left False.
                Console.Error.WriteLine("FTD2XX_NET stand-in: " & ex.Message)
                Diagnostics.Trace.WriteLine("FTD2XX_NET stand-in: " & ex.Message)
                Return FT_STATUS.FT_OTHER_ERROR
            End Try
            opened = True
            Return FT_STATUS.FT_OK
        End Function

        Public Function GetSerialNumber(ByRef SerialNumber As String) As FT_STATUS
            If Not opened Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            SerialNumber = InterfaceStandIn.Serial
            Return FT_STATUS.FT_OK
        End Function

        Public Function Write(ByVal dataBuffer As Byte(), ByVal numBytesToWrite As Int32, ByRef numBytesWritten As UInt32) As FT_STATUS
            numBytesWritten = 0
            If Not opened Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            InterfaceStandIn.Receive(dataBuffer, numBytesToWrite)
            numBytesWritten = CUInt(numBytesToWrite)
            Return FT_STATUS.FT_OK
        End Function

        ' Never waits: the stand-in queues every reply before Write returns.
        Public Function Read(ByVal dataBuffer As Byte(), ByVal numBytesToRead As UInt32, ByRef numBytesRead As UInt32) As FT_STATUS
            numBytesRead = 0
            If Not opened Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            Dim rx = InterfaceStandIn.Rx
            Do While numBytesRead < numBytesToRead AndAlso rx.Count > 0
                dataBuffer(CInt(numBytesRead)) = rx.Dequeue()
                numBytesRead += 1UI
            Loop
            Return FT_STATUS.FT_OK
        End Function

        Public Function GetRxBytesAvailable(ByRef RxQueue As UInt32) As FT_STATUS
            If Not opened Then RxQueue = 0 : Return FT_STATUS.FT_DEVICE_NOT_OPENED
            RxQueue = CUInt(InterfaceStandIn.Rx.Count)
            Return FT_STATUS.FT_OK
        End Function

        Public Function Purge(ByVal purgemask As UInt32) As FT_STATUS
            If Not opened Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            ' Only the receive queue is emptied: the FT_PURGE_TX bit does nothing here, because
            ' Write hands its bytes over at once, whereas the wrapper clears the device's transmit
            ' buffer for that bit.
            If (purgemask And FT_PURGE.FT_PURGE_RX) <> 0 Then InterfaceStandIn.Rx.Clear()
            Return FT_STATUS.FT_OK
        End Function

        Public Function Close() As FT_STATUS
            If Not opened Then Return FT_STATUS.FT_DEVICE_NOT_OPENED
            opened = False
            InterfaceStandIn.Close()
            Return FT_STATUS.FT_OK
        End Function
    End Class
End Namespace
