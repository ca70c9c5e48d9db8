Partial Public Class Evdarel_Functions_Class

    ''' <summary>
    ''' Builds the screen for the connected unit: hides every reading, switch indicator and test
    ''' button, shows those that the unit's reported options call for, then fills in the serial
    ''' number, history, faults and engine hours. It sets control properties, so it must run on the
    ''' thread that created Form1's controls.
    ''' </summary>
    Sub Yamaha_Populate_Display()

        ' The hide-all pass must come first. The option checks below only ever set Visible to True
        ' and never back to False, so without this pass, controls shown for a previously connected
        ' unit would stay on screen. Any control that an option check can show must also be hidden
        ' here, or it will carry over between units.
        Form1.Lbl_Engine_RPM.Visible = False
        ' Each reading is a label and text box pair, and every block sets both halves. A block
        ' that set only one half would leave a caption without a value, or a value without a
        ' caption. Engine RPM, atmospheric pressure, ignition timing, battery voltage and intake
        ' temperature appear in all thirteen ENGINE MONITOR blocks below. So a unit that reports
        ' at least one ENGINE MONITOR option always shows these five readings.
        Form1.Txtb_Engine_RPM.Visible = False
        ' Intake pressure is shown by every ENGINE MONITOR block except D017 and D029. Those two
        ' are the only sets in which a unit can show engine RPM without intake pressure.
        Form1.Lbl_Intake_Pressure.Visible = False
        Form1.Txtb_Intake_Pressure.Visible = False
        Form1.Lbl_Atmospheric_Pressure.Visible = False
        Form1.Txtb_Atmospheric_Pressure.Visible = False
        Form1.Lbl_Ignition_Timing.Visible = False
        Form1.Txtb_Ignition_Timing.Visible = False
        Form1.Lbl_Battery_Voltage.Visible = False
        Form1.Txtb_Battery_Voltage.Visible = False
        ' TPS voltage is shown by every block except D036. TPS angle, two lines down, is shown
        ' only by D008, D017, D01B, D01E, D022, D023, D025, D026 and D029. Those are exactly the
        ' blocks that do not show the throttle valve opening reading.
        Form1.Lbl_TPS_Voltage.Visible = False
        Form1.Txtb_TPS_Voltage.Visible = False
        Form1.Lbl_TPS_Angle.Visible = False
        Form1.Txtb_TPS_Angle.Visible = False
        Form1.Lbl_TPS_Voltage_2.Visible = False
        Form1.Txtb_TPS_Voltage_2.Visible = False

        ' The second TPS voltage and both accelerator position sensor readings are shown only by
        ' ENGINE MONITOR D01E, D022, D023 and D026.
        Form1.Lbl_Accelerator_Position_Sensor_1.Visible = False
        Form1.Txtb_Accelerator_Position_Sensor_1.Visible = False
        Form1.Lbl_Accelerator_Position_Sensor_2.Visible = False
        Form1.Txtb_Accelerator_Position_Sensor_2.Visible = False

        ' Fuel injection duration is shown by every ENGINE MONITOR block except D036.
        Form1.Lbl_Fuel_Injection_Duration.Visible = False
        Form1.Txtb_Fuel_Injection_Duration.Visible = False

        ' No single block shows both engine temperature and water temperature. D008, D017, D01B,
        ' D01E, D022, D023, D025 and D026 show engine temperature. D029, D036, D037, D03D and D041
        ' show Lbl_Water_Temperature instead. A unit that reports one set from each group gets
        ' both readings, because the blocks add to each other.
        Form1.Lbl_Engine_Temp.Visible = False
        Form1.Txtb_Engine_Temp.Visible = False
        Form1.Lbl_Intake_Temp.Visible = False
        Form1.Txtb_Intake_Temp.Visible = False
        ' Only D008 and D025 show the bypass valve motor reading. Btn_Activate_Idle_Bypass_Valve
        ' is decided by option D012 alone, so the reading and the button can each appear without
        ' the other.
        Form1.Lbl_Bypass_Valve_Motor.Visible = False
        Form1.Txtb_Bypass_Valve_Motor.Visible = False
        ' Exhaust manifold temperature is shown by D017, D023 and D025. Exhaust water temperature
        ' is shown by D017, D025 and D026. Only D017 and D025 show both.
        Form1.Lbl_Exhaust_Manifold_Temp.Visible = False
        Form1.Txtb_Exhaust_Manifold_Temp.Visible = False
        Form1.Lbl_Exhaust_Water_Temp.Visible = False
        Form1.Txtb_Exhaust_Water_Temp.Visible = False

        Form1.Lbl_Stepping_Motor.Visible = False
        Form1.Txtb_Stepping_Motor.Visible = False
        ' Only D017 decides the YPVS reading, while option D01A decides Btn_Activate_YPVS. A unit
        ' can show the reading with no button, or the button with no reading.
        Form1.Lbl_YPVS.Visible = False
        Form1.Txtb_YPVS.Visible = False

        Form1.Lbl_Fuel_Pressure.Visible = False
        Form1.Txtb_Fuel_Pressure.Visible = False
        Form1.Lbl_Oxygen_Sensor_Voltage.Visible = False
        Form1.Txtb_Oxygen_Sensor_Voltage.Visible = False

        Form1.Lbl_Water_Temperature.Visible = False
        Form1.Txtb_Water_Temperature.Visible = False
        ' Only D029 shows the electric oil pump reading. The matching test button depends on
        ' option D02F, so the two are decided separately here as well.
        Form1.Lbl_Electric_Oil_Pump.Visible = False
        Form1.Txtb_Electric_Oil_Pump.Visible = False

        ' Throttle valve opening and ISC valve opening always appear together. They are shown by
        ' D036, D037, D03D and D041 and by no other block.
        Form1.Lbl_Throttle_Valve_Opening.Visible = False
        Form1.Txtb_Throttle_Valve_Opening.Visible = False
        Form1.Lbl_ISC_Valve_Opening.Visible = False
        Form1.Txtb_ISC_Valve_Opening.Visible = False

        Form1.Lbl_Oil_Pressure.Visible = False
        Form1.Txtb_Oil_Pressure.Visible = False

        ' Switch indicators follow the same rule as the readings: all are hidden here, and each
        ' monitor block below shows its own subset.
        Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = False
        ' Rdo_Engine_Stop_Lanyard_Switch, just above, is the only switch indicator that all
        ' thirteen ENGINE MONITOR blocks show. Overheat is split across three controls:
        ' Rdo_Overheat_Thermoswitch here (D008, D01B, D025), Rdo_Overheat_Switch further down
        ' (D01E, D022, D023, D026, D03D, D041), and Rdo_Water_Temp_Switch_Overheat (D029 only).
        ' D017, D036 and D037 show none of the three.
        Form1.Rdo_Overheat_Thermoswitch.Visible = False
        ' The oil pressure switch indicator is shown by D008, D01B, D01E, D022, D023, D025, D026,
        ' D036 and D037. D03D and D041 show the oil pressure reading instead. D017 and D029 show
        ' neither.
        Form1.Rdo_Oil_Pressure_Switch.Visible = False
        ' Slant detection is shown by D008, D017, D01B, D01E, D023 and D025. The steering sensor
        ' is shown by the same list less D01B. The no-wake mode switch is shown by D008, D022,
        ' D023 and D025.
        Form1.Rdo_Slant_Detection_Switch.Visible = False
        Form1.Rdo_Steering_Sensor.Visible = False
        Form1.Rdo_No_Wake_Mode_Switch.Visible = False
        Form1.Rdo_APS_Full_Close.Visible = False
        Form1.Rdo_Throttle_Switch.Visible = False
        Form1.Rdo_Overheat_Switch.Visible = False
        ' The engine start switch indicator is shown by D01E, D022, D023 and D026. These are the
        ' same four sets that show the three relay indicators.
        Form1.Rdo_Engine_Start_Switch.Visible = False

        ' The relay indicators are shown only by ENGINE MONITOR D01E, D022, D023 and D026.
        Form1.Rdo_Main_Relay.Visible = False
        Form1.Rdo_Fuel_Relay.Visible = False
        Form1.Rdo_ETV_Relay.Visible = False

        ' Only D023 shows the three cruise assist indicators. Only D026 shows the two no-wake
        ' cruise assist indicators. The reverse indicator is shown by either of those two sets.
        Form1.Rdo_Cruise_Assist_Switch.Visible = False
        Form1.Rdo_Cruise_Assist_UP.Visible = False
        Form1.Rdo_Cruise_Assist_DOWN.Visible = False
        Form1.Rdo_Reverse_Switch.Visible = False
        Form1.Rdo_No_Wake_Cruise_Assist_Switch_Plus.Visible = False
        Form1.Rdo_No_Wake_Cruise_Assist_Switch_Minus.Visible = False
        ' The Rbo_ firing indicators are shown only by ENGINE MONITOR D029.
        Form1.Rbo_Engine_Firing_Indicator_Cylinder_1.Visible = False
        Form1.Rbo_Engine_Firing_Indicator_Cylinder_2.Visible = False
        Form1.Rbo_Engine_Firing_Indicator_Cylinder_3.Visible = False
        Form1.Rbo_Engine_Firing_Indicator_Cylinder_4.Visible = False
        Form1.Rbo_Engine_Firing_Indicator_Cylinder_5.Visible = False
        Form1.Rbo_Engine_Firing_Indicator_Cylinder_6.Visible = False
        Form1.Rdo_Over_Rev_Control_Release_Lead.Visible = False

        Form1.Rdo_Main_Switch.Visible = False
        ' Shift position and dual engine system indicators are shown by D029, D036, D037, D03D and
        ' D041 and by no other block. These are also the five sets that show water temperature.
        Form1.Rdo_Shift_Position_Switch.Visible = False
        Form1.Rdo_Water_Temp_Switch_Overheat.Visible = False
        Form1.Rdo_Dual_Engine_System_Switch.Visible = False

        ' Shift cut-off is shown only with D03D and D041. Water detection is shown with D029 and
        ' D041.
        Form1.Rdo_Shift_Cut_off_Switch.Visible = False
        Form1.Rdo_Water_Detection_Switch.Visible = False

        Form1.Rdo_Starter_Switch.Visible = False
        Form1.Rdo_Oil_Level_Switch_Remote_Tank.Visible = False
        Form1.Rdo_Oil_Level_Switch_1_Engine_Tank.Visible = False
        Form1.Rdo_Oil_Level_Switch_2_Engine_Tank.Visible = False
        Form1.Rdo_Oil_Level_Switch_3_Engine_Tank.Visible = False
        Form1.Rdo_Running.Visible = False

        ' The rest of the hide pass covers test buttons. The ENGINE MONITOR blocks never touch
        ' them, so a unit that reports a test option but no ENGINE MONITOR option gets that button
        ' with no readings beside it.
        Form1.Btn_Activate_Fuel_Injector_1.Visible = False
        Form1.Btn_Activate_Fuel_Injector_2.Visible = False
        Form1.Btn_Activate_Fuel_Injector_3.Visible = False
        Form1.Btn_Activate_Fuel_Injector_4.Visible = False
        Form1.Btn_Activate_Fuel_Injector_5.Visible = False
        Form1.Btn_Activate_Fuel_Injector_6.Visible = False

        ' Ignition coil buttons come in a paired form and a single form, as separate controls. The
        ' independent checks below can show both forms on one unit if both strings match.
        Form1.Btn_Activate_Igntion_coils_1_and_4.Visible = False
        Form1.Btn_Activate_Igntion_coils_2_and_3.Visible = False
        Form1.Btn_Activate_Igntion_coils_2_and_5.Visible = False
        Form1.Btn_Activate_Igntion_coils_3_and_6.Visible = False
        Form1.Btn_Activate_Igntion_coil_1.Visible = False
        Form1.Btn_Activate_Igntion_coil_2.Visible = False
        Form1.Btn_Activate_Igntion_coil_3.Visible = False
        Form1.Btn_Activate_Igntion_coil_4.Visible = False
        Form1.Btn_Activate_Igntion_coil_5.Visible = False
        Form1.Btn_Activate_Igntion_coil_6.Visible = False


        ' The four paired injector buttons are separate controls from the six single injector
        ' buttons above. Hiding or showing one group never affects the other.
        Form1.Btn_Activate_Fuel_Injector_1_and_4.Visible = False
        Form1.Btn_Activate_Fuel_Injector_2_and_3.Visible = False
        Form1.Btn_Activate_Fuel_Injector_2_and_5.Visible = False

        Form1.Btn_Activate_Fuel_Injector_3_and_6.Visible = False

        ' Each of these six buttons has exactly one option string below: D02F, D01A, D011, D012,
        ' D038 and D039. None of them is tied to the ENGINE MONITOR readings with similar names.
        Form1.Btn_Activate_Electric_Oil_Pump.Visible = False
        Form1.Btn_Activate_YPVS.Visible = False
        Form1.Btn_Activate_Fuel_Pump.Visible = False
        Form1.Btn_Activate_Idle_Bypass_Valve.Visible = False
        Form1.Btn_Activate_ISC_Valve.Visible = False
        Form1.Btn_Fully_Open_ISC_Valve.Visible = False

        Form1.Btn_Drop_Cylinder_1.Visible = False
        Form1.Btn_Drop_Cylinder_2.Visible = False
        Form1.Btn_Drop_Cylinder_3.Visible = False
        Form1.Btn_Drop_Cylinder_4.Visible = False

        ' These are separate controls from Btn_Drop_Cylinder_1 to _4. They are tied to options
        ' D030 to D033 rather than D013 to D016, so a unit that reports both sets gets both rows
        ' of buttons.
        Form1.Btn_Drop_Cylinder_1_2.Visible = False
        Form1.Btn_Drop_Cylinder_2_2.Visible = False
        Form1.Btn_Drop_Cylinder_3_2.Visible = False
        Form1.Btn_Drop_Cylinder_4_2.Visible = False

        ' Cylinders 5 and 6 have one drop button each, tied to D034 and D035. Only cylinders 1 to
        ' 4 have the second row of buttons.
        Form1.Btn_Drop_Cylinder_5.Visible = False
        Form1.Btn_Drop_Cylinder_6.Visible = False

        ' Each test button depends only on its own option string, never on which ENGINE MONITOR
        ' set is shown. The checks are independent Ifs rather than ElseIf, so every matching
        ' option adds its button.
        If Form1.yamaha_has_options("DROP CYLINDER 1 D013") Then Form1.Btn_Drop_Cylinder_1.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 2 D014") Then Form1.Btn_Drop_Cylinder_2.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 3 D015") Then Form1.Btn_Drop_Cylinder_3.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 4 D016") Then Form1.Btn_Drop_Cylinder_4.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 1 D030") Then Form1.Btn_Drop_Cylinder_1_2.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 2 D031") Then Form1.Btn_Drop_Cylinder_2_2.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 3 D032") Then Form1.Btn_Drop_Cylinder_3_2.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 4 D033") Then Form1.Btn_Drop_Cylinder_4_2.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 5 D034") Then Form1.Btn_Drop_Cylinder_5.Visible = True
        If Form1.yamaha_has_options("DROP CYLINDER 6 D035") Then Form1.Btn_Drop_Cylinder_6.Visible = True

        ' Nothing in this method stores the answers from yamaha_has_options. Every If makes its
        ' own call: 36 for the test buttons, 13 for the ENGINE MONITOR blocks, and one more inside
        ' the D023 block when it runs. That is 49 or 50 calls per run.
        If Form1.yamaha_has_options("FULLY OPEN ISC VALVE D039") Then Form1.Btn_Fully_Open_ISC_Valve.Visible = True
        If Form1.yamaha_has_options("ACTIVATE ISC VALVE D038") Then Form1.Btn_Activate_ISC_Valve.Visible = True
        If Form1.yamaha_has_options("ACTIVATE IDLE BYPASS VALVE MOTOR D012") Then Form1.Btn_Activate_Idle_Bypass_Valve.Visible = True
        If Form1.yamaha_has_options("ACTIVATE FUEL PUMP D011") Then Form1.Btn_Activate_Fuel_Pump.Visible = True
        If Form1.yamaha_has_options("ACTIVATE YPVS D01A") Then Form1.Btn_Activate_YPVS.Visible = True
        If Form1.yamaha_has_options("ACTIVATE ELECTRIC OIL PUMP D02F") Then Form1.Btn_Activate_Electric_Oil_Pump.Visible = True
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 1 D00D") Then Form1.Btn_Activate_Fuel_Injector_1.Visible = True
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 2 D00E") Then Form1.Btn_Activate_Fuel_Injector_2.Visible = True
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 3 D00F") Then Form1.Btn_Activate_Fuel_Injector_3.Visible = True
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 4 D010") Then Form1.Btn_Activate_Fuel_Injector_4.Visible = True
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 5 D02D") Then Form1.Btn_Activate_Fuel_Injector_5.Visible = True
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 6 D02E") Then Form1.Btn_Activate_Fuel_Injector_6.Visible = True
        ' The trailing code alone does not pick the button. "ACTIVATE INJECTOR 1 D00D" and
        ' "ACTIVATE INJECTOR 1 & 4 D00D" share D00D but show different buttons, so the whole
        ' string is what yamaha_has_options is asked about, and editing its text changes which
        ' units get the button.
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 1 & 4 D00D") Then Form1.Btn_Activate_Fuel_Injector_1_and_4.Visible = True
        ' Three strings end in D00E, each with its own button: the single injector 2, the 2 & 3
        ' pair and the 2 & 5 pair. Because the checks are independent, every string that
        ' yamaha_has_options accepts adds its own button, so one unit can get two or three of
        ' them.
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 2 & 3 D00E") Then Form1.Btn_Activate_Fuel_Injector_2_and_3.Visible = True
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 2 & 5 D00E") Then Form1.Btn_Activate_Fuel_Injector_2_and_5.Visible = True
        If Form1.yamaha_has_options("ACTIVATE INJECTOR 3 & 6 D00F") Then Form1.Btn_Activate_Fuel_Injector_3_and_6.Visible = True
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 1 & 4 D00B") Then Form1.Btn_Activate_Igntion_coils_1_and_4.Visible = True
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 2 & 3 D00C") Then Form1.Btn_Activate_Igntion_coils_2_and_3.Visible = True
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 2 & 5 D00C") Then Form1.Btn_Activate_Igntion_coils_2_and_5.Visible = True

        ' The coil 3 & 6 pair uses D019, the same code as the single coil 3 string below. The
        ' injector 3 & 6 pair above uses D00F. A coil pair and the injector pair with the same
        ' cylinder numbers never share a code here: D00B against D00D, D00C against D00E, and D019
        ' against D00F.
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 3 & 6 D019") Then Form1.Btn_Activate_Igntion_coils_3_and_6.Visible = True

        ' The single-coil strings share their codes with the paired ones; for example, "COILS 1
        ' D00B" and "COILS 1 & 4 D00B" both end in D00B. Each string still shows only its own
        ' button.
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 1 D00B") Then Form1.Btn_Activate_Igntion_coil_1.Visible = True
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 2 D00C") Then Form1.Btn_Activate_Igntion_coil_2.Visible = True
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 3 D019") Then Form1.Btn_Activate_Igntion_coil_3.Visible = True
        ' Coils 4, 5 and 6 have only single buttons. Their codes D020, D02B and D02C are not
        ' shared with any paired string.
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 4 D020") Then Form1.Btn_Activate_Igntion_coil_4.Visible = True
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 5 D02B") Then Form1.Btn_Activate_Igntion_coil_5.Visible = True
        If Form1.yamaha_has_options("ACTIVATE IGNITION COILS 6 D02C") Then Form1.Btn_Activate_Igntion_coil_6.Visible = True

        ' The ENGINE MONITOR blocks are not exclusive. A unit that reports more than one of these
        ' options gets the union of their controls, and no block can hide what another block
        ' showed.
        If Form1.yamaha_has_options("ENGINE MONITOR D008") Then

            ' D008 shows eleven readings and six switch indicators, and D01B and D025 are built
            ' from this set. As a worked example, a unit reporting both D008 and D017 shows D008's
            ' eleven readings plus D017's exhaust manifold, exhaust water, stepping motor and YPVS
            ' readings, fifteen in all. It also shows D008's six switch indicators plus the
            ' throttle switch, seven in all.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Engine_Temp.Visible = True
            Form1.Txtb_Engine_Temp.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True
            Form1.Lbl_Bypass_Valve_Motor.Visible = True
            Form1.Txtb_Bypass_Valve_Motor.Visible = True

            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Overheat_Thermoswitch.Visible = True
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Slant_Detection_Switch.Visible = True
            Form1.Rdo_Steering_Sensor.Visible = True
            Form1.Rdo_No_Wake_Mode_Switch.Visible = True

        End If

        ' Only this set shows the stepping motor and YPVS readings and the throttle switch
        ' indicator. It shows no intake pressure reading.
        If Form1.yamaha_has_options("ENGINE MONITOR D017") Then
            ' D017 shows thirteen readings but only four switch indicators. It has no oil pressure
            ' switch and no overheat indicator of any of the three kinds, so those stay hidden
            ' unless another reported block shows them.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True

            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True

            Form1.Lbl_Engine_Temp.Visible = True
            Form1.Txtb_Engine_Temp.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True

            Form1.Lbl_Exhaust_Manifold_Temp.Visible = True
            Form1.Txtb_Exhaust_Manifold_Temp.Visible = True
            Form1.Lbl_Exhaust_Water_Temp.Visible = True
            Form1.Txtb_Exhaust_Water_Temp.Visible = True

            Form1.Lbl_Stepping_Motor.Visible = True
            Form1.Txtb_Stepping_Motor.Visible = True
            Form1.Lbl_YPVS.Visible = True
            Form1.Txtb_YPVS.Visible = True

            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Slant_Detection_Switch.Visible = True
            Form1.Rdo_Steering_Sensor.Visible = True
            Form1.Rdo_Throttle_Switch.Visible = True
        End If
        ' This set is the D008 set without the bypass valve motor reading, and it has fewer switch
        ' indicators: no steering sensor and no no-wake mode.
        If Form1.yamaha_has_options("ENGINE MONITOR D01B") Then
            ' D01B shows ten readings and four switch indicators. That makes it the smallest of
            ' the three sets that use Rdo_Overheat_Thermoswitch.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Engine_Temp.Visible = True
            Form1.Txtb_Engine_Temp.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True


            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Overheat_Thermoswitch.Visible = True
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Slant_Detection_Switch.Visible = True

        End If


        ' D01E, D022, D023 and D026 show the dual TPS and accelerator sensor readings and the
        ' relays. They use Rdo_Overheat_Switch, whereas D008, D01B and D025 use
        ' Rdo_Overheat_Thermoswitch.
        If Form1.yamaha_has_options("ENGINE MONITOR D01E") Then
            ' D01E shows thirteen readings, including the TPS voltage 2 and both accelerator
            ' position sensor readings. It also shows six switch indicators and the three relays.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True

            Form1.Lbl_TPS_Voltage_2.Visible = True
            Form1.Txtb_TPS_Voltage_2.Visible = True

            Form1.Lbl_Accelerator_Position_Sensor_1.Visible = True
            Form1.Txtb_Accelerator_Position_Sensor_1.Visible = True
            Form1.Lbl_Accelerator_Position_Sensor_2.Visible = True
            Form1.Txtb_Accelerator_Position_Sensor_2.Visible = True

            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            ' In this block and the later ones the text box is set before its label. The order has
            ' no effect, because both only ever become True and the hide pass has already run.
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Engine_Temp.Visible = True
            Form1.Txtb_Engine_Temp.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True


            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Overheat_Switch.Visible = True
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Engine_Start_Switch.Visible = True
            Form1.Rdo_Slant_Detection_Switch.Visible = True
            Form1.Rdo_Steering_Sensor.Visible = True

            Form1.Rdo_Main_Relay.Visible = True
            Form1.Rdo_Fuel_Relay.Visible = True
            Form1.Rdo_ETV_Relay.Visible = True


        End If

        ' This set has the same readings as D01E. Its switch indicators add no-wake mode and drop
        ' the slant detection and steering sensor indicators.
        If Form1.yamaha_has_options("ENGINE MONITOR D022") Then
            ' D022 repeats D01E's thirteen readings line for line, and D023 and D026 repeat the
            ' same list again. Changing a reading in one of these four blocks without the others
            ' makes their reading lists differ.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True
            Form1.Lbl_TPS_Voltage_2.Visible = True
            Form1.Txtb_TPS_Voltage_2.Visible = True
            Form1.Lbl_Accelerator_Position_Sensor_1.Visible = True
            Form1.Txtb_Accelerator_Position_Sensor_1.Visible = True
            Form1.Lbl_Accelerator_Position_Sensor_2.Visible = True
            Form1.Txtb_Accelerator_Position_Sensor_2.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Engine_Temp.Visible = True
            Form1.Txtb_Engine_Temp.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True


            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Overheat_Switch.Visible = True
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Engine_Start_Switch.Visible = True

            Form1.Rdo_No_Wake_Mode_Switch.Visible = True

            Form1.Rdo_Main_Relay.Visible = True
            Form1.Rdo_Fuel_Relay.Visible = True
            Form1.Rdo_ETV_Relay.Visible = True

        End If

        ' This set adds the exhaust manifold temperature to the D022 readings, plus the reverse
        ' and cruise assist indicators.
        If Form1.yamaha_has_options("ENGINE MONITOR D023") Then
            ' D023 shows fourteen readings and has the most switch indicators of the four dual TPS
            ' sets. It shows every indicator that D01E and D022 show between them, plus reverse
            ' and the three cruise assist indicators, and APS full close when FAUL_TABLE_1008 is
            ' also reported. That gives fourteen indicators, or fifteen with FAUL_TABLE_1008.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True
            Form1.Lbl_TPS_Voltage_2.Visible = True
            Form1.Txtb_TPS_Voltage_2.Visible = True
            Form1.Lbl_Accelerator_Position_Sensor_1.Visible = True
            Form1.Txtb_Accelerator_Position_Sensor_1.Visible = True
            Form1.Lbl_Accelerator_Position_Sensor_2.Visible = True
            Form1.Txtb_Accelerator_Position_Sensor_2.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Engine_Temp.Visible = True
            Form1.Txtb_Engine_Temp.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True

            Form1.Lbl_Exhaust_Manifold_Temp.Visible = True
            Form1.Txtb_Exhaust_Manifold_Temp.Visible = True

            ' The APS full-close indicator needs both D023 and FAUL_TABLE_1008. If FAUL_TABLE_1008
            ' is reported without D023, nothing is shown here.
            If Form1.yamaha_has_options("FAUL_TABLE_1008") Then
                Form1.Rdo_APS_Full_Close.Visible = True
            End If

            ' Reverse is shown here and in the D026 block. Both use the same control, so a unit
            ' reporting both sets still shows one reverse indicator.
            Form1.Rdo_Reverse_Switch.Visible = True

            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Overheat_Switch.Visible = True
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Engine_Start_Switch.Visible = True
            Form1.Rdo_Slant_Detection_Switch.Visible = True
            Form1.Rdo_No_Wake_Mode_Switch.Visible = True

            Form1.Rdo_Steering_Sensor.Visible = True

            Form1.Rdo_Cruise_Assist_Switch.Visible = True
            Form1.Rdo_Cruise_Assist_UP.Visible = True
            Form1.Rdo_Cruise_Assist_DOWN.Visible = True

            Form1.Rdo_Main_Relay.Visible = True
            Form1.Rdo_Fuel_Relay.Visible = True
            Form1.Rdo_ETV_Relay.Visible = True

        End If

        ' This set is the D008 set plus the exhaust manifold and exhaust water temperatures, with
        ' the same switch indicators.
        If Form1.yamaha_has_options("ENGINE MONITOR D025") Then
            ' D025 shows thirteen readings and six switch indicators. It is the only set besides
            ' D017 that shows both exhaust temperatures, and the only one besides D008 that shows
            ' the bypass valve motor reading.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True

            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True

            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True


            Form1.Lbl_Engine_Temp.Visible = True
            Form1.Txtb_Engine_Temp.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True
            Form1.Lbl_Bypass_Valve_Motor.Visible = True
            Form1.Txtb_Bypass_Valve_Motor.Visible = True
            Form1.Lbl_Exhaust_Manifold_Temp.Visible = True
            Form1.Txtb_Exhaust_Manifold_Temp.Visible = True
            Form1.Lbl_Exhaust_Water_Temp.Visible = True
            Form1.Txtb_Exhaust_Water_Temp.Visible = True


            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Overheat_Thermoswitch.Visible = True
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Slant_Detection_Switch.Visible = True
            Form1.Rdo_Steering_Sensor.Visible = True
            Form1.Rdo_No_Wake_Mode_Switch.Visible = True

        End If

        ' This set adds the exhaust water temperature to the D022 readings, plus the no-wake
        ' cruise assist plus and minus indicators and the reverse indicator.
        If Form1.yamaha_has_options("ENGINE MONITOR D026") Then
            ' D026 shows fourteen readings and ten indicators. Unlike the other three dual TPS
            ' sets, it shows neither slant detection nor steering sensor.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True
            Form1.Lbl_TPS_Voltage_2.Visible = True
            Form1.Txtb_TPS_Voltage_2.Visible = True
            Form1.Lbl_Accelerator_Position_Sensor_1.Visible = True
            Form1.Txtb_Accelerator_Position_Sensor_1.Visible = True
            Form1.Lbl_Accelerator_Position_Sensor_2.Visible = True
            Form1.Txtb_Accelerator_Position_Sensor_2.Visible = True

            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Engine_Temp.Visible = True
            Form1.Txtb_Engine_Temp.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True

            Form1.Lbl_Exhaust_Water_Temp.Visible = True
            Form1.Txtb_Exhaust_Water_Temp.Visible = True

            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Overheat_Switch.Visible = True
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Engine_Start_Switch.Visible = True

            ' D026 does not show Rdo_No_Wake_Mode_Switch. On a unit that reports only D026,
            ' no-wake appears only as these two cruise assist indicators.
            Form1.Rdo_No_Wake_Cruise_Assist_Switch_Plus.Visible = True
            Form1.Rdo_No_Wake_Cruise_Assist_Switch_Minus.Visible = True
            Form1.Rdo_Reverse_Switch.Visible = True

            Form1.Rdo_Main_Relay.Visible = True
            Form1.Rdo_Fuel_Relay.Visible = True
            Form1.Rdo_ETV_Relay.Visible = True

        End If

        ' Only this set shows the fuel pressure, oxygen sensor and electric oil pump readings, the
        ' firing indicators, and the starter, main switch, over-rev lead, oil level and water temp
        ' overheat indicators. It shows water temperature in place of engine temperature and has
        ' no intake pressure reading.
        If Form1.yamaha_has_options("ENGINE MONITOR D029") Then
            ' D029 shows twelve readings and eighteen indicators. It is the only set that shows
            ' the oil pressure switch neither as an indicator nor as a reading.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Fuel_Pressure.Visible = True
            Form1.Txtb_Fuel_Pressure.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_Oxygen_Sensor_Voltage.Visible = True
            Form1.Txtb_Oxygen_Sensor_Voltage.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_TPS_Angle.Visible = True
            Form1.Txtb_TPS_Angle.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Water_Temperature.Visible = True
            Form1.Txtb_Water_Temperature.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True
            Form1.Lbl_Electric_Oil_Pump.Visible = True
            Form1.Txtb_Electric_Oil_Pump.Visible = True

            ' All six firing indicators are shown together whenever D029 is reported. This block
            ' does not check how many cylinders the unit has.
            Form1.Rbo_Engine_Firing_Indicator_Cylinder_1.Visible = True
            Form1.Rbo_Engine_Firing_Indicator_Cylinder_2.Visible = True
            Form1.Rbo_Engine_Firing_Indicator_Cylinder_3.Visible = True
            Form1.Rbo_Engine_Firing_Indicator_Cylinder_4.Visible = True
            Form1.Rbo_Engine_Firing_Indicator_Cylinder_5.Visible = True
            Form1.Rbo_Engine_Firing_Indicator_Cylinder_6.Visible = True

            Form1.Rdo_Starter_Switch.Visible = True
            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Over_Rev_Control_Release_Lead.Visible = True
            Form1.Rdo_Main_Switch.Visible = True
            Form1.Rdo_Shift_Position_Switch.Visible = True
            Form1.Rdo_Water_Detection_Switch.Visible = True
            Form1.Rdo_Oil_Level_Switch_Remote_Tank.Visible = True
            Form1.Rdo_Oil_Level_Switch_1_Engine_Tank.Visible = True
            Form1.Rdo_Oil_Level_Switch_2_Engine_Tank.Visible = True
            Form1.Rdo_Oil_Level_Switch_3_Engine_Tank.Visible = True
            Form1.Rdo_Water_Temp_Switch_Overheat.Visible = True
            Form1.Rdo_Dual_Engine_System_Switch.Visible = True
        End If
        ' D037 shows this same set plus the TPS voltage and fuel injection duration readings.
        If Form1.yamaha_has_options("ENGINE MONITOR D036") Then
            ' D036 shows nine readings and four switch indicators. It is the only block with no
            ' TPS reading of either kind.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_Throttle_Valve_Opening.Visible = True
            Form1.Txtb_Throttle_Valve_Opening.Visible = True
            Form1.Lbl_ISC_Valve_Opening.Visible = True
            Form1.Txtb_ISC_Valve_Opening.Visible = True
            Form1.Lbl_Water_Temperature.Visible = True
            Form1.Txtb_Water_Temperature.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True
            ' D036 and D037 show the same four switch indicators: oil pressure, stop lanyard,
            ' shift position and dual engine system.
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Shift_Position_Switch.Visible = True
            Form1.Rdo_Dual_Engine_System_Switch.Visible = True
        End If
        ' This set uses the throttle valve and ISC valve opening readings rather than TPS angle.
        If Form1.yamaha_has_options("ENGINE MONITOR D037") Then
            ' D037 shows eleven readings: D036's nine plus TPS voltage and fuel injection
            ' duration. A unit reporting both D036 and D037 ends up with exactly the D037 result.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_Throttle_Valve_Opening.Visible = True
            Form1.Txtb_Throttle_Valve_Opening.Visible = True
            Form1.Lbl_ISC_Valve_Opening.Visible = True
            Form1.Txtb_ISC_Valve_Opening.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Water_Temperature.Visible = True
            Form1.Txtb_Water_Temperature.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True
            Form1.Rdo_Oil_Pressure_Switch.Visible = True
            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Shift_Position_Switch.Visible = True
            Form1.Rdo_Dual_Engine_System_Switch.Visible = True
        End If
        ' D041 shows this same set plus the water detection switch. These two sets are the only
        ' ones that show the oil pressure reading, and, with D029, the only ones that use the
        ' shift position switch together with water temperature.
        If Form1.yamaha_has_options("ENGINE MONITOR D03D") Then
            ' Compared with D037, D03D replaces the oil pressure switch indicator with the oil
            ' pressure reading, and adds shift cut-off and Rdo_Overheat_Switch. That gives twelve
            ' readings and five switch indicators.
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_Throttle_Valve_Opening.Visible = True
            Form1.Txtb_Throttle_Valve_Opening.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Lbl_ISC_Valve_Opening.Visible = True
            Form1.Txtb_ISC_Valve_Opening.Visible = True
            Form1.Lbl_Water_Temperature.Visible = True
            Form1.Txtb_Water_Temperature.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True
            Form1.Lbl_Oil_Pressure.Visible = True
            Form1.Txtb_Oil_Pressure.Visible = True
            Form1.Rdo_Shift_Position_Switch.Visible = True
            Form1.Rdo_Shift_Cut_off_Switch.Visible = True
            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Dual_Engine_System_Switch.Visible = True
            Form1.Rdo_Overheat_Switch.Visible = True
        End If
        ' D041 sets everything D03D sets plus Rdo_Water_Detection_Switch. A unit reporting both
        ' gets the same screen as with D041 alone.
        If Form1.yamaha_has_options("ENGINE MONITOR D041") Then
            Form1.Lbl_Engine_RPM.Visible = True
            Form1.Txtb_Engine_RPM.Visible = True
            Form1.Lbl_Intake_Pressure.Visible = True
            Form1.Txtb_Intake_Pressure.Visible = True
            Form1.Lbl_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Atmospheric_Pressure.Visible = True
            Form1.Txtb_Battery_Voltage.Visible = True
            Form1.Lbl_Battery_Voltage.Visible = True
            Form1.Lbl_TPS_Voltage.Visible = True
            Form1.Txtb_TPS_Voltage.Visible = True
            Form1.Lbl_Throttle_Valve_Opening.Visible = True
            Form1.Txtb_Throttle_Valve_Opening.Visible = True
            Form1.Lbl_Fuel_Injection_Duration.Visible = True
            Form1.Txtb_Fuel_Injection_Duration.Visible = True
            Form1.Lbl_Ignition_Timing.Visible = True
            Form1.Txtb_Ignition_Timing.Visible = True
            Form1.Lbl_ISC_Valve_Opening.Visible = True
            Form1.Txtb_ISC_Valve_Opening.Visible = True
            Form1.Lbl_Water_Temperature.Visible = True
            Form1.Txtb_Water_Temperature.Visible = True
            Form1.Lbl_Intake_Temp.Visible = True
            Form1.Txtb_Intake_Temp.Visible = True
            Form1.Lbl_Oil_Pressure.Visible = True
            Form1.Txtb_Oil_Pressure.Visible = True
            Form1.Rdo_Shift_Position_Switch.Visible = True
            Form1.Rdo_Shift_Cut_off_Switch.Visible = True
            Form1.Rdo_Engine_Stop_Lanyard_Switch.Visible = True
            Form1.Rdo_Dual_Engine_System_Switch.Visible = True
            Form1.Rdo_Overheat_Switch.Visible = True
            Form1.Rdo_Water_Detection_Switch.Visible = True

        End If

        ' The monitor button is shown for every unit, even when no ENGINE MONITOR option matched
        ' and no readings are visible.
        Form1.Button_Monitor.Visible = True
        ' ShowTabs is a member of this class rather than of Form1. It runs after every Visible
        ' flag above is settled and before any text is filled in.
        ShowTabs()
        ' The serial number is copied from a field on Form1 as it stands when this line runs. This
        ' method reads nothing from the unit itself, so the box shows whatever that field holds at
        ' this point.
        Form1.Textbox_Yamaha_ECU_Serial_Number.Text = Form1.Yamaha_ECU_Serial_Number
        ' Both loads run only after every control's visibility is settled. The fault tree
        ' selection at the end depends on yamaha_load_faults having run first.
        Form1.yamaha_load_history()
        Form1.yamaha_load_faults()
        ' Like the serial number, the engine hours come from a Form1 field as it stands now, not
        ' from a fresh read.
        Form1.TextBox_Yamha_Engine_Hours.Text = Form1.Yamaha_ECU_Engine_Hours
        ' Nodes(0) on an empty node collection throws ArgumentOutOfRangeException, so the count
        ' check covers a unit with an empty fault tree. The selection comes after
        ' yamaha_load_faults, so the first node is picked from the tree as that call left it.
        If Form1.Faults_TreeView1.Nodes.Count > 0 Then
            ' Nodes(0) is the first root node of the tree, so only a root node can be selected
            ' here and child nodes are never picked.
            Form1.Faults_TreeView1.SelectedNode = Form1.Faults_TreeView1.Nodes(0)
        End If
    End Sub



End Class
