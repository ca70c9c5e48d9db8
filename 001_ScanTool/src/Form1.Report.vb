Option Strict Off
Option Explicit On

' The service report (File > Service Report): Report1 filled from what the program has read and
' shown in a print preview, from which it is printed.
Partial Public Class Form1

    ' Without an installed printer Mono's preview says "No printers are installed." and stays empty.
    Private Sub ReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReportToolStripMenuItem.Click
        Dim report As New Report1
        Fill_Report(report)
        Using preview As New PrintPreviewDialog With {.Document = New Telerik.Reporting.Processing.ReportDocument(report)}
            preview.ShowDialog()
        End Using
    End Sub

    ' Address and logo of the Report tab; the Vehicle tab's values; the fault tree's active and
    ' occurred faults with their descriptions; the runtime charts; the history grid (Table2 for
    ' a DI MPEM, else Table1, each in its own panel, the other hidden).
    Friend Sub Fill_Report(ByVal report As Report1)
        report.TextBox_Address.Value = TextBox_Report_Address.Text
        Dim logo As String = TextBox_report_logo_path_and_name.Text.Trim
        If logo <> "" AndAlso IO.File.Exists(logo) Then report.PictureBox1.Value = Image.FromFile(logo)

        Dim summary As String = ""
        Dim shown() As Control = {Cap_MPEM_Vin, MPEM_Vin, Label_Model, MPEM_Model, Cap_MPEM_Engine, MPEM_Engine, Cap_MPEM_Customer, MPEM_Customer,
            Cap_MPEM_Purchase_Date, MPEM_Purchase_Date, Cap_MPEM_AppCode, MPEM_AppCode, Cap_MPEM_TotalHours, MPEM_TotalHours, Cap_MPEM_TotalMin, MPEM_TotalMin,
            Label_TotalDistance, MPEM_TotalDistance, Label_TripHours, MPEM_TripHours, Label_TripDist1, MPEM_TripDist1, Label_TripDist2, MPEM_TripDist2, Label6, Label_LastServicedBy}
        For i = 0 To shown.Length - 1 Step 2
            Dim value As String = shown(i + 1).Text.Trim
            If shown(i + 1) Is MPEM_Model Then value = (value & " " & MPEM_Model_Description.Text).Trim
            If value <> "" Then summary &= "<b>" & shown(i).Text & ":</b> " & Net.WebUtility.HtmlEncode(value) & "<br>"
        Next
        report.Html_summery.Value = summary

        Dim faults As New Dictionary(Of String, String) From {{"Active", ""}, {"Occurred", ""}}
        For Each unit As TreeNode In Faults_TreeView1.Nodes
            For Each group As TreeNode In unit.Nodes
                For Each fault As TreeNode In group.Nodes
                    functions.load_fault_desc(fault.Text, True)
                    faults(group.Text) &= unit.Text & " " & fault.Text & " - " & Net.WebUtility.HtmlEncode(report_faults_text) & "<br>"
                Next
            Next
        Next
        report.Html_active.Value = "<b>Active Faults</b><br>" & If(faults("Active") = "", "None", faults("Active"))
        report.Html_Occurred.Value = "<b>Occurred Faults</b><br>" & If(faults("Occurred") = "", "None", faults("Occurred"))

        Dim runtime() As Integer = {Data_Runtime_Normal, Data_Runtime_Learning, Data_Runtime_Rental, Data_Runtime_Limp}
        For i = 0 To 3
            report.Chart1.Series(0).Items(i).YValue = runtime(i)
        Next
        Dim rpm() As Integer = {Data_RPM_Profile1, Data_RPM_Profile2, Data_RPM_Profile3, Data_RPM_Profile4, Data_RPM_Profile5, Data_RPM_Profile6}
        For i = 0 To 5
            report.Chart2.Series(0).Items(i).YValue = rpm(i)
        Next

        ' One table row per filled grid row (the grid keeps empty rows below the history).
        Dim history As New DataTable
        For c = 1 To 7
            history.Columns.Add("col" & c)
        Next
        For Each row As DataGridViewRow In DataGridView_History.Rows
            If row.Cells(0).Value Is Nothing Then Continue For
            history.Rows.Add(row.Cells.Cast(Of DataGridViewCell).Take(7).Select(Function(cell) CStr(cell.Value)).ToArray())
        Next
        If mpem_type = "DI" Then
            report.Table2.DataSource = history
            report.Panel4.Style.Visible = False
        Else
            report.Table1.DataSource = history
            report.Panel5.Style.Visible = False
        End If
    End Sub

End Class
