''' <summary>
''' Each class here stands for one configuration number: DESC gives it fixed display text, and
''' Installed says whether it supports an operation label. Installed returns True only when the
''' passed string equals one of that class's case labels, and False for anything else. No class
''' keeps fields or state, so calls can come in any order and one instance serves as well as
''' another. Labels carry a trailing code, so asking several classes the same label gets True only
''' from those that spell it with the same code. The last True entry in each list is a fault-table
''' key whose suffix repeats the class's own number.
''' </summary>
Public Class YDCB_0002
    ''' <summary>
    ''' DESC is a constant, and YDCB_0002 through YDCB_0005 all return the same "OUTBOARD" text, so
    ''' DESC alone cannot tell those four apart.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "OUTBOARD"
        End Get
    End Property

    ''' <summary>
    ''' The argument is compared whole against each case label, including the trailing code. In VB a
    ''' Nothing string compares equal to an empty string, and no case here is empty, so Nothing
    ''' gives False rather than an error.
    ''' </summary>
    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                ' Worked trace: "READ ECU NUMBER D003" hits the next case and returns True, while
                ' "READ ECU NUMBER" with no code matches nothing and drops to Case Else, returning
                ' False.
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                Case "READ ACTIVE FAULTS STATUS D004"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D006"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D037"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D02A"
                    Return True
                ' This class pairs coils as 1 & 4 and 2 & 3. YDCB_0003 reuses the D00C code but
                ' names the pair "2 & 5", so the label for the same code differs between the two
                ' classes.
                Case "ACTIVATE IGNITION COILS 1 & 4 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 & 3 D00C"
                    Return True
                Case "ACTIVATE INJECTOR 1 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 D00E"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                Case "ACTIVATE ISC VALVE D038"
                    Return True
                Case "FULLY OPEN ISC VALVE D039"
                    Return True
                ' The initiate, repeat and cancel labels form one group; here they carry D03A,
                ' D03B and D03C, and only the cancel code D03C is shared with the later outboard
                ' classes.
                Case "ANGLE OF ISC VALVE OPENING-INITIATE D03A"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-REPEAT D03B"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-CANCEL D03C"
                    Return True
                ' The fault-table key follows the pattern "FAUL_TABLE_" plus this class's number,
                ' spelled exactly as written.
                Case "FAUL_TABLE_0002"
                    Return True

                ' Every label not listed above, including an empty string, lands here and is
                ' reported as not installed.
                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
''' <summary>
''' Same DESC text as YDCB_0002, but this list covers coils and injectors in three pairs and adds a
''' fuel feed pump. It also moves the monitor and most valve entries to different codes, so a label
''' that works for YDCB_0002 may return False here.
''' </summary>
Public Class YDCB_0003
    Public ReadOnly Property DESC() As String
        Get
            Return "OUTBOARD"
        End Get
    End Property

    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                Case "READ ACTIVE FAULTS STATUS D004"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D006"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                ' The monitor code here is D03D, so "ENGINE MONITOR D037" from YDCB_0002 falls
                ' through to Case Else in this class.
                Case "ENGINE MONITOR D03D"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D02A"
                    Return True
                Case "ACTIVATE IGNITION COILS 1 & 4 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 & 5 D00C"
                    Return True
                Case "ACTIVATE IGNITION COILS 3 & 6 D019"
                    Return True
                Case "ACTIVATE INJECTOR 1 & 4 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 & 5 D00E"
                    Return True
                Case "ACTIVATE INJECTOR 3 & 6 D00F"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                ' This fuel feed pump entry does not appear in YDCB_0002's list, so only the
                ' classes that include it return True for it.
                Case "ACTIVATE FUEL FEED PUMP D02F"
                    Return True
                Case "ACTIVATE ISC VALVE D038"
                    Return True
                Case "FULLY OPEN ISC VALVE D03E"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-INITIATE D03F"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-REPEAT D040"
                    Return True
                ' Cancel keeps D03C while initiate and repeat moved to D03F and D040, so the three
                ' codes in this group are not consecutive.
                Case "ANGLE OF ISC VALVE OPENING-CANCEL D03C"
                    Return True
                Case "FAUL_TABLE_0003"
                    Return True

                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
''' <summary>
''' The entries match YDCB_0003 except for three: occurred faults uses D028, the monitor uses D041,
''' and the fault-table key ends in 0004.
''' </summary>
Public Class YDCB_0004
    Public ReadOnly Property DESC() As String
        Get
            Return "OUTBOARD"
        End Get
    End Property

    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                Case "READ ACTIVE FAULTS STATUS D004"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D028"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D041"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D02A"
                    Return True
                Case "ACTIVATE IGNITION COILS 1 & 4 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 & 5 D00C"
                    Return True
                Case "ACTIVATE IGNITION COILS 3 & 6 D019"
                    Return True
                Case "ACTIVATE INJECTOR 1 & 4 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 & 5 D00E"
                    Return True
                Case "ACTIVATE INJECTOR 3 & 6 D00F"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                Case "ACTIVATE FUEL FEED PUMP D02F"
                    Return True
                Case "ACTIVATE ISC VALVE D038"
                    Return True
                Case "FULLY OPEN ISC VALVE D03E"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-INITIATE D03F"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-REPEAT D040"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-CANCEL D03C"
                    Return True
                Case "FAUL_TABLE_0004"
                    Return True

                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
''' <summary>
''' The entries follow YDCB_0004 except for three: active faults uses D042, the monitor label has no
''' code, and the fault-table key ends in 0005.
''' </summary>
Public Class YDCB_0005
    Public ReadOnly Property DESC() As String
        Get
            Return "OUTBOARD"
        End Get
    End Property

    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                Case "READ ACTIVE FAULTS STATUS D042"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D028"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                ' This label carries no trailing code, so only the bare text "ENGINE MONITOR"
                ' matches; "ENGINE MONITOR D041" returns False in this class.
                Case "ENGINE MONITOR"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D02A"
                    Return True
                Case "ACTIVATE IGNITION COILS 1 & 4 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 & 5 D00C"
                    Return True
                Case "ACTIVATE IGNITION COILS 3 & 6 D019"
                    Return True
                Case "ACTIVATE INJECTOR 1 & 4 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 & 5 D00E"
                    Return True
                Case "ACTIVATE INJECTOR 3 & 6 D00F"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                Case "ACTIVATE FUEL FEED PUMP D02F"
                    Return True
                Case "ACTIVATE ISC VALVE D038"
                    Return True
                Case "FULLY OPEN ISC VALVE D03E"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-INITIATE D03F"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-REPEAT D040"
                    Return True
                Case "ANGLE OF ISC VALVE OPENING-CANCEL D03C"
                    Return True
                Case "FAUL_TABLE_0005"
                    Return True

                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
''' <summary>
''' DESC gives different text from the outboard classes. The list has four single injectors, four
''' drop-cylinder entries and no ISC valve entries, so valve labels return False here.
''' </summary>
Public Class YDCB_1000
    Public ReadOnly Property DESC() As String
        Get
            Return "PWC ECU"
        End Get
    End Property

    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                Case "READ ACTIVE FAULTS STATUS D004"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D006"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D01B"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                ' Engine hours by RPM uses D00A here, whereas every outboard class above lists
                ' D02A.
                Case "ENGINE HOURS BY RPM D00A"
                    Return True
                Case "ACTIVATE IGNITION COILS 1 & 4 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 & 3 D00C"
                    Return True
                Case "ACTIVATE INJECTOR 1 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 D00E"
                    Return True
                Case "ACTIVATE INJECTOR 3 D00F"
                    Return True
                Case "ACTIVATE INJECTOR 4 D010"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                ' The four drop-cylinder labels take consecutive codes D013 through D016, one per
                ' cylinder number.
                Case "DROP CYLINDER 1 D013"
                    Return True
                Case "DROP CYLINDER 2 D014"
                    Return True
                Case "DROP CYLINDER 3 D015"
                    Return True
                Case "DROP CYLINDER 4 D016"
                    Return True
                Case "FAUL_TABLE_1000"
                    Return True
                ' As in the other classes, any string not among the cases above returns False.
                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
''' <summary>
''' This class lists each of the four coils on its own, with coil 4 at D020. It adds an idle bypass
''' valve motor entry at D012 and keeps the same four drop-cylinder entries as YDCB_1000.
''' </summary>
Public Class YDCB_1001
    Public ReadOnly Property DESC() As String
        Get
            Return "2005+ FXHO PWC"
        End Get
    End Property

    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                Case "READ ACTIVE FAULTS STATUS D004"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D006"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D008"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D00A"
                    Return True
                ' The single-coil labels still read "COILS" in the plural, and a caller must pass
                ' them exactly as written to get True.
                Case "ACTIVATE IGNITION COILS 1 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 D00C"
                    Return True
                Case "ACTIVATE IGNITION COILS 3 D019"
                    Return True
                Case "ACTIVATE IGNITION COILS 4 D020"
                    Return True
                Case "ACTIVATE INJECTOR 1 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 D00E"
                    Return True
                Case "ACTIVATE INJECTOR 3 D00F"
                    Return True
                Case "ACTIVATE INJECTOR 4 D010"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                Case "ACTIVATE IDLE BYPASS VALVE MOTOR D012"
                    Return True
                Case "DROP CYLINDER 1 D013"
                    Return True
                Case "DROP CYLINDER 2 D014"
                    Return True
                Case "DROP CYLINDER 3 D015"
                    Return True
                Case "DROP CYLINDER 4 D016"
                    Return True
                Case "FAUL_TABLE_1001"
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
''' <summary>
''' This class lists only three coils, three injectors and three drop-cylinder entries, so any
''' cylinder-4 label returns False. It adds stepping motor and YPVS entries not found in the other
''' classes.
''' </summary>
Public Class YDCB_1002
    Public ReadOnly Property DESC() As String
        Get
            Return "2003+ GP1300R PWC"
        End Get
    End Property

    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                Case "READ ACTIVE FAULTS STATUS D004"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D006"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D017"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                ' Engine hours by RPM is D018 here, unlike D00A in the other two PWC classes.
                Case "ENGINE HOURS BY RPM D018"
                    Return True
                Case "ACTIVATE IGNITION COILS 1 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 D00C"
                    Return True
                Case "ACTIVATE IGNITION COILS 3 D019"
                    Return True
                Case "ACTIVATE INJECTOR 1 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 D00E"
                    Return True
                Case "ACTIVATE INJECTOR 3 D00F"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                ' Like the bare monitor label in YDCB_0005, this entry has no trailing code, so
                ' only the exact text without a suffix matches.
                Case "ACTIVATE STEPPING MOTOR"
                    Return True
                Case "ACTIVATE YPVS D01A"
                    Return True
                Case "DROP CYLINDER 1 D013"
                    Return True
                Case "DROP CYLINDER 2 D014"
                    Return True
                Case "DROP CYLINDER 3 D015"
                    Return True
                Case "FAUL_TABLE_1002"
                    Return True
                ' Unlisted labels, such as the cylinder-4 entries present in YDCB_1001, return
                ' False here.
                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
