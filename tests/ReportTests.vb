' The service report (Form1.Report.vb): Report1 filled from what the program read from a vehicle with
' faults and history, from the program's start behind the licence check (the preview is not opened).
Public Class ReportTests

    ''' <summary>
    ''' The vehicle is read through report.scenario, with the program started behind the licence
    ''' check under the Sea-Doo/Ski-Doo brand. StartVehicle returns only once the vehicle is shown,
    ''' so the report is filled from data the program has already read.
    ''' </summary>
    <Fact>
    Public Sub The_report_holds_the_address_logo_vehicle_faults_charts_and_history()
        ' This is set inside beforeStart and used again at the end, where the same path with
        ' ".missing" added checks that a logo file that is not there leaves the picture empty.
        Dim logo As String = Nothing
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("report.scenario", beforeStart:=
            Sub()
                ' beforeStart runs in the fresh install folder before the program starts, so the
                ' relative config paths below land in its config/ and are read at start.
                logo = Path.Combine(ScanToolHost.Folder, "logo.png")
                ' An 8 by 4 bitmap lets the report's picture be recognised by its size alone.
                Using bmp As New Drawing.Bitmap(8, 4) : bmp.Save(logo) : End Using
                File.WriteAllText(Path.Combine("config", "ReportLogo.txt"), logo)
                File.WriteAllText(Path.Combine("config", "ReportInfo.txt"), "Harbour Marine" & vbCrLf & "1 Dock Road")
            End Sub)
        ' Report1 is filled on the UI thread that owns Form1, and a failed assertion there is
        ' rethrown on the test thread.
        ScanToolHost.OnUi(Sub()
                              Dim report As New ScanTool.Report1
                              form.Fill_Report(report)
                              Assert.Equal("Harbour Marine" & vbCrLf & "1 Dock Road", report.TextBox_Address.Value)
                              Assert.Equal(New Drawing.Size(8, 4), DirectCast(report.PictureBox1.Value, Drawing.Image).Size)
                              Assert.Equal("<b>VIN:</b> YDV24680E909<br><b>Model:</b> 175C SeaDoo RXT<br><b>Engine Number:</b> 8120457<br><b>Owner:</b> SEA RENTALS INC<br>" &
                                           "<b>Purchase Date:</b> 200904<br><b>Application Code:</b> FF<br><b>Total Hours:</b> 22<br><b>Total Minutes:</b> 30<br><b>Last Serviced By:</b> MARIN<br>", report.Html_summery.Value)
                              Assert.Equal("<b>Active Faults</b><br>ECU P0106 - Manifold atmospheric pressure (Intake Pressure Sensor) sensor out of range<br>", report.Html_active.Value)
                              Assert.Equal("<b>Occurred Faults</b><br>ECU P0112 - Intake manifold shorted to ground or open circuit<br>", report.Html_Occurred.Value)
                              Assert.Equal({15, 7, 0, 0}, report.Chart1.Series(0).Items.Select(Function(i) CInt(i.YValue)))
                              Assert.Equal({6, 8, 5, 2, 1, 0}, report.Chart2.Series(0).Items.Select(Function(i) CInt(i.YValue)))
                              Dim rows = DirectCast(report.Table1.DataSource, DataTable).Rows
                              ' The table has one row per step, with the first column running from
                              ' 60 in the first row down to 0.5 and 0 in the last two. Values not
                              ' read show as N/A.
                              Assert.Equal(121, rows.Count)
                              Assert.Equal("60|N/A|N/A|N/A|N/A||", String.Join("|", rows(0).ItemArray))
                              Assert.Equal("0.5|2560|19.8°|176°F|14.5 PSI||", String.Join("|", rows(119).ItemArray))
                              Assert.Equal("0|3200|N/A|194°F|14.4 PSI||", String.Join("|", rows(120).ItemArray))
                              Assert.Equal({True, False}, {report.Panel4.Style.Visible, report.Panel5.Style.Visible})
                              ' The path is changed in the form's text box, not in the config
                              ' file, so Fill_Report takes the logo path from there. A new Report1
                              ' stops the earlier picture from carrying over.
                              form.TextBox_report_logo_path_and_name.Text = logo & ".missing"
                              report = New ScanTool.Report1
                              form.Fill_Report(report)
                              Assert.Null(TryCast(report.PictureBox1.Value, Drawing.Image))
                          End Sub)
    End Sub

End Class
