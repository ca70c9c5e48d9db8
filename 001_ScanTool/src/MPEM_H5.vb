''' <summary>
''' Maps a feature, field, tab or key-type string to a fixed Boolean for one hardware variant,
''' through a stateless default property that callers index as instance("name"). Lookups are
''' independent, so no call order is needed. This variant has the widest set of display fields among
''' the four classes in this group: the dual-engine and starboard entries are on, as in MPEM_H4, and
''' the rental-hours entries are on, as in MPEM_H7 and MPEM_HA. It turns on the same tabs as MPEM_H4
''' and MPEM_H7.
''' </summary>
Public Class MPEM_H5
    ''' <summary>
    ''' Matching is on the whole string as listed. Any unlisted or misspelled key falls through to
    ''' Case Else and returns False, so a wrong name hides a control silently.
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


                ' These three rental-hours entries are the only answers that differ from MPEM_H4.
                ' There they are False; here they are True.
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

                ' Only the Vehicle, Keys, Settings and Config tabs are True, the same set as
                ' MPEM_H4 and MPEM_H7. MPEM_HA adds more tabs.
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

                ' "Normal Key" is the only key type answered True, and it is True in all four
                ' variant classes.
                Case "Normal Key"
                    Return True
                Case "Learning Key"
                    Return False
                Case "Rental Key"
                    Return False

                ' Any string not listed above, including Nothing, ends here as False, the same
                ' result the explicit False entries give.
                Case Else
                    Return False
            End Select
        End Get

    End Property
End Class
