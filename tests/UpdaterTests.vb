' The Updater's jobs, run as its user runs them: the built SecureUpdater.exe started from an install
' folder, against the web stand-in.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test owns an UpdaterRun, and Using kills the processes it started and deletes its temporary
''' root. Tests run one at a time, so a window that WaitForWindow finds by name belongs to the
''' running test.
''' </summary>
Public Class UpdaterTests

    ''' <summary>
    ''' Publishes build 1001 under the prefix. Its manifest lists the notes and a line leading out
    ''' through "../". The host really holds a file at prefix/outside.txt, so that line could be
    ''' downloaded, and only the updater decides not to write it.
    ''' </summary>
    Private Shared Function PublishedUpdate(ByVal run As UpdaterRun, Optional ByVal prefix As String = "update/") As UpdaterRun
        run.Publish(prefix & "build.txt", "1001")
        run.Publish(prefix & "1001/manifest.txt", "Update_Notes.txt" & vbLf & "../outside.txt" & vbLf)
        run.Publish(prefix & "1001/Update_Notes.txt", "notes of build 1001")
        run.Publish(prefix & "1001/../outside.txt", "must not be written")
        run.StartServer()
        Return run
    End Function

    <Fact>
    Public Sub Admin_state_follows_the_account_root_being_administrator()
        ' The expected admin state is taken from the account name. Elevation is checked only when
        ' running as root.
        Dim root As Boolean = Environment.UserName = "root"
        Assert.Equal(root, Updater.AdminCheck.IsRunningAsAdmin())
        If root Then Assert.True(Updater.AdminCheck.CanElevateToAdmin())
    End Sub

    <Fact>
    Public Sub Update_fetches_the_manifest_files_writes_the_build_number_and_starts_the_program()
        ' The real ScanTool is installed so that the updated program's window, titled with the new
        ' build, can be awaited.
        Using run As UpdaterRun = PublishedUpdate(New UpdaterRun(scanTool:=True))
            ' Old notes are written first so the assertion below shows that the download replaces
            ' an existing file.
            File.WriteAllText(Path.Combine(run.Folder, "Update_Notes.txt"), "old notes")
            UpdaterRun.AwaitExit(run.Start())
            Assert.Equal("1001", run.ReadFile("config/BuildNum.txt"))
            Assert.Equal("notes of build 1001", run.ReadFile("Update_Notes.txt"))
            Assert.True(Directory.Exists(Path.Combine(run.Folder, "trace")))
            ' the ScanTool, started from the folder, opens its window on the new build
            ProgramRun.WaitForWindow("EvdaRel Build:1001")
            ' a manifest line that leads out of the program folder is neither deleted nor written
            Assert.False(File.Exists(Path.Combine(run.Root, "outside.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Language_files_listed_in_Language_txt_are_replaced()
        Using run As UpdaterRun = PublishedUpdate(New UpdaterRun())
            run.Publish("update/1001/de/EvdaRel.resources.dll", "new resources")
            ' Language.txt sits in the install folder itself, and its line "de" makes the updater
            ' also fetch update/1001/de/EvdaRel.resources.dll.
            File.WriteAllText(Path.Combine(run.Folder, "Language.txt"), "de" & vbLf)
            UpdaterRun.AwaitExit(run.Start())
            Assert.Equal("new resources", run.ReadFile("de/EvdaRel.resources.dll"))
        End Using
    End Sub

    <Fact>
    Public Sub Beta_mode_updates_from_the_beta_url_and_starts_the_program_in_beta()
        Using run As UpdaterRun = PublishedUpdate(New UpdaterRun(), "update/Beta/")
            Directory.CreateDirectory(Path.Combine(run.Folder, "config"))
            ' An empty config/Mode.txt is all this test sets up, and the test expects the beta URL
            ' and argument from it.
            File.WriteAllText(Path.Combine(run.Folder, "config", "Mode.txt"), "")
            UpdaterRun.AwaitExit(run.Start())
            Assert.Contains(run.Served(), Function(line) line.EndsWith("updates-one.example/update/Beta/build.txt"))
            Assert.Equal("started -beta", run.ReadFile("started.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub An_unknown_install_folder_stops_before_any_download()
        ' The folder is named "Other" instead of EvdaRel.
        Using run As UpdaterRun = PublishedUpdate(New UpdaterRun("Other"))
            Dim program As Process = run.Start()
            ' The message box must be answered, or the updater would not exit.
            UpdaterRun.AnswerMessageBox("SecureUpdater")
            UpdaterRun.AwaitExit(program)
            Assert.Empty(run.Served())
            Assert.Null(run.ReadFile("config/BuildNum.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Old_updater_copies_are_removed_at_start()
        ' The updater runs as SecureUpdater2.exe, so the files it removes are copies other than
        ' the one running.
        Using run As UpdaterRun = PublishedUpdate(New UpdaterRun("EvdaRel", "SecureUpdater2.exe"))
            File.WriteAllText(Path.Combine(run.Folder, "SecureUpdater.exe"), "old")
            File.WriteAllText(Path.Combine(run.Folder, "Updater.exe"), "old")
            File.WriteAllText(Path.Combine(run.Folder, "Updater2.exe"), "old")
            UpdaterRun.AwaitExit(run.Start("SecureUpdater2.exe"))
            Assert.False(File.Exists(Path.Combine(run.Folder, "SecureUpdater.exe")))
            Assert.False(File.Exists(Path.Combine(run.Folder, "Updater.exe")))
            Assert.True(File.Exists(Path.Combine(run.Folder, "Updater2.exe")))
        End Using
    End Sub

    <Fact>
    Public Sub Without_administrator_rights_nothing_is_downloaded()
        Using run As UpdaterRun = PublishedUpdate(New UpdaterRun())
            ' setpriv runs the updater under that user and group id with no groups and a HOME in
            ' the run root.
            Dim program As Process = run.Start(asUser:=65534)
            UpdaterRun.AnswerMessageBox("SecureUpdater")
            ' The one-second pause gives the updater time to exit if it were going to, before
            ' HasExited is read.
            Threading.Thread.Sleep(1000)
            Assert.False(program.HasExited, "the window stays open after the message")
            program.Kill()
            Assert.Empty(run.Served())
            Assert.Null(run.ReadFile("config/BuildNum.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Download_progress_shows_the_file_size_speed_and_percentage()
        Using form As New Updater.Form1
            ' For this call, 2048 shows as 2 KB (2048 / 1024), 50 becomes the progress bar's
            ' value, and the speed reads calculating...
            form.ChangeTexts(2048, 1024, 50, -1)
            Assert.Equal("File Size: 2 KB", form.Controls("Label3").Text)
            Assert.Equal("Speed: calculating...", form.Controls("Label2").Text)
            Assert.Equal(50, CType(form.Controls("ProgressBar1"), ProgressBar).Value)
        End Using
    End Sub

End Class
