' Declares the fields of a Windows Forms window: its controls, each held WithEvents, plus
' configuration, diagnostic and port-tracking values kept as class-level state. Apart from the
' external Sleep declaration, no code here reads or writes these values. Every part of the partial
' class Form1 sees these fields, so they carry state from one event handler to the next. The
' imports let threading and serial-port members be used by short name.
Imports System
Imports System.Threading
Imports System.Threading.Thread
Imports System.IO.Ports.SerialPort

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, Handles clauses elsewhere in the class attach to
    ''' whatever control the field currently holds, so assigning a new control rewires its handlers
    ''' automatically.
    ''' </summary>
    Friend WithEvents Button_Restore As System.Windows.Forms.Button
    Friend WithEvents Button_SysRst As System.Windows.Forms.Button
    Friend WithEvents ComboBox_FadeInOut As System.Windows.Forms.ComboBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TextBox_error_code As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Button_ClearPower_max As System.Windows.Forms.Button
    Friend WithEvents Button_ClearMCU_max As System.Windows.Forms.Button
    Friend WithEvents Button_ClearLED_max As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox_DC_count As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_DC_Min As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Button_baudrate_Probe As System.Windows.Forms.Button
    ''' <summary>
    ''' A single ToolTip component can supply hover text for many controls through SetToolTip, so
    ''' one instance serves the whole form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox_Thresh12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_thresh2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_thresh1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_LS_mech As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown_Oversample As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Hysteresis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_TriggerLvl As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may touch controls
    ''' directly but blocks the form while it runs.
    ''' </summary>
    Friend WithEvents Timer_deboucing As System.Windows.Forms.Timer
    Friend WithEvents CheckBox_applybyClick As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_PelcoD_EN As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Wide As System.Windows.Forms.Button
    Friend WithEvents Button_Tele As System.Windows.Forms.Button
    Friend WithEvents Button_ClearOVP As System.Windows.Forms.Button
    Friend WithEvents Label_duration As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_duration As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox_Duty As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_MinDutyI8 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MaxDutyI8 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MinDutyW5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MaxDutyW5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MinDutyI9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MaxDutyI9 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Button_ApplyDuty As System.Windows.Forms.Button
    Friend WithEvents TextBox_MotorStepNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label_StepNum As System.Windows.Forms.Label
    Friend WithEvents Button_CmdGenerator As System.Windows.Forms.Button

#Region "Tool Variable declaration"
    ''' <summary>
    ''' Public, unlike the fields below, so code outside the form can read or set it; like every
    ''' Integer field here it starts at 0 until assigned.
    ''' </summary>
    Public StartScanAddress As Integer
    ''' <summary>
    ''' Starts as False until some code sets it.
    ''' </summary>
    Dim CommErr As Boolean                            ' indicate that communication has been exception


#End Region

#Region "Device Configuration Variable declaration"
    ''' <summary>
    ''' A Byte holds only 0 to 255, so assigning a larger Integer raises an overflow error under
    ''' Visual Basic's default checked conversions.
    ''' </summary>
    Dim DeviceID As Byte
    ''' <summary>
    ''' Each field ending in _pre has the same type as the field it sits beside, so the two can be
    ''' compared directly.
    ''' </summary>
    Dim DeviceID_pre As Byte
    Dim Config_Baudrate As Integer
    Dim Config_LED_Status As Integer
    Dim Config_LED_Status_pre As Integer
    Dim Config_LED_Control As Integer
    Dim Config_LED_Light_Level As Integer
    Dim Config_LED_Select As Integer
    Dim Config_LED_Indicator As Integer
    Dim Config_LightSensor_Trigger As Integer
    Dim Config_LightSensor_Trigger_Pencentage As Integer
    Dim Config_LightSensor_Value As Integer
    Dim Config_Angle_Level As Integer
    Dim Config_Angle_Level_pre As Integer
    Dim Config_LED_Temperature_Max As Integer
    Dim Config_LED_Temperature_Cur As Integer
    Dim Config_MCU_Temperature_Max As Integer
    Dim Config_MCU_Temperature_Cur As Integer
    Dim Config_DI_Active As Integer
    Dim Config_DO_Active As Integer
    Dim Config_DO_Mode As Integer
    ''' <summary>
    ''' Declared as Integer rather than Boolean, so code testing this flag must compare it against a
    ''' number.
    ''' </summary>
    Dim FactoryCodeWriteEn As Integer
    Dim ComPortOpenEn As Integer
#End Region

#Region "Diagnostic Variable declaration"

    ''' <summary>
    ''' Single keeps only about seven significant digits, which is enough for displayed readings but
    ''' can show rounding when values are added up.
    ''' </summary>
    Dim Diag_ACDC_Voltage_Max As Single
    Dim Diag_ACDC_Voltage_Avg As Single
    Dim Diag_ACDC_Voltage_Cur As Single
    Dim Diag_ACDC_Voltage_Min As Single
    Dim Diag_POE_Voltage_Max As Single
    Dim Diag_POE_Voltage_Avg As Single
    Dim Diag_POE_Voltage_Cur As Single
    Dim Diag_SysPowerOnTime As Integer
    Dim Diag_LEDPowerOnTime As Integer
    Dim Diag_Bootcount As Integer

#End Region

#Region "Other Variable declaration"
    ''' <summary>
    ''' A String field starts as Nothing. Visual Basic's = operator treats Nothing as equal to an
    ''' empty string, but calling a method on the field before it is assigned fails.
    ''' </summary>
    Dim ActiveComPort As String                       ' Indicate that the node information of the treeview
    Dim SelectedNodeNum As Integer
    Dim scantime As Integer                           ' scan time to collect available com ports
    Dim Sync_Action As Integer
    Dim DeviceSearchEnable As Integer
    Dim StatusStripClicks As Integer                  ' clicks on the status strip
    ''' <summary>
    ''' Date fields start at the type's minimum value until assigned. A Long is 64 bits, so it can
    ''' hold tick counts that would overflow an Integer.
    ''' </summary>
    Dim myDateStarts As Date
    Dim myDateEnds As Date
    Dim totalDuration As Long

    Dim ComPortNo As String
    Dim ComPortNo_pre As String
    Dim LightSourceType As String                     ' Indicate that the light source type(normal light or zoom)
#End Region

    ''' <summary>
    ''' Public so that code outside this form can set or read them.
    ''' </summary>
    Public Previous_BinFile As String
    Public Upgrade_SuccessFlag As Integer
    Dim deviceFwVer As Integer
    Dim drv_type As String

    ''' <summary>
    ''' Calls the native Sleep routine, which blocks the calling thread for the given milliseconds.
    ''' On the UI thread this freezes the form for that time. Inside this class, an unqualified
    ''' Sleep resolves to this declaration rather than to the Thread.Sleep brought in by the
    ''' imports, because class members take precedence over imported names.
    ''' </summary>
    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)

End Class
