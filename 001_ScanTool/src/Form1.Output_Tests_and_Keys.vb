Option Strict Off
Option Explicit On

' Output tests of the EActivate, Activate_iBR and Activate_iS tabs, and the Add buttons of the
' Keys tab (requests in README).
Partial Public Class Form1

    ' Each button runs the test of its name; the ETEC tests open and close their own diagnostic
    ' session. Button_CAN_Relay2, _Relay3 and _Cooling_Fan have no test in the code.
    Private Sub Output_Test_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
            Button_CAN_Buzzer.Click, Button_CAN_Cluster_Buzzer.Click, Button_CAN_Fuel_Injector_1.Click, Button_CAN_Fuel_Injector_2.Click,
            Button_CAN_Fuel_Injector_3.Click, Button_CAN_Coil1.Click, Button_CAN_Coil2.Click, Button_CAN_Coil3.Click, Button_CAN_Fuel_Pump.Click,
            Button_CAN_Fuel_Pressure_Relief.Click, Button_CAN_BlowByValve.Click, Button_CAN_RaveValve.Click,
            Btn_PTO_Spark.Click, Btn_MAG_Spark.Click, Btn_PTO_Injector.Click, Btn_MAG_Injector.Click, Btn_RAVE_Soleniod.Click,
            Btn_Battery_Relay.Click, Btn_Fuel_Pump_Enable.Click, Btn_Fuel_Pump_Disable.Click, Btn_Accessory_Relay.Click,
            Button_iBR_Up.Click, Button_iBR_Down.Click, Button_iBR_Lock.Click, Button_iBR_Unlock.Click,
            Button_iS_Up.Click, Button_iS_Down.Click, Button_iS_Lock.Click, Button_iS_Unlock.Click
        Select Case CType(sender, Control).Name
            Case "Button_CAN_Buzzer" : m2_Can.Activate_Buzzer()
            Case "Button_CAN_Cluster_Buzzer" : m2_Can.Activate_Cluster_Buzzer()
            Case "Button_CAN_Fuel_Injector_1" : m2_Can.Activate_Injector_1()
            Case "Button_CAN_Fuel_Injector_2" : m2_Can.Activate_Injector_2()
            Case "Button_CAN_Fuel_Injector_3" : m2_Can.Activate_Injector_3()
            Case "Button_CAN_Coil1" : m2_Can.Activate_Coil_1()
            Case "Button_CAN_Coil2" : m2_Can.Activate_Coil_2()
            Case "Button_CAN_Coil3" : m2_Can.Activate_Coil_3()
            Case "Button_CAN_Fuel_Pump" : m2_Can.Activate_Fuel_Pump()
            Case "Button_CAN_Fuel_Pressure_Relief" : m2_Can.Activate_Fuel_Relief()
            Case "Button_CAN_BlowByValve" : m2_Can.Activate_BlowByValve()
            Case "Button_CAN_RaveValve" : m2_Can.Activate_RaveValve()
            Case "Btn_PTO_Spark" : m2_Can.ETEC_Activate_PTO_Spark()
            Case "Btn_MAG_Spark" : m2_Can.ETEC_Activate_MAG_Spark()
            Case "Btn_PTO_Injector" : m2_Can.ETEC_Activate_PTO_Injector()
            Case "Btn_MAG_Injector" : m2_Can.ETEC_Activate_MAG_Injector()
            Case "Btn_RAVE_Soleniod" : m2_Can.ETEC_Activate_RAVE_Solenoid()
            Case "Btn_Battery_Relay" : m2_Can.ETEC_Activate_Battery_Relay()
            Case "Btn_Fuel_Pump_Enable" : m2_Can.ETEC_Activate_Fuel_Pump_Enable()
            Case "Btn_Fuel_Pump_Disable" : m2_Can.ETEC_Activate_Fuel_Pump_Disable()
            Case "Btn_Accessory_Relay" : m2_Can.ETEC_Activate_Accessory_Relay()
            Case "Button_iBR_Up" : m2_Can.Activate_iBR_Up()
            Case "Button_iBR_Down" : m2_Can.Activate_iBR_Down()
            Case "Button_iBR_Lock" : m2_Can.Activate_iBR_Lock()
            Case "Button_iBR_Unlock" : m2_Can.Activate_iBR_Unlock()
            Case "Button_iS_Up" : m2_Can.Activate_iS_Up()
            Case "Button_iS_Down" : m2_Can.Activate_iS_Down()
            Case "Button_iS_Lock" : m2_Can.Activate_iS_Lock()
            Case "Button_iS_Unlock" : m2_Can.Activate_iS_Unlock()
        End Select
    End Sub

    ' A Disable Coil button shuts its cylinder down and turns into its Enable button. Enable_Coil
    ' sends F827, which brings every cylinder back, so all three buttons return to Disable.
    Private Sub Disable_Coil_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_CAN_Disable_Coil1.Click, Button_CAN_Disable_Coil2.Click, Button_CAN_Disable_Coil3.Click
        Dim n As String = Strings.Right(CType(sender, Control).Name, 1)
        If CType(sender, Control).Text.StartsWith("Enable") Then
            CallByName(m2_Can, "Enable_Coil" & n, CallType.Method)
            For Each b In {Button_CAN_Disable_Coil1, Button_CAN_Disable_Coil2, Button_CAN_Disable_Coil3}
                b.Text = "Disable Coil " & Strings.Right(b.Name, 1)
            Next
        Else
            CallByName(m2_Can, "Disable_Coil" & n, CallType.Method)
            CType(sender, Control).Text = "Enable Coil " & n
        End If
    End Sub

    ' The key held to the post goes, as the button's type, into the first free place of the key
    ' area (README); write_data sends it with the image of a DESS/DI MPEM, or to a CAN ECM
    ' through CAN_NTW_Keys.
    Private Sub Add_Key_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Add_Normal_Key.Click, Button_Add_Learning_Key.Click, Button_Add_Rental_Key.Click
        Dim k As Integer = 0
        Do While k < 8 AndAlso MPEM(7 * k + 1) <> 0
            k += 1
        Loop
        If k = 8 Then
            MsgBox("The key table is full: no more keys can be added.")
            Return
        End If
        Dim id As String = Post_Key_Id()
        If Len(id) < 12 Then
            MsgBox("No key was read on the post.")
            Return
        End If
        MPEM(7 * k + 1) = If(sender Is Button_Add_Normal_Key, 1, If(sender Is Button_Add_Learning_Key, 2, 3))
        For i = 0 To 5
            MPEM(7 * k + 2 + i) = Val("&h" & id.Substring(2 * i, 2))
        Next
        If mpem_type = "250K" Or mpem_type = "500K" Then CAN_NTW_Keys = True
        Trace.WriteLine("Key " & (k + 1) & " added: type " & MPEM(7 * k + 1) & ", id " & id)
        functions.Load_Keys()
    End Sub

    ' DESS/DI: F2 03 -> the 6-byte id; CAN: F4C9 (ETEC E06C) -> [7] id1 id2 id3 [4] id4 id5 id6 [3].
    Private Function Post_Key_Id() As String
        If mpem_type = "DESS" Or mpem_type = "DI" Then
            m2_Can.Packet_Req("F2 03", 5)
            Return MPI_Get(6, True)
        End If
        If m2_Can.Packet_Req(If(m2_Dcb.Has_Installed("ETEC"), "E06C", "F4C9"), 19) Then Return ""
        MPI_Get(7, True)
        Dim id As String = MPI_Get(3, True)
        MPI_Get(4, True)
        Return id & MPI_Get(3, True)
    End Function

End Class
