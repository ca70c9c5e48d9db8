''' <summary>
''' Picks one MPEM_H* option table by the module's application code (Hex of MPEM byte 249, kept in
''' Form1.m_App_Code_Bytes) and answers feature questions from it, as CAN_DCB_Options_class does
''' with Form1.m_Diagnosis_Code_Bytes. The code must be set before these methods run.
''' </summary>
Public Class DESS_MPEM_Options_class

    ' Hex() adds no leading zero, so the codes read "2", "A", "12", "FF".
    Public Property App_Code_Bytes() As String
        Get
            Return Form1.m_App_Code_Bytes
        End Get
        Set(ByVal value As String)
            Form1.m_App_Code_Bytes = value
        End Set
    End Property

    'Which key types can be programmed on this module.
    Public Sub Key_Buttons()
        Form1.Button_Add_Normal_Key.Visible = Has_Installed("Normal Key")
        Form1.Button_Add_Learning_Key.Visible = Has_Installed("Learning Key")
        Form1.Button_Add_Rental_Key.Visible = Has_Installed("Rental Key")
    End Sub

    'Is an option installed on this module.
    Public Function Has_Installed(ByVal instsel As String) As Boolean
        Select Case App_Code_Bytes
            Case "2"
                Dim MPEM As New MPEM_H2
                Return MPEM.Installed(instsel)
            Case "3"
                Dim MPEM As New MPEM_H3
                Return MPEM.Installed(instsel)
            Case "4"
                Dim MPEM As New MPEM_H4
                Return MPEM.Installed(instsel)
            Case "5"
                Dim MPEM As New MPEM_H5
                Return MPEM.Installed(instsel)
            Case "7"
                Dim MPEM As New MPEM_H7
                Return MPEM.Installed(instsel)
            Case "A"
                Dim MPEM As New MPEM_HA
                Return MPEM.Installed(instsel)
            Case "C"
                Dim MPEM As New MPEM_HC
                Return MPEM.Installed(instsel)
            Case "E"
                Dim MPEM As New MPEM_HE
                Return MPEM.Installed(instsel)
            Case "F"
                Dim MPEM As New MPEM_HF
                Return MPEM.Installed(instsel)
            Case "FF"
                Dim MPEM As New MPEM_HFF
                Return MPEM.Installed(instsel)
            Case "11"
                Dim MPEM As New MPEM_H11
                Return MPEM.Installed(instsel)
            Case "12"
                Dim MPEM As New MPEM_H12
                Return MPEM.Installed(instsel)
            Case "14"
                Dim MPEM As New MPEM_H14
                Return MPEM.Installed(instsel)
            ' Any other code, or none yet, gets MPEM_Default.
            Case Else
                Dim MPEM As New MPEM_Default
                Return MPEM.Installed(instsel)
        End Select
    End Function
End Class
