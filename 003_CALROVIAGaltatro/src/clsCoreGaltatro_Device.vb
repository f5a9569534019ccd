''' <summary>
''' One controller found on the line: its identification as read, and its parameter list. The list
''' holds every parameter of the User and Admin sheets in sheet order (row 2 + index), so the
''' decoders fill it and the screens show it.
''' </summary>
Public Class clsCoreGaltatro_Device

    Public Property DeviceID As String
    Public Property ProductName As String
    Public Property ReadConfigStatus As Boolean
    ''' <summary>
    ''' These identification strings start as empty strings, not Nothing, so code that reads them
    ''' before a device has been read gets a String it can concatenate or compare without a null
    ''' check. DeviceID and ProductName have no initializer and start as Nothing.
    ''' </summary>
    Public Property CurrentDate As String = ""
    Public Property CurrentTime As String = ""
    Public Property FamilyCode As String = ""
    Public Property FirmwareVersion As String = ""
    Public Property SerialNumber As String = ""
    Public Property ModelCode As String = ""
    ''' <summary>
    ''' The initializer creates the list before the body of New runs, so New can add to it straight
    ''' away. UpdateUI_GaltatroStatus finds entries in a list of this name by ParameterNumber using
    ''' Single, so it depends on the codes that New assigns here.
    ''' </summary>
    Public Property lstGaltatroParameters As New List(Of clsGaltatroParameters)

    ''' <summary>
    ''' Keys under which a decoder or a status grid looks a parameter up when it is not the code:
    ''' code|property=value|... The weekday Hd1 (register 108) is not the Hd1 in minutes that
    ''' FillByte_152 looks up by ParameterNumber. A decoder's key for a byte of a register the
    ''' writers send names the parameter the writer packs there; FillByte_210 stores the P7 reading
    ''' under code FTF unless its Fd (P7's probe configuration) reads "Not Used".
    ''' </summary>
    Private Shared ReadOnly ParameterKeys As String() = {
        "P1F|ParameterNumber=AI1", "P2F|ParameterNumber=AI2", "P3F|ParameterNumber=AI3", "P4F|ParameterNumber=AI4",
        "P5F|ParameterNumber=AI5", "P6F|ParameterNumber=AI6", "P7F|ParameterNumber=AI7|ParameterCode=FTF", "P7C|ParameterCode=Fd",
        "i1P|ParameterNumber=DI1|Bit_Position=0", "i2P|ParameterNumber=DI2|Bit_Position=1", "i3P|ParameterNumber=DI3|Bit_Position=2",
        "oA6|ParameterNumber=YV1|ParameterNo=abS", "oA7|ParameterNumber=YV2|ParameterNo=cPF", "oA8|ParameterNumber=YV3|ParameterNo=pFS",
        "oA1|ParameterNumber=OC1|ParameterNo=d1", "oA2|ParameterNumber=OC2|ParameterNo=d2", "oA3|ParameterNumber=OD3|ParameterNo=d3",
        "oA4|ParameterNumber=OD4|ParameterNo=d5", "oA5|ParameterNumber=OD5|ParameterNo=d6",
        "CF|ParameterID=DO5", "CPb|ID=128", "rEF|ID=129", "Unt|ID=195", "tdF|ID=196", "ALC|ID=197", "EdF|ID=198",
        "Hd1|ParameterNumber=", "idF|ParameterNumber=Hdt", "MPd|ParameterNumber=Drt", "dSd|ParameterNumber=DF",
        "HPn|RegisterValue=DefrostSetpoint", "HPF|RegisterValue=TimeDefrost_1", "dLi|RegisterValue=ParamForInternalFYidurance",
        "dLn|RegisterValue=PeriodicDefrostCall", "oCn|ParameterID=Fan_Off_Time", "diC|ParameterID=Fan_On_Time",
        "dUA|ParameterID=Unused_97", "PEn|ParameterID=Unused_98", "Utn|ParameterID=Unused_99", "Uot|ParameterID=Alarm_Relay_Active_Time",
        "Sd2|ParameterID=Defrost3_Daily_Time_Start", "Sd1|ParameterID=Defrost3_Daily_Time_Stop", "Sd4|ParameterID=Defrost4_Daily_Start_Time",
        "Sd3|ParameterID=Defrost4_Daily_Stop_Time", "Sd6|ParameterID=Defrost5_Daily_Start_Time", "Sd5|ParameterID=Defrost5_Daily_Stop_Time"}

    ''' <summary>
    ''' Code and description of each parameter, one a line, as the User and Admin sheets list them.
    ''' </summary>
    Private Const ParameterTable As String = "P1C	Probe P1 Configuration
P1i	Start of Scaling for Probe 1
P1E	End of Scaling for Probe 1
P1F	Probe P1 Calibration
P1d	Probe P1 Reading Error Delay
P2C	Probe P2 Configuration
P2i	Start of Scaling for Probe 2
P2E	End of Scaling for Probe 2
P2F	Probe P2 Calibration
P2d	Probe P2 Reading Error Delay
P3C	Probe P3 Configuration
P3F	Probe P3 Calibration
P4C	Probe P4 Configuration
P4F	Probe P4 Calibration
P5C	Probe P5 Configuration
P5F	Probe P5 Calibration
P6C	Probe P6 Configuration
P6F	Probe P6 Calibration
P7C	Probe P7 Configuration
P7F	Probe P7 Calibration
dPE	Delay Before Activating Probe Error
Unt	Measurement Unit for Pressure
CF	Measurement Unit for Temperature
Lod	Remote Display Visualization
FiL	Filter Enabling for Probe Reading
FiC	Coefficient for Probe Reading Filter
Cin	Compressor Cut In Pressure Setpoint
CoU	Compressor Cut Out Pressure Setpoint
LS	Minimum Setpoint for Suction Pressure/Temperature
US	Maximum Setpoint for Suction Pressure/Temperature
CPb	Compressor Regulation Probe Selection
CoM	Compressor Running Time Delay After Receiving Off Signal
rEF	Refrigerant Selection for Regulation
SPo	Setpoint Offset
LAI	Ambient Temperature Operature Setpoint
LAO	Pressure/Temperature Operation for Ambient Differential
LAd	Ambient Temperature Recover Differential
LAS	Ambient Temperature Required to Initiate Low Ambient On Time
LAT	Temperature/Pressure to End Low Ambient Timer and Resume Normal Operation
LMO	Low Ambient Minimum On Time
LAP	Pressure to End Low Ambient Timer and Shut Off the Compressor
StC	Digital Compressor Setpoint
Pbd	Proporational Band for Compressor Regulation
rS	Band Offset for Compressor Regulation
inC	Intergral Time
SUt	Start up Time: Interval Time with Digital Valve Energized Before Start Regulation
tdG	Cycle Time for Digital Compressor
SPi	Safety Value for PI Regulator(in case of Probe Error)
SPr	How many Compressor Work when Probe Error
PMi	Minmum Capacity for Digital Compressor
PMA	Maximum Capacity for Digital Compressor
ton	Time With DGS at PMA Before Starting Another Load
toF	Time With DGS at PMi Before Switching Off Another Load
Er0	R404A Enable Function
Er1	R507 Enable Function
Er2	R134A Enable Function
Er3	R22 Enable Function
Er4	R407C Enable Function
Er5	R407A Enable Function
Er6	R407F Enable Function
Er7	N40 Enable Function
Er8	DR33 Enable Function
Er9	R410A Enable Function
dEU	Compressor Regulation Control Signal
odS	Output Delay at Start-up
Con	Compressor On Time with Faulty Probe
CoF	Compressor Off Time with Faulty Probe
2on	Minimim Time Between Two Starts (Same Compressor)
2oF	Delay Between Compressor Switch-off and Start-up (Same Compressor)
don	Delay Between Two Different Loads Start-up
doF	Delay Between Two Different Loads Switch-off
dnF	Minimum Time a Stage Stays Switched On
MAo	Maximum Time a Stage Stays Switched On
dn1	don Delay Enabled Also for the First Request
dF1	doF Delay Enable Also for the First Switching Off
LPd	Low Suction Pressure Alarm Delay
LPE	Low Suction Pressure Error Signal Enabling
HPF	Minimum Time of Compressor Off with High Pressure Switch Protection
HPn	Number of High Pressure Switch Activation Before Compressor Lock
bMP	Bump Start Enable
bMA	Bump Start Ambient Threshold
bMi	Compressor Stop Time for Next Bump Start
bon	Compressor On Time During Bump Function
boF	Compressor Off Time During Bump Function
bMn	Number of Cycle During Bump Start
dLt	DLT Alarm Temperature to Stop Compressor
dLr	DLT Alarm Recover Temperature to Turn On Compressor
dLd	DLT Alarm Activation Delay
dCt	Compressor Minimum Off Time for DLT Alarm
dLn	Number of Activation of DLT in a Hour to Lock Compressor
dLi	Time to Ignore Low DLT Sensor Error at Start-up
LPF	Minimum Time of Compressor Off with Low Pressure Switch Protection
FCM	Condenser Fan Motor Modulation Type
LT1	Low Setpoint for Condenser Fan Map 1 (For R404A, R507)
LP1	Lower Suction Pressure Point for Condenser Fan Map 1 (For R404A, R507)
HT1	High Setpoint for Condenser Fan Map 1(For R404)
HP1	High Suction Pressure Point for Condenser Fan Map 1 (For R404A, R507)
LT2	Low Setpoint for Condenser Fan Map 2(For R134)
LP2	Lower Suction Pressure Point for Condenser Fan Map 2 (For R404)
HT2	High Setpoint for Condenser Fan Map 2(For R134)
HP2	High Suction Pressure Point for Condenser Fan Map 2 (For R404)
LT3	Low Setpoint for Condenser Fan Map 3(For R22)
LP3	Low Suction Pressure Point for Condenser Fan Map 3 (For R22)
HT3	High Setpoint for Condenser Fan Map 3(For R22)
HP3	High Suction Pressure Point for Condenser Fan Map 3(For R22)
LT4	Low Setpoint for Condenser Fan Map 4(For R407C)
LP4	Lower Suction Pressure Point for Condenser Fan Map 4(For R404)
HT4	High Setpoint for Condenser Fan Map 4(For R407C)
HP4	High Suction Pressure Point for Condenser Fan Map 4(For R404)
LT5	Low Setpoint for Condenser Fan Map 5(For R407A)
LP5	Low Suction Pressure Point for Condenser Fan Map 5(For R407A)
HT5	High Setpoint for Condenser Fan Map 5(For R407A)
HP5	High Suction Pressure Point for Condenser Fan Map 5(For R407A)
LT6	Low Setpoint for Condenser Fan Map 6(For R407F)
LP6	Low Suction Pressure Point for Condenser Fan Map 6(For R407F)
HT6	High Setpoint for Condenser Fan Map 6(For R407F)
HP6	High Suction Pressure Point for Condenser Fan Map 6(For R407F)
LT7	Low Setpoint for Condenser Fan Map 7(For N40)
LP7	Low Suction Pressure Point for Condenser Fan Map 7(For N40)
HT7	High Setpoint for Condenser Fan Map 7(For N40)
HP7	High Suction Pressure Point for Condenser Fan Map 7(For N40)
LT8	Low Setpoint for Condenser Fan Map 8(For DR33)
LP8	Low Suction Pressure Point for Condenser Fan Map 8(For DR33)
HT8	High Setpoint for Condenser Fan Map 8(For DR33)
HP8	High Suction Pressure Point for Condenser Fan Map 8(For DR33)
LT9	Low Setpoint for Condenser Fan Map 9(For R410A)
LP9	Low Suction Pressure Point for Condenser Fan Map 9(For R410A)
HT9	High Setpoint for Condenser Fan Map 9(For R410A)
HP9	High Suction Pressure Point for Condenser Fan Map 9(For R410A)
FSM	Fan Setpoint Modulation Enabling
FSP	Condenser Setpoint when Fan Setpoint Modulation is Disable
MCS	Minimum Condenser Setpoint
FAE	High Ambient Fan Motor Override Enabled
FAd	High Ambient Fan Motor Override Differential
FdE	High DLT Fan Motor Override Enabled
FdS	High DLT Fan Motor Override Differential
MSF	Minimum Speed
Fbd	Regulation Band of Variable Fan
inF	Integration Time for Fan
FFS	Fan Full Speed Duration at Fan Startup
FCn	Fan Minimum On Time
FCF	Fan Minimum Off Time
SF1	Fixed Condenser Fan Setpoint
HF1	Fan 1 Differential
SFD	Fan 1 to Fan 2 Differential
HF2	Fan 2 Differential
FoL	Fan Control with Ambient Sensor - Min Ambient
FoH	Fan Control with Ambient Sensor - Max Ambient
FoM	Fan Speed Control with Ambient Sensor
AU2	Condenser Temperature / Pressure Threshold for High Alarm
Ad2	High Condenser Temperature Alarm Delay
Ab2	High Condenser Temperature Alarm with Compressor Off
AH2	Condenser Temperature / Pressure Threshold for Alarm Recovery
LiS	Liquid Injection Setpoint
LiM	Max DLT Temperature Before Full Open Injection
LiC	Min DLT Temperature Before Close Injection
Md1	Mid-Coil Limp along for DLT Failure -  Mid-Coil 1
Md2	Mid-Coil Limp along for DLT Failure -  Mid-Coil 2
Md3	Mid-Coil Limp along for DLT Failure -  Mid-Coil 3
Md4	Mid-Coil Limp along for DLT Failure -  Mid-Coil 4
Md5	Mid-Coil Limp along for DLT Failure -  Mid-Coil 5
Mo1	Mid-Coil Limp along for DLT Failure - Valve Opening 1
Mo2	Mid-Coil Limp along for DLT Failure - Valve Opening 2
Mo3	Mid-Coil Limp along for DLT Failure - Valve Opening 3
Mo4	Mid-Coil Limp along for DLT Failure - Valve Opening 4
Mo5	Mid-Coil Limp along for DLT Failure - Valve Opening 5
AM1	Ambient Limp along for DLT and Mid-Coil Failure - Temperature 1
AM2	Ambient Limp along for DLT and Mid-Coil Failure - Temperature 2
Ao1	Ambient Limp along for DLT and Mid-Coil Failure - Valve Opening 1
Ao2	Ambient Limp along for DLT and Mid-Coil Failure - Valve Opening 2
EA1	EVI EXV Initial Opening – Ambient 1
EA2	EVI EXV Initial Opening – Ambient 2
EA3	EVI EXV Initial Opening – Ambient 3
EA4	EVI EXV Initial Opening – Ambient 4
EO1	EVI EXV Initial Opening – Valve Opening 1
EO2	EVI EXV Initial Opening – Valve Opening 2
EO3	EVI EXV Initial Opening – Valve Opening 3
EO4	EVI EXV Initial Opening – Valve Opening 4
EO5	EVI EXV Initial Opening – Valve Opening 5
EOE	EVI EXV Initial Opening with Sensor Failure
dU0	Differential Between the Vapor Inlet and the Vapor Outlet Temperature for R404A
dU1	Differential Between the Vapor Inlet and the Vapor Outlet Temperature for R507
dU2	Differential Between the Vapor Inlet and the Vapor Outlet Temperature for R134A
dU3	Differential Between the Vapor Inlet and the Vapor Outlet Temperature for R22
dU4	Differential between the vapor inlet and the vapor outlet temperature for R407C
dU5	Differential between the vapor inlet and the vapor outlet temperature for R407A
dU6	Differential between the vapor inlet and the vapor outlet temperature for R407F
dU7	Differential between the vapor inlet and the vapor outlet temperature for N40
dU8	Differential between the vapor inlet and the vapor outlet temperature for DR33
dU9	Differential between the vapor inlet and the vapor outlet temperature for R410A
ULt	Max DLT Temperature Before Changing from Vapor to Liquid Injection Control
Uth	Differential Before Resuming Vapor Injection
Eot	Max Open EXV Warning Time
Eod	Delta Between Setpoint and Shortage of Refrigerant Error During Max Open Warning
EcM	Constant Liquid Temperature Mode Enabled for Low Ambient EVI Injection
EcS	Constant Liquid Temperature Setpoint
EcA	Constant Liquid Temperature Enable Temperature
rAL	Case Temperature Probe Selection
SEt	Case Temperature Setpoint
Hy	Case Temperature Differential
CLS	Case Temperature Low Range
CUS	Case Temperature High Range
Cy	Case Probe Failure Limp along On Time
Cn	Case Probe Failure Limp along Off Time
odC	Compressor and Fan Status when Open Door
rrd	Regulation with Door Open
LSC	Liquid Line Solenoid Control
MPd	Maximum Pump Down Time
dFP	Defrost Probe Selection
diP	Defrost In Probe Selection
doP	Defrost Out Probe Selection
dPr	Threshold Percentage for Enable the Intelligent Defrost
tdA	Duration to Calculate the Average Difference Between the dip and dop
tdF	Defrost Type
idF	Interval Between Defrost Cycles
MdF	Maximum Length for Defrost
dPd	Duration of Pulse Defrost
dtE	Defrost Temination Temperature
dSd	Defrost Delay Time
EdF	Defrost Interval Mode
dFd	Display During Defrost
dAd	Maxmum Display Delay After Defrost
Fdt	Drip Time
dPo	Defrost at Power-On
Ld1	Workday Defrost Start 1
Ld2	Workday Defrost Start 2
Ld3	Workday Defrost Start 3
Ld4	Workday Defrost Start 4
Ld5	Workday Defrost Start 5
Ld6	Workday Defrost Start 6
Sd1	Holiday Defrost Start 1
Sd2	Holiday Defrost Start 2
Sd3	Holiday Defrost Start 3
Sd4	Holiday Defrost Start 4
Sd5	Holiday Defrost Start 5
Sd6	Holiday Defrost Start 6
Hd1	First Weekly Holiday
Hd2	Second Weekly Holiday
FnC	Fans Operating Mode
FSt	Fans Stop Temperature
Fct	Temperature Differential Avoiding Short Cycles of Fans
Fon	Fan ON Time
FoF	Fan OFF Time
FAP	Room Probe Selection for Evaporator Fan Management
ALU	Maximum Case Temperature Alaram Threshold
ALL	Minmum Case Temperature Alaram Thershold
AHY	Case Temperature Alarm Restart Differential
ALd	Case Temperature Alaram Delay
dAo	Exclusion of Temperature Alarm at Starup
dSA	Maximum Door Open Time Before Alarm
MdL	Maximum Length for Light when Door Switch is Closed
Fnd	Fan Delay After Defrost
tLS	Use the Liquid Line Solenoid
CS1	Current Sensing 1
CS2	Current Sensing 2
US1	Voltage Sensing 1
US2	Voltage Sensing 2
US3	Voltage Sensing 3
CSE	Voltage and Current Protection Enabled
MCC	Maximum Continous Current Limit
dMC	Voltage / Current Sening Trip Minimum Off Time
MC2	Adjustable Current Limit Before Trip
diC	Ignore Current Sensing Duration at Startup Duration
oCn	Over Current Trips Before Lockout
PEn	Loss of Phase Trips Number Before Lockout
LUo	Minimum Voltage
HUo	Maximum Voltage
dUA	Over or Under Voltage Minimum Time
Uot	Compressor Minimum Off Time Because of Voltage Error
Utn	Compressor Trips Before Lockout
PiP	Adustable Under Average Voltage Percent
PiC	Generate Warning or Shut the Regulation when Phase Imbalance
CMd	Missing Current Duration Before Trip
LHS	Minimum High Side Superheat
tFb	Amount of Time Allowed in an Interval to Check for Floodback
iFb	Interval to Check for Floodback
dFb	Duration of Checking Anti-Flood Back Alarm Reset Condition
3PE	Three Phase Enable
CcA	Crankcase Heater Max Ambient
CcT	Minimum Time the Compressor is Off Before Turning On the Crancase Heater
iSt	Steps Init Regulation
SSH	Set of Superheating
LSH	Threshold of Low Superheating
HSH	Threshold of High Superheating
LSP	Extra % of Valve Close incase of Low Superheating
HSd	Delay High Superheating
LSd	Delay Low Superheating
MoP	Threshold of MOP
LoP	Threshold of LOP
dMP	Delay Activation MOP
dLP	Delay Activation LOP
ASt	Steps Close/Open in case of MOP/LOP
HSt	Max Step Valve
LSt	Min Step Valve
ESt	Extra Steps of Valve Close
rSt	Relax Steps
Sr	Step Rate
ErM	Regulation of the Valve
MSt	Steps if Manual Regulation
EPb	Proportional Band
inE	Integral Time
dEr	Derivative
dbd	Dead Band
LPr	Min % of the Valve
HPr	Max % of the Valve
FiP	Filter on the Pressure
iEU	Interval of Updating Valve
Fit	Filter on the Temperature [1-100] sec
tPE	Delay Activation Probe Error
PEP	% Valve incase of Probe Error
tSS	Time at Init Steps at the Start Time
Min	Current Minute
Hr	Current Hour
MdY	Day of Month
Mon	Month
YEr	Year
ESC	compressor Setpoint Hysteresis in Energy Saving Mode
ESF	Condenser Setpoint Hysteresis in Energy Saving Mode
i1F	Digital Input 1 Function
i1P	Digital Input 1 Polarity
d1d	Activation Delay for Digital Input 1
i2F	Digital Input 2 Function
i2P	Digital Input 2 Polarity
d2d	Activation Delay for Digital Input 2
i3F	Digital Input 3 Function
i3P	Digital Input 3 Polarity
d3d	Activation Delay for Digital Input 3
ALC	Alarm Contact Activation in a Warning, Alarm, Lockout
tbA	Alarm Relay Deactivation
bEn	Buzzer Enabled
oA1	Relay Output 1 Configuration
oA2	Relay Output 2 Configuration
oA3	Relay Output 3 Configuration
oA4	Relay Output 4 Configuration
oA5	Relay Output 5 Configuration
oA6	Triac Output 1 Configuration
oA7	Triac Output 2 Configuration
oA8	EXV Configuration
o1P	Output 1 Polarity
o2P	Output 2 Polarity
Adr	Serial Address
rSC	Reset Key Configuration
MtO	Period Time of Menu Exit without Keypress
FMt	Time for Showing Firmware Version at Startup
Pnt	Time for Showing Program Name at Startup
dP1	P1 Visualizaition
dP2	P2 Visualizaition
dP3	P3 Visualizaition
dP4	P4 Visualizaition
dP5	P5 Visualizaition
dP6	P6 visualizaition
dP7	P7 visualizaition
FdY	Firmware Release Day
FMn	Firmware Release Month
FYr	Firmware Release Year
rEL	Firmware Release Code
Ptb	EEPROM Map Identification
PAS	Enter into PR2 level"

    ''' <summary>
    ''' Builds the parameter list in two passes. The first pass adds one entry per line of
    ''' ParameterTable, in table order, with only Code and Description set. The second pass takes
    ''' each ParameterKeys entry, finds its parameter by Code and sets the named properties on it.
    ''' The second pass must follow the first because its lookup needs every entry to be in place
    ''' already. A malformed line or key throws out of the constructor, so the New expression fails
    ''' and the caller gets no object.
    ''' </summary>
    Public Sub New()
        ' Splitting on line feed alone and then trimming a trailing carriage return from each
        ' piece lets the table work whether the literal's lines end in CRLF or LF. The last line
        ' has no newline after it, so no empty final piece is produced. A blank line inside the
        ' table would give only one field, and reading the description would then throw
        ' IndexOutOfRangeException.
        For Each strLine As String In ParameterTable.Split(ChrW(10))
            ' For example, the line P1F, tab, Probe P1 Calibration, carriage return becomes the
            ' array {"P1F", "Probe P1 Calibration"}. Only the first two fields are used, so any
            ' text after a second tab on a line would be dropped.
            Dim strField As String() = strLine.TrimEnd(ChrW(13)).Split(ChrW(9))
            Dim objParameter As New clsGaltatroParameters
            objParameter.Code = strField(0)
            objParameter.Description = strField(1)
            ' Entries are appended in table order, so an entry's zero-based index in the list
            ' follows its line's position in ParameterTable.
            lstGaltatroParameters.Add(objParameter)
        Next
        ' Keys are applied in array order, so if two pairs set the same property on one entry, the
        ' later pair wins. Between them, the keys give each code the status grids look up to
        ' exactly one entry: AI1 to AI7, DI1 to DI3, YV1 to YV3, OC1, OC2, and OD3 to OD5. The
        ' Single lookups in UpdateUI_GaltatroStatus need exactly that. For example, the P7F key
        ' gives entry P7F both ParameterNumber AI7 and ParameterCode FTF.
        For Each strKeys As String In ParameterKeys
            ' The first field is the parameter code, and each later field is one property=value
            ' pair. For example, "i1P|ParameterNumber=DI1|Bit_Position=0" gives the entry coded
            ' i1P a ParameterNumber of "DI1" and passes "0" for its Bit_Position. Because the pipe
            ' separates fields, no value can contain one.
            Dim strKey As String() = strKeys.Split("|"c)
            ' Single throws InvalidOperationException if the key's code is missing from the table
            ' or appears in it more than once. Each key code must therefore match exactly one line
            ' of ParameterTable, compared as an exact string.
            Dim objParameter As clsGaltatroParameters = lstGaltatroParameters.Single(Function(p) p.Code = strKey(0))
            For Each strPair As String In strKey.Skip(1)
                ' CallByName sets the property by name at run time. A misspelt or missing property
                ' name therefore fails only here, when the constructor runs, with a
                ' MissingMemberException. The value is the text between the first and second
                ' equals signs, and anything after a second equals sign in the pair is dropped.
                ' The value is passed as a string, and late binding converts it to the property's
                ' type, so text that cannot convert throws InvalidCastException.
                CallByName(objParameter, strPair.Split("="c)(0), CallType.Let, strPair.Split("="c)(1))
            Next
        Next
    End Sub

End Class
