Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Net

Partial Public Class Evdarel_Functions_Class

    ''' <summary>
    ''' Runs at most once per start, because every call adds another trace listener. The cleanup
    ''' step goes first, so the file this run is about to create can't be deleted by it.
    ''' </summary>
    Public Sub Init_Trace_File()

        Dim dirInfo As IO.DirectoryInfo
        Dim fileInfo As IO.FileInfo

        ' Any exception here, such as a file that can't be deleted, is swallowed and stops the
        ' cleanup loop. Files not yet checked stay on disk until the next start.
        Try
            ' Clean up any "Trace" log files that are more than 30 days old
            If (IO.Directory.Exists(".\trace")) Then
                dirInfo = New IO.DirectoryInfo(".\trace")

                For Each fileInfo In dirInfo.GetFiles
                    ' Equals is case-sensitive, so a file ending in ".TXT" is never removed. Age
                    ' is measured from creation time, not last write.
                    If (fileInfo.Extension.Equals(".txt")) Then
                        ' If this has a ".txt" file extension and is more than 30 days old,
                        ' then go ahead and delete it
                        If (Now - fileInfo.CreationTime).Days > 30 Then
                            ' A file exactly 30 days old has Days = 30 and is kept. Only 31 whole
                            ' days or more trigger deletion.
                            fileInfo.Delete()
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' Do nothing if there's an error - just continue
        End Try

        ' Without a .\trace folder, no file or listener is created and Form1.trace_filename keeps
        ' its old value. Every later Trace.WriteLine then reaches only the default listeners.
        If (IO.Directory.Exists(".\trace")) Then
            ' Start a Trace log to save information for debugging

            Form1.trace_filename = ".\trace\trace " + System.DateTime.Now.Month.ToString + _
            "_" + System.DateTime.Now.Day.ToString + "_" + System.DateTime.Now.Year.ToString + _
            "-" + System.DateTime.Now.Hour.ToString + "." + System.DateTime.Now.Minute.ToString + _
            "." + System.DateTime.Now.Second.ToString + ".txt"

            ' Add our debug trace file
            Trace.Listeners.Add(New TextWriterTraceListener(File.Create(Form1.trace_filename)))

            ' Log Program name and date/time for debugging
            Trace.WriteLine("*****************************************")
            ' The header line follows the same Form1.Flavor test that chooses the default service
            ' name in Load_Service_By_Settings.
            If (Form1.Flavor = "CDP") Then
                Trace.WriteLine("          EvdaRel Profesional")
            Else
                Trace.WriteLine("           GARRITRO Scanner Tool")
            End If
            Trace.WriteLine(Date.Now)
            Trace.WriteLine("*****************************************")
            Trace.WriteLine(" ")
            Trace.WriteLine("**** System Information ****")
            Trace.WriteLine("Current Directory = " + Environment.CurrentDirectory.ToString)

            ' ComputerInfo comes from the Visual Basic runtime and supplies the culture, OS and
            ' memory values logged below.
            Dim MyComputer As New Microsoft.VisualBasic.Devices.ComputerInfo

            Trace.WriteLine("InstalledUICulture = " + MyComputer.InstalledUICulture.DisplayName)
            Trace.WriteLine("OSFullName = " + MyComputer.OSFullName)
            Trace.WriteLine("OSPlatform = " + MyComputer.OSPlatform)
            Trace.WriteLine("OSVersion = " + MyComputer.OSVersion)

            ' Get general PC hardware info here
            Trace.WriteLine("Number of Processors = " + Environment.ProcessorCount.ToString)

            ' SetBytes turns the raw byte counts into GB, MB, KB or Bytes text before they are
            ' joined to the label.
            Trace.WriteLine("AvailablePhysicalMemory = " + SetBytes(MyComputer.AvailablePhysicalMemory))
            Trace.WriteLine("AvailableVirtualMemory = " + SetBytes(MyComputer.AvailableVirtualMemory))
            Trace.WriteLine("TotalPhysicalMemory = " + SetBytes(MyComputer.TotalPhysicalMemory))
            Trace.WriteLine("TotalVirtualMemory = " + SetBytes(MyComputer.TotalVirtualMemory))

            ' Screen.FromControl picks the monitor that holds Form1, so a multi-monitor system
            ' logs only that screen's size.
            Trace.WriteLine("Screen Resolution = " + Screen.FromControl(Form1).Bounds.Size.ToString)

            ' Only drive C: is checked. If it isn't ready, the free-space line is left out instead
            ' of raising an error.
            Dim C_Drive As New System.IO.DriveInfo("C:")
            If C_Drive.IsReady = True Then
                ' The free space is passed as a string; with Option Strict Off, SetBytes still
                ' compares it as a number.
                Trace.WriteLine("Free Space on = " + C_Drive.Name + " " + SetBytes(C_Drive.AvailableFreeSpace.ToString))
            End If
            Trace.WriteLine("**** End System Information ****")
            Trace.WriteLine(" ")
            ' Flushing writes the whole system block to the file now, so it is on disk even if the
            ' program later stops abruptly.
            Trace.Flush()
        End If

    End Sub

    ''' <summary>
    ''' Bytes is untyped, so it accepts numbers or numeric strings. Text that can't be compared as a
    ''' number jumps to Err_Handler and yields "0 Bytes".
    ''' </summary>
    Function SetBytes(ByVal Bytes) As String
        On Error GoTo Err_Handler

        ' Starting from an empty string means a value matched by no Case returns "".
        SetBytes = ""

        ' The thresholds are powers of 1024. For example, 1536 falls in the KB range and gives
        ' 1536 / 1024 = "1.50 KB", and 2147483648 gives "2.00 GB".
        Select Case Bytes

            ' GIGABYTES G
            Case Is >= 1073741824
                SetBytes = Format(Bytes / 1024 / 1024 / 1024, "#0.00") & " GB"

                ' MEGABYTES M
            Case 1048576 To 1073741823
                SetBytes = Format(Bytes / 1024 / 1024, "#0.00") & " MB"

                ' KILOBYTES K
            Case 1024 To 1048575
                SetBytes = Format(Bytes / 1024, "#0.00") & " KB"

                ' BYTES b
            Case Is < 1024
                ' Fix drops any fraction toward zero, so 512.9 becomes "512 Bytes" and no decimals
                ' are shown.
                SetBytes = Fix(Bytes) & " Bytes"

        End Select

        Exit Function
' The error path covers any runtime failure in the Select, including a type mismatch on odd input.
Err_Handler:
        SetBytes = "0 Bytes"

    End Function

    ''' <summary>
    ''' ShowDialog is modal, so the trace line below is written only after the splash screen closes.
    ''' </summary>
    Sub Show_Splash()

        Form1.SplashScreen1.ShowDialog()

        Trace.WriteLine("Showing the Splash Screen")
        Trace.Flush()

    End Sub

    ''' <summary>
    ''' Fills the 20 entries at indices 134 to 153 of Form1.MPEM with the same byte, &amp;H20, and
    ''' leaves the rest of the array unchanged.
    ''' </summary>
    Sub Init_MPEM_Flash()
        Form1.MPEM(134) = &H20
        Form1.MPEM(135) = &H20
        Form1.MPEM(136) = &H20
        Form1.MPEM(137) = &H20
        Form1.MPEM(138) = &H20
        Form1.MPEM(139) = &H20
        Form1.MPEM(140) = &H20
        Form1.MPEM(141) = &H20
        Form1.MPEM(142) = &H20
        Form1.MPEM(143) = &H20
        Form1.MPEM(144) = &H20
        Form1.MPEM(145) = &H20
        Form1.MPEM(146) = &H20
        Form1.MPEM(147) = &H20
        Form1.MPEM(148) = &H20
        Form1.MPEM(149) = &H20
        Form1.MPEM(150) = &H20
        Form1.MPEM(151) = &H20
        Form1.MPEM(152) = &H20
        Form1.MPEM(153) = &H20
    End Sub

    ''' <summary>
    ''' This blocks until the license dialog closes, because ShowDialog is modal.
    ''' </summary>
    Sub Check_For_New_Build_EvdaRelStyle()

        Dialog_EvdaRel_License.ShowDialog()

    End Sub

    ''' <summary>
    ''' Returns the trimmed response body as is, or "noconnect" on any exception. Unlike the two
    ''' checks below, it sends the request without testing InternetConnection_To_EvdaRel_Available
    ''' first.
    ''' </summary>
    Function check_when_expired_EvdaRel() As String
        Trace.WriteLine("Checking to see when it expired")
        Try
            Dim theRequest As WebRequest
            Dim theResponse As WebResponse
            Dim theResponseStream As Stream
            Dim theResponseReader As StreamReader

            ' The hardware chip ID is sent as the serial query value, so the server's answer
            ' depends on Form1.chip_ID being set before this call.
            theRequest = HttpWebRequest.Create("http://forums.licensing.example/exp_date.php" + "?serial=" + Form1.chip_ID)
            theRequest.Credentials = CredentialCache.DefaultCredentials
            theResponse = theRequest.GetResponse
            Console.WriteLine(CType(theResponse, HttpWebResponse).StatusDescription)

            theResponseStream = theResponse.GetResponseStream

            theResponseReader = New StreamReader(theResponseStream)
            ' ReadToEnd reads the whole body, and Trim removes surrounding whitespace, so the
            ' caller gets the bare server text.
            Dim respString As String = theResponseReader.ReadToEnd
            ' strip off extra spaces
            check_when_expired_EvdaRel = respString.Trim
        Catch
            Trace.WriteLine("Unable to connect to www.licensing.example")
            check_when_expired_EvdaRel = "noconnect"
        End Try
    End Function


    ''' <summary>
    ''' Returns one of three strings. "true" and "false" come only from an exact, case-sensitive
    ''' match of the trimmed body, and every other outcome is "noconnect".
    ''' </summary>
    Function check_if_we_can_update_EvdaRel() As String
        Trace.WriteLine("Checking to see if we can update")
        Try
            ' Testing the connection first skips the request when the helper reports no network,
            ' and returns "noconnect" without waiting on the web call.
            If (InternetConnection_To_EvdaRel_Available() = True) Then
                Dim theRequest As WebRequest
                Dim theResponse As WebResponse
                Dim theResponseStream As Stream
                Dim theResponseReader As StreamReader

                theRequest = HttpWebRequest.Create("http://licensing.example/can_update.php" + "?serial=" + Form1.chip_ID)
                theRequest.Credentials = CredentialCache.DefaultCredentials
                theResponse = theRequest.GetResponse
                Console.WriteLine(CType(theResponse, HttpWebResponse).StatusDescription)

                theResponseStream = theResponse.GetResponseStream

                theResponseReader = New StreamReader(theResponseStream)
                Dim respString As String = theResponseReader.ReadToEnd
                ' strip off extra spaces
                Dim tmp As String
                tmp = respString.Trim
                ' A body of "True" or " true\n" after trimming other than exact lowercase "true"
                ' does not count as true and falls through to "noconnect".
                If tmp = "true" Then
                    Trace.WriteLine("You can update")
                    check_if_we_can_update_EvdaRel = "true"
                ElseIf tmp = "false" Then
                    Trace.WriteLine("You can not update")
                    ' Only the "false" answer changes the status bar. ml_string supplies message
                    ' 637, with the given English text as its fallback.
                    Form1.ToolStripStatusLabel2.Text = ml_string(637, "Maint is Past Due")
                    check_if_we_can_update_EvdaRel = "false"
                Else
                    Trace.WriteLine("No response from Server")
                    check_if_we_can_update_EvdaRel = "noconnect"
                End If
            Else
                Trace.WriteLine("No network connection")
                check_if_we_can_update_EvdaRel = "noconnect"
            End If
        Catch
            Trace.WriteLine("Unable to connect to www.licensing.example")
            check_if_we_can_update_EvdaRel = "noconnect"
        End Try
    End Function

    ''' <summary>
    ''' Only two results exist here: "true", or "noconnect" for everything else, including a server
    ''' answer of "false".
    ''' </summary>
    Function check_less_than_30_maint() As String
        Trace.WriteLine("Checking to see if we can update")
        Try
            If (InternetConnection_To_EvdaRel_Available() = True) Then
                Dim theRequest As WebRequest
                Dim theResponse As WebResponse
                Dim theResponseStream As Stream
                Dim theResponseReader As StreamReader

                theRequest = HttpWebRequest.Create("http://licensing.example/30day.php" + "?serial=" + Form1.chip_ID)

                theRequest.Credentials = CredentialCache.DefaultCredentials
                theResponse = theRequest.GetResponse
                Console.WriteLine(CType(theResponse, HttpWebResponse).StatusDescription)

                theResponseStream = theResponse.GetResponseStream

                theResponseReader = New StreamReader(theResponseStream)
                Dim respString As String = theResponseReader.ReadToEnd
                ' strip off extra spaces
                Dim tmp As String
                tmp = respString.Trim
                ' Any body other than exactly "true", even "false", is logged as no response and
                ' returned as "noconnect".
                If tmp = "true" Then
                    Trace.WriteLine("Less than 30 days left in Maint...")
                    check_less_than_30_maint = "true"
                Else
                    Trace.WriteLine("No response from Server")
                    check_less_than_30_maint = "noconnect"
                End If
            Else
                Trace.WriteLine("No network connection")
                check_less_than_30_maint = "noconnect"
            End If
        Catch
            Trace.WriteLine("Unable to connect to www.licensing.example")
            check_less_than_30_maint = "noconnect"
        End Try
    End Function

    ''' <summary>
    ''' Each failure after the cleanup, such as a failed download, unreadable file or bad value,
    ''' ends in the empty Catch. The check then stops silently and the user is not prompted.
    ''' </summary>
    Sub Check_For_New_Build()
        ' Download and compare the current version to the version on the internet
        ' This keeps all the users up to date with the latest and greatest
        ' software updates...

        ' Tell the user what's happening
        Form1.ToolStripStatusLabel2.Text = ml_string(640, "Looking for Internet Connection to check Version")

        ' Delete old file if it exists
        If File.Exists(Path.GetTempPath + "build.txt") Then
            ' Removing any earlier copy ensures ReadAllText below reads only this run's download.
            ' If the download fails, the read throws instead of returning a stale build number.
            File.Delete(Path.GetTempPath + "build.txt")
        End If

        Try
            ' Get the current build number
            download_build_num()

            ' Read in the downloaded txt file contents
            buildnum = File.ReadAllText(Path.GetTempPath + "build.txt")

            ' Get the installed build number
            get_build_num_from_reg()

            ' If they are different then download
            If Val(buildnum) <> Val(Form1.reg_buildnum) Then
                ' New version - give user option to download it...
                Dim result As New DialogResult
                result = DialogResult.None

                Trace.WriteLine("New Version is ready for download")

                ' MessageBoxButtons.YesNoCancel offers three choices, but only Yes acts; No and
                ' Cancel both just let the program continue.
                result = MessageBox.Show(ml_string(641, "A new update is ready for download, would you like to get it now?"), _
                Form1.AppName + " Update Checker", MessageBoxButtons.YesNoCancel)

                If result = Windows.Forms.DialogResult.Yes Then
                    Trace.WriteLine("User said YES to download new version")
                    ' The newer updater next to the executable is preferred, and the older one is
                    ' launched only when SecureUpdater.exe is absent.
                    If (File.Exists(My.Application.Info.DirectoryPath.ToString + "\SecureUpdater.exe")) Then
                        Trace.WriteLine("Launching Secure Updater")
                        Trace.Flush()
                        ' Shell starts the updater without waiting, and the End statement that
                        ' follows stops this program at once so the updater can replace its files.
                        Shell(My.Application.Info.DirectoryPath.ToString + Path.DirectorySeparatorChar + "SecureUpdater.exe", AppWinStyle.NormalFocus)
                        End ' quit program
                    Else
                        Trace.WriteLine("Launching OLD EvdaRel SecureUpdater")
                        Trace.Flush()
                        Shell(My.Application.Info.DirectoryPath.ToString + "\EvdaRelSecureUpdater.exe", AppWinStyle.NormalFocus)
                        End ' quit program
                    End If

                End If
            Else
                ' Val compares the two build strings numerically, so "0123" and "123" count as
                ' equal and equal builds produce no prompt.
                Trace.WriteLine("Current Release")
            End If

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared filename_to_download and whereToSave fields first, because download() reads
    ''' them and takes no arguments. The two branches differ only in choosing Form1.BetaUpdateURL or
    ''' Form1.UpdateURL.
    ''' </summary>
    Function download_build_num()
        If Form1.Beta = True Then
            Trace.WriteLine("Downloading: Current Build Number")

            ' Download "build.txt" from the website
            filename_to_download = Form1.BetaUpdateURL + "build.txt"

            ' Save it to the temp path
            whereToSave = Path.GetTempPath + "build.txt"

            ' Download the build number file
            download_build_num = download()
        Else
            Trace.WriteLine("Downloading: Current Build Number")

            ' Download "build.txt" from the website
            filename_to_download = Form1.UpdateURL + "build.txt"

            ' Save it to the temp path
            whereToSave = Path.GetTempPath + "build.txt"

            ' Download the build number file
            download_build_num = download()
        End If
    End Function

    ''' <summary>
    ''' Besides loading Form1.reg_buildnum, this rewrites the window title. Check_For_New_Build
    ''' calls it after the download, so the title shows the installed build.
    ''' </summary>
    Private Sub get_build_num_from_reg()

        '' Encapsulates the build number into a function
        Dim nerror As String = ""

        ' Read the build number from the config file
        Form1.reg_buildnum = GetFileContents(".\config\BuildNum.txt", nerror)

        ' Show Build Number on Form1 in Title Bar
        Form1.Text = Form1.AppName + " Build:" + Form1.reg_buildnum

        Trace.WriteLine("Build Number = " + Form1.reg_buildnum)
    End Sub

    ''' <summary>
    ''' Loads the same build number as get_build_num_from_reg but leaves Form1's title bar
    ''' unchanged.
    ''' </summary>
    Public Sub get_build_num_from_reg2()

        '' Encapsulates the build number into a function
        Dim nerror As String = ""

        ' Read the build number from the config file
        Form1.reg_buildnum = GetFileContents(".\config\BuildNum.txt", nerror)

        Trace.WriteLine("Build Number = " + Form1.reg_buildnum)
    End Sub

    ''' <summary>
    ''' Returns False only when the request or response can't be obtained. Exceptions while reading
    ''' the body or writing the file escape to the caller.
    ''' </summary>
    Private Function download()
        Dim HttpWReq As HttpWebRequest
        Dim HttpWResp As HttpWebResponse
        Try
            HttpWReq = DirectCast(HttpWebRequest.Create(filename_to_download), HttpWebRequest)
            ' The 10000 ms timeout limits the wait for GetResponse.
            HttpWReq.Timeout = 10000
            HttpWResp = DirectCast(HttpWReq.GetResponse(), HttpWebResponse)
        Catch e As Exception
            Return False
        End Try

        ' ContentLength is the server's declared size and serves only the percentage below; the
        ' loop itself ends on a zero-byte read.
        Dim fileSize As Long = HttpWResp.ContentLength
        Using HttpWResp
            ' FileMode.Create truncates any existing file at whereToSave, so a partial earlier
            ' download is overwritten, not appended to.
            Using streamWriter As New FileStream(whereToSave, FileMode.Create)

                Dim sw As New Stopwatch
                Dim downloadSpeed As Double = -1
                Dim iterations As Int32 = 0
                Dim bytesReceived As Int32

                Do
                    sw.Start()
                    Dim readBuffer(4095) As Byte

                    ' Each pass reads up to 4096 bytes into a fresh buffer, and only bytesRead of
                    ' them are written, so a short final read is copied exactly.
                    Dim bytesRead As Int32 = HttpWResp.GetResponseStream().Read(readBuffer, 0, 4096)
                    bytesReceived += bytesRead
                    Dim pct As Int16 = CShort((bytesReceived * 100) / fileSize)

                    ' A zero-byte read marks the end of the response stream and is the only normal
                    ' way out of the loop.
                    If bytesRead = 0 Then

                        Exit Do
                    End If
                    streamWriter.Write(readBuffer, 0, bytesRead)

                    sw.Stop()
                    iterations += 1

                    ' Every fifth chunk, Form1.Update repaints the form so it doesn't freeze
                    ' during a long download, and the stopwatch restarts for the next five reads.
                    If iterations >= 5 Then
                        downloadSpeed = (1024 * 20) / (sw.ElapsedMilliseconds / 1000)
                        sw.Reset()
                        iterations = 0
                        Form1.Update()
                    End If

                Loop
                HttpWResp.GetResponseStream().Close()
                streamWriter.Close()
            End Using
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Reads five key boxes and the hardware serial from Form1, decodes two-character pieces with
    ''' Encrypt and checks them against each other. Only if all checks pass are three values sent to
    ''' the module through MPI_Send.
    ''' </summary>
    Sub Save_New_License_key()
        Dim Error1 As Boolean
        Dim serial_date, [new], license_byte, unlock_val, new_unlock_val, unlock_check, new_rev, drive_type, software_val, serial_month, reverse, reverse_date, serial_check, serial3, serial4, User_Serial, serial_year As String
        Dim software_rev As String = ""
        Error1 = False
        [new] = ""
        license_byte = ""
        unlock_val = ""
        new_unlock_val = ""
        unlock_check = ""
        new_rev = ""
        drive_type = ""
        software_val = ""
        serial_month = ""
        reverse = ""
        reverse_date = ""
        serial4 = ""
        serial_date = ""

        Trace.WriteLine("Saving new license key")

        ' Any box longer than 10 characters after trimming fails the key. Shorter boxes are
        ' allowed, and Mid then returns shorter or empty pieces.
        If (Len(Form1.Box1.Text.Trim) > 10) Then
            Error1 = True
        End If
        If (Len(Form1.Box2.Text.Trim) > 10) Then
            Error1 = True
        End If
        If (Len(Form1.Box3.Text.Trim) > 10) Then
            Error1 = True
        End If
        If (Len(Form1.Box4.Text.Trim) > 10) Then
            Error1 = True
        End If
        If (Len(Form1.Box5.Text.Trim) > 10) Then
            Error1 = True
        End If

        ' Decoding is skipped after a length error, but the comparisons below still run. Error1 is
        ' already True then, so the key is rejected whatever they find.
        If Error1 = False Then

            ' The first and second character pairs of the hardware serial are the XOR keys: Box2
            ' and Box4 use serial3, while Box1, Box3 and Box5 use serial4.
            serial3 = Mid(Form1.Text_Hardware_Serial_Number.Text, 1, 2)
            serial4 = Mid(Form1.Text_Hardware_Serial_Number.Text, 3, 2)
            User_Serial = Mid(Form1.Text_Hardware_Serial_Number.Text, 5, 2)

            ' Each piece goes through Encrypt, then Val, then ToString. For example, with key "0F"
            ' and piece "03", Encrypt gives "0C", which Val reads as 0, so the stored value is
            ' "0".
            drive_type = (Val(Encrypt(Mid(Form1.Box1.Text, 1, 2), serial4))).ToString
            unlock_val = (Val(Encrypt(Mid(Form1.Box1.Text, 3, 2), serial4))).ToString
            software_val = (Val(Encrypt(Mid(Form1.Box1.Text, 5, 2), serial4))).ToString
            ' serial_date is kept as raw text, not decoded, because it is compared directly with
            ' the raw serial4 pair below.
            serial_date = Mid(Form1.Box1.Text, 7, 2)
            [new] = (Val(Encrypt(Mid(Form1.Box1.Text, 9, 2), serial4))).ToString
            [new] = (Val(Encrypt(Mid(Form1.Box2.Text, 3, 2), serial3))).ToString
            serial_year = (Val(Encrypt(Mid(Form1.Box2.Text, 7, 2), serial3))).ToString
            serial_month = (Val(Encrypt(Mid(Form1.Box2.Text, 9, 2), serial3))).ToString
            reverse = (Val(Encrypt(Mid(Form1.Box3.Text, 1, 2), serial4))).ToString
            new_rev = (Val(Encrypt(Mid(Form1.Box3.Text, 3, 2), serial4))).ToString
            reverse_date = (Val(Encrypt(Mid(Form1.Box3.Text, 5, 2), serial4))).ToString
            license_byte = (Val(Encrypt(Mid(Form1.Box3.Text, 9, 2), serial4))).ToString
            serial_check = (Val(Encrypt(Mid(Form1.Box4.Text, 1, 2), serial3))).ToString
            license_byte = (Val(Encrypt(Mid(Form1.Box4.Text, 3, 2), serial3))).ToString
            software_rev = (Val(Encrypt(Mid(Form1.Box4.Text, 5, 2), serial3))).ToString
            new_unlock_val = (Val(Encrypt(Mid(Form1.Box5.Text, 7, 2), serial4))).ToString
            unlock_check = (Val(Encrypt(Mid(Form1.Box5.Text, 9, 2), serial4))).ToString

        End If

        ' The three checks require Box1 characters 7-8 to equal the serial's characters 3-4, and
        ' the decoded Box3 pair at 1-2 to match both the decoded Box3 pair at 5-6 and the decoded
        ' Box2 pair at 9-10.
        If (serial4 <> serial_date) Then
            Error1 = True
        End If

        If (reverse <> reverse_date) Then
            Error1 = True
        End If
        If (reverse <> serial_month) Then
            Error1 = True
        End If

        Dim month_val, rev_val As String
        ' A rejected key shows a message box and sends nothing to the module.
        If (Error1 = True) Then
            Trace.WriteLine("Invalid License Key")
            MsgBox("Invalid License Key")
        Else


            ' Get the License Key
            If (Len(license_byte) = 1) Then
                ' Padding to two characters keeps every value sent a fixed two-character field, so
                ' "7" goes out as "07".
                license_byte = "0" + license_byte
            End If

            ' Write the license key
            MPI_Send("F5 12" + license_byte, False)
            ' Under Option Strict Off, Hex converts the decimal string to a number and returns it
            ' in hexadecimal, so "26" becomes "1A". license_byte and month_val stay in decimal.
            rev_val = Hex(software_rev.ToString)
            If (Len(rev_val) = 1) Then
                rev_val = "0" + rev_val
            End If

            ' Write the license key
            MPI_Send("F5 09" + rev_val, False)
            ' The month value is sent as decimal text, padded to two characters just like
            ' license_byte.
            month_val = serial_month.ToString
            If (Len(month_val) = 1) Then
                month_val = "0" + month_val
            End If


            ' Write the license key
            MPI_Send("F5 28" + month_val, False)

        End If

    End Sub

    ''' <summary>
    ''' XORs two hex pairs and returns the result as two hex digits. For example, key "0F" and text
    ''' "03" give 15 Xor 3 = 12, so "C" is padded to "0C". An empty text counts as 0, so the key
    ''' comes back unchanged.
    ''' </summary>
    Function Encrypt(ByVal text As String, ByVal key As String) As String
        Dim temp As String
        ' Prefixing "&h" makes Val read both strings as hexadecimal. Hex then gives uppercase
        ' digits with no leading zero.
        temp = (Hex(Val("&h" & key) Xor Val("&h" & text))).ToString
        ' Inputs of up to two hex digits give a result of at most two digits, so one pad character
        ' is enough to keep the width at two.
        If (Len(temp) = 1) Then
            temp = "0" + temp
        End If
        Encrypt = temp
    End Function

    ''' <summary>
    ''' Shows the disconnected state at startup: no USB, no vehicle and a blank status image. These
    ''' are the images Make_Icons_Images_Transparent prepares.
    ''' </summary>
    Sub Init_Toolbar_Icons()
        Form1.ToolStripSplitButton1.Image = Form1.USB_Disconnected_Image
        Form1.ToolStripSplitButton2.Image = Form1.Vehicle_Disconnected_Image
        Form1.ToolStripStatusLabel1.Image = Form1.Blank
    End Sub

End Class
