' Copies sixty pairs of values from the ten MPEM_RFI_60Sec_History arrays on Form1 into the
' DataGridView_History grid, one pair per row. For each row, column 1 gets one array element
' multiplied by 40. Column 2 gets a neighbouring element as a percentage of 256, rounded to one
' decimal place. Rows are filled in a fixed order: from array 10 down to array 1, and within each
' array from the highest index pair downward, before the last three rows return to array 10. The
' arrays are read as they stand when the method is called, and the grid must already contain its
' rows, because nothing here adds rows or fetches data.
Partial Public Class Evdarel_Functions_Class

    ''' <summary>
    ''' Every cell is written by fixed row index, so DataGridView_History needs at least 60 rows and
    ''' at least three columns. Every array read here needs an element at index 16. A shorter grid
    ''' or array throws an out-of-range exception part way through, and the rows before it stay
    ''' updated. Column 0 is never written, so whatever it shows stays as it is.
    ''' </summary>
    Private Sub RFI_History()
        'Elapsed Time
        Form1.DataGridView_History.Rows(0).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_10(9) * 40

        ' Array 10 pairs its elements the other way round from the other arrays in these first
        ' three rows. The count for column 1 sits at the odd index (9, 7, 5) and the percentage
        ' source one below it (8, 6, 4). Rows 3 to 56 take the percentage from one above the odd
        ' index.
        If Form1.MPEM_RFI_60Sec_History_10(8) <> 0 Then
            ' Column 2 is the element's share of 256 as a percent: 64 gives 64 / 256 * 100 = 25.0,
            ' and 1 gives 0.390625, shown as 0.4. The / operator yields a Double, so the fraction
            ' is kept until Math.Round trims it to one decimal.
            Form1.DataGridView_History.Rows(0).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_10(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'MIL Command
        Form1.DataGridView_History.Rows(1).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_10(7) * 40

        ' When the percentage element is zero the If skips the write, so column 2 keeps whatever
        ' it held before, such as the figure from an earlier call, instead of showing 0. Column 1
        ' is written every time regardless.
        If Form1.MPEM_RFI_60Sec_History_10(6) <> 0 Then
            ' Math.Round with one digit uses the default to-even rule at exact midpoints. An
            ' element of 16 gives exactly 6.25, which is stored as 6.2 rather than 6.3.
            Form1.DataGridView_History.Rows(1).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_10(6) / CDbl(256)) * CDbl(100), 1)
        End If
        'Seed Key
        Form1.DataGridView_History.Rows(2).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_10(5) * 40

        ' Column 1 is the element times 40 with no rounding or clamping, so an element of 3 shows
        ' 120 and an element of 0 shows 0.
        If Form1.MPEM_RFI_60Sec_History_10(4) <> 0 Then
            Form1.DataGridView_History.Rows(2).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_10(4) / CDbl(256)) * CDbl(100), 1)
        End If
        'Communications Request
        Form1.DataGridView_History.Rows(3).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_9(15) * 40

        ' From here array 9 supplies six rows in descending index pairs (15/16, 13/14, 11/12,
        ' 9/10, 7/8, 5/6), with the count at the odd index and the percentage at the even index
        ' above it. Arrays 8 down to 1 repeat this same layout in the blocks that follow.
        If Form1.MPEM_RFI_60Sec_History_9(16) <> 0 Then
            Form1.DataGridView_History.Rows(3).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_9(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'PID Command
        Form1.DataGridView_History.Rows(4).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_9(13) * 40

        ' Within an array the row number and the index pair move in lockstep: each step down one
        ' row lowers both indices by two. Inserting a row in the grid therefore means renumbering
        ' every later Rows(n) here.
        If Form1.MPEM_RFI_60Sec_History_9(14) <> 0 Then
            Form1.DataGridView_History.Rows(4).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_9(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'PID Vector
        Form1.DataGridView_History.Rows(5).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_9(11) * 40

        If Form1.MPEM_RFI_60Sec_History_9(12) <> 0 Then
            Form1.DataGridView_History.Rows(5).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_9(12) / CDbl(256)) * CDbl(100), 1)
        End If
        'Vector Request
        Form1.DataGridView_History.Rows(6).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_9(9) * 40

        ' Form1 is referenced by its type name, which in Visual Basic resolves to the form's
        ' default instance. If the program shows a different Form1 instance, that instance's grid
        ' is not updated.
        If Form1.MPEM_RFI_60Sec_History_9(10) <> 0 Then
            Form1.DataGridView_History.Rows(6).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_9(10) / CDbl(256)) * CDbl(100), 1)
        End If
        'Sector Request
        Form1.DataGridView_History.Rows(7).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_9(7) * 40

        If Form1.MPEM_RFI_60Sec_History_9(8) <> 0 Then
            Form1.DataGridView_History.Rows(7).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_9(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'VIN
        Form1.DataGridView_History.Rows(8).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_9(5) * 40

        If Form1.MPEM_RFI_60Sec_History_9(6) <> 0 Then
            Form1.DataGridView_History.Rows(8).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_9(6) / CDbl(256)) * CDbl(100), 1)
        End If
        'Seed
        Form1.DataGridView_History.Rows(9).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_8(15) * 40

        ' Array 8 begins at row 9 and fills rows 9 to 14, walking its pairs from 15/16 down to 5/6
        ' exactly like array 9.
        If Form1.MPEM_RFI_60Sec_History_8(16) <> 0 Then
            Form1.DataGridView_History.Rows(9).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_8(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'Key
        Form1.DataGridView_History.Rows(10).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_8(13) * 40

        If Form1.MPEM_RFI_60Sec_History_8(14) <> 0 Then
            Form1.DataGridView_History.Rows(10).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_8(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'System Diagnostics Error
        Form1.DataGridView_History.Rows(11).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_8(11) * 40

        ' A pair whose elements are both zero shows 0 in column 1 and leaves column 2 untouched. A
        ' row can therefore show a zero count next to an older percentage.
        If Form1.MPEM_RFI_60Sec_History_8(12) <> 0 Then
            Form1.DataGridView_History.Rows(11).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_8(12) / CDbl(256)) * CDbl(100), 1)
        End If
        'Status Word
        Form1.DataGridView_History.Rows(12).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_8(9) * 40

        If Form1.MPEM_RFI_60Sec_History_8(10) <> 0 Then
            Form1.DataGridView_History.Rows(12).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_8(10) / CDbl(256)) * CDbl(100), 1)
        End If
        'Power On
        Form1.DataGridView_History.Rows(13).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_8(7) * 40

        ' Row 13 reads array 8 indices 7 and 8. If index 8 holds 128, the percentage cell reads
        ' 128 / 256 * 100 = 50.
        If Form1.MPEM_RFI_60Sec_History_8(8) <> 0 Then
            Form1.DataGridView_History.Rows(13).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_8(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'Communications Setup
        Form1.DataGridView_History.Rows(14).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_8(5) * 40

        If Form1.MPEM_RFI_60Sec_History_8(6) <> 0 Then
            Form1.DataGridView_History.Rows(14).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_8(6) / CDbl(256)) * CDbl(100), 1)
        End If
        'MIL Status
        Form1.DataGridView_History.Rows(15).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_7(15) * 40

        ' Array 7 takes over at row 15 and fills rows 15 to 20 with the same odd-count,
        ' even-percentage layout.
        If Form1.MPEM_RFI_60Sec_History_7(16) <> 0 Then
            Form1.DataGridView_History.Rows(15).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_7(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'PID Status
        Form1.DataGridView_History.Rows(16).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_7(13) * 40

        If Form1.MPEM_RFI_60Sec_History_7(14) <> 0 Then
            Form1.DataGridView_History.Rows(16).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_7(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'PID Setup
        Form1.DataGridView_History.Rows(17).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_7(11) * 40

        If Form1.MPEM_RFI_60Sec_History_7(12) <> 0 Then
            Form1.DataGridView_History.Rows(17).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_7(12) / CDbl(256)) * CDbl(100), 1)
        End If
        'Vector Setup Lost
        Form1.DataGridView_History.Rows(18).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_7(9) * 40

        If Form1.MPEM_RFI_60Sec_History_7(10) <> 0 Then
            Form1.DataGridView_History.Rows(18).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_7(10) / CDbl(256)) * CDbl(100), 1)
        End If
        'Vector Setup
        Form1.DataGridView_History.Rows(19).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_7(7) * 40

        ' Only columns 1 and 2 of rows 0 to 59 are assigned. The method returns nothing and works
        ' entirely through these writes to the grid.
        If Form1.MPEM_RFI_60Sec_History_7(8) <> 0 Then
            Form1.DataGridView_History.Rows(19).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_7(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'Sector Setup
        Form1.DataGridView_History.Rows(20).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_7(5) * 40

        If Form1.MPEM_RFI_60Sec_History_7(6) <> 0 Then
            Form1.DataGridView_History.Rows(20).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_7(6) / CDbl(256)) * CDbl(100), 1)
        End If
        'VIN Setup
        Form1.DataGridView_History.Rows(21).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_6(15) * 40

        ' Array 6 fills rows 21 to 26, again starting from its 15/16 pair.
        If Form1.MPEM_RFI_60Sec_History_6(16) <> 0 Then
            Form1.DataGridView_History.Rows(21).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_6(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'Seed Setup
        Form1.DataGridView_History.Rows(22).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_6(13) * 40

        If Form1.MPEM_RFI_60Sec_History_6(14) <> 0 Then
            Form1.DataGridView_History.Rows(22).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_6(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'Key Setup
        Form1.DataGridView_History.Rows(23).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_6(11) * 40

        If Form1.MPEM_RFI_60Sec_History_6(12) <> 0 Then
            Form1.DataGridView_History.Rows(23).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_6(12) / CDbl(256)) * CDbl(100), 1)
        End If
        'Status Word Lost
        Form1.DataGridView_History.Rows(24).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_6(9) * 40

        If Form1.MPEM_RFI_60Sec_History_6(10) <> 0 Then
            Form1.DataGridView_History.Rows(24).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_6(10) / CDbl(256)) * CDbl(100), 1)
        End If
        'Status Word Setup
        Form1.DataGridView_History.Rows(25).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_6(7) * 40

        ' Each row is written independently of the others, so the blocks could run in any order,
        ' provided each Rows(n) stays with its own pair of array indices.
        If Form1.MPEM_RFI_60Sec_History_6(8) <> 0 Then
            Form1.DataGridView_History.Rows(25).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_6(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'Pedal Press Detect
        Form1.DataGridView_History.Rows(26).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_6(5) * 40

        If Form1.MPEM_RFI_60Sec_History_6(6) <> 0 Then
            Form1.DataGridView_History.Rows(26).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_6(6) / CDbl(256)) * CDbl(100), 1)
        End If
        'Ign Past Rapid Crank Key
        Form1.DataGridView_History.Rows(27).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_5(15) * 40

        ' Array 5 fills rows 27 to 32.
        If Form1.MPEM_RFI_60Sec_History_5(16) <> 0 Then
            Form1.DataGridView_History.Rows(27).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_5(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'Ign Start Off
        Form1.DataGridView_History.Rows(28).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_5(13) * 40

        If Form1.MPEM_RFI_60Sec_History_5(14) <> 0 Then
            Form1.DataGridView_History.Rows(28).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_5(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'Ign Start On
        Form1.DataGridView_History.Rows(29).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_5(11) * 40

        If Form1.MPEM_RFI_60Sec_History_5(12) <> 0 Then
            Form1.DataGridView_History.Rows(29).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_5(12) / CDbl(256)) * CDbl(100), 1)
        End If
        'Try Pwr On Key
        Form1.DataGridView_History.Rows(30).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_5(9) * 40

        If Form1.MPEM_RFI_60Sec_History_5(10) <> 0 Then
            Form1.DataGridView_History.Rows(30).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_5(10) / CDbl(256)) * CDbl(100), 1)
        End If
        'Wait For Pedal Press
        Form1.DataGridView_History.Rows(31).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_5(7) * 40

        If Form1.MPEM_RFI_60Sec_History_5(8) <> 0 Then
            Form1.DataGridView_History.Rows(31).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_5(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'Wait For Pwr On Key
        Form1.DataGridView_History.Rows(32).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_5(5) * 40

        If Form1.MPEM_RFI_60Sec_History_5(6) <> 0 Then
            Form1.DataGridView_History.Rows(32).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_5(6) / CDbl(256)) * CDbl(100), 1)
        End If
        'Wrong Key
        Form1.DataGridView_History.Rows(33).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_4(15) * 40

        ' Array 4 fills rows 33 to 38, still counting down from indices 15/16.
        If Form1.MPEM_RFI_60Sec_History_4(16) <> 0 Then
            Form1.DataGridView_History.Rows(33).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_4(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'Wrong Multi msgbox.show extended
        Form1.DataGridView_History.Rows(34).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_4(13) * 40

        If Form1.MPEM_RFI_60Sec_History_4(14) <> 0 Then
            Form1.DataGridView_History.Rows(34).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_4(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'Wrong Extended Frame
        Form1.DataGridView_History.Rows(35).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_4(11) * 40

        If Form1.MPEM_RFI_60Sec_History_4(12) <> 0 Then
            Form1.DataGridView_History.Rows(35).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_4(12) / CDbl(256)) * CDbl(100), 1)
        End If
        'Wrong Ident Code
        Form1.DataGridView_History.Rows(36).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_4(9) * 40

        If Form1.MPEM_RFI_60Sec_History_4(10) <> 0 Then
            Form1.DataGridView_History.Rows(36).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_4(10) / CDbl(256)) * CDbl(100), 1)
        End If
        'Wrong Ecu Addr
        Form1.DataGridView_History.Rows(37).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_4(7) * 40

        ' If the grid has been sorted, Rows(n) refers to whichever row now sits at position n. The
        ' fixed numbers here assume the rows keep their original order.
        If Form1.MPEM_RFI_60Sec_History_4(8) <> 0 Then
            Form1.DataGridView_History.Rows(37).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_4(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'Wrong Ecu Format
        Form1.DataGridView_History.Rows(38).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_4(5) * 40

        If Form1.MPEM_RFI_60Sec_History_4(6) <> 0 Then
            Form1.DataGridView_History.Rows(38).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_4(6) / CDbl(256)) * CDbl(100), 1)
        End If
        '0x10
        Form1.DataGridView_History.Rows(39).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_3(15) * 40

        ' Array 3 fills rows 39 to 44, walking its pairs from 15/16 down to 5/6 like the arrays
        ' before it.
        If Form1.MPEM_RFI_60Sec_History_3(16) <> 0 Then
            Form1.DataGridView_History.Rows(39).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_3(16) / CDbl(256)) * CDbl(100), 1)
        End If
        '0x0C
        Form1.DataGridView_History.Rows(40).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_3(13) * 40

        If Form1.MPEM_RFI_60Sec_History_3(14) <> 0 Then
            Form1.DataGridView_History.Rows(40).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_3(14) / CDbl(256)) * CDbl(100), 1)
        End If
        '0x08
        Form1.DataGridView_History.Rows(41).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_3(11) * 40

        If Form1.MPEM_RFI_60Sec_History_3(12) <> 0 Then
            Form1.DataGridView_History.Rows(41).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_3(12) / CDbl(256)) * CDbl(100), 1)
        End If
        '0x04
        Form1.DataGridView_History.Rows(42).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_3(9) * 40

        If Form1.MPEM_RFI_60Sec_History_3(10) <> 0 Then
            Form1.DataGridView_History.Rows(42).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_3(10) / CDbl(256)) * CDbl(100), 1)
        End If
        '0x02
        Form1.DataGridView_History.Rows(43).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_3(7) * 40

        If Form1.MPEM_RFI_60Sec_History_3(8) <> 0 Then
            Form1.DataGridView_History.Rows(43).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_3(8) / CDbl(256)) * CDbl(100), 1)
        End If
        '0x01
        Form1.DataGridView_History.Rows(44).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_3(5) * 40

        If Form1.MPEM_RFI_60Sec_History_3(6) <> 0 Then
            Form1.DataGridView_History.Rows(44).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_3(6) / CDbl(256)) * CDbl(100), 1)
        End If
        '0x00 Failure At Key
        Form1.DataGridView_History.Rows(45).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_2(15) * 40

        ' Array 2 fills rows 45 to 50.
        If Form1.MPEM_RFI_60Sec_History_2(16) <> 0 Then
            Form1.DataGridView_History.Rows(45).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_2(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'PID Timeout
        Form1.DataGridView_History.Rows(46).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_2(13) * 40

        If Form1.MPEM_RFI_60Sec_History_2(14) <> 0 Then
            Form1.DataGridView_History.Rows(46).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_2(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'Vector Timeout
        Form1.DataGridView_History.Rows(47).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_2(11) * 40

        ' Grid cells belong to a Windows Forms control, so this method has to run on the thread
        ' that created Form1's grid.
        If Form1.MPEM_RFI_60Sec_History_2(12) <> 0 Then
            Form1.DataGridView_History.Rows(47).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_2(12) / CDbl(256)) * CDbl(100), 1)
        End If
        'Sector Timeout
        Form1.DataGridView_History.Rows(48).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_2(9) * 40

        If Form1.MPEM_RFI_60Sec_History_2(10) <> 0 Then
            Form1.DataGridView_History.Rows(48).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_2(10) / CDbl(256)) * CDbl(100), 1)
        End If
        'VIN Timeout
        Form1.DataGridView_History.Rows(49).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_2(7) * 40

        If Form1.MPEM_RFI_60Sec_History_2(8) <> 0 Then
            Form1.DataGridView_History.Rows(49).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_2(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'Seed Timeout
        Form1.DataGridView_History.Rows(50).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_2(5) * 40

        If Form1.MPEM_RFI_60Sec_History_2(6) <> 0 Then
            Form1.DataGridView_History.Rows(50).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_2(6) / CDbl(256)) * CDbl(100), 1)
        End If
        'Key Timeout
        Form1.DataGridView_History.Rows(51).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_1(15) * 40

        ' Array 1, the last in the descending walk, fills rows 51 to 56. In arrays 1 to 9 the
        ' elements below index 5 are never read by this method.
        If Form1.MPEM_RFI_60Sec_History_1(16) <> 0 Then
            Form1.DataGridView_History.Rows(51).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_1(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'System Diag Err TO
        Form1.DataGridView_History.Rows(52).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_1(13) * 40

        If Form1.MPEM_RFI_60Sec_History_1(14) <> 0 Then
            Form1.DataGridView_History.Rows(52).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_1(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'Status Word TO
        Form1.DataGridView_History.Rows(53).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_1(11) * 40

        ' Row 53's count comes from array 1 index 11 and its percentage from index 12. An element
        ' of 2 at index 11 shows 80 in column 1.
        If Form1.MPEM_RFI_60Sec_History_1(12) <> 0 Then
            Form1.DataGridView_History.Rows(53).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_1(12) / CDbl(256)) * CDbl(100), 1)
        End If
        'Power On TO
        Form1.DataGridView_History.Rows(54).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_1(9) * 40

        If Form1.MPEM_RFI_60Sec_History_1(10) <> 0 Then
            Form1.DataGridView_History.Rows(54).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_1(10) / CDbl(256)) * CDbl(100), 1)
        End If
        'Comm Setup TO
        Form1.DataGridView_History.Rows(55).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_1(7) * 40

        If Form1.MPEM_RFI_60Sec_History_1(8) <> 0 Then
            Form1.DataGridView_History.Rows(55).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_1(8) / CDbl(256)) * CDbl(100), 1)
        End If
        'New Session
        Form1.DataGridView_History.Rows(56).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_1(5) * 40

        If Form1.MPEM_RFI_60Sec_History_1(6) <> 0 Then
            Form1.DataGridView_History.Rows(56).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_1(6) / CDbl(256)) * CDbl(100), 1)
        End If
        'MIL On
        Form1.DataGridView_History.Rows(57).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_10(15) * 40

        ' The final three rows return to array 10 and take its upper pairs, 15/16, 13/14 and
        ' 11/12, in the usual odd-count, even-above layout rather than the reversed pairing of
        ' rows 0 to 2. Together with those first rows, every index of array 10 from 4 to 16 is
        ' read.
        If Form1.MPEM_RFI_60Sec_History_10(16) <> 0 Then
            Form1.DataGridView_History.Rows(57).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_10(16) / CDbl(256)) * CDbl(100), 1)
        End If
        'PID On
        Form1.DataGridView_History.Rows(58).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_10(13) * 40

        If Form1.MPEM_RFI_60Sec_History_10(14) <> 0 Then
            Form1.DataGridView_History.Rows(58).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_10(14) / CDbl(256)) * CDbl(100), 1)
        End If
        'VS Setup Req
        Form1.DataGridView_History.Rows(59).Cells(1).Value = Form1.MPEM_RFI_60Sec_History_10(11) * 40

        ' Row 59 is the last row written, so any grid rows past it keep their existing values.
        If Form1.MPEM_RFI_60Sec_History_10(12) <> 0 Then
            ' Nothing clamps the percentage. An element of 255 gives 99.6, 256 gives 100, and
            ' anything larger shows more than 100.
            Form1.DataGridView_History.Rows(59).Cells(2).Value = Math.Round((Form1.MPEM_RFI_60Sec_History_10(12) / CDbl(256)) * CDbl(100), 1)
        End If
    End Sub

End Class
