' Test helper: an install folder holding a built program, the web stand-in serving an update, and
' runs of the program as its user starts it (mono, from the install folder, through http_proxy),
' whose windows are found and answered with xdotool.
Public Class ProgramRun
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "program-runs", Guid.NewGuid().ToString("N"))
    Public ReadOnly Folder As String
    ' The interface stand-in's scenario file for the runs (Nothing: no interface plugged in).
    Public Device As String
    Private ReadOnly answered As New List(Of String)
    Private ReadOnly started As New List(Of Process)
    Private ReadOnly listening As New Threading.ManualResetEvent(False)
    Private ReadOnly mainProgram As String
    Private server As Process
    Private port As String

    Public Sub New(ByVal folderName As String, Optional ByVal program As String = Nothing)
        mainProgram = program
        Folder = Path.Combine(Root, folderName)
        Directory.CreateDirectory(Folder)
        Run("chmod", "a+rwx " & Root & " " & Folder)
    End Sub

    ''' <summary>Copies a built file of the test output into the install folder.</summary>
    Protected Sub Install(ByVal file As String, Optional ByVal asName As String = Nothing)
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file), Path.Combine(Folder, If(asName, file)))
    End Sub

    ''' <summary>
    ''' Copies the built ScanTool with the libraries it uses into the install folder, with config/ as
    ''' after its first start: English chosen, the terms accepted, no update check.
    ''' </summary>
    Protected Sub InstallScanTool()
        Install("EvdaRel.exe")
        For Each name As Reflection.AssemblyName In GetType(ScanTool.Form1).Assembly.GetReferencedAssemblies()
            If File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name.Name & ".dll")) Then Install(name.Name & ".dll")
        Next
        Directory.CreateDirectory(Path.Combine(Folder, "config"))
        Config("Language.txt", "en")
        Config("Disclaimer.txt", "1")
        Config("ShowUpdate.txt", "false")
    End Sub

    Public Sub Config(ByVal name As String, ByVal text As String)
        File.WriteAllText(Path.Combine(Folder, "config", name), text)
    End Sub

    ''' <summary>Stands in for the program that this one starts: it notes its arguments in started.txt.</summary>
    Protected Sub StandIn(ByVal exeName As String)
        IO.File.WriteAllText(Path.Combine(Folder, exeName), "#!/bin/sh" & vbLf & "echo ""started $@"" > started.txt" & vbLf)
        Run("chmod", "a+rwx " & Path.Combine(Folder, exeName))
    End Sub

    ''' <summary>Puts a file on the update host, e.g. Publish("update/build.txt", "1001").</summary>
    Public Sub Publish(ByVal urlPath As String, ByVal content As String)
        Dim file As String = Path.Combine(Root, "www", "updates-one.example", urlPath)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, content)
    End Sub

    ''' <summary>The requests the web stand-in answered, as "HTTP/1.0 200 OK host/path".</summary>
    Public Function Served() As List(Of String)
        SyncLock answered
            Return answered.ToList()
        End SyncLock
    End Function

    Public ReadOnly Property Proxy As String
        Get
            Return "http://127.0.0.1:" & port
        End Get
    End Property

    Public Sub StartServer()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UpdateServer.exe") & """ 0 """ & Path.Combine(Root, "www") & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        server = Process.Start(psi)
        AddHandler server.OutputDataReceived, Sub(s, e)
                                                  If e.Data Is Nothing Then Return
                                                  If e.Data.StartsWith("listening on ") Then
                                                      port = e.Data.Substring(13)
                                                      listening.Set()
                                                  Else
                                                      SyncLock answered
                                                          answered.Add(e.Data)
                                                      End SyncLock
                                                  End If
                                              End Sub
        server.BeginOutputReadLine()
        Assert.True(listening.WaitOne(30000), "the web stand-in did not start")
    End Sub

    ''' <summary>
    ''' Starts the program (or exeName, "program.exe [arguments]") from its folder; asUser runs it as
    ''' that user id (not root).
    ''' </summary>
    Public Function Start(Optional ByVal exeName As String = Nothing, Optional ByVal asUser As Integer = -1) As Process
        exeName = If(exeName, mainProgram)
        Dim psi As New ProcessStartInfo("mono", exeName)
        If asUser >= 0 Then
            psi = New ProcessStartInfo("setpriv", "--reuid=" & asUser & " --regid=" & asUser & " --clear-groups mono " & exeName)
            psi.EnvironmentVariables("HOME") = Root
            Dim auth As String = Environment.GetEnvironmentVariable("XAUTHORITY")
            If Not String.IsNullOrEmpty(auth) Then
                File.Copy(auth, Path.Combine(Root, "xauth"))
                Run("chmod", "a+r " & Path.Combine(Root, "xauth"))
                psi.EnvironmentVariables("XAUTHORITY") = Path.Combine(Root, "xauth")
            End If
        End If
        psi.WorkingDirectory = Folder
        psi.UseShellExecute = False
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("http_proxy") = Proxy
        psi.EnvironmentVariables.Remove("EVDAREL_DEVICE")
        If Device IsNot Nothing Then psi.EnvironmentVariables("EVDAREL_DEVICE") = Device
        started.Add(Process.Start(psi))
        Return started.Last
    End Function

    ''' <summary>Waits for the program to end by itself.</summary>
    Public Shared Sub AwaitExit(ByVal program As Process)
        If Not program.WaitForExit(90000) Then
            program.Kill()
            Assert.True(False, "the program did not end")
        End If
    End Sub

    ''' <summary>Waits for a visible window of this name (a form's caption, a button's text); returns its id.</summary>
    Public Shared Function WaitForWindow(ByVal name As String) As String
        For i As Integer = 1 To 300
            Dim found As String = Run("xdotool", "search --onlyvisible --name ""^" & name & "$""")
            If found <> "" Then Return found.Split(ChrW(10))(0)
            Threading.Thread.Sleep(200)
        Next
        Assert.True(False, "no window " & name & " appeared")
        Return Nothing
    End Function

    ''' <summary>Clicks the button of this text once it shows (in a message box or a dialog).</summary>
    Public Shared Sub Click(ByVal button As String)
        Dim id As String = WaitForWindow(button)
        Threading.Thread.Sleep(300)
        Run("xdotool", "mousemove --window " & id & " 5 5 click 1")
    End Sub

    ''' <summary>Waits for a message box (its caption is the program's title) and clicks its OK.</summary>
    Public Shared Sub AnswerMessageBox(ByVal caption As String)
        WaitForWindow(caption)
        Click("OK")
    End Sub

    Public Function ReadFile(ByVal name As String) As String
        Dim file As String = Path.Combine(Folder, name)
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file).Trim, Nothing)
    End Function

    Protected Shared Function Run(ByVal program As String, ByVal args As String) As String
        Dim psi As New ProcessStartInfo(program, args)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In started.Concat({server}).Where(Function(x) x IsNot Nothing AndAlso Not x.HasExited)
            p.Kill()
            p.WaitForExit()
        Next
        ' and what the programs started from the folder
        Run("pkill", "-f " & Root)
        Try
            Directory.Delete(Root, True)
        Catch
        End Try
    End Sub

End Class

' The Updater in an install folder, with the ScanTool it starts (set up as after its first start) or
' a stand-in for it.
Public Class UpdaterRun
    Inherits ProgramRun

    Public Sub New(Optional ByVal folderName As String = "EvdaRel", Optional ByVal updaterName As String = "SecureUpdater.exe", Optional ByVal scanTool As Boolean = False)
        MyBase.New(folderName, "SecureUpdater.exe")
        Install("SecureUpdater.exe", updaterName)
        If scanTool Then InstallScanTool() Else StandIn("EvdaRel.exe")
    End Sub

End Class

' The ScanTool in an install folder with the libraries it uses, a stand-in for the Updater it
' starts, and config/ as after an update to build 1000.
Public Class ScanToolRun
    Inherits ProgramRun

    Public Sub New()
        MyBase.New("EvdaRel", "EvdaRel.exe")
        InstallScanTool()
        StandIn("SecureUpdater.exe")
        Directory.CreateDirectory(Path.Combine(Folder, "trace"))
        Config("BuildNum.txt", "1000")
    End Sub

    ''' <summary>Plugs the interface stand-in in on a scenario of tests/scenarios (its journal lands in the folder).</summary>
    Public Sub Plug(ByVal scenario As String)
        Device = Path.Combine(Folder, scenario)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "scenarios", scenario), Device)
    End Sub

End Class
