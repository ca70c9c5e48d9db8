' The ScanTool's start, as My.MyApplication runs it.
Public Class ScanToolStartTests

    <Fact>
    Public Sub Start_up_shows_the_first_run_tabs_and_looks_for_the_interface()
        ' With no scenario and no brand button, the program starts with no interface plugged in
        ' and not behind the licence check.
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram()
        ScanToolHost.OnUi(Sub()
                              Assert.Equal({"About", "Config", "Report_Config"}, form.Main.TabPages.Cast(Of TabPage).Select(Function(t) t.Name).ToArray())
                              Assert.Equal("EvdaRel Build:", form.Text)
                              Assert.True(form.Timer_Hardware_Detection.Enabled)
                              Assert.False(form.loading)
                          End Sub)
        ' A single "trace *.txt" in the fresh folder's trace/ shows that the start opened exactly
        ' one trace log.
        Assert.Single(Directory.GetFiles(Path.Combine(ScanToolHost.Folder, "trace"), "trace *.txt"))
    End Sub

End Class
