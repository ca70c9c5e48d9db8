''' <summary>
''' Answers whether a named feature applies to the ECM described by DESC through the default
''' indexer, so a caller can write obj("RPM"). The key is upper-cased with UCase before the Select
''' Case, so "rpm" and "RPM" both return True, but spacing and spelling must match the literals
''' exactly. Any key not listed, such as "HISTORY", falls to Case Else and returns False. "EXHAUST
''' TEMP" is listed yet returns False, the same answer an unlisted key gets. The class holds no
''' state, so calls may come in any order.
''' </summary>
Public Class DCB_01C00500

    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Megatech 593RS Racing MY2008"
        End Get
    End Property

    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get

            type = UCase(type)
            Select Case type
                'ID
                Case "VIN NUMBER" : Return True
                Case "ENGINE NUMBER" : Return True
                Case "MODEL NUMBER" : Return True



                    'HMI CODES
                Case "TOTAL HOURS" : Return True
                Case "CUSTOMER NAME" : Return True
                Case "DELIVERY DATE" : Return True
                Case "LAST SERVICE BY" : Return True
                Case "LAST SERVICE DATE" : Return True
                Case "HOURS SENSE SERVICE" : Return True
                Case "RESET SERVICE" : Return True


                    'MORE
                Case "POWERTEK TIMING" : Return True

                'Live Data
                Case "RPM" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return False
                Case "RUNNING INDICATOR" : Return True
                Case "PIPE PREHEAT" : Return True

                Case "CUT OFF SWITCH" : Return True

                Case "DEPRESSED REAL TIME" : Return True
                Case "NO MPEM" : Return True

                'ONOFF
                Case "POWERTEK" : Return True


                    'History
                Case "NO HISTORY" : Return True

                    'misc
                Case Else : Return False

            End Select
        End Get
    End Property

End Class
