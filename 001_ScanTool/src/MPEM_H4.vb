''' <summary>
''' Decides, for one hardware variant, whether a named feature, display field, tab or key type
''' applies, by mapping the string the caller passes to a fixed Boolean. The class holds no state,
''' so each lookup stands alone and calls can come in any order on any instance. Because Installed
''' is the default property, a caller can write instance("Keys Tab") without naming it. Compared
''' with MPEM_H5, this variant answers True for "Dual Engines" and the starboard and portside
''' entries, but False for the rental-hours entries.
''' </summary>
Public Class MPEM_H4
    ''' <summary>
    ''' The key must match a listed string exactly, with its spaces, underscores and any ".Visible"
    ''' suffix. A misspelled key raises no error; it reaches Case Else and comes back False.
    ''' </summary>
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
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

                ' These entries are True here, and so is "Dual Engines" above. MPEM_H7 and MPEM_HA
                ' return False for both groups.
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
                Case "Label Starboard format"
                    Return True

                ' The rental-hours label, value and reset are off only in this variant. MPEM_H5,
                ' MPEM_H7 and MPEM_HA return True for all three.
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

                ' Each explicit False above gives the same answer as this branch, so those entries
                ' only make the known keys visible. A key of Nothing also lands here, because it
                ' matches none of the non-empty cases.
                Case Else
                    Return False
            End Select
        End Get

    End Property
End Class
