''' <summary>
''' Describes a cluster variant through fixed DESC text and the default indexed property Installed,
''' which answers whether a named feature exists and keeps no state between calls.
''' </summary>
Public Class DCB_Cluster_01030000
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo Cluster LFF LE 500kbit/sec 140km/h Flextronics NA MY2011"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Sixteen names return True. LED MODE BUTTON and all the LED HANDLE and LED THUMB
            ' names are absent, so instance("LED MODE BUTTON") falls through to False.
            Select Case type
                Case "FUEL LEVEL"
                    Return True
                Case "SPEED"
                    Return True
                Case "RPM"
                    Return True
                Case "TRIP HOURS"
                    Return True
                Case "TRIP DISTANCE A"
                    Return True
                Case "TRIP DISTANCE B"
                    Return True
                Case "REVERSE"
                    Return True
                Case "ENGINE HIGH TEMP"
                    Return True
                Case "ENGINE WARMING"
                    Return True
                Case "LED HIGH BEAM"
                    Return True
                Case "LED HIGH BEAM BUTTON"
                    Return True
                Case "LED LOW FUEL"
                    Return True
                Case "LED LOW OIL"
                    Return True
                Case "LED LOW BATTERY"
                    Return True
                Case "LED SET BUTTON"
                    Return True
                Case "SKIDOO CLUSTER"
                    Return True
            End Select
            Return False
        End Get
    End Property
End Class
