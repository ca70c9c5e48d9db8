Imports System.Reflection
Imports System.Threading

' Test helper: runs the ScanTool in this process as My.MyApplication does, on one UI thread that
' pumps messages the whole run (WinForms under Mono wants one UI thread; Form1's default instance
' belongs to the thread that made it). Message boxes and dialogs that the code opens are answered
' by a timer on that thread, and their texts are kept for the test to read.
Public Class ScanToolHost

    Private Shared pump As Control
    Private Shared ReadOnly answers As New List(Of KeyValuePair(Of String, Object))
    Public Shared ReadOnly Messages As New List(Of String)
    Public Shared Folder As String

    ''' <summary>Runs the action on the UI thread and waits for it; its exception is rethrown.</summary>
    Public Shared Sub OnUi(ByVal action As Action)
        Start()
        Dim failure As Exception = Nothing
        pump.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Shared Function OnUi(Of T)(ByVal f As Func(Of T)) As T
        Dim result As T
        OnUi(Sub() result = f())
        Return result
    End Function

    ''' <summary>Waits, with the UI running, until the condition (checked on the UI thread) holds.</summary>
    Public Shared Sub WaitUntil(ByVal condition As Func(Of Boolean), ByVal what As String, Optional ByVal seconds As Integer = 30)
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        Do Until OnUi(condition)
            If Date.Now > limit Then Assert.True(False, "timed out waiting for " & what & "; messages: " & String.Join(" | ", Messages))
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' The next dialog of this form type (or "MessageBox") is answered: a DialogResult closes it
    ''' with that result, a String clicks the button of that name, an Action(Of Form) does what the
    ''' user does in it.
    ''' </summary>
    Public Shared Sub Answer(ByVal formType As String, ByVal response As Object)
        SyncLock answers
            answers.Add(New KeyValuePair(Of String, Object)(formType, response))
        End SyncLock
    End Sub

    ''' <summary>
    ''' A fresh install folder as the working directory (config and trace, the agreement accepted,
    ''' the update check off, English chosen), and the interface stand-in on the scenario given.
    ''' </summary>
    Public Shared Sub NewInstall(Optional ByVal scenario As String = Nothing)
        Folder = Path.Combine(Path.GetTempPath(), "scantool-runs", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Folder, "config"))
        Directory.CreateDirectory(Path.Combine(Folder, "trace"))
        File.WriteAllText(Path.Combine(Folder, "config", "Disclaimer.txt"), "1")
        File.WriteAllText(Path.Combine(Folder, "config", "ShowUpdate.txt"), "false")
        File.WriteAllText(Path.Combine(Folder, "config", "Language.txt"), "en")
        Environment.CurrentDirectory = Folder
        UseScenario(scenario)
        SyncLock Messages
            Messages.Clear()
        End SyncLock
        SyncLock answers
            answers.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Starts the program in a fresh install folder as My.MyApplication does: the Startup event
    ''' (language choice), then the main form is made and shown. A form left by an earlier
    ''' test is closed first, as if that program had ended. With a brandButton (Btn_SeaDoo_and_SkiDoo
    ''' or Btn_Yamaha) the run starts behind the licence check. beforeStart runs in the new install
    ''' folder before the program starts (to write a setting, or a test's own licence register).
    ''' </summary>
    Public Shared Function StartProgram(Optional ByVal scenario As String = Nothing, Optional ByVal brandButton As String = Nothing, Optional ByVal beforeStart As Action = Nothing) As ScanTool.Form1
        NewInstall(scenario)
        FTD2XX_NET.InterfaceStandIn.ResetLicence()
        If brandButton IsNot Nothing Then
            ' Behind the licence check: the test's own call gives the blank interface VIN credits
            ' and the brand approval, and the brand dialog gets this button.
            FTD2XX_NET.InterfaceStandIn.SetLicenceRegister(&H8, 10)
            FTD2XX_NET.InterfaceStandIn.SetLicenceRegister(&H10, 1)
            Answer("Dialog_Select_Brand", brandButton)
        End If
        ' The splash closes itself after a while; a test need not wait for it.
        Answer("SplashScreen1", DialogResult.OK)
        If beforeStart IsNot Nothing Then beforeStart()
        Return OnUi(Function()
                        EndProgram()
                        Dim app As New ScanTool.My.MyApplication()
                        Dim args As New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New List(Of String)))
                        CallHidden(app, "OnStartup", args)
                        CallHidden(app, "OnCreateMainForm")
                        Dim form As ScanTool.Form1 = ScanTool.My.MyProject.Forms.Form1
                        form.Show()
                        Return form
                    End Function)
    End Function

    ''' <summary>
    ''' Starts the program behind the licence check with the Sea-Doo/Ski-Doo brand on a vehicle
    ''' scenario, in the units given ("Metric"; US otherwise), and waits until the vehicle is shown.
    ''' </summary>
    Public Shared Function StartVehicle(ByVal scenario As String, Optional ByVal units As String = Nothing, Optional ByVal beforeStart As Action = Nothing) As ScanTool.Form1
        Dim form As ScanTool.Form1 = StartProgram(scenario, "Btn_SeaDoo_and_SkiDoo",
            Sub()
                If units IsNot Nothing Then File.WriteAllText(Path.Combine("config", "UnitofMeasure.txt"), units)
                If beforeStart IsNot Nothing Then beforeStart()
            End Sub)
        WaitUntil(Function() form.ToolStripSplitButton2.Image Is form.Vehicle_Connected_Image, "the vehicle")
        Return form
    End Function

    ' Ends the program of an earlier start as its process would: its forms (the main form and the
    ' dialogs it made) are disposed here on the UI thread, not finalized once the display is gone.
    Private Shared Sub EndProgram()
        For Each old As ScanTool.Form1 In Application.OpenForms.OfType(Of ScanTool.Form1).ToList()
            old.Timer_Hardware_Detection.Enabled = False
            old.Timer_MPEM_ECU_Detection.Enabled = False
            old.Timer_Data_Proc.Enabled = False
        Next
        Dim forms As Object = ScanTool.My.MyProject.Forms
        For Each field As FieldInfo In forms.GetType().GetFields().Where(Function(f) GetType(Form).IsAssignableFrom(f.FieldType))
            CType(field.GetValue(forms), Form)?.Dispose()
            field.SetValue(forms, Nothing)
        Next
        ScanTool.Evdarel_Hardware_Functions.USB_Close()
        For Each listener As TraceListener In Trace.Listeners.OfType(Of TextWriterTraceListener).ToList()
            Trace.Listeners.Remove(listener)
            listener.Dispose()
        Next
    End Sub

    Private Shared Sub CallHidden(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub

    ''' <summary>Plugs the interface stand-in in on a scenario of tests/scenarios (Nothing unplugs it).</summary>
    Public Shared Sub UseScenario(ByVal scenario As String)
        If scenario Is Nothing Then
            Environment.SetEnvironmentVariable("EVDAREL_DEVICE", Nothing)
        Else
            Dim copy As String = Path.Combine(Folder, scenario)
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "scenarios", scenario), copy, True)
            Environment.SetEnvironmentVariable("EVDAREL_DEVICE", copy)
        End If
    End Sub

    ''' <summary>In the plugged-in scenario's copy (before the program starts) the text given becomes another.</summary>
    Public Shared Sub EditScenario(ByVal text As String, ByVal replacement As String)
        Dim copy As String = Environment.GetEnvironmentVariable("EVDAREL_DEVICE")
        File.WriteAllText(copy, File.ReadAllText(copy).Replace(text, replacement))
    End Sub

    ''' <summary>
    ''' Takes the vehicle away from the open interface, then puts the one of this scenario behind it
    ''' and waits until it is read as readType.
    ''' </summary>
    Public Shared Sub SwapVehicle(ByVal form As ScanTool.Form1, ByVal scenario As String, ByVal readType As String)
        For Each vehicle In {"interface-only.scenario", scenario}
            UseScenario(vehicle)
            OnUi(Sub() FTD2XX_NET.InterfaceStandIn.ReloadScenario())
            WaitUntil(Function() form.MPEM_last_read_type = If(vehicle = scenario, readType, "FirstTimeRun"), vehicle)
        Next
    End Sub

    ''' <summary>How many times the stand-in received this command (hex as the journal spaces it).</summary>
    Public Shared Function Sent(ByVal request As String) As Integer
        Return Journal().Split({vbLf}, StringSplitOptions.None).Count(Function(l) l.Contains(" " & request & " ->"))
    End Function

    ''' <summary>Waits, as a user pauses after the read, until the detection timer has asked the vehicle again.</summary>
    Public Shared Sub WaitForDetectionTick()
        Dim before As Integer = Journal().Length
        WaitUntil(Function() Journal().Length > before, "a detection tick")
    End Sub

    ''' <summary>The names of the tab pages shown, in order.</summary>
    Public Shared Function Tabs(ByVal form As ScanTool.Form1) As String
        Return String.Join(" ", form.Main.TabPages.Cast(Of TabPage).Select(Function(t) t.Name))
    End Function

    ''' <summary>The journal of commands the interface stand-in received.</summary>
    Public Shared Function Journal() As String
        Return File.ReadAllText(FTD2XX_NET.InterfaceStandIn.JournalPath)
    End Function

    Private Shared Sub Start()
        If pump IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 pump = New Control()
                                 pump.CreateControl()
                                 Dim h As IntPtr = pump.Handle
                                 Dim answerer As New Windows.Forms.Timer With {.Interval = 200}
                                 AddHandler answerer.Tick, AddressOf AnswerDialogs
                                 answerer.Start()
                                 ready.Set()
                                 Application.Run(New ApplicationContext())
                             End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ready.WaitOne()
        ' The last program ends as the test run's domain unloads, while the UI thread still runs.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() pump.BeginInvoke(New MethodInvoker(AddressOf EndProgram)).AsyncWaitHandle.WaitOne(10000)
    End Sub

    Private Shared Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            Dim kind As String = If(f.GetType().Name = "MessageBoxForm", "MessageBox", f.GetType().Name)
            Dim response As Object = Nothing
            SyncLock answers
                Dim i As Integer = answers.FindIndex(Function(a) a.Key = kind)
                If i >= 0 Then
                    response = answers(i).Value
                    answers.RemoveAt(i)
                End If
            End SyncLock
            If kind = "MessageBox" Then
                SyncLock Messages
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                End SyncLock
                ' Unexpected message boxes get their first button, so a test never hangs on one.
                f.DialogResult = If(response Is Nothing, DialogResult.OK, CType(response, DialogResult))
                f.Close()
            ElseIf TypeOf response Is DialogResult Then
                f.DialogResult = CType(response, DialogResult)
                f.Close()
            ElseIf TypeOf response Is Action(Of Form) Then
                CType(response, Action(Of Form))(f)
            ElseIf response IsNot Nothing Then
                CType(f.Controls.Find(CStr(response), True)(0), Button).PerformClick()
            End If
        Next
    End Sub

End Class
