''' <summary>
''' Picks one DCB_Cluster_* option table by the cluster's diagnosis code bytes
''' (Form1.CAN_Cluster_Diagnosis_Code_Bytes, 8 upper-case hex characters as read from FB01) and
''' answers feature questions from it, as CAN_DCB_Options_class does for the ECM.
''' </summary>
Public Class CAN_Cluster_DCB_Options_class

    'Is an option installed in the cluster.
    Public Function Has_Installed(ByVal instsel As String) As Boolean
        ' The table is chosen again on every call from the current value of
        ' Form1.CAN_Cluster_Diagnosis_Code_Bytes. After a new cluster read, the next call follows
        ' the new code with no reset here. Each branch builds a new table object, and none is kept
        ' between calls.
        Select Case Form1.CAN_Cluster_Diagnosis_Code_Bytes
            ' Select Case compares the whole string. A value with surrounding spaces or a length
            ' other than eight characters matches no label and reaches Case Else.
            Case "00000000"
                ' instsel is not checked here. Whatever string the caller passes goes unchanged to
                ' the chosen table's Installed method.
                Dim DCB As New DCB_Cluster_00000000
                ' Return leaves the function at once, so each call builds exactly one table
                ' object. The result is whatever Installed returns.
                Return DCB.Installed(instsel)
            Case "00000100"
                Dim DCB As New DCB_Cluster_00000100
                Return DCB.Installed(instsel)
            ' Each label is distinct, and the labels are listed in ascending string order. The
            ' position of a label does not change which branch matches. A new code needs both its
            ' own Case here and its own DCB_Cluster_ class; without the Case, the code falls to
            ' the default table.
            Case "00F00000"
                Dim DCB As New DCB_Cluster_00F00000
                Return DCB.Installed(instsel)
            Case "00F00100"
                Dim DCB As New DCB_Cluster_00F00100
                Return DCB.Installed(instsel)
            Case "00F00200"
                Dim DCB As New DCB_Cluster_00F00200
                Return DCB.Installed(instsel)
            Case "00F00300"
                Dim DCB As New DCB_Cluster_00F00300
                Return DCB.Installed(instsel)
            Case "00F00400"
                Dim DCB As New DCB_Cluster_00F00400
                Return DCB.Installed(instsel)
            Case "00F10000"
                Dim DCB As New DCB_Cluster_00F10000
                Return DCB.Installed(instsel)
            Case "00F20000"
                Dim DCB As New DCB_Cluster_00F20000
                Return DCB.Installed(instsel)
            Case "00F20100"
                Dim DCB As New DCB_Cluster_00F20100
                Return DCB.Installed(instsel)
            Case "00F20200"
                Dim DCB As New DCB_Cluster_00F20200
                Return DCB.Installed(instsel)
            Case "00F30000"
                Dim DCB As New DCB_Cluster_00F30000
                Return DCB.Installed(instsel)
            Case "00F30100"
                Dim DCB As New DCB_Cluster_00F30100
                Return DCB.Installed(instsel)
            Case "00F30200"
                Dim DCB As New DCB_Cluster_00F30200
                Return DCB.Installed(instsel)
            Case "00F40000"
                Dim DCB As New DCB_Cluster_00F40000
                Return DCB.Installed(instsel)
            Case "00F40100"
                Dim DCB As New DCB_Cluster_00F40100
                Return DCB.Installed(instsel)
            Case "00F50000"
                Dim DCB As New DCB_Cluster_00F50000
                Return DCB.Installed(instsel)
            Case "00F50100"
                Dim DCB As New DCB_Cluster_00F50100
                Return DCB.Installed(instsel)
            Case "00F60000"
                Dim DCB As New DCB_Cluster_00F60000
                Return DCB.Installed(instsel)
            Case "00F60100"
                Dim DCB As New DCB_Cluster_00F60100
                Return DCB.Installed(instsel)
            Case "00F70000"
                Dim DCB As New DCB_Cluster_00F70000
                Return DCB.Installed(instsel)
            Case "00F70100"
                Dim DCB As New DCB_Cluster_00F70100
                Return DCB.Installed(instsel)
            Case "00F80000"
                Dim DCB As New DCB_Cluster_00F80000
                Return DCB.Installed(instsel)
            ' The codes are matched only as whole strings. For example, "01000100" and "01000200"
            ' pick different tables even though they share their first four characters.
            Case "01000000"
                Dim DCB As New DCB_Cluster_01000000
                Return DCB.Installed(instsel)
            Case "01000100"
                Dim DCB As New DCB_Cluster_01000100
                Return DCB.Installed(instsel)
            Case "01000200"
                Dim DCB As New DCB_Cluster_01000200
                Return DCB.Installed(instsel)
            Case "01010000"
                Dim DCB As New DCB_Cluster_01010000
                Return DCB.Installed(instsel)
            Case "01010100"
                Dim DCB As New DCB_Cluster_01010100
                Return DCB.Installed(instsel)
            Case "01020000"
                Dim DCB As New DCB_Cluster_01020000
                Return DCB.Installed(instsel)
            Case "01020100"
                Dim DCB As New DCB_Cluster_01020100
                Return DCB.Installed(instsel)
            Case "01030000"
                Dim DCB As New DCB_Cluster_01030000
                Return DCB.Installed(instsel)
            Case "01040000"
                Dim DCB As New DCB_Cluster_01040000
                Return DCB.Installed(instsel)
            ' The last two characters also decide the table. "03000002" and "03000102" are
            ' separate branches, and a code such as "03000000" has no label here, so it takes the
            ' default table.
            Case "03000002"
                Dim DCB As New DCB_Cluster_03000002
                Return DCB.Installed(instsel)
            Case "03000102"
                Dim DCB As New DCB_Cluster_03000102
                Return DCB.Installed(instsel)
            Case "03000202"
                Dim DCB As New DCB_Cluster_03000202
                Return DCB.Installed(instsel)
            Case "03000300"
                Dim DCB As New DCB_Cluster_03000300
                Return DCB.Installed(instsel)
            Case "03010000"
                Dim DCB As New DCB_Cluster_03010000
                Return DCB.Installed(instsel)
            Case "03010100"
                Dim DCB As New DCB_Cluster_03010100
                Return DCB.Installed(instsel)
            ' "03010100" and "03010102" differ only in their final two characters, yet each
            ' selects its own class.
            Case "03010102"
                Dim DCB As New DCB_Cluster_03010102
                Return DCB.Installed(instsel)
            Case "03010200"
                Dim DCB As New DCB_Cluster_03010200
                Return DCB.Installed(instsel)
            Case "03010202"
                Dim DCB As New DCB_Cluster_03010202
                Return DCB.Installed(instsel)
            Case "03010300"
                Dim DCB As New DCB_Cluster_03010300
                Return DCB.Installed(instsel)
            Case "03610000"
                Dim DCB As New DCB_Cluster_03610000
                Return DCB.Installed(instsel)
            Case "03620000"
                Dim DCB As New DCB_Cluster_03620000
                Return DCB.Installed(instsel)
            ' The selected class is always the one whose name ends with the same eight characters
            ' as the matched label. A label and class pair added elsewhere in the list must keep
            ' that match.
            Case "06F00000"
                Dim DCB As New DCB_Cluster_06F00000
                Return DCB.Installed(instsel)
            Case "06F10000"
                Dim DCB As New DCB_Cluster_06F10000
                Return DCB.Installed(instsel)
            Case "06F20000"
                Dim DCB As New DCB_Cluster_06F20000
                Return DCB.Installed(instsel)
            Case "07020000"
                Dim DCB As New DCB_Cluster_07020000
                Return DCB.Installed(instsel)
            ' No cluster read yet, or a cluster not listed above.
            Case Else
                ' This branch also handles Nothing. VB string comparison treats Nothing as an
                ' empty string, which equals no label, so Has_Installed still returns the default
                ' table's answer instead of failing on the Select.
                Dim DCB As New DCB_Cluster_Default
                Return DCB.Installed(instsel)
        End Select
    End Function
End Class
