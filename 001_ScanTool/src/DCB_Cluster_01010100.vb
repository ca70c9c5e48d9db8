''' <summary>
''' Describes a cluster variant whose feature set is the largest among these classes. DESC returns
''' fixed text, and the default indexed property Installed answers whether a named feature exists.
''' Callers index an instance by name, as in instance("REVERSE"), and get a Boolean. No state is
''' kept.
''' </summary>
Public Class DCB_Cluster_01010100
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo Cluster LE Flextronics NA MY2009"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Twenty-four names return True, which is the 23 of DCB_Cluster_01000100 plus CLUSTER
            ' BUZZER. Any other name falls through to Return False.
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
                ' Among the classes shown, only this one lists CLUSTER BUZZER, so a buzzer query
                ' returns True only for this variant.
                Case "CLUSTER BUZZER"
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
