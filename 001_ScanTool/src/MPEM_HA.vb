''' <summary>
''' Answers whether a named feature, display field, tab or key type applies to one hardware variant,
''' by matching the caller's string against fixed cases in a stateless default property. No state is
''' kept, so lookups are order-independent. Its display fields match MPEM_H7: single engine, no
''' starboard or portside entries, rental hours on. It differs in its tabs. It is the only class
''' here that lists "RFI Faults Tab", and it also turns on the Monitor, History and MPEMInfo tabs,
''' which the other three variants leave off.
''' </summary>
Public Class MPEM_HA
    ''' <summary>
    ''' Keys are compared as whole strings, so an unlisted or misspelled name silently yields False.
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

                ' The starboard and portside group is False, consistent with "Dual Engines" being
                ' False above.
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
                ' This key appears only in this class. MPEM_H4, MPEM_H5 and MPEM_H7 reach Case
                ' Else for it and return False.
                Case "RFI Faults Tab"
                    Return True
                Case "Faults Tab"
                    Return False
                Case "DI Faults Tab"
                    Return False
                Case "EActivate Tab"
                    Return False
                ' Monitor, History and MPEMInfo are True only here. For these keys the other three
                ' variants return False.
                Case "Monitor Tab"
                    Return True
                Case "History Tab"
                    Return True
                Case "ECM Tab"
                    Return False
                Case "MPEMInfo Tab"
                    Return True
                Case "Config Tab"
                    Return True

                ' Only "Normal Key" is True, the same as in the other three classes.
                Case "Normal Key"
                    Return True
                Case "Learning Key"
                    Return False
                Case "Rental Key"
                    Return False

                ' Anything not matched above, including Nothing, returns False.
                Case Else
                    Return False
            End Select
        End Get

    End Property
End Class
