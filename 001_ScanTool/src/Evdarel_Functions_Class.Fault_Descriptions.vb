' Turns a diagnostic trouble code string into readable fault text, either for the diagnostic
' screen or for a report. One method holds a single Select Case, and each branch fills a local
' description. Some branches also write a hint straight into Form1's solution textbox while they
' run. After the match, the report flag decides whether the description goes to
' Form1.report_faults_text or to Form1's description textbox, so one lookup serves both paths.
' Codes with no branch get "N/A", and branches without a hint leave the solution textbox as it
' was, so clearing it between codes is up to the caller.
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading.Thread
Imports Klik.Windows.Forms.v3.Controls
Imports Telerik.ReportViewer
Imports Telerik.Reporting

Imports FTChipIDNet

Imports MLRuntime

Imports Microsoft.Win32

Partial Public Class Evdarel_Functions_Class


    ''' <summary>
    ''' Looks up faultcode and writes its description to one of two places on Form1, chosen by
    ''' report; the Sub returns nothing, so callers read the result from Form1 afterwards. Both
    ''' outputs are overwritten, not appended to. A caller building a report from several codes
    ''' therefore has to read report_faults_text after each call, before the next call replaces it.
    ''' The solution textbox is written inside the Select Case, before the report check, so in
    ''' report mode it still changes for codes that carry a hint.
    ''' </summary>
    Public Sub load_fault_desc(ByVal faultcode As String, Optional ByVal report As Boolean = False)

        ' Holds the chosen description until the final If. Every branch, Case Else included,
        ' assigns it, so it always has a value when it is copied to Form1.
        Dim temp As String

        ' Each Case compares the whole string against its literal. A code with surrounding spaces,
        ' a different letter prefix or extra characters matches no Case and drops to Case Else. A
        ' Nothing faultcode compares equal to an empty string in Visual Basic, so it also ends in
        ' Case Else and gives "N/A". The first matching Case wins, and since all the literals
        ' differ, branch order only affects readability; the order is not strictly numeric (P2119
        ' sits before P2080).
        Select Case faultcode
            ' Chr(13) & Chr(10) is a carriage return plus line feed, so a multiline textbox shows
            ' the generic text and the model-specific wording on separate lines. Example: "P0079"
            ' gives three lines: the general description, a model heading, then the model wording.
            Case "P0079"
                temp = "RAVE Solenoid 1 Output Fault (Open Circuit or Shorted to Ground" & Chr(13) & Chr(10) & "Seadoo RFI Models:" & Chr(13) & Chr(10) & "Rave Valve Solenoid Signal Too Low"
            Case "P0080"
                temp = "RAVE Solenoid 1 Output Fault (Shorted to Battery)" & Chr(13) & Chr(10) & "Seadoo RFI Models:" & Chr(13) & Chr(10) & "Rave Valve Solenoid Signal Too High"
            ' P0085 and P0086 pair up open circuit and short to battery just as P0079 and P0080
            ' do, but they carry only one line of text with no model section.
            Case "P0085"
                temp = "RAVE Solenoid 2 Output Fault (Open Circuit or Shorted to Ground"
            Case "P0086"
                temp = "RAVE Solenoid 2 Output Fault (Shorted to Battery)"
            ' In the sensor trios that follow (P0106–P0108, P0111–P0113, P0116–P0118,
            ' P0121–P0123), the first code is the general fault, the second the ground or open
            ' side and the third the 12V or battery side.
            Case "P0106"
                temp = "Manifold atmospheric pressure (Intake Pressure Sensor) sensor out of range"
            Case "P0107"
                temp = "Manifold atmospheric pressure sensor or Manifold barometric pressure sensor shorted to ground or open circuit"
            Case "P0108"
                temp = "Manifold atmospheric pressure sensor or Manifold barometric pressure sensor shorted to Battery"
            Case "P0111"
                temp = "Intake manifold temp sensor faulty"
            Case "P0112"
                temp = "Intake manifold shorted to ground or open circuit"
            Case "P0113"
                temp = "Intake manifold shorted to 12V"

            ' Engine temperature also appears as P0217, P1116 and P1217 further down. Each is its
            ' own Case, so rewording one does not change the others.
            Case "P0116"
                temp = "Engine temp sensor faulty"
            Case "P0117"
                temp = "Engine temp sensor shorted to ground or open circuit"
            Case "P0118"
                temp = "Engine temp sensor shorted to 12V "

            ' The three throttle sensor codes share the same lead-in words, so a wording change in
            ' that lead-in has to be made on all three lines.
            Case "P0121"
                temp = "Throttle Positin Sensor or TAS faulty"
            Case "P0122"
                temp = "Throttle Positin Sensor or TAS out of range - short to ground or open circuit"
            Case "P0123"
                temp = "Throttle Positin Sensor or TAS out of range - short to 12V"
            Case "P0127"
                temp = "Intercooler system fault"

            ' One power stage code per cylinder, covering cylinders 1 to 3 only; a code such as
            ' "P0204" has no Case and shows "N/A".
            Case "P0201"
                temp = "Injection Power Stage fault (Cylinder 1)"

            Case "P0202"
                temp = "Injection Power Stage fault (Cylinder 2)"

            Case "P0203"
                temp = "Injection Power Stage fault (Cylinder 3)"

            Case "P0217"
                temp = "High engine or high coolant temp"

            ' P0222 and P0223 split the second throttle sensor into ground and battery faults,
            ' matching the ground/battery split used by the surrounding pairs.
            Case "P0222"
                temp = "TAS 2 fault (Short ciruit to ground)"
            Case "P0223"
                temp = "TAS 2 fault (Short circuit to battery"

            ' Fuel pump faults come as a ground/open and 12V pair, the same split used for the
            ' injectors, starter relay and blow-by valve below.
            Case "P0231"
                temp = "Fuel pump shorted to ground or open circuit"

            Case "P0232"
                temp = "Fuel pump shorted to 12V"

            ' From here through P0268, every injector branch also writes the same note into
            ' Form1.Fault_Solution_TextBox, replacing any hint from an earlier code. P0270 and
            ' P0271 set no note, so a note written for an earlier injector code stays visible
            ' after them unless the caller clears it.
            Case "P0261"
                temp = "#1 injector short to ground or open circuit"
                Form1.Fault_Solution_TextBox.Text = "Note: Consult the service manual to make sure the description is correct: Some models have two injectors per cylinder"
            Case "P0262"
                temp = "#1 injector shorted to 12V"
                Form1.Fault_Solution_TextBox.Text = "Note: Consult the service manual to make sure the description is correct: Some models have two injectors per cylinder"
            Case "P0264"
                temp = "#2 injector short to ground or open circuit"
                Form1.Fault_Solution_TextBox.Text = "Note: Consult the service manual to make sure the description is correct: Some models have two injectors per cylinder"
            Case "P0265"
                temp = "#2 injector shorted to 12V"
                Form1.Fault_Solution_TextBox.Text = "Note: Consult the service manual to make sure the description is correct: Some models have two injectors per cylinder"
            Case "P0267"
                temp = "#3 injector short to ground or open circuit"
                Form1.Fault_Solution_TextBox.Text = "Note: Consult the service manual to make sure the description is correct: Some models have two injectors per cylinder"
            Case "P0268"
                temp = "#3 injector shorted to 12V"
                Form1.Fault_Solution_TextBox.Text = "Note: Consult the service manual to make sure the description is correct: Some models have two injectors per cylinder"
            Case "P0270"
                temp = "Inner PTO Injector (Open Circuit / Shorted to Ground)"

            Case "P0271"
                temp = "Inner PTO Injector (Shorted to Battery)"
            ' P0300 covers misfire on several cylinders, and P0301–P0303 cover one cylinder each.
            Case "P0300"
                temp = "Mulitple misfire detected"

            ' Each single-cylinder misfire text carries two numberings, and the two differ. The
            ' link between them exists only inside these strings, not in any lookup the code uses.
            Case "P0301"
                temp = "Misfire cylinder 2 (physical cylinder 1)"
            Case "P0302"
                temp = "Misfire cylinder 0 (physical cylinder 2)"

            Case "P0303"
                temp = "Misfire cylinder 1 (physical cylinder 3)"

            ' Knock detection has a general fault (P0325) and a range fault (P0326). The ECU-side
            ' knock line faults are separate codes under P06B6 and P16B6–P16B8.
            Case "P0325"
                temp = "Knock sensor fault"

            Case "P0326"
                temp = "Knock sensor out of range (Open Circuit / Shorted to Ground)"

            Case "P0335"
                temp = "Crankshaft signal error"

            Case "P0336"
                ' Two CRLF pairs in a row leave a blank line between the generic text and the
                ' model section. P0505, P1654 and P1658 use the same layout, while P0079 and P0080
                ' use a single pair with no blank line.
                temp = "Crank position sensor - wrong RPM detected" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "SkiDoo:" & Chr(13) & Chr(10) & "High Engine RPM Detected"
            Case "P0337"
                temp = "No Crankshaft Signal Detected"
            Case "P0339"
                temp = "Crank signal fault not plausible with cam signal"

            ' The crank and cam codes (P0335–P0344) only supply text; whether a crank/cam mismatch
            ' is judged is up to whatever module reported the code.
            Case "P0340"
                temp = "Camshaft 1 signal error"

            Case "P0344"
                temp = "Cam sensor signal missing"


            ' Coil codes P0351–P0353 cover one cylinder each. P0354–P0356 are the ground-side
            ' power stage codes and P0357–P0359 the battery-side ones for the same three
            ' cylinders.
            Case "P0351"
                temp = "Ignition coil #1 open circuit or shorted to ground or to 12V"

            Case "P0352"
                temp = "Ignition coil #2 open circuit or shorted to ground or to 12V"

            Case "P0353"
                temp = "Ignition coil #3 open circuit or shorted to ground or to 12V"

            Case "P0354"

                temp = "Ignition Power Stage fault (short circuit to Ground or Cylinder 1)"

            Case "P0355"
                temp = "Ignition Power Stage fault (short circuit to Ground or Cylinder 2)"


            Case "P0356"
                temp = "Ignition Power Stage fault (short circuit to Ground or Cylinder 3)"


            Case "P0357"
                temp = "Ignition Power Stage fault (short circuit to Battery or Cylinder 1)"

            Case "P0358"
                temp = "Ignition Power Stage fault (short circuit to Battery or Cylinder 2)"

            Case "P0359"
                temp = "Ignition Power Stage fault (short circuit to Battery or Cylinder 3)"


            ' Exhaust temperature appears under several code families (P0426–P0428, P0544–P0546,
            ' P1549, P2080, P2081, P2428). Each is its own Case with its own wording.
            Case "P0426"
                temp = "Exhaust Temperature Sensor Functional Problem"
            Case "P0427"
                temp = "Exhaust Temperature Sensor (Low Voltage)"
            Case "P0428"
                temp = "Exhaust Temperature Sensor (High Voltage)"

            ' Fuel level codes follow the general/low/high trio order, but here the open circuit
            ' is grouped with the 12V side rather than the ground side.
            Case "P0461"
                temp = "FUEL LEVEL sensor circuit out of range"
            Case "P0462"
                temp = "FUEL LEVEL sensor shorted to ground"
            Case "P0463"
                temp = "FUEL LEVEL sensor circuit shorted to 12V or open circuit"

            Case "P0480"
                temp = "Fan Relay (Open Circuit / Shorted to Ground / Shorted to Battery)"
            Case "P0501"
                temp = "Vehicle Speed not correct"
            ' This text holds a general wording plus a model section separated by a blank line.
            ' The whole string goes to the description output as one value.
            Case "P0505"
                temp = "DLA output stage cutoff memory circuit or output stage fault or open circuit or short to 12V" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "SkiDoo:" & Chr(13) & Chr(10) & "IACV Output Stage (Cutoff Memory Difference / Fault)"

            ' Starter, key and oil pressure faults sit between P0512 and P0524. None of them sets
            ' a hint, so the solution box keeps its earlier content.
            Case "P0512"
                temp = "Starter power stage detects high current"
            Case "P0513"
                temp = "Incorrect DESS key"
            Case "P0520"
                temp = "Oil pressure switch faulty"
            Case "P0523"
                temp = "Oil Pressure sensor fault"
            Case "P0524"
                temp = "Low oil pressure condition"


            Case "P0544"
                temp = "Exhaust gas temperature sensor faulty"

            Case "P0545"
                temp = "Exhaust gas temperature sensor shorted to ground or open circuit"

            Case "P0546"
                temp = "Exhaust gas temperature sensor shorted to 12V  or open circuit"

            ' P0560–P0563 cover battery voltage. The low and high cases also set a hint; P0560
            ' sets none, so after it the screen keeps any older hint.
            Case "P0560"
                temp = "Battery voltage wrong"
            ' The hint gives its conditions as two voltage and RPM pairs. These numbers are
            ' display text only and no check in this method uses them.
            Case "P0562"
                temp = "Battery voltage too low"
                Form1.Fault_Solution_TextBox.Text = "On SeaDoo i-Control this will happen if the voltage is less than 6.5V and the engine speed is less than 1280 RPM or if the voltage is less than 11.8v and the RPM is greater than 1280 RPM."

            ' The 16V figure is likewise only part of the hint string and is not compared against
            ' any reading.
            Case "P0563"
                temp = "Battery voltage too high"
                Form1.Fault_Solution_TextBox.Text = "Battery voltage was above 16V while the engine was running"
            Case "P0564"
                temp = "Cruise switch fault"
            ' P0600 and P1680 write an identical hint string. It is written out twice rather than
            ' shared, so editing one copy leaves the other unchanged.
            Case "P0600"
                temp = "CAN communication problem detected by EMS or MPEM, missed a packet"
                Form1.Fault_Solution_TextBox.Text = "This is sometimes cause by the diagnostic system, because we are checking of 500k on the 250k buss. Ignore unless your mpem is truly having issues communicating with the ECU"
            ' P0601–P0606 describe controller memory and checksum faults and set no hint.
            Case "P0601"
                temp = "TPS learns unlikely or checksum fault"
            Case "P0602"
                temp = "ECU not coded"
            Case "P0604"
                temp = "RAM faulty"
            Case "P0605"
                temp = "EEPROM faulty"
            Case "P0606"
                temp = "Checksum fault EEPROM"

            ' Several codes from here on contain letter digits (P060D, P060E, P062C, P062F, P06B6,
            ' P160E, the P16Bx/P16Cx group, P212C, P212D, U016A and the U16Ax group). They are
            ' matched as literal text, so a caller that builds codes from numbers must produce the
            ' same characters. Under Visual Basic's default binary comparison, lower-case letters
            ' would not match.
            Case "P0608"
                temp = "Sensor 5V power supply is low or high"
            Case "P060D"
                temp = "TAS synchronization error"
            Case "P060E"
                temp = "Throttle Actuator - Controller Fault - Digital Position Control exceeds limit"

            Case "P0610"
                temp = "Variant Coding Fault"

            Case "P0616"
                temp = "Starter relay short to ground or open circuit"
            Case "P0617"
                temp = "Starter relay short to 12V"

            ' P0629 is the only fuel sensor disconnection code; fuel level faults are under
            ' P0461–P0463.
            Case "P0629"
                temp = "Fuel sensor disconnected fault"

            Case "P062C"
                temp = "Loss of Speed Reading from Cluster"
            Case "P062F"
                temp = "ECM EEPROM Fault"
            ' Lamp and gauge output faults (P0648–P0655, then P1646–P1649) are split across two
            ' ranges, each with its own wording.
            Case "P0648"
                temp = "D.E.S.S.® Lamp Output Fault (Open Circuit / Shorted to Ground / Shorted to Battery)"


            Case "P0650"
                temp = "Check Engine circuit/Lamp Open Circuit or Shorted to GND or Battery"

            Case "P0654"
                temp = "Tachometer Output Fault (Open Circuit / Shorted to Ground / Shorted to Battery)"

            Case "P0655"
                temp = "Engine Temperature Lamp Output Fault (Open Circuit / Shorted to Ground / Shorted to Battery)"

            Case "P06B6"
                temp = "ECM Fast ASC fault (knock detection line)"

            ' Reverse codes P0750–P0758 come in open/ground and battery pairs. P0753 and P0758
            ' produce identical text, so the description alone does not tell them apart.
            Case "P0736"
                temp = "E-Reverse Plausibility Error"

            Case "P0750"
                temp = "E-Reverse Forward Relay (Open Circuit / Shorted to Ground)"

            Case "P0753"
                temp = "E-Reverse Relay (Shorted to Battery)"
            Case "P0755"
                temp = "E-Reverse Relay (Open Circuit / Shorted to Ground)"
            Case "P0758"
                temp = "E-Reverse Relay (Shorted to Battery)"
            ' The two throttle learning codes are followed by P1120 for a disagreement between the
            ' two sensors. All three only set the description.
            Case "P1102"
                temp = "TPS adaption failure or offset Out of Range"
            Case "P1104"
                temp = "TPS adaption cancelled"

            Case "P1116"
                temp = "Engine Temperature High"
            Case "P1120"
                temp = "Throttle positions calculated from TPS 1 and TPS 2 not corresponding"

            ' This safety fuel cutoff code is separate from the two level codes P16C5 and P16C6
            ' further down.
            Case "P1148"
                temp = "Safety fuel cutoff Detected"

            Case "P1200"
                temp = "Blow-by valve shorted to ground or open circuit"

            Case "P1201"
                temp = "Blow-by valve shorted to 12V"
            Case "P1202"
                temp = "Oil tank pressure switch implausible or blow-by valve still closed"

            ' The overheat shutdown text is separate from P0217 and P1116, which describe high
            ' temperature without a shutdown.
            Case "P1217"
                temp = "Overheat Shutdown Occurred"

            ' Oil pump, HAC solenoid and power jet solenoid outputs each use the same open/ground
            ' then battery pairing as the other output drivers.
            Case "P1231"
                temp = "Oil Pump Output Fault (Open Circuit / Shorted to Ground)"
            Case "P1232"
                temp = "Oil Pump Output Fault (Shorted to Battery)"

            Case "P1261"
                temp = "HAC Solenoid Output Fault (Open Circuit / Shorted to Ground)"

            Case "P1262"
                temp = "HAC Solenoid Output Fault (Shorted to Battery)"


            Case "P1264"
                temp = "Power Jet Solenoid MAG Output Fault (Open Circuit / Shorted to Ground)"
            Case "P1265"
                temp = "Power Jet Solenoid MAG Output Fault (Shorted to Battery)"


            Case "P1326"
                temp = "Critical Detonation Level Detected"

            ' TOPS has five codes here (P1502–P1506) and is also mentioned in C2252. These
            ' branches only set text and do not affect C2252.
            Case "P1502"
                temp = "TOPS functional problem"

            Case "P1503"
                temp = "TOPS switch short to battery"
            Case "P1504"
                temp = "TOPS switch short to ground"
            Case "P1505"
                temp = "TOPS switch fault non plausible state"
            Case "P1506"
                temp = "TOPS switch open circuit"

            ' Temperature circuit codes P1509–P1514 follow the general/low/high pattern. P1513's
            ' text includes a second possible cause in the same string.
            Case "P1509"
                temp = "LAKE TEMPerature circuit out of range (N/A on iS models"
            Case "P1510"
                temp = "LAKE TEMPerature circuit low voltage"
            Case "P1511"
                temp = "LAKE TEMPerature circuit high voltage"
            Case "P1513"
                temp = "Exterior temperature circuit low voltage. Will also sometimes show if the Cluster is not Married to the ECU."
            Case "P1514"
                temp = "Exterior temperature circuit high voltage"
            Case "P1517"
                temp = "Compass out of range"
            Case "P1520"
                temp = "Critical Low Oil Level Detected"

            Case "P1544"
                temp = "Engine Temp or Pipe Preheat Switch (Functional Problem)"

            Case "P1549"
                temp = "Very High Exhaust Temperature Detected"

            Case "P1550"
                temp = "O.T.A.S sensor voltage not plausible"

            ' The VTS position sensor codes (P1590–P1593) and the VTS control circuit codes
            ' (P1690–P1693) are in two separate ranges. Both ranges need checking when the VTS
            ' wording changes.
            Case "P1590"
                temp = "VTS position sensor out of range"
            Case "P1591"
                temp = "VTS position sensor - low voltage"
            Case "P1592"
                temp = "VTS position sensor - high voltage"
            Case "P1593"
                temp = "VTS malfunction"

            Case "P1606"
                temp = "ECM problem"

            Case "P1607"
                temp = "MPEM fault"

            ' Throttle actuator codes run from P160E to P1622. P1612–P1614 produce nearly the same
            ' text, so the description alone does not show which of them was read.
            Case "P160E"
                temp = "Throttle Actuator - Position below control limit"

            Case "P1610"
                temp = "Throttle Actuator - Power Stage Fault"

            ' Parentheses hold a second model's meaning for the same code inside one string. This
            ' branch uses no CRLF, so it shows on one line.
            Case "P1611"
                temp = "ISC output signal failed or Engine Speed > RPM (iControl Ski's Throttle Actuator - Power Stage Fault)"
            Case "P1612"
                temp = "Throttle Actuator fault"
            Case "P1613"
                temp = "Throttle Acutuator fault"
            Case "P1614"
                temp = "Throttle Acutuator fault"

            Case "P1615"
                temp = "Throttle Position monitoring fault"
            Case "P1616"
                temp = "Throttle Position check or learnign fault"
            Case "P1619"
                temp = "Throttle Acutuator fault - mechanical upper limit failed"
            Case "P1620"
                temp = "Throttle Acutuator - Adaption of lower mechanical limit failed"
            Case "P1621"
                temp = "Throttle Acutuator - Abortion of Adaption"
            Case "P1622"
                temp = "Throttle Acutuator - Repeated abortion of adaption"

            ' P1646–P1649 describe lamp outputs and set no hint.
            Case "P1646"
                temp = "Engine Temperature Lamp (Shorted to Battery)"

            Case "P1647"
                temp = "Engine Temperature Lamp (Open Circuit / Shorted to Ground)"

            Case "P1648"
                temp = "Battery Lamp (Shorted to Battery)"

            Case "P1649"
                temp = "Pipe Preheat Lamp or Battery Lamp Output Fault (Open Circuit / Shorted to Ground / Shorted to Battery)"

            ' This branch sets both a description and a hint banner. The text asks the user to
            ' close the application and send a trace file, but this code does neither and only
            ' sets strings.
            Case "P1651"
                temp = "If you have this fault, close the application and send the most current trace file to support. Tell them you have a 1651 fault, we may be able to fix this undocumented fault!"
                Form1.Fault_Solution_TextBox.Text = "********* Contact Support You Will not find this fault in the service manual! *********"
            ' Same blank-line layout as P0336: the general DESS meaning first, then a model
            ' heading and the model meaning, which is unrelated.
            Case "P1654"
                temp = "Voltage of DESS key switch out of range" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "SkiDoo:" & Chr(13) & Chr(10) & "Oil Lamp (Shorted to Battery)"

            Case "P1655"
                temp = "DESS Post line shorted to 12V"
            Case "P1656"
                temp = "DESS Post line shorted to Ground"
            Case "P1657"
                temp = "Electrical fault of DESS key communications line"
            Case "P1658"
                temp = "Faulty DESS key communication" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "SkiDoo:" & Chr(13) & Chr(10) & "Oil Lamp (Open Circuit / Shorted to Ground)"


            ' P1660–P1662 share codes between bilge pump and iBR meanings; the text covers both
            ' because the code alone does not pick one.
            Case "P1660"
                temp = "Bilge pump shorted to ground or open circuit"
            Case "P1661"
                temp = "Bilge Pump Shorted to 12V or iBR fault detected by ECM"
            Case "P1662"
                temp = "iBR torque request is not plauible"

            Case "P1670"
                temp = "Buzzer  (Shorted to Battery)"

            Case "P1671"
                temp = "Buzzer  (Open Circuit / Shorted to Ground)"

            ' P1675–P1679 each produce exactly the same description and hint, so after a lookup
            ' the screen cannot show which spare output was meant.
            Case "P1675"
                temp = "Spare output shorted"
                Form1.Fault_Solution_TextBox.Text = "Check service manual for your model on details for this fault"
            Case "P1676"
                temp = "Spare output shorted"
                Form1.Fault_Solution_TextBox.Text = "Check service manual for your model on details for this fault"
            Case "P1677"
                temp = "Spare output shorted"
                Form1.Fault_Solution_TextBox.Text = "Check service manual for your model on details for this fault"
            Case "P1678"
                temp = "Spare output shorted"
                Form1.Fault_Solution_TextBox.Text = "Check service manual for your model on details for this fault"
            Case "P1679"
                temp = "Spare output shorted"
                Form1.Fault_Solution_TextBox.Text = "Check service manual for your model on details for this fault"
            Case "P1680"
                temp = "Communication problem detected by MPEM"
                Form1.Fault_Solution_TextBox.Text = "This is sometimes cause by the diagnostic system, because we are checking of 500k on the 250k buss. Ignore unless your mpem is truly having issues communicating with the ECU"

            ' The three communication codes here (P1681–P1683) do not set the hint used by P1680
            ' just above, so a P1680 hint stays visible if one of them is looked up next without
            ' clearing.
            Case "P1681"
                temp = "Communication problem - instrument cluster message missing"

            Case "P1682"
                temp = "Communication problem - EMS message missing"

            Case "P1683"
                temp = "COM RAM fault"
            Case "P1690"
                temp = "VTS control up circuit open circuit or shorted to ground"

            Case "P1691"
                temp = "VTS control up circuit shorted to battery"
            Case "P1692"
                temp = "VTS control down circuit open circuit or shorted to ground"
            Case "P1693"
                temp = "VTS control down circuit shorted to battery"


            ' P16B6 and P16B8 have identical text, P16B7 differs by a single letter, and P06B6
            ' above is worded like P16B7.
            Case "P16B6"
                temp = "ECU fast ADC fault on knock detection line"

            Case "P16B7"
                temp = "ECU fast ASC fault on knock detection line"

            Case "P16B8"
                temp = "ECU fast ADC fault on knock detection line"

            ' P16C0 and P16C1 share the same text; P16C2–P16C9 each name a separate monitoring
            ' reason.
            Case "P16C0"
                temp = "Fault of ECM ADC"

            Case "P16C1"
                temp = "Fault of ECM ADC"

            Case "P16C2"
                temp = "Fault of ECM monitoring module"

            Case "P16C3"
                temp = "Monitoring fault due to Accelerator Sensor Check"

            Case "P16C4"
                temp = "Monitoring fault due to engine speed check"

            ' The two fuel cutoff levels differ only in the trailing number of their text.
            Case "P16C5"
                temp = "Safety fuel cut off Active - level 1"
            Case "P16C6"
                temp = "Safety fuel cut off Active - level 2"

            Case "P16C7"
                temp = "Monitoring fault fue to throttle valve check"

            Case "P16C8"
                temp = "Monitoring fault due to excedding permitted throttle valve position"

            Case "P16C9"
                temp = "Monitoring detected bad DESS key state"


            Case "P2119"
                temp = "Incorrect ECU or Cluster"
            Case "P2080"
                temp = "Exhaust temperature not good"

            Case "P2081"
                temp = "Exhaust temperature sensor fault"

            Case "P212C"
                temp = "TPS 2 lower range fault"
            Case "P212D"
                temp = "TPS 2 upper range fault"

            Case "P2159"
                temp = "TAS signal not correct"
            Case "P2428"
                temp = "High exhaust temperature detected"

            ' The TPS range codes are split: P2620–P2622 for sensor 1 here, and P212C–P212D above
            ' for sensor 2.
            Case "P2620"
                temp = "TPS value not correct"

            Case "P2621"
                temp = "TPS 1 lower range fault"

            Case "P2622"
                temp = "TPS 1 upper range fault"

            ' P3999 is handled like any other code. It gets a description and goes through the
            ' same output path, and nothing here leaves it out of a report.
            Case "P3999"
                temp = "Not a real fault"

            ' U codes describe network messages between modules. Several set a hint meaning an
            ' occasional count can be ignored.
            Case "U0129"
                temp = "CAN communications error between ECM and iBR"
                Form1.Fault_Solution_TextBox.Text = "May happen occasionally, ignore unless count is really high"
            Case "U016A"
                temp = "Instrument cluster fault detected by ECM (CAN bus)"
                Form1.Fault_Solution_TextBox.Text = "This may happen occasionally as Occurred"

            Case "U0300"
                temp = "Wrong ECM or Cluster for Engine"
                Form1.Fault_Solution_TextBox.Text = "Engine will crank over but not start"

            Case "U0401"
                temp = "CAN communications error iBR or iS waiting on message from ECM (see source of fault)"
                Form1.Fault_Solution_TextBox.Text = "This may happen occasionally as Occurred"

            Case "U0457"
                temp = "CAN communications error iBR or iS waiting on message from Cluster (see source of fault)"
                Form1.Fault_Solution_TextBox.Text = "This may happen occasionally as Occurred"

            ' U16A1–U16A3, U16A4–U16A5, U16A6–U16A7 and U16A8–U16A9 are groups with identical text
            ' within each group, so the description does not tell which member was read.
            Case "U16A1"
                temp = "ECU timed out waiting for cluster on CAN bus"

            Case "U16A2"
                temp = "ECU timed out waiting for cluster on CAN bus"

            Case "U16A3"
                temp = "ECU timed out waiting for cluster on CAN bus"

            Case "U16A4"
                temp = "ECU timed out waiting for iBR on CAN bus"

            Case "U16A5"
                temp = "ECU timed out waiting for iBR on CAN bus"

            Case "U16A6"
                temp = "ECU reported cluster checksum error"

            Case "U16A7"
                temp = "ECU reported cluster checksum error"
            Case "U16A8"
                temp = "ECU reported iBR checksum error"

            Case "U16A9"
                temp = "ECU reported iBR checksum error"
            Case "U16AA"
                temp = "ECU reported Cluster packet timeout ID 410"

            ' B2200 through B2213 explicitly set the solution box to an empty string, clearing a
            ' hint left by an earlier code. B2214 and the later B codes do not, so an older hint
            ' can remain next to them.
            Case "B2200"
                temp = "Unkown"
                Form1.Fault_Solution_TextBox.Text = ""
            Case "B2210"
                temp = "Left keypad fault (switch active more than 60 seconds)"

                Form1.Fault_Solution_TextBox.Text = ""
            Case "B2211"
                temp = "Suspension UP / DOWN switch shorted to ground fault"
                Form1.Fault_Solution_TextBox.Text = ""
            Case "B2212"
                temp = "Suspension UP / DOWN switches disconnected fault"
                Form1.Fault_Solution_TextBox.Text = ""
            Case "B2213"
                temp = "VTS UP / DOWN switches shorted to ground"
                Form1.Fault_Solution_TextBox.Text = ""
            Case "B2214"
                temp = "VTS UP / DOWN switches disconnected fault"

            Case "B2220"
                temp = "Right keypad fault (switch active more than 60 seconds)"

            Case "B2221"
                temp = "Mode / Set switches shorted to ground"

            Case "B2222"
                temp = "Mode / Set switches disconnected fault"

            Case "B2223"
                temp = "Up / Down switches shorted to ground"

            Case "B2224"
                temp = "Up / Down switches disconnected"

            ' The brake lever sensor codes are split between ground faults here and battery and
            ' power faults under C2142–C2146.
            Case "C0042"
                temp = "Breake Lever Sensor (BRLS) signals A open or shorted to ground"

            Case "C0043"
                temp = "Breake Lever Sensor (BRLS) signals B open or shorted to ground"

            ' The hint here replaces any earlier hint text.
            Case "C0073"
                temp = "Torque request failure"
                Form1.Fault_Solution_TextBox.Text = "ECM software failure, Update ECM firmware if available or replace ECM"

            ' C2100 and C2101 write the same hint, one for a fault and one for a warning.
            Case "C2100"
                temp = "Actuator movement (iBR can not move) or Sensors calibration is corrupted"
                Form1.Fault_Solution_TextBox.Text = "Clean and check for damage in the iBR gate and nozzle area"

            Case "C2101"
                temp = "Actuator movement warning"
                Form1.Fault_Solution_TextBox.Text = "Clean and check for damage in the iBR gate and nozzle area"

            Case "C2110"
                temp = "iBR overheated  or iBR gate position sensor error or Angle position sensor warning"

            Case "C2120"
                temp = "Application calibration is corrupted"

            ' C2121/C2122 and C2221/C2222 describe the same interruption for two modules, but
            ' their hint wording differs slightly, so each pair has to be edited on its own.
            Case "C2121"
                temp = "Application parameters corrupted (no.1 or no.2)"
                Form1.Fault_Solution_TextBox.Text = "This fault may occasionally and will appear as occurred. It happens when power to the module is cut before the module has normally completed its shutdown. If it occurs often, check supply voltage to module."

            Case "C2122"
                temp = "Last session interrupted"
                Form1.Fault_Solution_TextBox.Text = "This fault may occasionally and will appear as occurred. It happens when power to the module is cut before the module has completed its shutdown."

            ' C2130, C2150, C2233 and C2250 all write the same motor current hint string.
            Case "C2130"
                temp = "Motor current software breaker"
                Form1.Fault_Solution_TextBox.Text = "Motor current was to high. May occasionally appear as Occurred and is normal, if the count is high then check nozzle area and gate for damage"

            Case "C2131"
                temp = "iBR DC motor shorted to ground or 12V"

            Case "C2142"
                temp = "Brake Lever Sensor (BRLS) signals A shorted to battery"


            Case "C2143"
                temp = "Brake Lever Sensor (BRLS) signals B shorted to battery"

            Case "C2144"
                temp = "Brake Lever Sensor (BRLS) power shorted to battery"

            Case "C2145"
                temp = "Brake Lever Sensor (BRLS) power shorted to ground"

            Case "C2146"
                temp = "Brake Lever Sensor (BRLS) signals A/B reading difference"

            Case "C2150"
                temp = "System current software breaker"
                Form1.Fault_Solution_TextBox.Text = "Motor current was to high. May occasionally appear as Occurred and is normal, if the count is high then check nozzle area and gate for damage"

            ' C2151 and C2251 both describe a locked system and set unlock hints with different
            ' wording.
            Case "C2151"
                temp = "System disabled and need activation"
                Form1.Fault_Solution_TextBox.Text = "System is locked and needs to be unlocked!"

            Case "C2155"
                temp = "Water temperature sensor overheat"

            Case "C2161"
                temp = "Low voltage detected"


            ' C2200 and C2220 repeat the calibration topics of C2100 and C2120 for a second
            ' module. Only C2221 and C2222 in this block set hints.
            Case "C2200"
                temp = "Sensors calibration is correupted"

            Case "C2210"
                temp = "Bridge / CPU temperature sensor overheat"

            Case "C2220"
                temp = "Application calibration is corrupted"

            Case "C2221"
                temp = "Application parameters corrupted (no. 1 or no. 2)"
                Form1.Fault_Solution_TextBox.Text = "This fault may happen occasionally and will appear as occurred. It happens when power to the module is cut before the module has normally completed its shutdown. Normal operation is not affected. If it occurs often, check supply voltage to module."

            Case "C2222"
                temp = "Last session interrupted"
                Form1.Fault_Solution_TextBox.Text = "This fault may happen occasionally and will appear as occurred. It happens when power to the module is cut before the module has completed its shutdown."

            Case "C2230"
                temp = "Internal motor drive failure"

            Case "C2231"
                temp = "Motor shorted to ground or battery"

            ' This hint describes normal behaviour when the suspension still works. The branch
            ' sets text only and reads no suspension state.
            Case "C2232"
                temp = "Motor open"
                Form1.Fault_Solution_TextBox.Text = "If suspension still works it will still function and change to Occurred when shutdown, if it does not operate investigate"
            Case "C2233"
                temp = "Motor current software breaker"
                Form1.Fault_Solution_TextBox.Text = "Motor current was to high. May occasionally appear as Occurred and is normal, if the count is high then check nozzle area and gate for damage"

            Case "C2240"
                temp = "Seat position sensor error Open or Shorted to Ground"

            Case "C2250"
                temp = "System current software breaker"
                Form1.Fault_Solution_TextBox.Text = "Motor current was to high. May occasionally appear as Occurred and is normal, if the count is high then check nozzle area and gate for damage"

            Case "C2251"
                temp = "iS system is locked"
                Form1.Fault_Solution_TextBox.Text = "Unlock iS system"

            Case "C2252"
                temp = "TOPS active, iS is disabled while TOPS is active"

            ' The last explicit Case. Any code added later must go above Case Else, because
            ' branches after it would still match but read less clearly.
            Case "C2260"
                temp = "System under voltage"
                Form1.Fault_Solution_TextBox.Text = "Check battery and charging system"

            ' Unknown codes, empty strings and Nothing all end here. The solution textbox is not
            ' touched, so an earlier hint can stay beside "N/A".
            Case Else
                temp = "N/A"

        End Select

        ' report defaults to False, so callers that omit it get the on-screen path. Only the
        ' description is routed here; the solution textbox has already been written inside the
        ' Select Case whatever this flag is.
        If (report = True) Then
            ' Assigns rather than appends. With report True, "P0112" leaves report_faults_text
            ' holding only its own description, discarding what the previous call put there.
            Form1.report_faults_text = temp
        Else
            ' Screen path: replaces the description textbox text. For example, "X123" matches no
            ' Case, so the box shows "N/A".
            Form1.Fault_Description_TextBox.Text = temp
        End If
    End Sub


End Class
