<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Commander
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox_Model_type = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Model_light = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Model_angle = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_IDaddr = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox_LED_CTRL_MODE = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown_TriggerLvl = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_Oversample = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_Hysteresis = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumericUpDown_brightness = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox_DO_active = New System.Windows.Forms.ComboBox()
        Me.ComboBox_DI_Active = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox_FadeInOut = New System.Windows.Forms.ComboBox()
        Me.ComboBox_LED_indicator = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox_PelcoD_Cmd_ctrlmode = New System.Windows.Forms.TextBox()
        Me.TextBox_PelcoD_Cmd_brightness = New System.Windows.Forms.TextBox()
        Me.TextBox_PelcoD_Cmd_triggerlvl = New System.Windows.Forms.TextBox()
        Me.TextBox_PelcoD_Cmd_hysteresis = New System.Windows.Forms.TextBox()
        Me.TextBox_PelcoD_Cmd_DIO = New System.Windows.Forms.TextBox()
        Me.TextBox_PelcoD_Cmd_Fadeinout = New System.Windows.Forms.TextBox()
        Me.TextBox_PelcoD_Cmd_indicator = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox_DO_Mode = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox_PelcoD_Cmd_DOmode = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        CType(Me.NumericUpDown_TriggerLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Oversample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Hysteresis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_brightness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(39, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Model number:"
        '
        'ComboBox_Model_type
        '
        Me.ComboBox_Model_type.FormattingEnabled = True
        Me.ComboBox_Model_type.Items.AddRange(New Object() {"CM48", "CM80", "CA80"})
        Me.ComboBox_Model_type.Location = New System.Drawing.Point(135, 46)
        Me.ComboBox_Model_type.Name = "ComboBox_Model_type"
        Me.ComboBox_Model_type.Size = New System.Drawing.Size(54, 20)
        Me.ComboBox_Model_type.TabIndex = 106
        Me.ComboBox_Model_type.Text = "CM48"
        '
        'ComboBox_Model_light
        '
        Me.ComboBox_Model_light.FormattingEnabled = True
        Me.ComboBox_Model_light.Location = New System.Drawing.Point(195, 46)
        Me.ComboBox_Model_light.Name = "ComboBox_Model_light"
        Me.ComboBox_Model_light.Size = New System.Drawing.Size(65, 20)
        Me.ComboBox_Model_light.TabIndex = 106
        '
        'ComboBox_Model_angle
        '
        Me.ComboBox_Model_angle.FormattingEnabled = True
        Me.ComboBox_Model_angle.Location = New System.Drawing.Point(266, 46)
        Me.ComboBox_Model_angle.Name = "ComboBox_Model_angle"
        Me.ComboBox_Model_angle.Size = New System.Drawing.Size(54, 20)
        Me.ComboBox_Model_angle.TabIndex = 106
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Step1: Identify your device"
        '
        'TextBox_IDaddr
        '
        Me.TextBox_IDaddr.Location = New System.Drawing.Point(403, 44)
        Me.TextBox_IDaddr.Name = "TextBox_IDaddr"
        Me.TextBox_IDaddr.Size = New System.Drawing.Size(52, 22)
        Me.TextBox_IDaddr.TabIndex = 107
        Me.TextBox_IDaddr.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(139, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 14)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "series"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(192, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "light source"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(269, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 14)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "angle"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(399, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 14)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "default id:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(327, 19)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Step2: Select parameters in below function list"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(389, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(254, 19)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Step3: Generator Pelco-D command"
        '
        'ComboBox_LED_CTRL_MODE
        '
        Me.ComboBox_LED_CTRL_MODE.FormattingEnabled = True
        Me.ComboBox_LED_CTRL_MODE.Items.AddRange(New Object() {"DI", "Direct", "Light Sensor"})
        Me.ComboBox_LED_CTRL_MODE.Location = New System.Drawing.Point(157, 126)
        Me.ComboBox_LED_CTRL_MODE.Name = "ComboBox_LED_CTRL_MODE"
        Me.ComboBox_LED_CTRL_MODE.Size = New System.Drawing.Size(119, 20)
        Me.ComboBox_LED_CTRL_MODE.TabIndex = 108
        Me.ComboBox_LED_CTRL_MODE.Text = "DI"
        '
        'NumericUpDown_TriggerLvl
        '
        Me.NumericUpDown_TriggerLvl.Location = New System.Drawing.Point(157, 221)
        Me.NumericUpDown_TriggerLvl.Name = "NumericUpDown_TriggerLvl"
        Me.NumericUpDown_TriggerLvl.Size = New System.Drawing.Size(45, 22)
        Me.NumericUpDown_TriggerLvl.TabIndex = 116
        Me.NumericUpDown_TriggerLvl.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'NumericUpDown_Oversample
        '
        Me.NumericUpDown_Oversample.Location = New System.Drawing.Point(216, 262)
        Me.NumericUpDown_Oversample.Name = "NumericUpDown_Oversample"
        Me.NumericUpDown_Oversample.Size = New System.Drawing.Size(44, 22)
        Me.NumericUpDown_Oversample.TabIndex = 114
        Me.NumericUpDown_Oversample.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'NumericUpDown_Hysteresis
        '
        Me.NumericUpDown_Hysteresis.Location = New System.Drawing.Point(157, 262)
        Me.NumericUpDown_Hysteresis.Name = "NumericUpDown_Hysteresis"
        Me.NumericUpDown_Hysteresis.Size = New System.Drawing.Size(44, 22)
        Me.NumericUpDown_Hysteresis.TabIndex = 113
        Me.NumericUpDown_Hysteresis.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(46, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 14)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "LED Control Mode:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(54, 229)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 14)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "trigger level (%):"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(47, 215)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 14)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Light sensor"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(54, 259)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 14)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "hysteresis (%):"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(58, 274)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 14)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "/oversample:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(46, 186)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 14)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "LED Brightness:"
        '
        'NumericUpDown_brightness
        '
        Me.NumericUpDown_brightness.Location = New System.Drawing.Point(157, 186)
        Me.NumericUpDown_brightness.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown_brightness.Name = "NumericUpDown_brightness"
        Me.NumericUpDown_brightness.Size = New System.Drawing.Size(45, 22)
        Me.NumericUpDown_brightness.TabIndex = 116
        Me.NumericUpDown_brightness.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ComboBox_DO_active
        '
        Me.ComboBox_DO_active.FormattingEnabled = True
        Me.ComboBox_DO_active.Items.AddRange(New Object() {"Lo", "Hi"})
        Me.ComboBox_DO_active.Location = New System.Drawing.Point(234, 307)
        Me.ComboBox_DO_active.Name = "ComboBox_DO_active"
        Me.ComboBox_DO_active.Size = New System.Drawing.Size(38, 20)
        Me.ComboBox_DO_active.TabIndex = 120
        Me.ComboBox_DO_active.Text = "Lo"
        '
        'ComboBox_DI_Active
        '
        Me.ComboBox_DI_Active.FormattingEnabled = True
        Me.ComboBox_DI_Active.Items.AddRange(New Object() {"Lo", "Hi"})
        Me.ComboBox_DI_Active.Location = New System.Drawing.Point(157, 307)
        Me.ComboBox_DI_Active.Name = "ComboBox_DI_Active"
        Me.ComboBox_DI_Active.Size = New System.Drawing.Size(36, 20)
        Me.ComboBox_DI_Active.TabIndex = 119
        Me.ComboBox_DI_Active.Text = "Lo"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(51, 308)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 14)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "DIO Polarity:"
        '
        'ComboBox_FadeInOut
        '
        Me.ComboBox_FadeInOut.FormattingEnabled = True
        Me.ComboBox_FadeInOut.Items.AddRange(New Object() {"OFF", "FAST", "SLOW"})
        Me.ComboBox_FadeInOut.Location = New System.Drawing.Point(158, 333)
        Me.ComboBox_FadeInOut.Name = "ComboBox_FadeInOut"
        Me.ComboBox_FadeInOut.Size = New System.Drawing.Size(76, 20)
        Me.ComboBox_FadeInOut.TabIndex = 124
        Me.ComboBox_FadeInOut.Text = "OFF"
        '
        'ComboBox_LED_indicator
        '
        Me.ComboBox_LED_indicator.FormattingEnabled = True
        Me.ComboBox_LED_indicator.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBox_LED_indicator.Location = New System.Drawing.Point(157, 361)
        Me.ComboBox_LED_indicator.Name = "ComboBox_LED_indicator"
        Me.ComboBox_LED_indicator.Size = New System.Drawing.Size(76, 20)
        Me.ComboBox_LED_indicator.TabIndex = 123
        Me.ComboBox_LED_indicator.Text = "ON"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(51, 337)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 14)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Fade in/out:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(51, 363)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 14)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "LED indicator:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(312, 132)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 14)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "------------->"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(312, 187)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 14)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "------------->"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(312, 222)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 14)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "------------->"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(312, 264)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 14)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "------------->"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(312, 308)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 14)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "------------->"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(312, 337)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 14)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "------------->"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(312, 363)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 14)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "------------->"
        '
        'TextBox_PelcoD_Cmd_ctrlmode
        '
        Me.TextBox_PelcoD_Cmd_ctrlmode.Location = New System.Drawing.Point(414, 127)
        Me.TextBox_PelcoD_Cmd_ctrlmode.Name = "TextBox_PelcoD_Cmd_ctrlmode"
        Me.TextBox_PelcoD_Cmd_ctrlmode.ReadOnly = True
        Me.TextBox_PelcoD_Cmd_ctrlmode.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_PelcoD_Cmd_ctrlmode.TabIndex = 125
        '
        'TextBox_PelcoD_Cmd_brightness
        '
        Me.TextBox_PelcoD_Cmd_brightness.Location = New System.Drawing.Point(414, 184)
        Me.TextBox_PelcoD_Cmd_brightness.Name = "TextBox_PelcoD_Cmd_brightness"
        Me.TextBox_PelcoD_Cmd_brightness.ReadOnly = True
        Me.TextBox_PelcoD_Cmd_brightness.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_PelcoD_Cmd_brightness.TabIndex = 125
        '
        'TextBox_PelcoD_Cmd_triggerlvl
        '
        Me.TextBox_PelcoD_Cmd_triggerlvl.Location = New System.Drawing.Point(414, 218)
        Me.TextBox_PelcoD_Cmd_triggerlvl.Name = "TextBox_PelcoD_Cmd_triggerlvl"
        Me.TextBox_PelcoD_Cmd_triggerlvl.ReadOnly = True
        Me.TextBox_PelcoD_Cmd_triggerlvl.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_PelcoD_Cmd_triggerlvl.TabIndex = 125
        '
        'TextBox_PelcoD_Cmd_hysteresis
        '
        Me.TextBox_PelcoD_Cmd_hysteresis.Location = New System.Drawing.Point(414, 260)
        Me.TextBox_PelcoD_Cmd_hysteresis.Name = "TextBox_PelcoD_Cmd_hysteresis"
        Me.TextBox_PelcoD_Cmd_hysteresis.ReadOnly = True
        Me.TextBox_PelcoD_Cmd_hysteresis.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_PelcoD_Cmd_hysteresis.TabIndex = 125
        '
        'TextBox_PelcoD_Cmd_DIO
        '
        Me.TextBox_PelcoD_Cmd_DIO.Location = New System.Drawing.Point(414, 304)
        Me.TextBox_PelcoD_Cmd_DIO.Name = "TextBox_PelcoD_Cmd_DIO"
        Me.TextBox_PelcoD_Cmd_DIO.ReadOnly = True
        Me.TextBox_PelcoD_Cmd_DIO.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_PelcoD_Cmd_DIO.TabIndex = 125
        '
        'TextBox_PelcoD_Cmd_Fadeinout
        '
        Me.TextBox_PelcoD_Cmd_Fadeinout.Location = New System.Drawing.Point(414, 333)
        Me.TextBox_PelcoD_Cmd_Fadeinout.Name = "TextBox_PelcoD_Cmd_Fadeinout"
        Me.TextBox_PelcoD_Cmd_Fadeinout.ReadOnly = True
        Me.TextBox_PelcoD_Cmd_Fadeinout.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_PelcoD_Cmd_Fadeinout.TabIndex = 125
        '
        'TextBox_PelcoD_Cmd_indicator
        '
        Me.TextBox_PelcoD_Cmd_indicator.Location = New System.Drawing.Point(414, 361)
        Me.TextBox_PelcoD_Cmd_indicator.Name = "TextBox_PelcoD_Cmd_indicator"
        Me.TextBox_PelcoD_Cmd_indicator.ReadOnly = True
        Me.TextBox_PelcoD_Cmd_indicator.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_PelcoD_Cmd_indicator.TabIndex = 125
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(203, 266)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 14)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "/"
        '
        'ComboBox_DO_Mode
        '
        Me.ComboBox_DO_Mode.FormattingEnabled = True
        Me.ComboBox_DO_Mode.Items.AddRange(New Object() {"Light Sensor", "LED state", "Diagnostic"})
        Me.ComboBox_DO_Mode.Location = New System.Drawing.Point(157, 157)
        Me.ComboBox_DO_Mode.Name = "ComboBox_DO_Mode"
        Me.ComboBox_DO_Mode.Size = New System.Drawing.Size(119, 20)
        Me.ComboBox_DO_Mode.TabIndex = 127
        Me.ComboBox_DO_Mode.Text = "Light Sensor"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(65, 159)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 14)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "DO Mode:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(312, 159)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 14)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "------------->"
        '
        'TextBox_PelcoD_Cmd_DOmode
        '
        Me.TextBox_PelcoD_Cmd_DOmode.Location = New System.Drawing.Point(414, 156)
        Me.TextBox_PelcoD_Cmd_DOmode.Name = "TextBox_PelcoD_Cmd_DOmode"
        Me.TextBox_PelcoD_Cmd_DOmode.ReadOnly = True
        Me.TextBox_PelcoD_Cmd_DOmode.Size = New System.Drawing.Size(200, 22)
        Me.TextBox_PelcoD_Cmd_DOmode.TabIndex = 125
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(132, 309)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 14)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "DI:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(203, 309)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 14)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "DO:"
        '
        'Form_Commander
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 392)
        Me.Controls.Add(Me.ComboBox_DO_Mode)
        Me.Controls.Add(Me.TextBox_PelcoD_Cmd_indicator)
        Me.Controls.Add(Me.TextBox_PelcoD_Cmd_Fadeinout)
        Me.Controls.Add(Me.TextBox_PelcoD_Cmd_DIO)
        Me.Controls.Add(Me.TextBox_PelcoD_Cmd_hysteresis)
        Me.Controls.Add(Me.TextBox_PelcoD_Cmd_triggerlvl)
        Me.Controls.Add(Me.TextBox_PelcoD_Cmd_brightness)
        Me.Controls.Add(Me.TextBox_PelcoD_Cmd_DOmode)
        Me.Controls.Add(Me.TextBox_PelcoD_Cmd_ctrlmode)
        Me.Controls.Add(Me.ComboBox_FadeInOut)
        Me.Controls.Add(Me.ComboBox_LED_indicator)
        Me.Controls.Add(Me.ComboBox_DO_active)
        Me.Controls.Add(Me.ComboBox_DI_Active)
        Me.Controls.Add(Me.NumericUpDown_brightness)
        Me.Controls.Add(Me.NumericUpDown_TriggerLvl)
        Me.Controls.Add(Me.NumericUpDown_Oversample)
        Me.Controls.Add(Me.NumericUpDown_Hysteresis)
        Me.Controls.Add(Me.ComboBox_LED_CTRL_MODE)
        Me.Controls.Add(Me.TextBox_IDaddr)
        Me.Controls.Add(Me.ComboBox_Model_angle)
        Me.Controls.Add(Me.ComboBox_Model_light)
        Me.Controls.Add(Me.ComboBox_Model_type)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form_Commander"
        Me.Text = "Form_Commander"
        CType(Me.NumericUpDown_TriggerLvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Oversample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Hysteresis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_brightness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Model_type As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Model_light As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Model_angle As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_IDaddr As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_LED_CTRL_MODE As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown_TriggerLvl As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Oversample As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Hysteresis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_brightness As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox_DO_active As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_DI_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_FadeInOut As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_LED_indicator As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox_PelcoD_Cmd_ctrlmode As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_PelcoD_Cmd_brightness As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_PelcoD_Cmd_triggerlvl As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_PelcoD_Cmd_hysteresis As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_PelcoD_Cmd_DIO As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_PelcoD_Cmd_Fadeinout As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_PelcoD_Cmd_indicator As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_DO_Mode As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox_PelcoD_Cmd_DOmode As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
