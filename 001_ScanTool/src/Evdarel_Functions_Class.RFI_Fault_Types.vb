' Marks fault status cells in the RFI faults grid on Form1 from six-character fault code strings.
' A single private Sub matches each of sixty codes to one of thirty rows and writes either
' "Occurred" or "Active" into column 1 of that row. The grid on Form1's default instance is the
' only state involved, and it is shared with whatever else reads or writes that form. The Sub only
' ever sets a cell; it never clears or resets one, so a status stays until a later call overwrites
' it. Many of the imported namespaces are not used here.
Imports ScanTool.Sql_Functions_Class
Imports System.Data.SqlClient
Imports System.Data.DataRowCollection
Imports System.Data.DataSet
Imports System.Data.DataTable
Imports System.Data.DataRow
Imports Telerik.Reporting
Imports System.Drawing.Printing
Imports Telerik.ReportViewer.WinForms
Imports System.IO.Ports


Partial Public Class Evdarel_Functions_Class

    'RFI FAULTS-------------------------------------------------------

    Private Sub RFI_Fault_Type(ByVal fault As String)
        ' Each code is compared as a whole string, not as a parsed number, so leading zeros and
        ' length must match exactly: "21487" will not match "021487". With the default Binary
        ' Option Compare the match is case-sensitive, so "ffff80" would not match "FFFF80". There
        ' is no Case Else, so an unrecognised, empty or Nothing code falls through silently and
        ' leaves the grid unchanged.
        Select Case fault

            ' The first thirty cases write "Occurred" to rows 0 to 29 in order. The grid must
            ' already hold at least thirty rows, because Rows(n) throws an
            ' ArgumentOutOfRangeException for any missing index.
            Case "FFFF80"
                ' Index 1 is the grid's second column. The string is stored as the cell's value
                ' and replaces whatever the cell held before.
                Form1.DataGridView_RFI_Faults.Rows(0).Cells(1).Value = "Occurred"
            Case "FFFF9B"
                Form1.DataGridView_RFI_Faults.Rows(1).Cells(1).Value = "Occurred"
            Case "FFFEAB"
                Form1.DataGridView_RFI_Faults.Rows(2).Cells(1).Value = "Occurred"
            Case "FFFD90"
                Form1.DataGridView_RFI_Faults.Rows(3).Cells(1).Value = "Occurred"
            Case "FFFDA5"
                Form1.DataGridView_RFI_Faults.Rows(4).Cells(1).Value = "Occurred"

            ' Rows 5 and 6 take codes from this pair. The same row numbers appear again in the
            ' "Active" block further down.
            Case "021487"
                Form1.DataGridView_RFI_Faults.Rows(5).Cells(1).Value = "Occurred"
            Case "021486"
                Form1.DataGridView_RFI_Faults.Rows(6).Cells(1).Value = "Occurred"

            Case "020A9D"
                Form1.DataGridView_RFI_Faults.Rows(7).Cells(1).Value = "Occurred"
            Case "020A9E"
                Form1.DataGridView_RFI_Faults.Rows(8).Cells(1).Value = "Occurred"
            Case "02069B"
                Form1.DataGridView_RFI_Faults.Rows(9).Cells(1).Value = "Occurred"
            Case "02069F"
                Form1.DataGridView_RFI_Faults.Rows(10).Cells(1).Value = "Occurred"
            Case "02069C"
                Form1.DataGridView_RFI_Faults.Rows(11).Cells(1).Value = "Occurred"
            Case "021FA3"
                Form1.DataGridView_RFI_Faults.Rows(12).Cells(1).Value = "Occurred"
            Case "021F86"
                Form1.DataGridView_RFI_Faults.Rows(13).Cells(1).Value = "Occurred"
            Case "020183"
                Form1.DataGridView_RFI_Faults.Rows(14).Cells(1).Value = "Occurred"
            Case "02019B"
                Form1.DataGridView_RFI_Faults.Rows(15).Cells(1).Value = "Occurred"
            Case "020F9D"
                Form1.DataGridView_RFI_Faults.Rows(16).Cells(1).Value = "Occurred"
            Case "020F9E"
                Form1.DataGridView_RFI_Faults.Rows(17).Cells(1).Value = "Occurred"
            Case "02109D"
                Form1.DataGridView_RFI_Faults.Rows(18).Cells(1).Value = "Occurred"
            Case "02109E"
                Form1.DataGridView_RFI_Faults.Rows(19).Cells(1).Value = "Occurred"
            ' Row numbers keep rising by one per case, so the position of a case in this block
            ' equals the row it writes.
            Case "04E19C"
                Form1.DataGridView_RFI_Faults.Rows(20).Cells(1).Value = "Occurred"
            Case "04E19D"
                Form1.DataGridView_RFI_Faults.Rows(21).Cells(1).Value = "Occurred"
            Case "04E19E"
                Form1.DataGridView_RFI_Faults.Rows(22).Cells(1).Value = "Occurred"
            Case "04E29C"
                Form1.DataGridView_RFI_Faults.Rows(23).Cells(1).Value = "Occurred"
            Case "04E29D"
                Form1.DataGridView_RFI_Faults.Rows(24).Cells(1).Value = "Occurred"
            Case "04E29E"
                Form1.DataGridView_RFI_Faults.Rows(25).Cells(1).Value = "Occurred"
            Case "04EB9C"
                Form1.DataGridView_RFI_Faults.Rows(26).Cells(1).Value = "Occurred"
            Case "04DB9C"
                Form1.DataGridView_RFI_Faults.Rows(27).Cells(1).Value = "Occurred"
            Case "04DB9D"
                Form1.DataGridView_RFI_Faults.Rows(28).Cells(1).Value = "Occurred"
            Case "04DB9E"
                Form1.DataGridView_RFI_Faults.Rows(29).Cells(1).Value = "Occurred"


            ' The second thirty cases target the same rows 0 to 29, in the same order, but write
            ' "Active". The two states have no precedence rule, so the last call for a row wins.
            ' Passing "FFFF80" and then "FFFF00" leaves row 0 as "Active", and passing them in the
            ' reverse order leaves it as "Occurred".
            Case "FFFF00"
                Form1.DataGridView_RFI_Faults.Rows(0).Cells(1).Value = "Active"
            Case "FFFF1B"
                Form1.DataGridView_RFI_Faults.Rows(1).Cells(1).Value = "Active"
            Case "FFFE2B"
                Form1.DataGridView_RFI_Faults.Rows(2).Cells(1).Value = "Active"
            Case "FFFD10"
                Form1.DataGridView_RFI_Faults.Rows(3).Cells(1).Value = "Active"
            Case "FFFD25"
                Form1.DataGridView_RFI_Faults.Rows(4).Cells(1).Value = "Active"
            ' Row 5 is written here and also by "021487" above. Any change to a row's meaning must
            ' update both its "Occurred" case and its "Active" case.
            Case "021407"
                Form1.DataGridView_RFI_Faults.Rows(5).Cells(1).Value = "Active"
            Case "021406"
                Form1.DataGridView_RFI_Faults.Rows(6).Cells(1).Value = "Active"
            Case "020A1D"
                Form1.DataGridView_RFI_Faults.Rows(7).Cells(1).Value = "Active"
            Case "020A1E"
                Form1.DataGridView_RFI_Faults.Rows(8).Cells(1).Value = "Active"
            Case "02061B"
                Form1.DataGridView_RFI_Faults.Rows(9).Cells(1).Value = "Active"
            Case "02061F"
                Form1.DataGridView_RFI_Faults.Rows(10).Cells(1).Value = "Active"
            Case "02061C"
                Form1.DataGridView_RFI_Faults.Rows(11).Cells(1).Value = "Active"
            Case "021F23"
                Form1.DataGridView_RFI_Faults.Rows(12).Cells(1).Value = "Active"
            Case "021F06"
                Form1.DataGridView_RFI_Faults.Rows(13).Cells(1).Value = "Active"
            Case "020103"
                Form1.DataGridView_RFI_Faults.Rows(14).Cells(1).Value = "Active"
            Case "02011B"
                Form1.DataGridView_RFI_Faults.Rows(15).Cells(1).Value = "Active"
            Case "020F1D"
                Form1.DataGridView_RFI_Faults.Rows(16).Cells(1).Value = "Active"
            Case "020F1E"
                Form1.DataGridView_RFI_Faults.Rows(17).Cells(1).Value = "Active"
            Case "02101D"
                Form1.DataGridView_RFI_Faults.Rows(18).Cells(1).Value = "Active"
            Case "02101E"
                Form1.DataGridView_RFI_Faults.Rows(19).Cells(1).Value = "Active"
            Case "04E11C"
                Form1.DataGridView_RFI_Faults.Rows(20).Cells(1).Value = "Active"
            Case "04E11D"
                Form1.DataGridView_RFI_Faults.Rows(21).Cells(1).Value = "Active"
            Case "04E11E"
                Form1.DataGridView_RFI_Faults.Rows(22).Cells(1).Value = "Active"
            Case "04E21C"
                Form1.DataGridView_RFI_Faults.Rows(23).Cells(1).Value = "Active"
            Case "04E21D"
                Form1.DataGridView_RFI_Faults.Rows(24).Cells(1).Value = "Active"
            Case "04E21E"
                Form1.DataGridView_RFI_Faults.Rows(25).Cells(1).Value = "Active"
            Case "04EB1C"
                Form1.DataGridView_RFI_Faults.Rows(26).Cells(1).Value = "Active"
            Case "04DB1C"
                Form1.DataGridView_RFI_Faults.Rows(27).Cells(1).Value = "Active"
            Case "04DB1D"
                Form1.DataGridView_RFI_Faults.Rows(28).Cells(1).Value = "Active"
            Case "04DB1E"
                ' Adding a fault takes a new grid row plus one case in each block. Nothing in this
                ' Sub checks that the two blocks stay paired or that the row indexes stay unique.
                Form1.DataGridView_RFI_Faults.Rows(29).Cells(1).Value = "Active"



        End Select

    End Sub

End Class
