''' <summary>
''' Gives, for each cluster class, a fixed description string and a fixed answer to whether a named
''' feature is present. Each class keeps no state. DESC returns a constant. The default indexer maps
''' a feature name to True or False through an exact-match Select Case, and any name not listed
''' gives False. Callers query an instance by name, for example c("VTS"). The classes declare no
''' shared base type. The first six classes answer identically and differ only in DESC, while the
''' last class works from a different set of feature names.
''' </summary>
Public Class DCB_Cluster_00F50100
    ''' <summary>
    ''' DESC takes no argument and always returns the same literal, so it can be read from a new
    ''' instance without any setup. The text is only a label and plays no part in the Installed
    ''' lookup below.
    ''' </summary>
    Public ReadOnly Property [DESC]() As String
        Get
            Return "Sea-Doo Cluster Dolphin GTI Base Cluster MY2012"
        End Get
    End Property
    ''' <summary>
    ''' Because the property is declared Default, an instance can be indexed directly: c("MPH") is
    ''' the same as c.Installed("MPH"). The getter reads no fields, so the same name always gives
    ''' the same answer.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Matching is a plain string comparison governed by the project's Option Compare
            ' setting. Under the default binary comparison, "mph" or "MPH " with a trailing space
            ' falls through to Case Else. A Nothing argument is compared as an empty string, and
            ' since no case is empty, it also returns False.
            Select Case type
                ' A name answered with False here gives the same result as a name that is not
                ' listed at all. The explicit False entries keep the full set of known names
                ' beside the ones that are True.
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                Case "Super Charger Hours" : Return False
                ' Worked example: c("MPH") matches here and returns True, while c("RPM") two
                ' entries later returns False.
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                Case "LED CRUISE" : Return True
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                ' The first matching Case wins, and each name appears only once in this table, so
                ' a duplicate added further down would never be reached.
                Case "IS BITS WITHOUT SUSP" : Return True
                ' Any other name returns False here, including names such as "SPEED" or "TRIP
                ' HOURS" that only the DCB_Cluster_01000000 table lists.
                Case Else : Return False
            End Select
        End Get
    End Property
End Class

''' <summary>
''' The feature table matches DCB_Cluster_00F50100 entry for entry, and only DESC differs. Editing
''' one table does not change the others, so a change to a shared feature has to be repeated in each
''' class.
''' </summary>
Public Class DCB_Cluster_00F60000
    Public ReadOnly Property [DESC]() As String
        Get
            Return "Sea-Doo Cluster Dolphin GTI SE Cluster MY2011"
        End Get
    End Property
    ''' <summary>
    ''' The lookup behaves as in DCB_Cluster_00F50100: an exact name match, and False for unlisted,
    ''' empty or Nothing names.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                Case "Super Charger Hours" : Return False
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                Case "LED CRUISE" : Return True
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                Case "IS BITS WITHOUT SUSP" : Return True
                Case Else : Return False
            End Select
        End Get
    End Property
End Class

''' <summary>
''' This is another copy of the same feature table with its own DESC text; queries return the same
''' values as the two classes above.
''' </summary>
Public Class DCB_Cluster_00F60100
    Public ReadOnly Property [DESC]() As String
        Get
            Return "Sea-Doo Cluster Dolphin GTI SE Cluster MY2012"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                Case "Super Charger Hours" : Return False
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                Case "LED CRUISE" : Return True
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                Case "IS BITS WITHOUT SUSP" : Return True
                Case Else : Return False
            End Select
        End Get
    End Property
End Class

''' <summary>
''' The feature answers match the classes above, so code that branches only on Installed cannot tell
''' these classes apart; only DESC distinguishes them.
''' </summary>
Public Class DCB_Cluster_00F70000
    Public ReadOnly Property [DESC]() As String
        Get
            Return "Sea-Doo Cluster Dolphin GTI Limited Cluster MY2011"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                Case "Super Charger Hours" : Return False
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                Case "LED CRUISE" : Return True
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                Case "IS BITS WITHOUT SUSP" : Return True
                Case Else : Return False
            End Select
        End Get
    End Property
End Class

''' <summary>
''' This is the same table again, and only the DESC literal differs from DCB_Cluster_00F70000.
''' </summary>
Public Class DCB_Cluster_00F70100
    Public ReadOnly Property [DESC]() As String
        Get
            Return "Sea-Doo Cluster Dolphin GTI Limited Cluster MY2012"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                Case "Super Charger Hours" : Return False
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                Case "LED CRUISE" : Return True
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                Case "IS BITS WITHOUT SUSP" : Return True
                Case Else : Return False
            End Select
        End Get
    End Property
End Class

''' <summary>
''' The feature answers again match DCB_Cluster_00F50100, even though the DESC text below follows a
''' different pattern from the five classes above.
''' </summary>
Public Class DCB_Cluster_00F80000
    Public ReadOnly Property [DESC]() As String
        Get
            Return "Sea-Doo PAC Premium cluster CAFE MY2013"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                Case "Super Charger Hours" : Return False
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                Case "LED CRUISE" : Return True
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                Case "IS BITS WITHOUT SUSP" : Return True
                Case Else : Return False
            End Select
        End Get
    End Property
End Class

''' <summary>
''' This class uses a different vocabulary of names from the six classes above. It answers "SPEED"
''' rather than "MPH", and "RPM" is True here but False above. None of the "Button ..." or "VTS"
''' names appear, so they come back False from Case Else.
''' </summary>
Public Class DCB_Cluster_01000000
    Public ReadOnly Property [DESC]() As String
        Get
            Return "Ski-Doo Cluster HE Flextronics NA MY2008"
        End Get
    End Property
    ''' <summary>
    ''' Every listed entry in this table returns True, so the result is True for exactly the 23
    ''' names below and False for everything else.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "FUEL LEVEL" : Return True
                ' Worked example: c("SPEED") returns True here, but the same query on
                ' DCB_Cluster_00F50100 returns False because that table has no "SPEED" entry and
                ' falls to Case Else.
                Case "SPEED" : Return True
                Case "RPM" : Return True
                Case "TRIP HOURS" : Return True
                Case "TRIP DISTANCE A" : Return True
                Case "TRIP DISTANCE B" : Return True
                Case "REVERSE" : Return True
                Case "ENGINE HIGH TEMP" : Return True
                Case "ENGINE WARMING" : Return True
                Case "LED HANDLE" : Return True
                Case "LED HANDLE DOWN" : Return True
                Case "LED HANDLE UP" : Return True
                Case "LED HIGH BEAM" : Return True
                Case "LED HIGH BEAM BUTTON" : Return True
                Case "LED LOW FUEL" : Return True
                Case "LED LOW OIL" : Return True
                Case "LED LOW BATTERY" : Return True
                ' "LED MODE BUTTON" and "LED SET BUTTON" appear in both vocabularies, so these two
                ' names return True for all seven classes in this file.
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                Case "LED THUMB" : Return True
                Case "LED THUMB DOWN" : Return True
                Case "LED THUMB UP" : Return True
                Case "SKIDOO CLUSTER" : Return True
                ' Unlisted names, empty strings and Nothing all end here with False, matching the
                ' Case Else behaviour of the other six classes.
                Case Else : Return False
            End Select
        End Get
    End Property
End Class
