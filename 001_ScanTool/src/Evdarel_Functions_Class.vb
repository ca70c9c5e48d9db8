' Helpers for the scan tool's main form: text-file read and write that catch errors instead of
' throwing, a disclaimer check built on the file reader, key-button setup chosen by
' Form1.mpem_type, and a pause/resume pair for Form1's three timers. timer_hold must run before
' timer_restart, because timer_restart re-enables each timer from the state timer_hold saved.
Imports System.IO
Imports System.Runtime.InteropServices
Partial Public Class Evdarel_Functions_Class
    Private whereToSave As String
    Private buildnum As String
    Private filename_to_download As String

    Private DESS_MPEM_Options As New DESS_MPEM_Options_class
    Private CAN_DCB_options As New CAN_DCB_Options_class

#Region "Check Internet Connection"
    Private Declare Function InternetCheckConnection Lib "wininet.dll" Alias "InternetCheckConnectionA" (ByVal lpszUrl As String, ByVal dwFlags As Long, ByVal dwReserved As Long) As Boolean
#End Region

    ''' <summary>
    ''' On any exception this returns an empty string and puts the message in ErrInfo, so only
    ''' ErrInfo tells a failed read from an empty file.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String

        Dim strContents As String
        Dim objReader As StreamReader

        strContents = ""

        Try

            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()

        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try

        Return strContents

    End Function
    ''' <summary>
    ''' Returns True only after the write and close both succeed; StreamWriter overwrites any
    ''' existing file at FullPath.
    ''' </summary>
    Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objReader As StreamWriter
        Try
            objReader = New StreamWriter(FullPath)
            objReader.Write(strData)
            objReader.Close()
            bAns = True
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try
        Return bAns
    End Function

    Public Sub Buttons_Load_Keys()


        ' "DESS" and "DI" share the DESS options setup, "250K" and "500K" share the CAN DCB one,
        ' and any other type sets up no keys.
        Select Case Form1.mpem_type
            Case "DESS"
                DESS_MPEM_Options.Key_Buttons()
            Case "DI"
                DESS_MPEM_Options.Key_Buttons()
            Case "250K", "500K"
                CAN_DCB_options.Key_Buttons()

        End Select

    End Sub


    Public Function Check_If_Agreement_Accepted_Before()
        Dim agreement As Boolean
        Dim error_info As String = ""
        ' Val reads the leading number: "1" counts as accepted, while a missing file (empty text)
        ' or text not starting with a nonzero number gives 0, not accepted.
        agreement = Not Val(GetFileContents(".\config\Disclaimer.txt", error_info)) = 0
        Return agreement
    End Function


    Dim Can_Functions As New CAN_Functions_class
    Dim CAN_DCB_Cluster_Options As New CAN_Cluster_DCB_Options_class


    Public Sub timer_hold()
        Form1.Timer_Hardware_Detection_status = Form1.Timer_Hardware_Detection.Enabled
        Form1.Timer_MPEM_ECU_Detection_status = Form1.Timer_MPEM_ECU_Detection.Enabled
        Form1.Timer_Data_Proc_status = Form1.Timer_Data_Proc.Enabled
        Form1.Timer_Hardware_Detection.Enabled = False
        Form1.Timer_MPEM_ECU_Detection.Enabled = False
        Form1.Timer_Data_Proc.Enabled = False
        ' timer_restart does not set monitor_processing back.
        Form1.monitor_processing = False
    End Sub

    Public Sub timer_restart()
        Form1.Timer_Hardware_Detection.Enabled = Form1.Timer_Hardware_Detection_status
        Form1.Timer_MPEM_ECU_Detection.Enabled = Form1.Timer_MPEM_ECU_Detection_status
        Form1.Timer_Data_Proc.Enabled = Form1.Timer_Data_Proc_status
    End Sub


End Class
