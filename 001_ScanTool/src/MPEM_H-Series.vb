''' <summary>
''' Answers yes/no questions about which screen elements, tabs and key types are switched on for
''' four module variants, with one class per variant. Each class has one default read-only property
''' that takes a text key and returns a Boolean. The value comes from a Select Case whose Case lines
''' are fixed literals. A key that no Case matches (a misspelling, a key used only by another class,
''' or Nothing) falls out of the Get without a Return, so Visual Basic returns False. The classes
''' hold no state, so instances can be created and queried in any order.
''' </summary>
Public Class MPEM_H2

    ''' <summary>
    ''' Being Default, the property can be read as obj("Key") as well as obj.Installed("Key"). Cases
    ''' are tried from top to bottom and the first match returns. Keys are compared as whole
    ''' strings, spaces and ".Visible" suffixes included, so the caller's text must match exactly.
    ''' An unknown key gives False, the same as a listed key set to False.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                ' The first block, up to the rental keys, is all False here. It covers the
                ' second-side (starboard/portside) and model/distance display items.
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

                ' This key appears again further down. Select Case stops at this first match, so
                ' the later entry is never evaluated; both say False, so the result does not
                ' depend on which one runs.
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

                ' The rental label, value and reset button are the only display items set to True
                ' here. They are enabled as a set of three in every class.
                Case "Label_RentalHours"
                    Return True

                Case "MPEM_RentalHours"
                    Return True

                Case "Button_Reset_RentalHours"
                    Return True

                ' All trip hour and trip distance labels, values and reset buttons are False. A
                ' caller that shows or hides these together gets a consistent answer.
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

                ' Among the tabs, only Vehicle, Keys, Settings and Config are True here. The
                ' DI-prefixed tab keys have no Case in this class, so they also come back False.
                Case "Vehicle Tab"
                    Return True

                Case "Keys Tab"
                    Return True

                ' Settings Tab is True here and in MPEM_H14, but False in MPEM_H3 and MPEM_H12. It
                ' is the only entry that differs between MPEM_H2 and MPEM_H3.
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

                ' Of the three key types, only Normal Key is True for this variant.
                Case "Normal Key"
                    Return True

                Case "Learning Key"
                    Return False

                Case "Rental Key"
                    Return False

            End Select
        End Get
    End Property

End Class

''' <summary>
''' Checked case by case, this class gives the same answers as MPEM_H2 for every key except Settings
''' Tab. It has seven True entries against eight in MPEM_H2.
''' </summary>
Public Class MPEM_H3

    ''' <summary>
    ''' The lookup works the same way as in MPEM_H2: first matching Case wins, and unmatched keys
    ''' give False.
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

                ' This key is repeated below. Only this first occurrence can be reached, and both
                ' return False.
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

                ' As in the other classes, the three rental-hour items are the True entries among
                ' the display controls.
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

                ' False here, while MPEM_H2 and MPEM_H14 return True for the same key. A caller
                ' that hides the Settings tab for this variant depends on this value.
                Case "Settings Tab"
                    Return False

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
                    ' Config Tab stays True even though Settings Tab is off, so the two tabs are
                    ' switched independently.
                    Return True

                Case "Normal Key"
                    Return True

                Case "Learning Key"
                    Return False

                Case "Rental Key"
                    Return False

            End Select
        End Get
    End Property

End Class

''' <summary>
''' This variant has the most True answers, fifteen. It is the only class with Cases for DI Settings
''' Tab, DI Activate Tab, DI History Tab and DI MINMAX. Those four keys return False from every
''' other class, because there they fall through the Select Case.
''' </summary>
Public Class MPEM_H12

    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Cases are in the same order as the other classes, with the DI entries placed next to
            ' their non-DI counterparts.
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

                ' Duplicated further down, like in the other classes. The first match decides, and
                ' both give False.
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

                ' Settings Tab is False but DI Settings Tab just below is True. Each tab that has
                ' a DI-prefixed counterpart here (Settings, Faults, Activate, History) has the DI
                ' one on and the plain one off.
                Case "Settings Tab"
                    Return False

                Case "DI Settings Tab"
                    Return True

                Case "Faults Tab"
                    Return False

                ' DI Faults Tab is True only in this class. In the other three it has a Case that
                ' returns False.
                Case "DI Faults Tab"
                    Return True

                Case "EActivate Tab"
                    Return False

                Case "DI Activate Tab"
                    Return True

                ' Monitor Tab and MPEMInfo Tab are True only in this class. All other classes list
                ' them explicitly as False.
                Case "Monitor Tab"
                    Return True

                Case "History Tab"
                    Return False

                Case "DI History Tab"
                    Return True

                Case "ECM Tab"
                    Return False

                Case "MPEMInfo Tab"
                    Return True

                Case "Config Tab"
                    Return True

                ' DI MINMAX is not a tab key, and no other class has a Case for it, so only this
                ' class can return True for it.
                Case "DI MINMAX"
                    Return True

                Case "Normal Key"
                    Return True

                ' Learning Key is True only here, which makes this the one variant with two key
                ' types on. Rental Key stays False in all four classes.
                Case "Learning Key"
                    Return True

                Case "Rental Key"
                    Return False

            End Select
        End Get
    End Property

End Class

''' <summary>
''' Checked entry by entry, this class returns the same value as MPEM_H2 for every key. That
''' includes the True Settings Tab and the absence of any DI-prefixed Case.
''' </summary>
Public Class MPEM_H14

    ''' <summary>
    ''' Same first-match lookup as the other classes. Keys listed only in MPEM_H12 fall through and
    ''' give False.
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

                ' Only this first occurrence of the repeated key is reached, and both copies
                ' return False.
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

                ' The rental label, value and reset button are True together, matching every other
                ' class.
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

                ' True here, as in MPEM_H2. This differs from MPEM_H3 and MPEM_H12, where the
                ' plain Settings tab is off.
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

                ' Only Normal Key is True. Learning Key and Rental Key both return False for this
                ' variant.
                Case "Normal Key"
                    Return True

                Case "Learning Key"
                    Return False

                Case "Rental Key"
                    Return False

            End Select
        End Get
    End Property

End Class
