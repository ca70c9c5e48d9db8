Public Module Flash
    ''' <summary>
    ''' Declared without an As clause, so callers receive an Object.
    ''' </summary>
    Public Function Check_Digit()

        Return "C9"

    End Function

    ' The interface's 63 flash bytes ("EVDAREL USB INTERFACE", then 00); Check_Digit is stored after them.
    Private ReadOnly Flash_Image As String = "4556444152454C2055534220494E54455246414345".PadRight(126, "0"c)

    ' F1 01 programs the 63 bytes and the CRC byte that F1 00 reads back.
    Public Sub load_flash()
        Trace.WriteLine("Loading Flash")
        MPI_Send("F1 01" & Flash_Image & Check_Digit(), False)
    End Sub
End Module
