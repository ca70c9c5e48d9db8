' Startup helpers that fill Form1's grids with fixed rows, set tab colours and icon transparency,
' and read settings from small text files under .\config into Form1's controls and fields. Each
' settings loader reads one file through GetFileContents and falls back to a built-in default when
' the read throws or, in most cases, when the content is not what it expects. Some loaders also
' write a default back through SaveTextToFile. Check_For_Beta_Mode sets Form1.Beta from the first
' command-line argument and keeps the presence of config/Mode.txt in step with that flag.
#Region "Imports"

Imports System
Imports System.Text
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports mlApi
Imports Telerik.Reporting
Imports System.Reflection
Imports System.Resources


#End Region

Partial Public Class Evdarel_Functions_Class

#Region "Class General Functions"

    ''' <summary>
    ''' Fills the fault grid with one row per fault code: column 0 holds the code, column 1 a status
    ''' that starts as "Inactive", and column 6 a description. Row 0 has a blank code and serves as
    ''' the "any active fault" summary line. The list depends on Form1.di_mpem_type: when it is 2
    ''' the grid gets 33 codes, otherwise 32. The two lists match through row 28 and differ after
    ''' it, so a row index can name a different fault, e.g. row 31 is P1401 when the type is 2 and
    ''' P0325 otherwise.
    ''' </summary>
    Public Sub init_DI_Fault_Grid()
        'Method to init table for aborted faults

        If Form1.di_mpem_type = 2 Then

            ' Clearing first lets this run again after di_mpem_type changes without stacking a
            ' second set of rows under the first.
            Form1.DI_Fault_DataGridView.Rows.Clear()
            Form1.DI_Fault_DataGridView.Rows.Add(33)

            ' Row 0's code cell is only spaces, so the summary row lines up visually with the code
            ' column without showing a code.
            Form1.DI_Fault_DataGridView.Rows(0).Cells(0).Value = "     "
            Form1.DI_Fault_DataGridView.Rows(1).Cells(0).Value = "P0563"
            Form1.DI_Fault_DataGridView.Rows(2).Cells(0).Value = "P1500"
            Form1.DI_Fault_DataGridView.Rows(3).Cells(0).Value = "P0562"
            Form1.DI_Fault_DataGridView.Rows(4).Cells(0).Value = "P1501"
            Form1.DI_Fault_DataGridView.Rows(5).Cells(0).Value = "P0122"
            Form1.DI_Fault_DataGridView.Rows(6).Cells(0).Value = "P0222"
            Form1.DI_Fault_DataGridView.Rows(7).Cells(0).Value = "P1600"
            Form1.DI_Fault_DataGridView.Rows(8).Cells(0).Value = "P0335"
            Form1.DI_Fault_DataGridView.Rows(9).Cells(0).Value = "P0230"
            Form1.DI_Fault_DataGridView.Rows(10).Cells(0).Value = "P0475"
            Form1.DI_Fault_DataGridView.Rows(11).Cells(0).Value = "P1300"
            Form1.DI_Fault_DataGridView.Rows(12).Cells(0).Value = "P1102"
            Form1.DI_Fault_DataGridView.Rows(13).Cells(0).Value = "P1103"
            Form1.DI_Fault_DataGridView.Rows(14).Cells(0).Value = "P0606"
            Form1.DI_Fault_DataGridView.Rows(15).Cells(0).Value = "P1601"
            Form1.DI_Fault_DataGridView.Rows(16).Cells(0).Value = "P1100"
            Form1.DI_Fault_DataGridView.Rows(17).Cells(0).Value = "P1101"
            Form1.DI_Fault_DataGridView.Rows(18).Cells(0).Value = "P0201"
            Form1.DI_Fault_DataGridView.Rows(19).Cells(0).Value = "P0202"
            Form1.DI_Fault_DataGridView.Rows(20).Cells(0).Value = "P0351"
            Form1.DI_Fault_DataGridView.Rows(21).Cells(0).Value = "P0352"
            Form1.DI_Fault_DataGridView.Rows(22).Cells(0).Value = "P0120"
            Form1.DI_Fault_DataGridView.Rows(23).Cells(0).Value = "P0220"
            Form1.DI_Fault_DataGridView.Rows(24).Cells(0).Value = "P0116"
            Form1.DI_Fault_DataGridView.Rows(25).Cells(0).Value = "P0105"
            Form1.DI_Fault_DataGridView.Rows(26).Cells(0).Value = "P0217"
            Form1.DI_Fault_DataGridView.Rows(27).Cells(0).Value = "P0110"
            Form1.DI_Fault_DataGridView.Rows(28).Cells(0).Value = "P0106"
            Form1.DI_Fault_DataGridView.Rows(29).Cells(0).Value = "P1400"
            Form1.DI_Fault_DataGridView.Rows(30).Cells(0).Value = "P0460"
            Form1.DI_Fault_DataGridView.Rows(31).Cells(0).Value = "P1401"
            Form1.DI_Fault_DataGridView.Rows(32).Cells(0).Value = "P0325"

            ' Only column 1 is reset here; columns 2 to 5 stay empty on the new rows.
            For i As Integer = 0 To 32
                Form1.DI_Fault_DataGridView.Rows(i).Cells(1).Value = "Inactive"
            Next

            ' Descriptions use the same row indices as the codes above, so moving a code to
            ' another row means moving its description too.
            Form1.DI_Fault_DataGridView.Rows(0).Cells(6).Value = "Indicates if one or more active faults are present"
            Form1.DI_Fault_DataGridView.Rows(1).Cells(6).Value = "Battery voltage high "
            Form1.DI_Fault_DataGridView.Rows(2).Cells(6).Value = "Battery voltage very high"
            Form1.DI_Fault_DataGridView.Rows(3).Cells(6).Value = "Battery voltage low"
            Form1.DI_Fault_DataGridView.Rows(4).Cells(6).Value = "Battery voltage very low"
            Form1.DI_Fault_DataGridView.Rows(5).Cells(6).Value = "Transducer supply 1 failure"
            Form1.DI_Fault_DataGridView.Rows(6).Cells(6).Value = "Transducer supply 2 failure"
            Form1.DI_Fault_DataGridView.Rows(7).Cells(6).Value = "MPEM and TDC not initialized"
            Form1.DI_Fault_DataGridView.Rows(8).Cells(6).Value = "Wrong pattern sensed on encoder"
            Form1.DI_Fault_DataGridView.Rows(9).Cells(6).Value = "Fuel pump circuit failure"
            Form1.DI_Fault_DataGridView.Rows(10).Cells(6).Value = "RAVE® solenoid failure"
            Form1.DI_Fault_DataGridView.Rows(11).Cells(6).Value = "Starter relay failure"
            Form1.DI_Fault_DataGridView.Rows(12).Cells(6).Value = "MAG TPS adaptation failure"
            Form1.DI_Fault_DataGridView.Rows(13).Cells(6).Value = "PTO TPS adaptation failure"
            Form1.DI_Fault_DataGridView.Rows(14).Cells(6).Value = "Internal MPEM fault "
            Form1.DI_Fault_DataGridView.Rows(15).Cells(6).Value = "Diagnostic connector cap missing"
            Form1.DI_Fault_DataGridView.Rows(16).Cells(6).Value = "MAG air injector circuit failure"
            Form1.DI_Fault_DataGridView.Rows(17).Cells(6).Value = "PTO air injector circuit failure"
            Form1.DI_Fault_DataGridView.Rows(18).Cells(6).Value = "MAG fuel injector circuit failure"
            Form1.DI_Fault_DataGridView.Rows(19).Cells(6).Value = "PTO fuel injector circuit failure"
            Form1.DI_Fault_DataGridView.Rows(20).Cells(6).Value = "MAG ignition primary circuit failure"
            Form1.DI_Fault_DataGridView.Rows(21).Cells(6).Value = "PTO ignition primary circuit failure"
            Form1.DI_Fault_DataGridView.Rows(22).Cells(6).Value = "PTO TPS out of range"
            Form1.DI_Fault_DataGridView.Rows(23).Cells(6).Value = "MAG TPS out of range"
            Form1.DI_Fault_DataGridView.Rows(24).Cells(6).Value = "Engine temperature sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(25).Cells(6).Value = "Atmospheric pressure out of range"
            Form1.DI_Fault_DataGridView.Rows(26).Cells(6).Value = "Engine temperature very high "
            Form1.DI_Fault_DataGridView.Rows(27).Cells(6).Value = "Intake temperature sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(28).Cells(6).Value = "Intake pressure sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(29).Cells(6).Value = "Exhaust temperature sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(30).Cells(6).Value = "FUEL LEVEL sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(31).Cells(6).Value = "Exhaust temperature very high"
            Form1.DI_Fault_DataGridView.Rows(32).Cells(6).Value = "Knock Sensor circuit malfunction"

        Else

            ' Same clear-then-add pattern as the other branch, so a grid built for one type is
            ' fully replaced.
            Form1.DI_Fault_DataGridView.Rows.Clear()
            Form1.DI_Fault_DataGridView.Rows.Add(33)

            Form1.DI_Fault_DataGridView.Rows(0).Cells(0).Value = "     "
            Form1.DI_Fault_DataGridView.Rows(1).Cells(0).Value = "P0563"
            Form1.DI_Fault_DataGridView.Rows(2).Cells(0).Value = "P1500"
            Form1.DI_Fault_DataGridView.Rows(3).Cells(0).Value = "P0562"
            Form1.DI_Fault_DataGridView.Rows(4).Cells(0).Value = "P1501"
            Form1.DI_Fault_DataGridView.Rows(5).Cells(0).Value = "P0122"
            Form1.DI_Fault_DataGridView.Rows(6).Cells(0).Value = "P0222"
            Form1.DI_Fault_DataGridView.Rows(7).Cells(0).Value = "P1600"
            Form1.DI_Fault_DataGridView.Rows(8).Cells(0).Value = "P0335"
            Form1.DI_Fault_DataGridView.Rows(9).Cells(0).Value = "P0230"
            Form1.DI_Fault_DataGridView.Rows(10).Cells(0).Value = "P0475"
            Form1.DI_Fault_DataGridView.Rows(11).Cells(0).Value = "P1300"
            Form1.DI_Fault_DataGridView.Rows(12).Cells(0).Value = "P1102"
            Form1.DI_Fault_DataGridView.Rows(13).Cells(0).Value = "P1103"
            Form1.DI_Fault_DataGridView.Rows(14).Cells(0).Value = "P0606"
            Form1.DI_Fault_DataGridView.Rows(15).Cells(0).Value = "P1601"
            Form1.DI_Fault_DataGridView.Rows(16).Cells(0).Value = "P1100"
            Form1.DI_Fault_DataGridView.Rows(17).Cells(0).Value = "P1101"
            Form1.DI_Fault_DataGridView.Rows(18).Cells(0).Value = "P0201"
            Form1.DI_Fault_DataGridView.Rows(19).Cells(0).Value = "P0202"
            Form1.DI_Fault_DataGridView.Rows(20).Cells(0).Value = "P0351"
            Form1.DI_Fault_DataGridView.Rows(21).Cells(0).Value = "P0352"
            Form1.DI_Fault_DataGridView.Rows(22).Cells(0).Value = "P0120"
            Form1.DI_Fault_DataGridView.Rows(23).Cells(0).Value = "P0220"
            Form1.DI_Fault_DataGridView.Rows(24).Cells(0).Value = "P0116"
            Form1.DI_Fault_DataGridView.Rows(25).Cells(0).Value = "P0105"
            Form1.DI_Fault_DataGridView.Rows(26).Cells(0).Value = "P0217"
            Form1.DI_Fault_DataGridView.Rows(27).Cells(0).Value = "P0110"
            Form1.DI_Fault_DataGridView.Rows(28).Cells(0).Value = "P0106"
            ' From this row the list departs from the type-2 list: this row's code and description
            ' differ, and the type-2 list has one more entry in its last rows.
            Form1.DI_Fault_DataGridView.Rows(29).Cells(0).Value = "P1597"
            Form1.DI_Fault_DataGridView.Rows(30).Cells(0).Value = "P0460"
            Form1.DI_Fault_DataGridView.Rows(31).Cells(0).Value = "P0325"

            For i As Integer = 0 To 31
                Form1.DI_Fault_DataGridView.Rows(i).Cells(1).Value = "Inactive"
            Next

            Form1.DI_Fault_DataGridView.Rows(0).Cells(6).Value = "Indicates if one or more active faults are present"
            Form1.DI_Fault_DataGridView.Rows(1).Cells(6).Value = "Battery voltage high "
            Form1.DI_Fault_DataGridView.Rows(2).Cells(6).Value = "Battery voltage very high"
            Form1.DI_Fault_DataGridView.Rows(3).Cells(6).Value = "Battery voltage low"
            Form1.DI_Fault_DataGridView.Rows(4).Cells(6).Value = "Battery voltage very low"
            Form1.DI_Fault_DataGridView.Rows(5).Cells(6).Value = "Transducer supply 1 failure"
            Form1.DI_Fault_DataGridView.Rows(6).Cells(6).Value = "Transducer supply 2 failure"
            Form1.DI_Fault_DataGridView.Rows(7).Cells(6).Value = "MPEM and TDC not initialized"
            Form1.DI_Fault_DataGridView.Rows(8).Cells(6).Value = "Wrong pattern sensed on encoder"
            Form1.DI_Fault_DataGridView.Rows(9).Cells(6).Value = "Fuel pump circuit failure"
            Form1.DI_Fault_DataGridView.Rows(10).Cells(6).Value = "RAVE® solenoid failure"
            Form1.DI_Fault_DataGridView.Rows(11).Cells(6).Value = "Starter relay failure"
            Form1.DI_Fault_DataGridView.Rows(12).Cells(6).Value = "MAG TPS adaptation failure"
            Form1.DI_Fault_DataGridView.Rows(13).Cells(6).Value = "PTO TPS adaptation failure"
            Form1.DI_Fault_DataGridView.Rows(14).Cells(6).Value = "Internal MPEM fault "
            Form1.DI_Fault_DataGridView.Rows(15).Cells(6).Value = "Diagnostic connector cap missing"
            Form1.DI_Fault_DataGridView.Rows(16).Cells(6).Value = "MAG air injector circuit failure"
            Form1.DI_Fault_DataGridView.Rows(17).Cells(6).Value = "PTO air injector circuit failure"
            Form1.DI_Fault_DataGridView.Rows(18).Cells(6).Value = "MAG fuel injector circuit failure"
            Form1.DI_Fault_DataGridView.Rows(19).Cells(6).Value = "PTO fuel injector circuit failure"
            Form1.DI_Fault_DataGridView.Rows(20).Cells(6).Value = "MAG ignition primary circuit failure"
            Form1.DI_Fault_DataGridView.Rows(21).Cells(6).Value = "PTO ignition primary circuit failure"
            Form1.DI_Fault_DataGridView.Rows(22).Cells(6).Value = "PTO TPS out of range"
            Form1.DI_Fault_DataGridView.Rows(23).Cells(6).Value = "MAG TPS out of range"
            Form1.DI_Fault_DataGridView.Rows(24).Cells(6).Value = "Engine temperature sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(25).Cells(6).Value = "Atmospheric pressure out of range"
            Form1.DI_Fault_DataGridView.Rows(26).Cells(6).Value = "Engine temperature very high "
            Form1.DI_Fault_DataGridView.Rows(27).Cells(6).Value = "Intake temperature sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(28).Cells(6).Value = "Intake pressure sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(29).Cells(6).Value = "OTAS Switch Malfunction"
            Form1.DI_Fault_DataGridView.Rows(30).Cells(6).Value = "Fuel level sensor out of range"
            Form1.DI_Fault_DataGridView.Rows(31).Cells(6).Value = "Knock sensor circuit malfunction"

        End If

    End Sub

    ''' <summary>
    ''' Appends eight rows labelled "Key 1" to "Key 8" in column 0. Nothing is cleared first, so a
    ''' second call would add eight more rows and leave rows 0 to 7 relabelled. That makes the
    ''' method safe to call once, on an empty grid.
    ''' </summary>
    Public Sub Init_Key_Grid()
        'Init the tables used to hold the information coming from the MPEM
        Form1.DataGridView_Keys.Rows.Add(8)


        Form1.DataGridView_Keys.Rows(0).Cells(0).Value = "Key 1"
        Form1.DataGridView_Keys.Rows(1).Cells(0).Value = "Key 2"
        Form1.DataGridView_Keys.Rows(2).Cells(0).Value = "Key 3"
        Form1.DataGridView_Keys.Rows(3).Cells(0).Value = "Key 4"
        Form1.DataGridView_Keys.Rows(4).Cells(0).Value = "Key 5"
        Form1.DataGridView_Keys.Rows(5).Cells(0).Value = "Key 6"
        Form1.DataGridView_Keys.Rows(6).Cells(0).Value = "Key 7"
        Form1.DataGridView_Keys.Rows(7).Cells(0).Value = "Key 8"


        ' Flushing right after the write pushes the message to the trace listeners at once instead
        ' of leaving it in a buffer.
        Trace.WriteLine("Keys Grid Setup")
        Trace.Flush()


    End Sub

    ''' <summary>
    ''' Appends 255 rows, so valid row indices run from 0 to 254. Like Init_Key_Grid it does not
    ''' clear, so it expects an empty grid.
    ''' </summary>
    Public Sub Init_MPEM_Data_Grid()
        'Method to add the required rows to mpem data grid.
        '        Rows = 255
        Form1.DataGridView1.Rows.Add(255)
    End Sub

    ''' <summary>
    ''' Calls the parameterless Bitmap.MakeTransparent on each status image, so every one of these
    ''' Form1 members must be a Bitmap.
    ''' </summary>
    Public Sub Make_Icons_Images_Transparent()

        Form1.Vehicle_Connected_Image.MakeTransparent()
        Form1.USB_Connected_Image.MakeTransparent()
        Form1.Vehicle_Disconnected_Image.MakeTransparent()
        Form1.USB_Disconnected_Image.MakeTransparent()
        Form1.Blank.MakeTransparent()

    End Sub

    ''' <summary>
    ''' Gives every page of the Main tab control the same light grey background and black text.
    ''' </summary>
    Public Sub Init_Tabs()

        For Each TabIdx As TabPage In Form1.Main.TabPages
            TabIdx.BackColor = Color.LightGray
            TabIdx.ForeColor = Color.Black
        Next

    End Sub

    ''' <summary>
    ''' Puts the content read from config\ReportLogo.txt into the logo path text box. If the read or
    ''' the assignment throws, the text box keeps its old value and only a trace message records the
    ''' failure.
    ''' </summary>
    Public Sub Load_Report_Logo_Settings()

        ' Passed as GetFileContents' second argument; its starting value is empty.
        Dim r_logo_text As String = ""
        Dim re_logo_GUI As String

        Try

            re_logo_GUI = GetFileContents(".\config\ReportLogo.txt", r_logo_text)
            Form1.TextBox_report_logo_path_and_name.Text = re_logo_GUI

        Catch
            Trace.WriteLine("Error: Could not load a file path for report logo")
        End Try


    End Sub

    ''' <summary>
    ''' Same pattern as the logo loader, using config\ReportInfo.txt and the report address text
    ''' box.
    ''' </summary>
    Public Sub Load_Report_Info_Settings()

        Dim r_info_text As String = ""
        Dim r_info_GUI As String

        Try

            r_info_GUI = GetFileContents(".\config\ReportInfo.txt", r_info_text)
            Form1.TextBox_Report_Address.Text = r_info_GUI

        Catch
            Trace.WriteLine("Error: Could not load a file path for report info")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the content of config\Service.txt in the service-by text box. When the read returns an
    ''' empty string, a default chosen by Form1.Flavor is written to the file. The "CDP" flavour
    ''' gets one name and every other flavour gets the padded name.
    ''' </summary>
    Public Sub Load_Service_By_Settings()
        Dim s_by_text As String = ""

        Try

            Form1.TextBox_Service_By_Setting.Text = GetFileContents(".\config\Service.txt", s_by_text)

            ' The test reads the text box, which holds the value just loaded, so an empty file and
            ' a missing value are treated the same way.
            If Form1.TextBox_Service_By_Setting.Text = "" Then
                If Form1.Flavor = "CDP" Then
                    SaveTextToFile("EVDAREL", ".\config\Service.txt", s_by_text)
                Else
                    SaveTextToFile("GARRITRO   ", ".\config\Service.txt", s_by_text)
                End If
            End If

        Catch

            ' On an exception the padded default is only displayed, not saved, so the next start
            ' will try the file again.
            Form1.TextBox_Service_By_Setting.Text = "GARRITRO   "

        End Try

    End Sub

    ''' <summary>
    ''' Despite the name, this reads config\UnitofMeasure.txt rather than the registry. The value is
    ''' stored in Form1.UnitofMeasure and also selected in the combo box.
    ''' </summary>
    Public Sub Load_UnitofMeasure_from_reg()

        Dim uom_text As String = ""

        Try

            ' The field is set before the combo box, so it already holds the file value if the
            ' selection line below throws.
            Form1.UnitofMeasure = GetFileContents(".\config\UnitofMeasure.txt", uom_text)
            Form1.UnitofMeasure_ComboBox.SelectedItem = Form1.UnitofMeasure

            ' An empty read value is written back to the file and selected as "US", but
            ' Form1.UnitofMeasure itself stays an empty string on this path.
            If Form1.UnitofMeasure = "" Then
                SaveTextToFile("US", ".\config\UnitofMeasure.txt", uom_text)
                Form1.UnitofMeasure_ComboBox.SelectedItem = "US"
            End If

        Catch
            ' The field is only overwritten when still empty, so a value that loaded before the
            ' exception is kept while the combo box is still forced to "US".
            If Form1.UnitofMeasure = "" Then
                Form1.UnitofMeasure = "US"
            End If
            Form1.UnitofMeasure_ComboBox.SelectedItem = "US"


        End Try

    End Sub

    ''' <summary>
    ''' Sets the update-dialog check box from config\ShowUpdate.txt. The comparison is exact and
    ''' case-sensitive, so only the string "false" unchecks it. "False", "FALSE", an empty read or
    ''' an exception all leave it checked.
    ''' </summary>
    Public Sub Load_Show_Dialog()
        Dim show_text As String = ""

        Try

            Dim show_in As String
            show_in = GetFileContents(".\config\ShowUpdate.txt", show_text)

            If show_in = "true" Then
                Form1.CheckBox_Config_Settings_Show_Update_Dialog.Checked = True
            ElseIf show_in = "false" Then
                Form1.CheckBox_Config_Settings_Show_Update_Dialog.Checked = False
            Else
                Form1.CheckBox_Config_Settings_Show_Update_Dialog.Checked = True
            End If

        Catch
            Form1.CheckBox_Config_Settings_Show_Update_Dialog.Checked = True

        End Try

    End Sub

    ''' <summary>
    ''' Decides beta mode from the first user argument and records it on disk for the rest of the
    ''' run.
    ''' </summary>
    Public Sub Check_For_Beta_Mode()
        'Beta mode needs to be recognized on application start so that offline database can be connected to.
        Dim parameters() As String = System.Environment.GetCommandLineArgs

        ' My.Application.CommandLineArgs excludes the executable path, while GetCommandLineArgs
        ' puts it at index 0. A count above zero therefore means parameters(1) exists, e.g.
        ' "app.exe -beta" gives parameters = {"app.exe", "-beta"}.
        If (My.Application.CommandLineArgs.Count > 0) Then

            Try
                ' UCase makes the match case-insensitive, so "beta", "Beta" and "-BETA" all turn
                ' beta mode on. Any other argument leaves Form1.Beta at whatever value it already
                ' had.
                If UCase(parameters(1)) = "BETA" Or UCase(parameters(1)) = "-BETA" Then
                    Form1.Beta = True
                    MsgBox("Beta Mode")
                End If
                Trace.WriteLine(UCase(parameters(1)))
            Catch ex As Exception
                ' If reading or comparing the argument throws, beta mode is forced off.
                Form1.Beta = False
            End Try

        Else
            Form1.Beta = False

        End If

        ' The marker file mirrors the flag: it is created when beta is on and deleted when it is
        ' off, so its presence always reflects the latest start.
        If Form1.Beta = True Then

            If Not System.IO.File.Exists("./config/Mode.txt") Then
                ' File.Create returns an open FileStream; closing it at once releases the handle
                ' so the empty file is not left locked.
                System.IO.File.Create("./config/Mode.txt").Close()

            End If

        Else

            ' The relative path resolves against the current working directory, the same base as
            ' the .\config paths used by the loaders above.
            If System.IO.File.Exists("./config/Mode.txt") Then
                System.IO.File.Delete("./config/Mode.txt")
            End If

        End If

    End Sub


#End Region

End Class
