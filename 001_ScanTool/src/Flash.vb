Public Module Flash
    ''' <summary>
    ''' Declared without an As clause, so callers receive an Object.
    ''' </summary>
    Public Function Check_Digit()

        Return "C9"

    End Function
End Module
