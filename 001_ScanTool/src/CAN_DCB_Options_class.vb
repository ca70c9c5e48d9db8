''' <summary>
''' Picks one option table according to Form1.m_Diagnosis_Code_Bytes and answers feature questions
''' from it. The code is read again at every call and nothing is stored in this class.
''' Form1.m_Diagnosis_Code_Bytes must therefore be set for the current module before any of these
''' methods run.
''' </summary>
Public Class CAN_DCB_Options_class

    'Contols whether security keys can be programed.. GMLAN only.
    Public Sub Key_Buttons()
        ' Each button is shown when its option reports installed and hidden otherwise. Running
        ' this again after switching modules therefore also hides buttons left visible for the
        ' previous one. The option names are passed unchanged to the table's Installed, so they
        ' must be spelled as that lookup expects. These lines set Visible on Form1's controls, so
        ' under Windows Forms this must run on the UI thread.
        If Has_Installed("Normal Key") = True Then
            Form1.Button_Add_Normal_Key.Visible = True
        Else
            Form1.Button_Add_Normal_Key.Visible = False
        End If

        If Has_Installed("Learning Key") = True Then
            Form1.Button_Add_Learning_Key.Visible = True
        Else
            Form1.Button_Add_Learning_Key.Visible = False
        End If

        If Has_Installed("Rental Key") = True Then
            Form1.Button_Add_Rental_Key.Visible = True
        Else
            Form1.Button_Add_Rental_Key.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The Boolean from Has_Installed is discarded here. The text returned is whatever
    ''' Form1.ECU_Description holds after the "ECU_Desc" lookup, so the selected table has to write
    ''' that field for a description to appear.
    ''' </summary>
    Public Function Get_Description()
        ' Clearing the field first means a code whose table does not set a description returns an
        ' empty string, not the previous module's text. "00000000" is one such code, since it
        ' returns before any table is built.
        Form1.ECU_Description = ""
        Call Has_Installed("ECU_Desc")
        Return Form1.ECU_Description
    End Function

    'Is an option installed into the car.
    Public Function Has_Installed(ByVal instsel As String) As Boolean
        ' The code is compared as text against each Case from the top, and the first match wins.
        ' Under Visual Basic's default binary string comparison, letter case must also match. This
        ' matters because labels with letters are written in upper case, as in "002A0500", so the
        ' stored code text has to use the same case as its label here.
        Select Case Form1.m_Diagnosis_Code_Bytes
            ' An all-zero code returns False before any table is built, so every option reads as
            ' not installed. All three key buttons are hidden, and Get_Description returns the
            ' empty string it set just before the lookup.
            Case "00000000"
                Has_Installed = False
                Exit Function
                'Power steering with Nexteer BEV2, EPS2, DEV1, DEV2
            Case "11111111"
                ' Each lookup builds a fresh table object, and nothing is kept between calls. A
                ' change to Form1.m_Diagnosis_Code_Bytes therefore takes effect on the very next
                ' query. Key_Buttons builds three tables per call, one for each key type.
                Dim DCB As New DCB_11111111
                Return DCB.Installed(instsel)
                'Power steering with: Infineon FC131, Power steering.
            Case "00800000"
                Dim DCB As New DCB_00800000
                Return DCB.Installed(instsel)
                'Not verfied with LAN file.
            Case "00830100"
                Dim DCB As New DCB_00830100
                Return DCB.Installed(instsel)
                'Not verfied with LAN file.
            Case "00840100"
                Dim DCB As New DCB_00840100
                Return DCB.Installed(instsel)
                'Not verfied with LAN file.
            Case "00830200"
                Dim DCB As New DCB_00830200
                Return DCB.Installed(instsel)
                'Not verfied with LAN file.
            Case "00830300"
                Dim DCB As New DCB_00830300
                Return DCB.Installed(instsel)
                'Not verfied with LAN file.
            Case "00850200"
                Dim DCB As New DCB_00850200
                Return DCB.Installed(instsel)
                'Steering angle sensor, lane departure wang, LDW
            Case "00210100"
                Dim DCB As New DCB_00210100
                Return DCB.Installed(instsel)
                '4 Wheel Drive Clutch (Active Braking 4WD)
            Case "00210200"
                Dim DCB As New DCB_00210200
                Return DCB.Installed(instsel)
                'Compass
            Case "00210400"
                Dim DCB As New DCB_00210400
                Return DCB.Installed(instsel)
                'ABS from bosch with TCS without stability control
            Case "00220000"
                Dim DCB As New DCB_00220000
                Return DCB.Installed(instsel)
                'ABS from bosch with TCS with stability control
            Case "00220100"
                Dim DCB As New DCB_00220100
                Return DCB.Installed(instsel)
                'Electronic brake distribution, Bendix has elec brake dist with ESC
            Case "00220200"
                Dim DCB As New DCB_00220200
                Return DCB.Installed(instsel)
                'Turning PID like OK and cancle buttons.
            Case "00220400"
                Dim DCB As New DCB_00220400
                Return DCB.Installed(instsel)
                'Control system only Entec panels
            Case "00220500"
                Dim DCB As New DCB_00220500
                Return DCB.Installed(instsel)
                'Entec ESC
            Case "00220600"
                Dim DCB As New DCB_00220600
                Return DCB.Installed(instsel)
                'Rear Suspension
            Case "00230400"
                Dim DCB As New DCB_00230400
                Return DCB.Installed(instsel)
                'Ultra sonic park
            Case "00230500"
                Dim DCB As New DCB_00230500
                Return DCB.Installed(instsel)
                'Entec Rolling code PID Version 2 "10"
            Case "00230600"
                Dim DCB As New DCB_00230600
                Return DCB.Installed(instsel)
                'Entec traction control
            Case "00250200"
                Dim DCB As New DCB_00250200
                Return DCB.Installed(instsel)
                'Configurable Conventional Damping Mode 4WD (single valve)
            Case "00250400"
                Dim DCB As New DCB_00250400
                Return DCB.Installed(instsel)
                'Functional Hill Descend Control '4WD'
            Case "00250500"
                Dim DCB As New DCB_00250500
                Return DCB.Installed(instsel)
                'Slip Power Differential Control(2 couplings)
            Case "00250600"
                Dim DCB As New DCB_00250600
                Return DCB.Installed(instsel)
                'Entec supports Vehicle Security
            Case "00280200"
                Dim DCB As New DCB_00280200
                Return DCB.Installed(instsel)
                'Entec Exhaust back pressure
            Case "00280400"
                Dim DCB As New DCB_00280400
                Return DCB.Installed(instsel)
                'Entec shift by wire
            Case "00280500"
                Dim DCB As New DCB_00280500
                Return DCB.Installed(instsel)
                'Entec suspension level control
            Case "00280600"
                Dim DCB As New DCB_00280600
                Return DCB.Installed(instsel)
                'Electronic Suspension damping control
            Case "002A0500"
                Dim DCB As New DCB_002A0500
                Return DCB.Installed(instsel)
                'Yaw Control
            Case "002A0600"
                Dim DCB As New DCB_002A0600
                Return DCB.Installed(instsel)
                'Active Suspension Control
            Case "00360200"
                Dim DCB As New DCB_00360200
                Return DCB.Installed(instsel)
                'Front suspension equipped with Electrohydraulic power steering
            Case "00800100"
                Dim DCB As New DCB_00800100
                Return DCB.Installed(instsel)
                'Cluster, Hybrid and Chevy with Electric motors
            Case "00800300"
                Dim DCB As New DCB_00800300
                Return DCB.Installed(instsel)
                'Electric Steering Column Lock
            Case "00800307"
                Dim DCB As New DCB_00800307
                Return DCB.Installed(instsel)
                'Sunroof in models not equipped with GM LAN, motor speed sense by GMLAN
            Case "00840300"
                Dim DCB As New DCB_00840300
                Return DCB.Installed(instsel)
                'Only Body control module defined for climate control, seat adjust and window control
            Case "00850300"
                Dim DCB As New DCB_00850300
                Return DCB.Installed(instsel)
                'Saab Power Steering
            Case "002F0600"
                Dim DCB As New DCB_002F0600
                Return DCB.Installed(instsel)
                'Transfer Case
            Case "00200600"
                Dim DCB As New DCB_00200600
                Return DCB.Installed(instsel)
                'Rear Transfer Case
            Case "00240600"
                Dim DCB As New DCB_00240600
                Return DCB.Installed(instsel)
                'Soft Tractor (fixed suspension system)
            Case "00240400"
                Dim DCB As New DCB_00240400
                Return DCB.Installed(instsel)
                'Level 1 Theft deterrent, appears tricore chip.
            Case "06830000"
                Dim DCB As New DCB_06830000
                Return DCB.Installed(instsel)
                'Level 2 Theft deterrant, appears tricore chip
            Case "06840000"
                Dim DCB As New DCB_06840000
                Return DCB.Installed(instsel)
                'ECO level 1 theft deterrent. instainet left hand version, and SO SC.
            Case "06800000"
                Dim DCB As New DCB_06800000
                Return DCB.Installed(instsel)
                'ECO Passenger right hand version anti theft, Rental Key
            Case "06860000"
                Dim DCB As New DCB_06860000
                Return DCB.Installed(instsel)
                'Escalade SO SC vats
            Case "068A0000"
                Dim DCB As New DCB_068a0000
                Return DCB.Installed(instsel)
                'Escalade EXT vats
            Case "068B0000"
                Dim DCB As New DCB_068b0000
                Return DCB.Installed(instsel)
                'Power steering level 1 theft Merged Casting plant for GMT800 trucks
            Case "06830100"
                Dim DCB As New DCB_06830100
                Return DCB.Installed(instsel)
                'Power steering level 2 theft Venezuela built trucks only
            Case "06840100"
                Dim DCB As New DCB_06840100
                Return DCB.Installed(instsel)
                'Power steering lavel 1 theft
            Case "06800100"
                Dim DCB As New DCB_06800100
                Return DCB.Installed(instsel)
                'Vats Level 1 System and Vats Lock out
            Case "012B0400"
                Dim DCB As New DCB_012B0400
                Return DCB.Installed(instsel)
                'Normal Key Programing
            Case "01320400"
                Dim DCB As New DCB_01320400
                Return DCB.Installed(instsel)
                'Control system only from Entec (Not supported, No COM)
            Case "00A20100"
                Dim DCB As New DCB_00A20100
                Return DCB.Installed(instsel)
            Case "01260100"
                Dim DCB As New DCB_01260100
                Return DCB.Installed(instsel)
            Case "01260200"
                Dim DCB As New DCB_01260200
                Return DCB.Installed(instsel)
                'Equipped with low bandwidth speedometer
            Case "01100100"
                Dim DCB As New DCB_01100100
                Return DCB.Installed(instsel)
                'Equipped with ABS
            Case "01330100"
                Dim DCB As New DCB_01330100
                Return DCB.Installed(instsel)
            Case "01350100"
                Dim DCB As New DCB_01350100
                Return DCB.Installed(instsel)
                'Equipped with ABS
            Case "01100200"
                Dim DCB As New DCB_01100200
                Return DCB.Installed(instsel)
            Case "01320200"
                Dim DCB As New DCB_01320200
                Return DCB.Installed(instsel)
            Case "01330200"
                Dim DCB As New DCB_01330200
                Return DCB.Installed(instsel)
            Case "01350200"
                Dim DCB As New DCB_01350200
                Return DCB.Installed(instsel)
            Case "01C00000"
                Dim DCB As New DCB_01C00000
                Return DCB.Installed(instsel)
            Case "01C00100"
                Dim DCB As New DCB_01C00100
                Return DCB.Installed(instsel)
            Case "01320300"
                Dim DCB As New DCB_01320300
                Return DCB.Installed(instsel)
            Case "01350300"
                Dim DCB As New DCB_01350300
                Return DCB.Installed(instsel)
            Case "01C00200"
                Dim DCB As New DCB_01C00200
                Return DCB.Installed(instsel)
            Case "01170400"
                Dim DCB As New DCB_01170400
                Return DCB.Installed(instsel)
            Case "01170500"
                Dim DCB As New DCB_01170500
                Return DCB.Installed(instsel)
            Case "01C00300"
                Dim DCB As New DCB_01C00300
                Return DCB.Installed(instsel)
            Case "01C00400"
                Dim DCB As New DCB_01C00400
                Return DCB.Installed(instsel)
            Case "01C00500"
                Dim DCB As New DCB_01C00500
                Return DCB.Installed(instsel)
            Case "01E00000"
                Dim DCB As New DCB_01E00000
                Return DCB.Installed(instsel)
            Case "01E00100"
                Dim DCB As New DCB_01E00100
                Return DCB.Installed(instsel)
            Case "01E00200"
                Dim DCB As New DCB_01E00200
                Return DCB.Installed(instsel)
            Case "01E00300"
                Dim DCB As New DCB_01E00300
                Return DCB.Installed(instsel)
            Case "01E00400"
                Dim DCB As New DCB_01E00400
                Return DCB.Installed(instsel)
            Case "01E00500"
                Dim DCB As New DCB_01E00500
                Return DCB.Installed(instsel)
                'Only applies to 07 Saturn Outlook
            Case "01E00600"
                Dim DCB As New DCB_01E00600
                Return DCB.Installed(instsel)
                'only applies to 07 Impala
            Case "01E00700"
                Dim DCB As New DCB_01E00700
                Return DCB.Installed(instsel)
                ' only applies to the 09 camaro
            Case "01E00800"
                Dim DCB As New DCB_01E00800
                Return DCB.Installed(instsel)
            Case "01E00900"
                Dim DCB As New DCB_01E00900
                Return DCB.Installed(instsel)
            Case "01E01000"
                Dim DCB As New DCB_01E01000
                Return DCB.Installed(instsel)
            Case "01E01100"
                Dim DCB As New DCB_01E01100
                Return DCB.Installed(instsel)
            Case "012B0500"
                Dim DCB As New DCB_012B0500
                Return DCB.Installed(instsel)
            Case "01850000"
                Dim DCB As New DCB_01850000
                Return DCB.Installed(instsel)
            Case "01130200"
                Dim DCB As New DCB_01130200
                Return DCB.Installed(instsel)
            Case "01130400"
                Dim DCB As New DCB_01130400
                Return DCB.Installed(instsel)
            Case "01130500"
                Dim DCB As New DCB_01130500
                Return DCB.Installed(instsel)
                'FYI. 1140400 was a new module introduced with the 2006 CAdillac.
            Case "01140400"
                Dim DCB As New DCB_01140400
                Return DCB.Installed(instsel)
                'Provides ECS CH1 (Enhanced Computer Systems)
            Case "02810000"
                Dim DCB As New DCB_02810000
                Return DCB.Installed(instsel)
                'Provides ECS CH2 (Enhanced Computer Systems) (Canbus)
            Case "02410400"
                Dim DCB As New DCB_02410400
                Return DCB.Installed(instsel)
            Case "03120200"
                Dim DCB As New DCB_03120200
                Return DCB.Installed(instsel)
            Case "03120400"
                Dim DCB As New DCB_03120400
                Return DCB.Installed(instsel)
            Case "03150400"
                Dim DCB As New DCB_03150400
                Return DCB.Installed(instsel)
            Case "03160400"
                Dim DCB As New DCB_03160400
                Return DCB.Installed(instsel)
            Case "03FBFFFE"
                Dim DCB As New DCB_03FBFFFE
                Return DCB.Installed(instsel)
                'Classic level 1 anti theft implemented
            Case "FFFFFFFF"
                Dim DCB As New DCB_FFFFFFFF
                Return DCB.Installed(instsel)
                'Level II anti theft implemeted and or
            Case "03040001"
                Dim DCB As New DCB_03040001
                Return DCB.Installed(instsel)
                'Venezula hummer
            Case "03010001"
                Dim DCB As New DCB_03010001
                Return DCB.Installed(instsel)
            Case "03010001"
                Dim DCB As New DCB_03010001
                Return DCB.Installed(instsel)
                'TCM 09 Aveo (T250), (Not support, COM only)
            Case "03900006"
                Dim DCB As New DCB_03900006
                Return DCB.Installed(instsel)
                'Equipt with Rev 5 or less '04-05 prizm
            Case "03900001"
                Dim DCB As New DCB_03900001
                Return DCB.Installed(instsel)
                'Equipt with Rev 6 '06 Prism
            Case "03900002"
                Dim DCB As New DCB_03900002
                Return DCB.Installed(instsel)
                'As of 2003 Hyundai uses am hitachi based cluster, Boot record system theft deterrent.
            Case "03910000"
                Dim DCB As New DCB_03910000
                Return DCB.Installed(instsel)
            Case "03920000"
                Dim DCB As New DCB_03920000
                Return DCB.Installed(instsel)
            Case "07820003"
                Dim DCB As New DCB_07820003
                Return DCB.Installed(instsel)
            Case "07870003"
                Dim DCB As New DCB_07870003
                Return DCB.Installed(instsel)
            ' Any code not listed above gets DCB_Default. That means only "00000000" answers False
            ' without consulting a table. A new module table is never reached unless it gets its
            ' own Case above this line.
            Case Else
                Dim DCB As New DCB_Default
                Return DCB.Installed(instsel)
        End Select
    End Function
End Class
