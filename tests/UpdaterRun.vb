' Test helper: an install folder holding the built Updater, the web stand-in serving an update, and
' a run of the Updater as its user starts it (mono, from the install folder, through http_proxy).
Public Class UpdaterRun
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "program-runs", Guid.NewGuid().ToString("N"))
    Public ReadOnly Folder As String
    Private ReadOnly answered As New List(Of String)
    Private ReadOnly listening As New Threading.ManualResetEvent(False)
    Private server As Process
    Private port As String

    Public Sub New(Optional ByVal folderName As String = "EvdaRel", Optional ByVal updaterName As String = "SecureUpdater.exe")
        Folder = Path.Combine(Root, folderName)
        Directory.CreateDirectory(Folder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SecureUpdater.exe"), Path.Combine(Folder, updaterName))
        ' Stands in for the ScanTool that the Updater starts: it notes its arguments.
        File.WriteAllText(Path.Combine(Folder, "EvdaRel.exe"), "#!/bin/sh" & vbLf & "echo ""started $@"" > started.txt" & vbLf)
        Run("chmod", "a+rwx " & Root & " " & Folder & " " & Path.Combine(Folder, "EvdaRel.exe"))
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

    ''' <summary>Starts the Updater from its folder; asUser runs it as that user id (not root).</summary>
    Public Function Start(Optional ByVal exeName As String = "SecureUpdater.exe", Optional ByVal asUser As Integer = -1) As Process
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
        psi.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & port
        Return Process.Start(psi)
    End Function

    ''' <summary>Waits for the program to end by itself.</summary>
    Public Shared Sub AwaitExit(ByVal program As Process)
        If Not program.WaitForExit(90000) Then
            program.Kill()
            Assert.True(False, "the program did not end")
        End If
    End Sub

    ''' <summary>Waits for a message box (its caption is the program's title) and answers it with Enter.</summary>
    Public Shared Sub AnswerMessageBox(ByVal caption As String)
        Dim found As Boolean = False
        For i As Integer = 1 To 300
            If Run("xdotool", "search --onlyvisible --name ^" & caption & "$") <> "" Then
                found = True
                Exit For
            End If
            Threading.Thread.Sleep(200)
        Next
        Assert.True(found, "no message box appeared")
        Threading.Thread.Sleep(500)
        Run("xdotool", "key Return")
    End Sub

    Public Function ReadFile(ByVal name As String) As String
        Dim file As String = Path.Combine(Folder, name)
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file).Trim, Nothing)
    End Function

    Private Shared Function Run(ByVal program As String, ByVal args As String) As String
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
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
        Try
            Directory.Delete(Root, True)
        Catch
        End Try
    End Sub

End Class
