''' <summary>
''' Answers whether a named feature, display field, tab or key type applies to one hardware variant,
''' by matching the caller's string against fixed cases in a stateless default property. Since
''' nothing is stored, lookups can happen in any order. This variant is single-engine: "Dual
''' Engines" is False, and so is every starboard and portside entry. Rental hours are on. Beyond
''' that it answers like MPEM_H5, and its tab and key-type answers match MPEM_H4 and MPEM_H5.
''' </summary>
Public Class MPEM_H7
    ''' <summary>
    ''' Callers index an instance directly, as in instance("Config Tab"). The string must match a
    ''' case exactly, or the answer is False from Case Else.
    ''' </summary>
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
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

                ' Every starboard and portside entry is False here, matching "Dual Engines" being
                ' False. MPEM_H4 and MPEM_H5 return True for this whole group.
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


                ' Rental hours are shown and resettable. The label, value and reset button all
                ' answer True, as in MPEM_H5 and MPEM_HA.
                Case "Label_RentalHours"
                    Return True
                Case "MPEM_RentalHours"
                    Return True
                Case "Button_Reset_RentalHours"
                    Return True


                ' All trip-hours and trip-distance entries are False in every one of the four
                ' variant classes.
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

                ' Only the Vehicle, Keys, Settings and Config tabs are True.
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

                ' Unlisted keys, Nothing included, return False here, so every explicit False
                ' above changes nothing but the visible list of keys.
                Case Else
                    Return False
            End Select
        End Get

    End Property
End Class
