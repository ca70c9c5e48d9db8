''' <summary>
''' Describes a cluster variant through fixed DESC text and the default indexed property Installed.
''' Installed answers True for exactly the same 23 feature names as DCB_Cluster_01000100, so only
''' the description tells the two apart. Callers index an instance by name, as in instance("RPM"),
''' and get a Boolean. No state is kept between calls.
''' </summary>
Public Class DCB_Cluster_01000200
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo Cluster HE Flextronics NA MY2012"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Each listed name returns True at once, and anything else falls through to Return
            ' False. Adding a feature therefore means adding a Case here, and dropping one means
            ' deleting its Case.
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
                Case "LED HANDLE"
                    Return True
                Case "LED HANDLE DOWN"
                    Return True
                Case "LED HANDLE UP"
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
                Case "LED MODE BUTTON"
                    Return True
                Case "LED SET BUTTON"
                    Return True
                Case "LED THUMB"
                    Return True
                Case "LED THUMB DOWN"
                    Return True
                Case "LED THUMB UP"
                    Return True
                Case "SKIDOO CLUSTER"
                    Return True
            End Select
            Return False
        End Get
    End Property
End Class
