' Drives two chores for the scan tool's main form. It shows or hides the CAN activation and
' cylinder shutdown buttons according to which option names the CAN_DCB_options and
' CAN_DCB_Cluster_Options lists report as installed. It also appends the current VIN with a
' timestamp to a CSV log. Two small wrappers pass a fixed URL to InternetCheckConnection and
' return its Boolean result. The methods keep no state of their own and read and write controls on
' Form1 directly, so they must run where Form1's controls may be touched.
Option Strict Off
Option Explicit On
Imports System.IO

Imports System.Threading.Thread


Partial Public Class Evdarel_Functions_Class

    ''' <summary>
    ''' Each option name is checked on its own and sets one control's Visible flag, and a missing
    ''' name hides that control. Order matters here: the coil and fuel injector buttons are set
    ''' twice, and the later ACTIVATE CYL checks overwrite the earlier COIL and FUEL INJECTOR
    ''' checks. For example, an option list with COIL 1 but not ACTIVATE CYL 1 ends with
    ''' Button_CAN_Coil1 hidden.
    ''' </summary>
    Public Sub Show_Activate_Opt()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Turn On/Off Activate Buttons can add more options here if you would like
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        'MPEM
        'CAN_DCB activate options
        If CAN_DCB_options.Has_Installed("BUZZER") = True Then
            Form1.Button_CAN_Buzzer.Visible = True
        Else
            Form1.Button_CAN_Buzzer.Visible = False
        End If
        'CAN_DCB_CLuster activate options
        If CAN_DCB_Cluster_Options.Has_Installed("CLUSTER BUZZER") = True Then
            Form1.Button_CAN_Cluster_Buzzer.Visible = True
        Else
            Form1.Button_CAN_Cluster_Buzzer.Visible = False
        End If

        If CAN_DCB_options.Has_Installed("FUEL INJECTOR 1") = True Then
            Form1.Button_CAN_Fuel_Injector_1.Visible = True
        Else
            Form1.Button_CAN_Fuel_Injector_1.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("FUEL INJECTOR 2") = True Then
            Form1.Button_CAN_Fuel_Injector_2.Visible = True
        Else
            Form1.Button_CAN_Fuel_Injector_2.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("FUEL INJECTOR 3") = True Then
            Form1.Button_CAN_Fuel_Injector_3.Visible = True
        Else
            Form1.Button_CAN_Fuel_Injector_3.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("COIL 1") = True Then
            Form1.Button_CAN_Coil1.Visible = True
        Else
            Form1.Button_CAN_Coil1.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("COIL 2") = True Then
            Form1.Button_CAN_Coil2.Visible = True
        Else
            Form1.Button_CAN_Coil2.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("COIL 3") = True Then
            Form1.Button_CAN_Coil3.Visible = True
        Else
            Form1.Button_CAN_Coil3.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("RELAY2") = True Then
            Form1.Button_CAN_Relay2.Visible = True
        Else
            Form1.Button_CAN_Relay2.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("RELAY3") = True Then
            Form1.Button_CAN_Relay3.Visible = True
        Else
            Form1.Button_CAN_Relay3.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("COOLING FAN") = True Then
            Form1.Button_CAN_Cooling_Fan.Visible = True
        Else
            Form1.Button_CAN_Cooling_Fan.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("FUEL PUMP") = True Then
            Form1.Button_CAN_Fuel_Pump.Visible = True
        Else
            Form1.Button_CAN_Fuel_Pump.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("FUEL PRESSURE RELIEF") = True Then
            Form1.Button_CAN_Fuel_Pressure_Relief.Visible = True
        Else
            Form1.Button_CAN_Fuel_Pressure_Relief.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("BLOW BY VALVE") = True Then
            Form1.Button_CAN_BlowByValve.Visible = True
        Else
            Form1.Button_CAN_BlowByValve.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("RAVE VALVE") = True Then
            Form1.Button_CAN_RaveValve.Visible = True
        Else
            Form1.Button_CAN_RaveValve.Visible = False
        End If
        ' These checks run after the COIL and FUEL INJECTOR ones above and decide the final
        ' visibility of those same six buttons.
        If CAN_DCB_options.Has_Installed("ACTIVATE CYL 1") = True Then
            Form1.Button_CAN_Coil1.Visible = True
        Else
            Form1.Button_CAN_Coil1.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("ACTIVATE CYL 2") = True Then
            Form1.Button_CAN_Coil2.Visible = True
        Else
            Form1.Button_CAN_Coil2.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("ACTIVATE CYL 3") = True Then
            Form1.Button_CAN_Coil3.Visible = True
        Else
            Form1.Button_CAN_Coil3.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("ACTIVATE CYL 1") = True Then
            Form1.Button_CAN_Fuel_Injector_1.Visible = True
        Else
            Form1.Button_CAN_Fuel_Injector_1.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("ACTIVATE CYL 2") = True Then
            Form1.Button_CAN_Fuel_Injector_2.Visible = True
        Else
            Form1.Button_CAN_Fuel_Injector_2.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("ACTIVATE CYL 3") = True Then
            Form1.Button_CAN_Fuel_Injector_3.Visible = True
        Else
            Form1.Button_CAN_Fuel_Injector_3.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("SHUTDOWN CYL 1") = True Then
            Form1.Button_CAN_Disable_Coil1.Visible = True
        Else
            Form1.Button_CAN_Disable_Coil1.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("SHUTDOWN CYL 2") = True Then
            Form1.Button_CAN_Disable_Coil2.Visible = True
        Else
            Form1.Button_CAN_Disable_Coil2.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("SHUTDOWN CYL 3") = True Then
            Form1.Button_CAN_Disable_Coil3.Visible = True
        Else
            Form1.Button_CAN_Disable_Coil3.Visible = False
        End If
        ' The whole activate/disable group box follows only SHUTDOWN CYL 1. So with SHUTDOWN CYL 2
        ' installed but not SHUTDOWN CYL 1, the Disable_Coil2 button is made visible inside a
        ' hidden group.
        If CAN_DCB_options.Has_Installed("SHUTDOWN CYL 1") = False Then
            Form1.GroupBox_Activate_Disable.Visible = False
        Else
            Form1.GroupBox_Activate_Disable.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Logging is opt-in, so nothing is written unless the CSV already exists. The relative path
    ''' resolves against the process's current working directory, not necessarily the executable's
    ''' folder.
    ''' </summary>
    Public Sub save_vin_to_log()

        Dim append As Boolean = False
        Dim filepath As String = ".\trace\VIN.csv"

        Dim shutdown_cyl_all_sent As Boolean = False

        If File.Exists(filepath) Then
            Trace.WriteLine("Adding VIN Number to database...")

            ' The True argument opens the file in append mode, so each call adds one line and
            ' keeps earlier rows. That line is the VIN text, a comma, and DateTime.Now in the
            ' current culture's default format.
            Dim sw As New StreamWriter(filepath, True)

            sw.WriteLine(Form1.MPEM_Vin.Text & "," & DateTime.Now.ToString)

            sw.Close()

        Else
            Trace.WriteLine("VIN.csv File Does Not Exist - Create one in the Trace Folder if you would like to record every VIN number you work on, can be opened with notepad or excel")

        End If

    End Sub

    ''' <summary>
    ''' Passes flag 1 and reserved 0 along with a fixed URL. The result is whatever
    ''' InternetCheckConnection returns, with no retry or timeout handling here.
    ''' </summary>
    Public Function InternetConnectionAvailable() As Boolean
        Return InternetCheckConnection("http://www.google.com", 1, 0)
    End Function

    ''' <summary>
    ''' Same check as above, against a different fixed host.
    ''' </summary>
    Public Function InternetConnection_To_EvdaRel_Available() As Boolean
        Return InternetCheckConnection("http://www.vehicle-tools.example", 1, 0)
    End Function


End Class
''' <summary>
''' Holds no members in this file.
''' </summary>
Public Class Evdarel_Key_Functions_Class

End Class
