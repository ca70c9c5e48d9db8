Imports System.IO
Imports System.Net


''' <summary>
''' Updates an installed application in place. On load it works out which of three app types it
''' serves from its own folder path, and it picks a beta or production update URL. Once shown, it
''' runs the whole update on the UI thread. It fetches build.txt and then that build's manifest,
''' deletes and re-downloads each listed file, optionally runs a driver installer, records the build
''' number, refreshes per-language resource DLLs and launches the app before ending the process.
''' Every download goes through download(), which reads its URL, target path and display name from
''' shared fields that each caller sets just before calling it.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Set only in Form1_Load to "CDP", "API" or "GARRITRO". Later steps choose file names and the
    ''' program to launch from it, and anything other than "CDP" or "API" is handled as the third
    ''' type.
    ''' </summary>
    Dim apptype As String
    ''' <summary>
    ''' Base URL ending in "/". The build number and file names are appended straight onto it, as in
    ''' UpdateURL &amp; "build.txt".
    ''' </summary>
    Dim UpdateURL As String
    ''' <summary>
    ''' Local target path for the next download() call. FileMode.Create there overwrites any
    ''' existing file.
    ''' </summary>
    Dim whereToSave As String
    Dim filename_to_display As String
    ''' <summary>
    ''' Full URL for the next download() call. Each caller sets it together with whereToSave and
    ''' filename_to_display.
    ''' </summary>
    Dim filename_to_download As String
    ''' <summary>
    ''' Whole text of the downloaded build.txt. It is used verbatim as a URL path segment and is
    ''' written to config\BuildNum.txt.
    ''' </summary>
    Dim buildnum As String

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Boolean results are assigned to Text, so the boxes show "True" or "False".
        If AdminCheck.CanElevateToAdmin() Then
            TextBox2.Text = True
        Else
            TextBox2.Text = False
        End If

        If AdminCheck.IsRunningAsAdmin() Then
            TextBox3.Text = True
        Else
            TextBox3.Text = False
        End If

        ' Prunes older updater copies in a chain: each check deletes the older file only if the
        ' next-newer one exists. The checks run in order, so with SecureUpdater4, 3 and 2 all
        ' present only 3 is removed, because the next check then finds 3 gone and leaves 2.
        If File.Exists("./SecureUpdater4.exe") And File.Exists("./SecureUpdater3.exe") Then
            File.Delete("./SecureUpdater3.exe")
        End If
        If File.Exists("./SecureUpdater3.exe") And File.Exists("./SecureUpdater2.exe") Then
            File.Delete("./SecureUpdater2.exe")
        End If
        If File.Exists("./SecureUpdater2.exe") And File.Exists("./SecureUpdater.exe") Then
            File.Delete("./SecureUpdater.exe")
        End If
        If File.Exists("./Updater3.exe") And File.Exists("./Updater2.exe") Then
            File.Delete("./Updater2.exe")
        End If
        If File.Exists("./Updater2.exe") And (File.Exists("./Updater.exe")) Then
            File.Delete("./Updater.exe")
        End If
        ' Runs after the check above, which may already have deleted SecureUpdater.exe; in that
        ' case this older-named copy is kept.
        If File.Exists("./EvdaRelSecureUpdater.exe") And File.Exists("./SecureUpdater.exe") Then
            File.Delete("./EvdaRelSecureUpdater.exe")
        End If
        If File.Exists("./EvdaRelUpdater.exe") And File.Exists("./Updater.exe") Then
            File.Delete("./EvdaRelUpdater.exe")
        End If

        ' Uppercasing plus text comparison makes the match case-insensitive, and the first
        ' matching branch wins, so a path containing both EVDAREL and API gives "CDP". "API"
        ' matches any substring, so a folder named "Rapid" also selects "API".
        If InStr(UCase(My.Application.Info.DirectoryPath.ToString), "EVDAREL", CompareMethod.Text) Then
            apptype = "CDP"
            Me.Text = "EvdaRel Pro Updater"
        ElseIf InStr(UCase(My.Application.Info.DirectoryPath.ToString), "API", CompareMethod.Text) Then
            apptype = "API"
            Me.Text = "API Updater"
        ElseIf InStr(UCase(My.Application.Info.DirectoryPath.ToString), "GARRITRO", CompareMethod.Text) Then
            apptype = "GARRITRO"
            Me.Text = "GARRITRO Updater"
        End If

        ' Only whether config/Mode.txt exists is checked, never its contents; if it exists, the
        ' Beta subfolder of that type's server is used. Relative "./" paths resolve against the
        ' current working directory, which need not be the executable's folder.
        Select Case apptype
            Case "CDP"
                If File.Exists("./config/Mode.txt") Then
                    'beta
                    UpdateURL = "http://updates-one.example/update/Beta/"
                Else
                    'production
                    UpdateURL = "http://updates-one.example/update/"
                End If
            Case "GARRITRO"
                If File.Exists("./config/Mode.txt") Then
                    'beta
                    UpdateURL = "http://updates-two.example/Tool/Updates/Beta/"
                Else
                    'production
                    UpdateURL = "http://updates-two.example/Tool/Updates/"
                End If
            Case "API"
                If File.Exists("./config/Mode.txt") Then
                    'beta
                    UpdateURL = "http://updates-three.example/Tool/Updates/Beta/"
                Else
                    'production
                    UpdateURL = "http://updates-three.example/Tool/Updates/"
                End If
            ' apptype is still Nothing when no keyword matched, so End terminates the process
            ' before the form is shown.
            Case Else
                MsgBox("Could not determine app type!")
                End
        End Select

    End Sub

    ''' <summary>
    ''' Delegate types matching DownloadComplete and ChangeTexts, so those methods can be passed to
    ''' Control.Invoke.
    ''' </summary>
    Delegate Sub DownloadCompleteSafe(cancelled As Boolean)
    Delegate Sub ChangeTextsSafe(length As Long, position As Long, percent As Integer, speed As Double)

    ''' <summary>
    ''' Disables btnCancel, reports whether the download was aborted, then resets the progress
    ''' controls.
    ''' </summary>
    Public Sub DownloadComplete(cancelled As Boolean)
        btnCancel.Enabled = False

        If cancelled Then
            MessageBox.Show("Download aborted", "Aborted", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Successfully downloaded!", "All OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ProgressBar1.Value = 0
        Label5.Text = "Downloading: "
        Label3.Text = "File size: "
        Label2.Text = "Download speed: "
    End Sub

    ''' <summary>
    ''' Shows byte counts as KB to two decimals; for example, a length of 20480 shows "20 KB". A
    ''' speed of -1 is the value download() passes until its first measurement. Me.Update repaints
    ''' at once, because download() keeps the UI thread busy and no messages are processed
    ''' meanwhile.
    ''' </summary>
    Public Sub ChangeTexts(length As Long, position As Long, percent As Integer, speed As Double)
        Label3.Text = "File Size: " & Math.Round(length / 1024, 2) & " KB"
        Label5.Text = "Downloading: " & filename_to_display
        If speed = -1 Then
            Label2.Text = "Speed: calculating..."
        Else
            Label2.Text = "Speed: " & Math.Round(speed / 1024, 2) & " KB/s"
        End If
        ' percent must lie within the progress bar's range; download() computes it as 0 to 100.
        ProgressBar1.Value = percent
        Me.Update()
    End Sub

    ''' <summary>
    ''' Does the same resets as the end of DownloadComplete, without the message or the button
    ''' change. download() calls it after each finished file.
    ''' </summary>
    Private Sub clear_progress()
        ProgressBar1.Value = 0
        Label5.Text = "Downloading: "
        Label3.Text = "File size: "
        Label2.Text = "Download speed: "
    End Sub


    ''' <summary>
    ''' Streams filename_to_download into whereToSave in 4096-byte chunks and reports size, progress
    ''' and speed through ChangeTexts after every read. If the request or response fails, it shows a
    ''' message and ends the whole process instead of returning.
    ''' </summary>
    Private Function download()

        Dim req As HttpWebRequest
        Dim res As HttpWebResponse
        Try
            req = DirectCast(WebRequest.Create(filename_to_download), HttpWebRequest)
            res = DirectCast(req.GetResponse(), HttpWebResponse)
        Catch ex As Exception
            MessageBox.Show("An error occurred while downloading file. Possibe causes:" &
                            ControlChars.NewLine & "1) File doesn't exist" & ControlChars.NewLine &
                            "2) Remote server error or server not found.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
            Return False
        End Try
        ' ContentLength is -1 when the server sends no length. The length > 0 guard below then
        ' leaves the percentage at 0.
        Dim length As Long = res.ContentLength

        Dim changeSafe As ChangeTextsSafe = New ChangeTextsSafe(AddressOf ChangeTexts)
        ' Invoke runs ChangeTexts on the thread that owns the form; since it is called from that
        ' thread here, it runs synchronously. This first call shows the file size with zero
        ' progress.
        Invoke(CType(changeSafe, ChangeTextsSafe), length, 0, 0, 0)

        ' Opened only after the response has been obtained, so FileMode.Create truncates an
        ' existing file at whereToSave only once the server has answered.
        Dim file As FileStream = New FileStream(whereToSave, FileMode.Create)

        Dim sw As Stopwatch = New Stopwatch()

        Dim speed As Double = -1
        Dim loops As Integer = 0
        Dim iteration As Long = 0

        Try
            While True
                ' The stopwatch adds up time across five loops and is reset after each
                ' measurement. It therefore times reading, reporting and writing for those five
                ' chunks.
                sw.Start()

                Dim BytesOfFile(4095) As Byte
                Dim count As Integer = res.GetResponseStream.Read(BytesOfFile, 0, 4096)

                ' iteration is the running total of bytes received. For example, with a length of
                ' 20480, after the first full read iteration is 4096 and percent is
                ' Math.Round(409600 / 20480) = 20.
                iteration += count
                Dim percent As Short
                Try
                    If length > 0 Then percent = Math.Round(iteration * 100 / length)
                Catch ex As Exception
                    percent = 0
                End Try

                ' Reported before the count = 0 check, so the final zero-byte read still pushes
                ' one last update with the complete total.
                Invoke(CType(changeSafe, ChangeTextsSafe), length, iteration, percent, speed)

                If count = 0 Then
                    Exit While
                Else
                    file.Write(BytesOfFile, 0, count)

                    sw.Stop()

                    loops += 1
                    ' Credits 20480 bytes, five times the 4096-byte buffer, to the elapsed time.
                    ' For example, 500 ms gives 20480 / 0.5 = 40960 bytes/s, which ChangeTexts
                    ' shows as 40 KB/s.
                    If loops >= 5 Then
                        speed = 1024 * 20 / (sw.ElapsedMilliseconds / 1000)
                        sw.Reset()
                        loops = 0
                        Me.Update()
                    End If
                End If
            End While
        Finally
            ' These closes run even if a read or write throws, so the partly written file is
            ' released; the exception still reaches the caller.
            res.GetResponseStream.Close()
            res.Close()
            file.Close()
        End Try
        ' Reached only when the stream ends normally.
        clear_progress()

        Return True
    End Function


    ''' <summary>
    ''' Performs the update only when both admin checks pass; otherwise it shows a message and the
    ''' form stays open. Each step appends to TextBox1 as a running log.
    ''' </summary>
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim n As String = ""
        Dim streamer As String
        Me.Update()

        If AdminCheck.CanElevateToAdmin() And AdminCheck.IsRunningAsAdmin() Then
            'Delete Files
            Dim config_path As String
            Dim f, l As String
            '1) Make the Trace Directory if Necessary
            Try
                ' A folder gets the extra access rule only when it is created here; existing trace
                ' or config folders keep their permissions.
                If System.IO.Directory.Exists("./trace") Then
                Else
                    System.IO.Directory.CreateDirectory("./trace")
                    set_permissions("./trace")
                End If
                If System.IO.Directory.Exists("./config") Then
                Else
                    System.IO.Directory.CreateDirectory("./config")
                    set_permissions("./config")
                End If
            Catch ex As Exception
                f = ("Error Directory Create: " & ex.Message)
                MsgBox(f)
            End Try


            '1/2) Make sure that the usb driver was not left over
            Try
                ' Removing a leftover driver installer means that one found after the manifest
                ' downloads below can only have come from this build.
                If File.Exists((My.Application.Info.DirectoryPath.ToString & "\USBDriver.exe")) Then
                    File.Delete((My.Application.Info.DirectoryPath.ToString & "\USBDriver.exe"))
                End If
            Catch ex As Exception
                l = ("Error Deleteing File: " & ex.Message)
                MsgBox(l)
            End Try

            '2) Download the version file and place it in the temp dir
            TextBox1.Text = TextBox1.Text + "Downloading Current Build Number"
            ' The build number has to come first, because open_build_num reads it from this file
            ' and download_manifest puts it into the manifest URL.
            If download_build_num() <> True Then
                MsgBox("Failed to download")
                End
            Else
                TextBox1.Text = TextBox1.Text + " - Done!" + vbNewLine
            End If

            '2.5 Open the Build Number File, Then Actually Use It
            open_build_num()

            '3) Download the manifest to allow us to now what to upgrade - also a new name to avoid anyhing weird
            TextBox1.Text = TextBox1.Text + "Downloading Install manifest"
            If download_manifest() <> True Then
                MsgBox("Failed to download install manifest")
                End
            Else
                TextBox1.Text = TextBox1.Text + " - Done!" + vbNewLine
            End If

            '4) Delete the files that are to be reinstalled
            TextBox1.Text = TextBox1.Text + "Getting manifest list to Delete Files" & vbNewLine
            ' The manifest is read twice, first to delete every listed file and then to download
            ' them, so all old copies are gone before any new one is written. Updater executables
            ' named in the list are skipped in both passes, so those files are neither deleted nor
            ' overwritten.
            Dim manifest_path As String = System.IO.Path.GetTempPath() & "manifest.txt"
            If System.IO.File.Exists(manifest_path) Then
                Dim objReader As New System.IO.StreamReader(manifest_path)
                Do While objReader.Peek() <> -1
                    Dim the_file As String = objReader.ReadLine()
                    ' Each line is a path relative to the application folder. delete_files and
                    ' download_files also skip lines that resolve outside that folder.
                    If Not the_file = "EvdaRelUpdater.exe" And Not the_file = "Updater.exe" And Not the_file = "Updater2.exe" And Not the_file = "SecureUpdater.exe" And Not the_file = "SecureUpdater2.exe" And Not the_file = "EvdaRelSecureUpdater.exe" Then
                        delete_files(the_file)
                    End If
                Loop
                objReader.Close()
            Else
                MsgBox("File Does Not Exist, could not find the manifest file")
            End If
            TextBox1.Text = TextBox1.Text + " - Done!" + vbNewLine

            '4/5 Download the files to the folder
            TextBox1.Text = TextBox1.Text + "Downloading Install files" + vbNewLine
            config_path = System.IO.Path.GetTempPath() & "manifest.txt"
            If System.IO.File.Exists(config_path) Then
                Dim objReader As New System.IO.StreamReader(config_path)
                Do While objReader.Peek() <> -1
                    ' One dot per manifest line, skipped lines included, serves as a progress
                    ' indicator.
                    TextBox1.Text = TextBox1.Text + "."
                    Dim the_file As String = objReader.ReadLine()
                    If Not the_file = "EvdaRelUpdater.exe" And Not the_file = "Updater.exe" And Not the_file = "Updater2.exe" And Not the_file = "SecureUpdater.exe" And Not the_file = "SecureUpdater2.exe" And Not the_file = "EvdaRelSecureUpdater.exe" Then
                        download_files(the_file)
                    End If
                Loop
                objReader.Close()
            Else
                MsgBox("File Does Not Exist could not find the manifest file")
            End If
            TextBox1.Text = TextBox1.Text + " - Done!" + vbNewLine

            '5/6) If it exists Run and then delete the USB Driver files
            If (File.Exists((My.Application.Info.DirectoryPath.ToString & "\USBDriver.exe"))) Then
                TextBox1.Text = TextBox1.Text + "Installing the USB Drivers"
                MsgBox("Please disconnect the USB cord. Then press the okay button, do not reconnect until EvdaRel is running again.")
                Shell((My.Application.Info.DirectoryPath.ToString & "\USBDriver.exe"), AppWinStyle.NormalFocus, True)
                TextBox1.Text = TextBox1.Text + " - Done!" + vbNewLine
            End If

            '5) Record the build.txt file to the config dir
            n = ""
            streamer = ""
            TextBox1.Text = TextBox1.Text + "Creating Build Number File"
            ' Written only after all downloads, so BuildNum.txt names the build whose files were
            ' just installed. The relative path resolves against the current working directory.
            streamer = SaveTextToFile(buildnum, ".\config\BuildNum.txt", n)
            ' SaveTextToFile's Boolean result was stored in a String, and the If test converts it
            ' back to Boolean.
            If streamer Then
                TextBox1.Text = TextBox1.Text + "File Saved!"
            Else
                MsgBox("Could not save Build Number File")
            End If
            TextBox1.Text = TextBox1.Text + " - Done!" + vbNewLine

            '6-8) Clean up old langauge files and install new ones
            If File.Exists("./Language.txt") Then
                delete_old_language_files()
                create_folders()
                download_language_files()
            End If

            'x) Run the application
            TextBox1.Text = TextBox1.Text + "Install Complete..."

            ' The -beta argument is passed exactly when Mode.txt selected the beta URL in
            ' Form1_Load. End closes the updater right after starting the app, without waiting for
            ' it.
            If (File.Exists("./config/Mode.txt")) Then
                If apptype = "CDP" Then
                    Call Shell((My.Application.Info.DirectoryPath.ToString & Path.DirectorySeparatorChar & "EvdaRel.exe -beta"), AppWinStyle.NormalFocus, False)
                ElseIf apptype = "API" Then
                    Call Shell((My.Application.Info.DirectoryPath.ToString & "\APIScanTool.exe -beta"), AppWinStyle.NormalFocus, False)
                Else
                    Call Shell((My.Application.Info.DirectoryPath.ToString & "\GARRITROScanTool.exe -beta"), AppWinStyle.NormalFocus, False)
                End If
                End
            Else
                If apptype = "CDP" Then
                    Call Shell((My.Application.Info.DirectoryPath.ToString & Path.DirectorySeparatorChar & "EvdaRel.exe"), AppWinStyle.NormalFocus, False)
                ElseIf apptype = "API" Then
                    Call Shell((My.Application.Info.DirectoryPath.ToString & "\APIScanTool.exe"), AppWinStyle.NormalFocus, False)
                Else
                    Call Shell((My.Application.Info.DirectoryPath.ToString & "\GARRITROScanTool.exe"), AppWinStyle.NormalFocus, False)
                End If
                End
            End If
        Else
            MsgBox("Administrator rights are required for the update to work.")
        End If
    End Sub

    ''' <summary>
    ''' Each line of Language.txt names a folder under the current directory. Missing folders are
    ''' created so the resource DLL downloads have a place to be written.
    ''' </summary>
    Private Sub create_folders()
        Dim config_path As String
        Dim folder_contents As String
        Dim line_results As String = ""
        TextBox1.Text = TextBox1.Text + "Creating Language Folders if Needed" & vbNewLine
        config_path = "./Language.txt"
        folder_contents = ""
        If System.IO.File.Exists(config_path) Then
            Dim objReader As New System.IO.StreamReader(config_path)
            Do While objReader.Peek() <> -1
                line_results = objReader.ReadLine()
                If Not System.IO.Directory.Exists("./" & line_results) Then
                    System.IO.Directory.CreateDirectory("./" & line_results)
                End If
            Loop
            objReader.Close()
        Else
            MsgBox("Language.txt File Does Not Exist")
        End If
    End Sub

    ''' <summary>
    ''' Downloads one resource DLL per Language.txt line, in file order. download() ends the process
    ''' if any of them cannot be fetched.
    ''' </summary>
    Private Sub download_language_files()
        Dim config_path As String
        Dim folder_contents As String
        Dim line_results As String = ""
        TextBox1.Text = TextBox1.Text + "Downloading Language Files" & vbNewLine
        config_path = "./Language.txt"
        folder_contents = ""
        If System.IO.File.Exists(config_path) Then
            Dim objReader As New System.IO.StreamReader(config_path)
            Do While objReader.Peek() <> -1
                line_results = objReader.ReadLine()
                download_single_language_file(line_results)
            Loop
            objReader.Close()
        Else
            MsgBox("Language.txt File Does Not Exist")
        End If
    End Sub

    ''' <summary>
    ''' Builds both the URL and the local path from the language name. For example, with buildnum
    ''' "512" and the line "de", a "CDP" install fetches UpdateURL &amp;
    ''' "512/de/EvdaRel.resources.dll" into ./de/. Every other type, "API" included, uses the
    ''' GARRITROScanTool resource name.
    ''' </summary>
    Private Sub download_single_language_file(filename As String)
        Dim blnresults As Boolean
        Label5.Text = "Downloading: Language File for " & filename
        If apptype = "CDP" Then
            filename_to_download = UpdateURL & buildnum & "/" & filename & "/" & "EvdaRel.resources.dll"
        Else
            filename_to_download = UpdateURL & buildnum & "/" & filename & "/" & "GARRITROScanTool.resources.dll"
        End If
        If apptype = "CDP" Then
            whereToSave = "./" & filename & "/" & "EvdaRel.resources.dll"
        Else
            whereToSave = "./" & filename & "/" & "GARRITROScanTool.resources.dll"
        End If
        filename_to_display = filename
        blnresults = download()
        Me.Update()
    End Sub

    ''' <summary>
    ''' Removes, in each listed language folder, only the one resource DLL that matches apptype; the
    ''' folders and any other files stay.
    ''' </summary>
    Private Sub delete_old_language_files()
        Dim config_path As String
        Dim folder_contents As String
        Dim line_results As String = ""
        TextBox1.Text = TextBox1.Text + "Deleting Old Language Files" & vbNewLine
        config_path = "./Language.txt"
        folder_contents = ""
        If System.IO.File.Exists(config_path) Then
            Dim objReader As New System.IO.StreamReader(config_path)
            Do While objReader.Peek() <> -1
                line_results = objReader.ReadLine()
                If apptype = "CDP" Then
                    If System.IO.File.Exists("./" & line_results & "/EvdaRel.resources.dll") Then
                        System.IO.File.Delete("./" & line_results & "/EvdaRel.resources.dll")
                    End If
                Else
                    If System.IO.File.Exists("./" & line_results & "/GARRITROScanTool.resources.dll") Then
                        System.IO.File.Delete("./" & line_results & "/GARRITROScanTool.resources.dll")
                    End If
                End If
            Loop
            objReader.Close()
        Else
            MsgBox("Language.txt File Does Not Exist")
        End If
    End Sub

    ''' <summary>
    ''' Adds an Allow rule for the "Everyone" account, with rights taken from the integer below,
    ''' inherited by subfolders and files through ContainerInherit and ObjectInherit. SetAccessRule
    ''' after AddAccessRule replaces that account's Allow rules with this one, and nothing changes
    ''' on disk until SetAccessControl.
    ''' </summary>
    Private Sub set_permissions(ByVal paths As Object)
        ' Folder ACLs exist on Windows only; Mono has no access-control support elsewhere.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub
        ' The Object parameter must hold a String, or the cast throws.
        Dim folder As String = CType(paths, String)
        Dim user_account As String = "Everyone"
        Dim info As New System.IO.DirectoryInfo(folder)
        Dim dinfo As System.Security.AccessControl.DirectorySecurity = info.GetAccessControl(System.Security.AccessControl.AccessControlSections.Access)
        Dim rights As Integer = 0
        rights = 2032127
        Dim dAccessRule As System.Security.AccessControl.FileSystemAccessRule = New System.Security.AccessControl.FileSystemAccessRule(user_account, CType(rights, System.Security.AccessControl.FileSystemRights), System.Security.AccessControl.InheritanceFlags.ContainerInherit Or System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow)
        dinfo.AddAccessRule(dAccessRule)
        dinfo.SetAccessRule(dAccessRule)
        info.SetAccessControl(dinfo)
    End Sub

    ''' <summary>
    ''' Reads the whole file, untrimmed, into buildnum. It must run after download_build_num has
    ''' saved build.txt to the temp folder.
    ''' </summary>
    Private Sub open_build_num()
        buildnum = System.IO.File.ReadAllText(System.IO.Path.GetTempPath() & "build.txt")
    End Sub

    ''' <summary>
    ''' Points the shared download fields at build.txt under UpdateURL and the temp folder, then
    ''' hands off to download().
    ''' </summary>
    Private Function download_build_num()
        Label5.Text = "Downloading: Current Build Number"
        filename_to_download = UpdateURL & "build.txt"
        whereToSave = System.IO.Path.GetTempPath() & "build.txt"
        filename_to_display = "Current Build Number"
        Dim result As Boolean = download()
        Me.Update()
        Return result
    End Function

    ''' <summary>
    ''' Uses buildnum, so open_build_num must already have run. The manifest lands in the temp
    ''' folder, where Form1_Shown reads it.
    ''' </summary>
    Private Function download_manifest()
        Label5.Text = "Downloading: Manifest"
        filename_to_download = UpdateURL & buildnum & "/manifest.txt"
        whereToSave = System.IO.Path.GetTempPath() & "manifest.txt"
        filename_to_display = "Manifest"
        Dim result As Boolean = download()
        Return result
    End Function

    ''' <summary>
    ''' Accepts a manifest entry only if it resolves to a path inside the application folder. The
    ''' trailing separator matters: without it, base "C:\App" would accept "C:\App2\x.dll". An entry
    ''' like "..\x.dll", or a rooted path that Path.Combine returns unchanged, resolves outside and
    ''' gives False, as does any name that makes GetFullPath throw.
    ''' </summary>
    Private Function is_in_app_folder(ByVal filename_down As String) As Boolean
        Dim base_path As String
        Dim full_path As String
        Try
            base_path = Path.GetFullPath(My.Application.Info.DirectoryPath.ToString)
            If Not base_path.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                base_path &= Path.DirectorySeparatorChar
            End If
            full_path = Path.GetFullPath(Path.Combine(base_path, filename_down))
        Catch ex As Exception
            Return False
        End Try
        Return full_path.StartsWith(base_path, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Fetches UpdateURL &amp; buildnum &amp; "/" &amp; name into the application folder, and skips
    ''' rejected names without a message. The label shows the same text for every file.
    ''' </summary>
    Private Sub download_files(ByVal filename_down As String)
        Dim result As Boolean
        If Not is_in_app_folder(filename_down) Then
            Exit Sub
        End If
        Label5.Text = "Downloading: Drivers"
        filename_to_download = UpdateURL & buildnum & "/" & filename_down
        whereToSave = (My.Application.Info.DirectoryPath.ToString & "\" & filename_down)
        filename_to_display = filename_down

        result = download()

    End Sub

    ''' <summary>
    ''' Deletes the file under the application folder, then polls until it is really gone,
    ''' repainting on each pass. Any exception shows instructions and ends the process, so the
    ''' update never goes on past a file it could not remove.
    ''' </summary>
    Private Sub delete_files(ByVal filename_down As String)
        If Not is_in_app_folder(filename_down) Then
            Exit Sub
        End If
        If System.IO.File.Exists(My.Application.Info.DirectoryPath.ToString & "\" & filename_down) Then
            TextBox1.Text = TextBox1.Text + "Deleteing:" + filename_down
            Try
                System.IO.File.Delete(My.Application.Info.DirectoryPath.ToString & "\" & filename_down)
                While (System.IO.File.Exists(My.Application.Info.DirectoryPath.ToString & "\" & filename_down))
                    TextBox1.Text = TextBox1.Text + "."
                    Me.Update()
                End While
            Catch ex As Exception
                Dim error_msg As String
                error_msg = ("Error:" & ex.Message & vbNewLine & "You will need to manually remove this file. Then run secureupdate.exe as an administrator")
                MsgBox(error_msg)
                End
            End Try
            TextBox1.Text = TextBox1.Text + vbNewLine
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole process at once, not just this form.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ' If a Download is on-going, abort it and close the form. Otherwise, just close the form...
        End
    End Sub

    ' function to read the full contents of a text file & return as a string
    Public Function GetFileContents(ByVal FullPath As String,
       Optional ByRef ErrInfo As String = "") As String

        ' Returns the whole file, or "" on any failure. The exception message goes to ErrInfo,
        ' which is ByRef, so the caller can read it.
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


    ' function to save text into a file
    Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String,
       Optional ByVal ErrInfo As String = "") As Boolean

        ' Returns True only when creating, writing and closing all succeed. StreamWriter with a
        ' path overwrites an existing file.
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

End Class
