' Describes four engine-controller variants, each as a class that reports a fixed text description
' and answers whether it supports a given feature or signal name. A caller holding one of these
' objects reads DESC for display and indexes the object with a name, such as obj("RPM"), to decide
' whether to offer that item. The classes hold no state and share no base type. Each repeats the
' same lookup pattern with its own list of names, so adding a feature to one variant never changes
' another. Names are matched case-insensitively against fixed uppercase labels.
#Region "DCB_01E00400"

''' <summary>
''' Variant for the 593HO engine, model year 2010. Its list of supported names matches the 797HO
''' 2010 variant below entry for entry.
''' </summary>
Public Class DCB_01E00400

    ''' <summary>
    ''' Fixed human-readable label for this variant. The lookup below does not use it, so changing
    ''' it only affects what callers display.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            DESC = "Ski-Doo ECM Evinrude 593HO E-TEC MY2010"
        End Get
    End Property

    ''' <summary>
    ''' Default indexed property, so callers can write variant("RPM") instead of
    ''' variant.Installed("RPM"). It returns True only when the uppercased name equals one of the
    ''' labels below. Any other name returns False, including an empty string or a near miss with
    ''' extra spaces.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Assigning to the property name sets the return value. Starting at False means any
            ' name that falls through the Select without a match reports unsupported.
            Installed = False

            ' Uppercasing the argument lets "rpm", "Rpm" and "RPM" all match the "RPM" label, so
            ' every label must be written in uppercase or it can never match. Reassigning the
            ' ByVal parameter leaves the caller's string unchanged.
            type = UCase(type)

            ' Each Case tests the whole string for equality, so "TPS" and "TPS VOLTAGE" are
            ' distinct entries and one never matches the other.
            Select Case type
                Case "NORMAL KEY" : Installed = True
                Case "HISTORY" : Installed = True
                Case "MINMAX HIST" : Installed = True
                Case "ETEC" : Installed = True
                Case "PTO SPARK" : Installed = True
                Case "MAG SPARK" : Installed = True
                Case "PTO INJECTOR" : Installed = True
                Case "MAG INJECTOR" : Installed = True
                Case "RAVE SOLENIOD" : Installed = True
                Case "BATTERY RELAY" : Installed = True
                Case "FUEL PUMP ENABLE" : Installed = True
                Case "FUEL PUMP DISABLE" : Installed = True
                Case "ACCESSORY RELAY" : Installed = True
                Case "RESTART BREAK IN" : Installed = True
                Case "WITH ELECTRIC START" : Installed = True
                Case "WITH MECHANICAL REVERSE" : Installed = True
                Case "OIL PUMP" : Installed = True
                Case "BREAKIN PERCENT" : Installed = True

                ' The blank lines split the labels into groups for reading only. Order and
                ' grouping have no effect on the result, since every matching label sets True.
                Case "RPM" : Installed = True
                Case "TPS VOLTAGE" : Installed = True
                Case "TPS" : Installed = True
                Case "KNOCK SENSOR" : Installed = True
                Case "ATMOSPHERIC PRESSURE" : Installed = True
                Case "VOLTAGE" : Installed = True
                Case "PRIMARY VOLTAGE" : Installed = True
                Case "INTAKE TEMP" : Installed = True
                Case "ENGINE TEMP" : Installed = True
                Case "EXHAUST TEMP" : Installed = True

                ' The injector-only and injector-and-spark shutdown entries are separate names, so
                ' a caller must ask for the exact combination it wants to offer.
                Case "SHUTDOWN MAG FUEL INJECTOR" : Installed = True
                Case "SHUTDOWN PTO FUEL INJECTOR" : Installed = True
                Case "SHUTDOWN MAG FUEL INJECTOR AND SPARK" : Installed = True
                Case "SHUTDOWN PTO FUEL INJECTOR AND SPARK" : Installed = True
                Case "RUNNING" : Installed = True
                Case "IDLING INDICATOR" : Installed = True
                Case "LOW OIL" : Installed = True
                Case "START BUTTON" : Installed = True
                Case "DESS SWITCH" : Installed = True
                Case "ENGINE STOP SWITCH" : Installed = True
                Case "RER" : Installed = True
                Case "NO MPEM" : Installed = True
                Case "BREAKIN PERCENT" : Installed = True
             
            End Select
        End Get
    End Property
End Class

#End Region
#Region "DCB_01E00500"

''' <summary>
''' Variant for the 797HO engine, model year 2010. Its list is the same as the 593HO 2010 variant,
''' so a change meant for both must be made in both classes.
''' </summary>
Public Class DCB_01E00500

    Public ReadOnly Property DESC() As String
        Get
            DESC = "Ski-Doo ECM Evinrude 797HO E-TEC MY2010"
        End Get
    End Property

    ''' <summary>
    ''' Same lookup as the other variants: uppercase the name, then return True only on an exact
    ''' match with one of this class's labels.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Installed = False

            type = UCase(type)

            Select Case type
                Case "NORMAL KEY" : Installed = True
                Case "HISTORY" : Installed = True
                Case "MINMAX HIST" : Installed = True
                Case "ETEC" : Installed = True
                Case "PTO SPARK" : Installed = True
                Case "MAG SPARK" : Installed = True
                Case "PTO INJECTOR" : Installed = True
                Case "MAG INJECTOR" : Installed = True
                Case "RAVE SOLENIOD" : Installed = True
                Case "BATTERY RELAY" : Installed = True
                Case "FUEL PUMP ENABLE" : Installed = True
                Case "FUEL PUMP DISABLE" : Installed = True
                Case "ACCESSORY RELAY" : Installed = True
                Case "RESTART BREAK IN" : Installed = True
                Case "WITH ELECTRIC START" : Installed = True
                Case "WITH MECHANICAL REVERSE" : Installed = True
                Case "OIL PUMP" : Installed = True
                Case "BREAKIN PERCENT" : Installed = True
                Case "RPM" : Installed = True
                Case "TPS" : Installed = True
                Case "TPS VOLTAGE" : Installed = True
                Case "KNOCK SENSOR" : Installed = True
                Case "ATMOSPHERIC PRESSURE" : Installed = True
                Case "VOLTAGE" : Installed = True
                Case "PRIMARY VOLTAGE" : Installed = True
                Case "INTAKE TEMP" : Installed = True
                Case "ENGINE TEMP" : Installed = True
                Case "EXHAUST TEMP" : Installed = True
                Case "SHUTDOWN MAG FUEL INJECTOR" : Installed = True
                Case "SHUTDOWN PTO FUEL INJECTOR" : Installed = True
                Case "SHUTDOWN MAG FUEL INJECTOR AND SPARK" : Installed = True
                Case "SHUTDOWN PTO FUEL INJECTOR AND SPARK" : Installed = True
                Case "RUNNING" : Installed = True
                Case "IDLING INDICATOR" : Installed = True
                Case "LOW OIL" : Installed = True
                Case "START BUTTON" : Installed = True
                Case "DESS SWITCH" : Installed = True
                Case "ENGINE STOP SWITCH" : Installed = True
                Case "RER" : Installed = True
                Case "NO MPEM" : Installed = True
                Case "BREAKIN PERCENT" : Installed = True
            End Select
        End Get
    End Property
End Class

#End Region
#Region "DCB_01E00600"

''' <summary>
''' Variant for the 593HO engine, model year 2009, whose description marks a break-in percentage
''' update. Unlike the 2010 variants it lists "WITH COOLING FAN" and omits "WITH MECHANICAL
''' REVERSE", so asking this class for mechanical reverse returns False.
''' </summary>
Public Class DCB_01E00600

    Public ReadOnly Property DESC() As String
        Get
            DESC = "Ski-Doo ECM Evinrude 593HO E-TEC MY2009 Update Break-in %"
        End Get
    End Property

    ''' <summary>
    ''' Lookup follows the same pattern as the other classes; only the set of labels differs.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Installed = False

            type = UCase(type)

            Select Case type
                Case "NORMAL KEY" : Installed = True
                Case "HISTORY" : Installed = True
                Case "MINMAX HIST" : Installed = True
                Case "ETEC" : Installed = True
                Case "PTO SPARK" : Installed = True
                Case "MAG SPARK" : Installed = True
                Case "PTO INJECTOR" : Installed = True
                Case "MAG INJECTOR" : Installed = True
                Case "RAVE SOLENIOD" : Installed = True
                Case "BATTERY RELAY" : Installed = True
                Case "FUEL PUMP ENABLE" : Installed = True
                Case "FUEL PUMP DISABLE" : Installed = True
                Case "ACCESSORY RELAY" : Installed = True
                Case "RESTART BREAK IN" : Installed = True
                Case "OIL PUMP" : Installed = True
                Case "WITH ELECTRIC START" : Installed = True
                ' Present here and in the 2011 797HO variant, but absent from both 2010 variants,
                ' so those two return False for it.
                Case "WITH COOLING FAN" : Installed = True
                Case "BREAKIN PERCENT" : Installed = True
                Case "RPM" : Installed = True
                Case "TPS" : Installed = True
                Case "TPS VOLTAGE" : Installed = True
                Case "KNOCK SENSOR" : Installed = True
                Case "ATMOSPHERIC PRESSURE" : Installed = True
                Case "VOLTAGE" : Installed = True
                Case "PRIMARY VOLTAGE" : Installed = True
                Case "INTAKE TEMP" : Installed = True
                Case "ENGINE TEMP" : Installed = True
                Case "EXHAUST TEMP" : Installed = True
                Case "SHUTDOWN MAG FUEL INJECTOR" : Installed = True
                Case "SHUTDOWN PTO FUEL INJECTOR" : Installed = True
                Case "SHUTDOWN MAG FUEL INJECTOR AND SPARK" : Installed = True
                Case "SHUTDOWN PTO FUEL INJECTOR AND SPARK" : Installed = True
                Case "RUNNING" : Installed = True
                Case "IDLING INDICATOR" : Installed = True
                Case "LOW OIL" : Installed = True
                Case "START BUTTON" : Installed = True
                Case "DESS SWITCH" : Installed = True
                Case "ENGINE STOP SWITCH" : Installed = True
                Case "RER" : Installed = True
                Case "TPS VOLTAGE" : Installed = True
                Case "NO MPEM" : Installed = True
                Case "BREAKIN PERCENT" : Installed = True
            End Select
        End Get
    End Property
End Class

#End Region
#Region "DCB_01E00700"

''' <summary>
''' Variant for the 797HO engine, model year 2011. Its labels are those of the 797HO 2010 variant
''' plus "WITH COOLING FAN" and "WITH TUNED PIPE SENSOR".
''' </summary>
Public Class DCB_01E00700

    Public ReadOnly Property DESC() As String
        Get
            DESC = "Ski-Doo ECM Evinrude 797HO E-TEC MY2011"
        End Get
    End Property

    ''' <summary>
    ''' Same uppercase-and-match lookup. For example, "with tuned pipe sensor" becomes "WITH TUNED
    ''' PIPE SENSOR" and returns True here, but returns False from every other variant in this file.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Installed = False

            type = UCase(type)

            Select Case type
                Case "NORMAL KEY" : Installed = True
                Case "HISTORY" : Installed = True
                Case "MINMAX HIST" : Installed = True
                Case "ETEC" : Installed = True
                Case "PTO SPARK" : Installed = True
                Case "MAG SPARK" : Installed = True
                Case "PTO INJECTOR" : Installed = True
                Case "MAG INJECTOR" : Installed = True
                Case "RAVE SOLENIOD" : Installed = True
                Case "BATTERY RELAY" : Installed = True
                Case "FUEL PUMP ENABLE" : Installed = True
                Case "FUEL PUMP DISABLE" : Installed = True
                Case "ACCESSORY RELAY" : Installed = True
                Case "RESTART BREAK IN" : Installed = True
                Case "WITH ELECTRIC START" : Installed = True
                Case "WITH MECHANICAL REVERSE" : Installed = True
                Case "WITH COOLING FAN" : Installed = True
                ' Only this variant lists the tuned pipe sensor, so among these four classes a
                ' caller testing for it enables that item for this one alone.
                Case "WITH TUNED PIPE SENSOR" : Installed = True
                Case "OIL PUMP" : Installed = True
                Case "BREAKIN PERCENT" : Installed = True
                Case "RPM" : Installed = True
                Case "TPS VOLTAGE" : Installed = True
                Case "TPS" : Installed = True
                Case "KNOCK SENSOR" : Installed = True
                Case "ATMOSPHERIC PRESSURE" : Installed = True
                Case "VOLTAGE" : Installed = True
                Case "PRIMARY VOLTAGE" : Installed = True
                Case "INTAKE TEMP" : Installed = True
                Case "ENGINE TEMP" : Installed = True
                Case "EXHAUST TEMP" : Installed = True
                Case "SHUTDOWN MAG FUEL INJECTOR" : Installed = True
                Case "SHUTDOWN PTO FUEL INJECTOR" : Installed = True
                Case "SHUTDOWN MAG FUEL INJECTOR AND SPARK" : Installed = True
                Case "SHUTDOWN PTO FUEL INJECTOR AND SPARK" : Installed = True
                Case "RUNNING" : Installed = True
                Case "IDLING INDICATOR" : Installed = True
                Case "LOW OIL" : Installed = True
                Case "START BUTTON" : Installed = True
                Case "DESS SWITCH" : Installed = True
                Case "ENGINE STOP SWITCH" : Installed = True
                Case "RER" : Installed = True
                Case "NO MPEM" : Installed = True
                Case "BREAKIN PERCENT" : Installed = True
            End Select
        End Get
    End Property
End Class

#End Region
