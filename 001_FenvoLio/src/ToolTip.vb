''' <summary>
''' Module members are reachable by bare name anywhere in FenvoLio, so a name reused in another
''' module of this namespace makes bare references ambiguous. Const values are copied into each
''' caller at compile time, so changed text reaches other assemblies only when they are rebuilt.
''' </summary>
Module ToolTip

#Region "cpa"

    ''cpa alarm history
    'TOOLTIPS FOR HISTORY

#Region "ToolTips AlarmHistory"

    Public Const CompressorONOFF As String = ""
    Public Const Trip As String = ""
    Public Const LockOut As String = ""
    Public Const DemandInput As String = ""
    Public Const DemandForced As String = ""
    Public Const RelayStatus As String = ""
    Public Const AlarmDisplayed As String = ""
    Public Const Warning As String = ""
    Public Const ActiveAlarm As String = ""
    Public Const DLTTemp As String = ""
    Public Const CT1 As String = ""
    Public Const CT2 As String = ""
    Public Const RMS As String = ""
    Public Const LRA As String = ""
    Public Const PowerSupplyVoltage As String = ""
#End Region

    'TOOLTIPS FOR H0ME PAGE

#Region "ToolTips HomePage"
    Public Const AUTO_SCAN As String = "Re-initiate Auto Scanning of CPA Devices"

    Public Const CHANGE_RESOLUTION As String = "Change Monitor Resolution"

    Public Const POLLING_INTERVAL As String = "Set Polling Interval"

    Public Const TROUBLESHOOTING1 As String = "Trouble Shooting"

    Public Const HELP As String = "Help"

    Public Const CLOSE_APP As String = "Exit Application"

    ''' <summary>
    ''' vbCrLf splits this tooltip onto two lines. The &amp; _ continuation still yields one
    ''' compile-time constant.
    ''' </summary>
    Public Const CONFIGURATION As String = "Configure Serial Port setting (Port, Baud Rate,Party etc)" & vbCrLf & _
                                           "and Add CPA Device Manually"

    Public Const CURRNT_PATH As String = "Location where the Data Log file is stored"

    Public Const BTN_BROWSE As String = "Click to select the location of the Data Log file"

#End Region

    'TOOLTIPS FOR cpa CONFIGURATION

#Region "ToolTips cpa Configuration"
    Public Const COMPRESSOR_MODEL_NUMBER As String = ""

    Public Const COMPRESSOR_SERIAL_NUMBER As String = " "

    Public Const IDDENTIFICATION_NUMBER As String = ""

    Public Const MONTH As String = ""

    Public Const DAY As String = ""

    Public Const YEAR As String = ""

    Public Const MIN_ON_TIME As String = ""

    Public Const MAX_ON_TIME As String = ""

    Public Const SERVER_ALERT_OFF_TIME As String = ""

    Public Const OPEN_CIRCUIT_WARN_DELAY_TIME As String = ""

    Public Const LOW_VOLTAGE_TRIP As String = ""

    Public Const DISCHARGE_TEMP_TRIP_POINT As String = ""

    Public Const SHORT_CYCLING_MODULE As String = ""

    Public Const HIGH_DISCHARGE_TEMP As String = ""

    Public Const SYSTEM_TRIP As String = ""

    Public Const LOCKED_ROTOR As String = ""

    Public Const MISSING_PHASE As String = ""

    Public Const REVERSE_PHASE As String = ""

    Public Const SHORT_CYCLING_LOCKOUT As String = ""

    Public Const BTN_SELECT_CONFIG As String = ""

    Public Const BTN_REFRESH_MODULE_CONFIG As String = ""

    Public Const BTN_WRITE_TO_MODULE As String = ""

#End Region

    'TOOLTIPS FOR HISTORY

#Region "ToolTips_History"

    Public Const BTN_REFRESH_HISTORY As String = "Scan the CPA devices for History and Configuration Information"

    Public Const BTN_SAVE_HISTORY As String = "Save the History Information of the selected CPA device into an EXCEL File"
#End Region

    'TOOLTIPS ON CPA DEVICE LISTING VIEW

#Region "ToolTips cpaListingView"

    Public Const ADDRESS As String = "Shows the Modbus Address of the CPA device present in the Network"
    Public Const LOCKOUT_SETTING As String = "These are the Hardware Setting to be done in the JP5 on the CPA Device"

#End Region

#End Region

End Module
