''' <summary>
''' Per-model lookup tables answer whether a named display element, tab or key type applies. Each
''' table answers through a default String-indexed property whose Select Case returns a fixed True
''' or False, and any name it does not list gets False. MPEM_HFF differs only in its key-type
''' entries, which it passes on to a CAN_DCB_Options_class instance held by each MPEM_HFF object.
''' Yamaha_DCB_Options_Class picks a YDCB_ table from the string in Form1.m_Diagnosis_Code_Bytes and
''' builds a new instance on every query, so the tables keep no state between calls. Get_Description
''' reads Form1.ECU_Description back after running an "ECU_Desc" query.
''' </summary>
Public Class MPEM_HC

    ''' <summary>
    ''' As the Default property, it is read as table("Tab Name") with no member name. The result
    ''' depends only on the string passed in, so repeated reads agree.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Select Case stops at the first Case whose string equals the argument. Any answer
            ' change must go on the earliest Case with that name.
            Select Case type
                ' Among the four MPEM tables, only this one answers True for "Dual Engines". That
                ' matches its True answers for the Portside and Starboard entries below.
                Case "Dual Engines"
                    Return True
                Case "MPEM_TotalDistance.Visible"
                    Return False
                Case "Label_TotalDistance.Visible"
                    Return False
                Case "MPEM_Model.Visible"
                    Return False
                Case "Label_Model.Visible"
                    Return False
                Case "MPEM_Model_Description.Visible"
                    Return False
                ' The Portside and Starboard labels, values and reset button are all True here and
                ' False in the other three tables, so this model shows a second engine's hours and
                ' date.
                Case "Label Portside"
                    Return True
                Case "Label Starboard format"
                    Return True
                Case "Label Starboard Hours"
                    Return True
                Case "Label Starboard Date"
                    Return True
                Case "MPEM Starboard Date"
                    Return True
                Case "MPEM Starboard Hours"
                    Return True
                Case "Button Reset Starboard"
                    Return True
                Case "Label Portside format"
                    Return True
                ' This name already has an earlier Case in this Select. That earlier Case returns,
                ' so this one never runs, and editing only this answer changes nothing.
                Case "Label Starboard format"
                    Return True
                ' Rental-hour and trip entries are all False here. MPEM_HE and MPEM_HF answer True
                ' for the three rental-hour names.
                Case "Label_RentalHours"
                    Return False
                Case "MPEM_RentalHours"
                    Return False
                Case "Button_Reset_RentalHours"
                    Return False
                Case "Label_TripHours"
                    Return False
                Case "Label_TripDist1"
                    Return False
                Case "Label_TripDist2"
                    Return False
                Case "MPEM_TripHours"
                    Return False
                Case "MPEM_TripDist1"
                    Return False
                Case "MPEM_TripDist2"
                    Return False
                Case "Button_Reset_TripHours"
                    Return False
                Case "Button_Reset_TripDist1"
                    Return False
                Case "Button_Reset_TripDist2"
                    Return False
                ' Only Vehicle, Keys, Settings and Config tabs get True from this table. Every
                ' other listed tab gets False.
                Case "Vehicle Tab"
                    Return True
                Case "Keys Tab"
                    Return True
                Case "Settings Tab"
                    Return True
                Case "Faults Tab"
                    Return False
                Case "DI Faults Tab"
                    Return False
                Case "EActivate Tab"
                    Return False
                Case "Monitor Tab"
                    Return False
                Case "History Tab"
                    Return False
                Case "ECM Tab"
                    Return False
                Case "MPEMInfo Tab"
                    Return False
                Case "Config Tab"
                    Return True
                ' Key types are fixed here: Normal Key is True, Learning and Rental are False.
                ' MPEM_HFF asks its CAN options object for these names instead.
                Case "Normal Key"
                    Return True
                Case "Learning Key"
                    Return False
                Case "Rental Key"
                    Return False
                ' An unlisted name lands here, "CAN Settings Tab" included, as does a misspelling.
                ' An unknown name therefore reads as not installed rather than raising an error.
                Case Else
                    Return False
            End Select
        End Get
    End Property
End Class


Public Class MPEM_HE

    ''' <summary>
    ''' This table gives the same answer as MPEM_HF for every name both list. They differ from
    ''' MPEM_HC in being single-engine, with rental hours shown.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                ' False here hides the dual-engine layout. The whole Portside/Starboard group
                ' below is False to match.
                Case "Dual Engines"
                    Return False
                Case "MPEM_TotalDistance.Visible"
                    Return False
                Case "Label_TotalDistance.Visible"
                    Return False
                Case "MPEM_Model.Visible"
                    Return False
                Case "Label_Model.Visible"
                    Return False
                Case "MPEM_Model_Description.Visible"
                    Return False
                Case "Label Portside"
                    Return False
                Case "Label Starboard format"
                    Return False
                Case "Label Starboard Hours"
                    Return False
                Case "Label Starboard Date"
                    Return False
                Case "MPEM Starboard Date"
                    Return False
                Case "MPEM Starboard Hours"
                    Return False
                Case "Button Reset Starboard"
                    Return False
                Case "Label Portside format"
                    Return False
                ' This second "Label Starboard format" Case is unreachable behind the earlier one.
                ' The earlier Case decides the answer.
                Case "Label Starboard format"
                    Return False
                ' The rental-hour label, value and reset button are all True. That makes this
                ' table and MPEM_HF the only ones that report rental hours as present.
                Case "Label_RentalHours"
                    Return True
                Case "MPEM_RentalHours"
                    Return True
                Case "Button_Reset_RentalHours"
                    Return True
                Case "Label_TripHours"
                    Return False
                Case "Label_TripDist1"
                    Return False
                Case "Label_TripDist2"
                    Return False
                Case "MPEM_TripHours"
                    Return False
                Case "MPEM_TripDist1"
                    Return False
                Case "MPEM_TripDist2"
                    Return False
                Case "Button_Reset_TripHours"
                    Return False
                Case "Button_Reset_TripDist1"
                    Return False
                Case "Button_Reset_TripDist2"
                    Return False
                ' The tab set is the same as MPEM_HC: Vehicle, Keys, Settings and Config only.
                Case "Vehicle Tab"
                    Return True
                Case "Keys Tab"
                    Return True
                Case "Settings Tab"
                    Return True
                Case "Faults Tab"
                    Return False
                Case "DI Faults Tab"
                    Return False
                Case "EActivate Tab"
                    Return False
                Case "Monitor Tab"
                    Return False
                Case "History Tab"
                    Return False
                Case "ECM Tab"
                    Return False
                Case "MPEMInfo Tab"
                    Return False
                Case "Config Tab"
                    Return True
                Case "Normal Key"
                    Return True
                Case "Learning Key"
                    Return False
                Case "Rental Key"
                    Return False
                ' Unlisted names, including "CAN Settings Tab", give False.
                Case Else
                    Return False
            End Select
        End Get
    End Property
End Class

Public Class MPEM_HF

    ''' <summary>
    ''' The answers match MPEM_HE case by case. A change meant for both models has to be made in
    ''' both tables.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Dual Engines"
                    Return False
                Case "MPEM_TotalDistance.Visible"
                    Return False
                Case "Label_TotalDistance.Visible"
                    Return False
                Case "MPEM_Model.Visible"
                    Return False
                Case "Label_Model.Visible"
                    Return False
                Case "MPEM_Model_Description.Visible"
                    Return False
                Case "Label Portside"
                    Return False
                Case "Label Starboard format"
                    Return False
                Case "Label Starboard Hours"
                    Return False
                Case "Label Starboard Date"
                    Return False
                Case "MPEM Starboard Date"
                    Return False
                Case "MPEM Starboard Hours"
                    Return False
                Case "Button Reset Starboard"
                    Return False
                Case "Label Portside format"
                    Return False
                ' The earlier Case with this name wins, so this one never runs.
                Case "Label Starboard format"
                    Return False
                ' True for all three rental-hour entries, as in MPEM_HE.
                Case "Label_RentalHours"
                    Return True
                Case "MPEM_RentalHours"
                    Return True
                Case "Button_Reset_RentalHours"
                    Return True
                Case "Label_TripHours"
                    Return False
                Case "Label_TripDist1"
                    Return False
                Case "Label_TripDist2"
                    Return False
                Case "MPEM_TripHours"
                    Return False
                Case "MPEM_TripDist1"
                    Return False
                Case "MPEM_TripDist2"
                    Return False
                Case "Button_Reset_TripHours"
                    Return False
                Case "Button_Reset_TripDist1"
                    Return False
                Case "Button_Reset_TripDist2"
                    Return False
                Case "Vehicle Tab"
                    Return True
                Case "Keys Tab"
                    Return True
                Case "Settings Tab"
                    Return True
                Case "Faults Tab"
                    Return False
                Case "DI Faults Tab"
                    Return False
                Case "EActivate Tab"
                    Return False
                Case "Monitor Tab"
                    Return False
                Case "History Tab"
                    Return False
                Case "ECM Tab"
                    Return False
                Case "MPEMInfo Tab"
                    Return False
                Case "Config Tab"
                    Return True
                Case "Normal Key"
                    Return True
                Case "Learning Key"
                    Return False
                Case "Rental Key"
                    Return False
                ' Unlisted names give False.
                Case Else
                    Return False
            End Select
        End Get
    End Property
End Class

Public Class MPEM_HFF

    ''' <summary>
    ''' A new options object is created with each MPEM_HFF instance. Only the three key-type cases
    ''' use it, passing upper-case names such as "NORMAL KEY".
    ''' </summary>
    Dim CAN As CAN_DCB_Options_class = New CAN_DCB_Options_class()

    ''' <summary>
    ''' This is the only MPEM table whose answer for some names is not fixed. The three key types
    ''' depend on what CAN.Has_Installed returns at the time of the read.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Dual Engines"
                    Return False
                Case "MPEM_TotalDistance.Visible"
                    Return False
                Case "Label_TotalDistance.Visible"
                    Return False
                ' Model, its label and its description are True only in this table. The other
                ' three return False for all three names.
                Case "MPEM_Model.Visible"
                    Return True
                Case "Label_Model.Visible"
                    Return True
                Case "MPEM_Model_Description.Visible"
                    Return True
                Case "Label Portside"
                    Return False
                Case "Label Starboard format"
                    Return False
                Case "Label Starboard Hours"
                    Return False
                Case "Label Starboard Date"
                    Return False
                Case "MPEM Starboard Date"
                    Return False
                Case "MPEM Starboard Hours"
                    Return False
                Case "Button Reset Starboard"
                    Return False
                Case "Label Portside format"
                    Return False
                Case "Label Starboard format"
                    Return False
                Case "Label_RentalHours"
                    Return False
                Case "MPEM_RentalHours"
                    Return False
                Case "Button_Reset_RentalHours"
                    Return False
                Case "Label_TripHours"
                    Return False
                Case "Label_TripDist1"
                    Return False
                Case "Label_TripDist2"
                    Return False
                Case "MPEM_TripHours"
                    Return False
                Case "MPEM_TripDist1"
                    Return False
                Case "MPEM_TripDist2"
                    Return False
                Case "Button_Reset_TripHours"
                    Return False
                Case "Button_Reset_TripDist1"
                    Return False
                Case "Button_Reset_TripDist2"
                    Return False
                Case "Vehicle Tab"
                    Return True
                Case "Keys Tab"
                    Return True
                ' "Settings Tab" is False here while "CAN Settings Tab" is True. The other tables
                ' do the reverse: they answer True for "Settings Tab" and, having no "CAN Settings
                ' Tab" Case, False for it.
                Case "Settings Tab"
                    Return False
                Case "CAN Settings Tab"
                    Return True
                ' Faults, EActivate, Monitor, History, ECM and MPEMInfo tabs are True only in this
                ' table. DI Faults stays False, as in every table.
                Case "Faults Tab"
                    Return True
                Case "DI Faults Tab"
                    Return False
                Case "EActivate Tab"
                    Return True
                Case "Monitor Tab"
                    Return True
                Case "History Tab"
                    Return True
                Case "ECM Tab"
                    Return True
                Case "MPEMInfo Tab"
                    Return True
                Case "Config Tab"
                    Return True
                Case "Normal Key"
                    ' The If/Else returns exactly the Boolean that Has_Installed gave. For
                    ' example, True from CAN.Has_Installed("NORMAL KEY") makes table("Normal Key")
                    ' True.
                    If CAN.Has_Installed("NORMAL KEY") = True Then
                        Return True
                    Else
                        Return False
                    End If
                Case "Learning Key"
                    ' Learning Key follows the same pattern with the "LEARNING KEY" query.
                    If CAN.Has_Installed("LEARNING KEY") = True Then
                        Return True
                    Else
                        Return False
                    End If
                Case "Rental Key"
                    ' Rental Key follows the same pattern with the "RENTAL KEY" query.
                    If CAN.Has_Installed("RENTAL KEY") = True Then
                        Return True
                    Else
                        Return False
                    End If
                ' Names outside the table give False without consulting CAN.
                Case Else
                    Return False
            End Select
        End Get
    End Property
End Class


Public Class Yamaha_DCB_Options_Class

    ''' <summary>
    ''' It returns the description as Object, holding whatever String Form1.ECU_Description contains
    ''' after the query.
    ''' </summary>
    Public Function Get_Description() As Object
        ' The field is emptied first. If the "ECU_Desc" query leaves it untouched, the caller gets
        ' an empty description rather than one left from an earlier code.
        Form1.ECU_Description = ""
        ' The Boolean result is discarded; only the query's effect on Form1.ECU_Description
        ' matters here.
        Has_Installed("ECU_Desc")
        Return (Form1.ECU_Description)
    End Function

    ''' <summary>
    ''' It dispatches on the string in Form1.m_Diagnosis_Code_Bytes. Each listed code maps to the
    ''' YDCB_ class of the same digits, and instsel goes to that class's Installed property
    ''' unchanged.
    ''' </summary>
    Public Function Has_Installed(ByVal instsel As String) As Boolean
        Dim Vehicle As YDCB_0000
        ' Matching is on the whole string. "0000" to "0005" and "1000" to "1008" are listed, plus
        ' "1010"; "1009" is not.
        Select Case Form1.m_Diagnosis_Code_Bytes
            Case "0000"
                ' A fresh table object is built on each call, so changing
                ' Form1.m_Diagnosis_Code_Bytes between calls switches tables at once.
                Vehicle = New YDCB_0000()
                Return (Vehicle.Installed(instsel))
            Case "0001"
                Dim veh As YDCB_0001 = New YDCB_0001()
                Return (veh.Installed(instsel))
            Case "0002"
                Dim veh As YDCB_0002 = New YDCB_0002()
                Return (veh.Installed(instsel))
            Case "0003"
                Dim veh As YDCB_0003 = New YDCB_0003()
                Return (veh.Installed(instsel))
            Case "0004"
                Dim veh As YDCB_0004 = New YDCB_0004()
                Return (veh.Installed(instsel))
            Case "0005"
                Dim veh As YDCB_0005 = New YDCB_0005()
                Return (veh.Installed(instsel))
            Case "1000"
                Dim veh As YDCB_1000 = New YDCB_1000()
                Return (veh.Installed(instsel))
            Case "1001"
                Dim veh As YDCB_1001 = New YDCB_1001()
                Return (veh.Installed(instsel))
            Case "1002"
                Dim veh As YDCB_1002 = New YDCB_1002()
                Return (veh.Installed(instsel))
            Case "1003"
                Dim veh As YDCB_1003 = New YDCB_1003()
                Return (veh.Installed(instsel))
            Case "1004"
                Dim veh As YDCB_1004 = New YDCB_1004()
                Return (veh.Installed(instsel))
            Case "1005"
                Dim veh As YDCB_1005 = New YDCB_1005()
                Return (veh.Installed(instsel))
            Case "1006"
                Dim veh As YDCB_1006 = New YDCB_1006()
                Return (veh.Installed(instsel))
            Case "1007"
                Dim veh As YDCB_1007 = New YDCB_1007()
                Return (veh.Installed(instsel))
            Case "1008"
                Dim veh As YDCB_1008 = New YDCB_1008()
                Return (veh.Installed(instsel))
            Case "1010"
                Dim veh As YDCB_1010 = New YDCB_1010()
                Return (veh.Installed(instsel))
            ' An unlisted code, such as "1009", gets a trace line naming the code. The trace is
            ' flushed at once, and execution then falls through to the final False.
            Case Else
                System.Diagnostics.Trace.WriteLine("Unkown vehicle " & Form1.m_Diagnosis_Code_Bytes)
                System.Diagnostics.Trace.Flush()
        End Select
        ' Only the Case Else path reaches this line, because every listed case returns. For an
        ' unrecognised code, every feature reads as not installed.
        Return False
    End Function

End Class
