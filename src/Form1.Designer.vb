Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PC")
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmwareUpgradeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TreeView_ComPort = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label_duration = New System.Windows.Forms.Label()
        Me.NumericUpDown_duration = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox_LED_Timer = New System.Windows.Forms.GroupBox()
        Me.Button_Config_Timer = New System.Windows.Forms.Button()
        Me.NumericUpDown_OFF_S = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_OFF_M = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_ON_S = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_OFF_H = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_ON_M = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_On_H = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBox_LED_Direct = New System.Windows.Forms.GroupBox()
        Me.ComboBox_LED_direct = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.GroupBox_LS_mech = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown_TriggerLvl = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_Oversample = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_Hysteresis = New System.Windows.Forms.NumericUpDown()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox_Thresh12 = New System.Windows.Forms.GroupBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.NumericUpDown_thresh2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_thresh1 = New System.Windows.Forms.NumericUpDown()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_DO_status = New System.Windows.Forms.ComboBox()
        Me.ComboBox_DI_status = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.ComboBox_FadeInOut = New System.Windows.Forms.ComboBox()
        Me.CheckBox_applyall = New System.Windows.Forms.CheckBox()
        Me.TextBox_desciption = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button_sync_status = New System.Windows.Forms.Button()
        Me.ComboBox_DO_Mode = New System.Windows.Forms.ComboBox()
        Me.ComboBox_LED_indicator = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_DO_active = New System.Windows.Forms.ComboBox()
        Me.ComboBox_DI_Active = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox_config_baudrate = New System.Windows.Forms.ComboBox()
        Me.TextBox_AmbientLight = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.NumericUpDown_DeviceID = New System.Windows.Forms.NumericUpDown()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Button_Config_Clock = New System.Windows.Forms.Button()
        Me.TextBox_ClockTime = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.PictureBox_LED_Status = New System.Windows.Forms.PictureBox()
        Me.Button_Apply = New System.Windows.Forms.Button()
        Me.ComboBox_LED_CTRL_MODE = New System.Windows.Forms.ComboBox()
        Me.GroupBox_MotorCtrl = New System.Windows.Forms.GroupBox()
        Me.Button_Wide = New System.Windows.Forms.Button()
        Me.Button_Tele = New System.Windows.Forms.Button()
        Me.ComboBox_speed = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label_angle = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TrackBar_AngleLvl = New System.Windows.Forms.TrackBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TrackBar_LightLvl = New System.Windows.Forms.TrackBar()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox_Duty = New System.Windows.Forms.GroupBox()
        Me.Button_ApplyDuty = New System.Windows.Forms.Button()
        Me.TextBox_MinDutyW5 = New System.Windows.Forms.TextBox()
        Me.TextBox_MinDutyI8 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox_MaxDutyW5 = New System.Windows.Forms.TextBox()
        Me.TextBox_MinDutyI9 = New System.Windows.Forms.TextBox()
        Me.TextBox_MaxDutyI9 = New System.Windows.Forms.TextBox()
        Me.TextBox_MaxDutyI8 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox_Fac_Lens2_StartAngle = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_Lens1_StartAngle = New System.Windows.Forms.TextBox()
        Me.Button_fac_upload = New System.Windows.Forms.Button()
        Me.Button_sync_factorycode = New System.Windows.Forms.Button()
        Me.TextBox_Fac_Time = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_Date = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_Lens2Angle = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_Lens1Angle = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_LEDMode = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_DefCurrent = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_MaxCurrent = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_FwVer = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_Model = New System.Windows.Forms.TextBox()
        Me.TextBox_Fac_SN = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button_Restore = New System.Windows.Forms.Button()
        Me.Button_SysRst = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button_ClearOVP = New System.Windows.Forms.Button()
        Me.TextBox_IR4 = New System.Windows.Forms.TextBox()
        Me.TextBox_IR3 = New System.Windows.Forms.TextBox()
        Me.TextBox_IR2 = New System.Windows.Forms.TextBox()
        Me.TextBox_IR1 = New System.Windows.Forms.TextBox()
        Me.TextBox_ACDC = New System.Windows.Forms.TextBox()
        Me.Button_sync_diagnostic = New System.Windows.Forms.Button()
        Me.TextBox_POE = New System.Windows.Forms.TextBox()
        Me.Button_ClearBootcount_max = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox_MotorStepNumber = New System.Windows.Forms.TextBox()
        Me.TextBox_error_code = New System.Windows.Forms.TextBox()
        Me.TextBox_bootcount = New System.Windows.Forms.TextBox()
        Me.Label_StepNum = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox_LEDonTime = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox_System_PowerOnTime = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox_DC_count = New System.Windows.Forms.TextBox()
        Me.TextBox_DC_Min = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox_DC_Cur = New System.Windows.Forms.TextBox()
        Me.Button_ClearPower_max = New System.Windows.Forms.Button()
        Me.TextBox_DC_Avg = New System.Windows.Forms.TextBox()
        Me.TextBox_DC_Max = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox_MCU_Temp = New System.Windows.Forms.TextBox()
        Me.TextBox_LED_Temp = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button_ClearMCU_max = New System.Windows.Forms.Button()
        Me.Button_ClearLED_max = New System.Windows.Forms.Button()
        Me.TextBox_ClockDate = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CheckBox_applybyClick = New System.Windows.Forms.CheckBox()
        Me.ComboBox_LED_Select = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox_PoE_Cur = New System.Windows.Forms.TextBox()
        Me.TextBox_PoE_Avg = New System.Windows.Forms.TextBox()
        Me.TextBox_PoE_Max = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.com_port_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.polling_status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox_HostCOM = New System.Windows.Forms.GroupBox()
        Me.CheckBox_PelcoD_EN = New System.Windows.Forms.CheckBox()
        Me.Button_baudrate_Probe = New System.Windows.Forms.Button()
        Me.NumericUpDown_pollingtimeout = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_Update_time = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox_UpdateType = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox_baudrate = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Serial = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TextBox_devicelist = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Button_ToolSetting = New System.Windows.Forms.Button()
        Me.Button_SearchDevice = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_CmdGenerator = New System.Windows.Forms.Button()
        Me.Timer_deboucing = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.NumericUpDown_duration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_LED_Timer.SuspendLayout()
        CType(Me.NumericUpDown_OFF_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_OFF_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ON_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_OFF_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ON_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_On_H, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_LED_Direct.SuspendLayout()
        Me.GroupBox_LS_mech.SuspendLayout()
        CType(Me.NumericUpDown_TriggerLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Oversample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Hysteresis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Thresh12.SuspendLayout()
        CType(Me.NumericUpDown_thresh2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_thresh1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown_DeviceID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.PictureBox_LED_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_MotorCtrl.SuspendLayout()
        CType(Me.TrackBar_AngleLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar_LightLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox_Duty.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox_HostCOM.SuspendLayout()
        CType(Me.NumericUpDown_pollingtimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Update_time, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(894, 25)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.FirmwareUpgradeToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(48, 22)
        Me.ToolStripDropDownButton1.Text = "Help"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.HelpToolStripMenuItem.Text = "About Utility"
        '
        'FirmwareUpgradeToolStripMenuItem
        '
        Me.FirmwareUpgradeToolStripMenuItem.Name = "FirmwareUpgradeToolStripMenuItem"
        Me.FirmwareUpgradeToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.FirmwareUpgradeToolStripMenuItem.Text = "Firmware Upgrade"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TreeView_ComPort
        '
        Me.TreeView_ComPort.ImageIndex = 0
        Me.TreeView_ComPort.ImageList = Me.ImageList1
        Me.TreeView_ComPort.Location = New System.Drawing.Point(6, 66)
        Me.TreeView_ComPort.Name = "TreeView_ComPort"
        TreeNode1.ImageIndex = 0
        TreeNode1.Name = "Node0"
        TreeNode1.SelectedImageKey = "PC.png"
        TreeNode1.Text = "PC"
        Me.TreeView_ComPort.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.TreeView_ComPort.SelectedImageKey = "comport_using.png"
        Me.TreeView_ComPort.Size = New System.Drawing.Size(189, 512)
        Me.TreeView_ComPort.TabIndex = 12
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "PC.png")
        Me.ImageList1.Images.SetKeyName(1, "comport.png")
        Me.ImageList1.Images.SetKeyName(2, "comport_using.png")
        Me.ImageList1.Images.SetKeyName(3, "CM48i8_icon.png")
        Me.ImageList1.Images.SetKeyName(4, "CM48.ico")
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Location = New System.Drawing.Point(199, 69)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(500, 509)
        Me.TabControl2.TabIndex = 89
        Me.TabControl2.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label_duration)
        Me.TabPage3.Controls.Add(Me.NumericUpDown_duration)
        Me.TabPage3.Controls.Add(Me.GroupBox_LED_Timer)
        Me.TabPage3.Controls.Add(Me.GroupBox_LED_Direct)
        Me.TabPage3.Controls.Add(Me.GroupBox_LS_mech)
        Me.TabPage3.Controls.Add(Me.GroupBox_Thresh12)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        Me.TabPage3.Controls.Add(Me.ComboBox_FadeInOut)
        Me.TabPage3.Controls.Add(Me.CheckBox_applyall)
        Me.TabPage3.Controls.Add(Me.TextBox_desciption)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Button_sync_status)
        Me.TabPage3.Controls.Add(Me.ComboBox_DO_Mode)
        Me.TabPage3.Controls.Add(Me.ComboBox_LED_indicator)
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.ComboBox_config_baudrate)
        Me.TabPage3.Controls.Add(Me.TextBox_AmbientLight)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.NumericUpDown_DeviceID)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Controls.Add(Me.PictureBox_LED_Status)
        Me.TabPage3.Controls.Add(Me.Button_Apply)
        Me.TabPage3.Controls.Add(Me.ComboBox_LED_CTRL_MODE)
        Me.TabPage3.Controls.Add(Me.GroupBox_MotorCtrl)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(492, 483)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Configuration/Status"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label_duration
        '
        Me.Label_duration.AutoSize = True
        Me.Label_duration.Location = New System.Drawing.Point(93, 454)
        Me.Label_duration.Name = "Label_duration"
        Me.Label_duration.Size = New System.Drawing.Size(73, 12)
        Me.Label_duration.TabIndex = 110
        Me.Label_duration.Text = "Duration: (ms)"
        '
        'NumericUpDown_duration
        '
        Me.NumericUpDown_duration.Location = New System.Drawing.Point(172, 452)
        Me.NumericUpDown_duration.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.NumericUpDown_duration.Name = "NumericUpDown_duration"
        Me.NumericUpDown_duration.Size = New System.Drawing.Size(49, 22)
        Me.NumericUpDown_duration.TabIndex = 109
        '
        'GroupBox_LED_Timer
        '
        Me.GroupBox_LED_Timer.Controls.Add(Me.Button_Config_Timer)
        Me.GroupBox_LED_Timer.Controls.Add(Me.NumericUpDown_OFF_S)
        Me.GroupBox_LED_Timer.Controls.Add(Me.NumericUpDown_OFF_M)
        Me.GroupBox_LED_Timer.Controls.Add(Me.NumericUpDown_ON_S)
        Me.GroupBox_LED_Timer.Controls.Add(Me.NumericUpDown_OFF_H)
        Me.GroupBox_LED_Timer.Controls.Add(Me.NumericUpDown_ON_M)
        Me.GroupBox_LED_Timer.Controls.Add(Me.NumericUpDown_On_H)
        Me.GroupBox_LED_Timer.Controls.Add(Me.Label45)
        Me.GroupBox_LED_Timer.Controls.Add(Me.Label41)
        Me.GroupBox_LED_Timer.Controls.Add(Me.Label44)
        Me.GroupBox_LED_Timer.Controls.Add(Me.Label43)
        Me.GroupBox_LED_Timer.Controls.Add(Me.Label42)
        Me.GroupBox_LED_Timer.Controls.Add(Me.Label40)
        Me.GroupBox_LED_Timer.Location = New System.Drawing.Point(248, 77)
        Me.GroupBox_LED_Timer.Name = "GroupBox_LED_Timer"
        Me.GroupBox_LED_Timer.Size = New System.Drawing.Size(202, 71)
        Me.GroupBox_LED_Timer.TabIndex = 87
        Me.GroupBox_LED_Timer.TabStop = False
        Me.GroupBox_LED_Timer.Text = "LED Timer:"
        Me.GroupBox_LED_Timer.Visible = False
        '
        'Button_Config_Timer
        '
        Me.Button_Config_Timer.Image = CType(resources.GetObject("Button_Config_Timer.Image"), System.Drawing.Image)
        Me.Button_Config_Timer.Location = New System.Drawing.Point(173, 43)
        Me.Button_Config_Timer.Name = "Button_Config_Timer"
        Me.Button_Config_Timer.Size = New System.Drawing.Size(24, 24)
        Me.Button_Config_Timer.TabIndex = 2
        Me.Button_Config_Timer.UseVisualStyleBackColor = True
        '
        'NumericUpDown_OFF_S
        '
        Me.NumericUpDown_OFF_S.Location = New System.Drawing.Point(135, 44)
        Me.NumericUpDown_OFF_S.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown_OFF_S.Name = "NumericUpDown_OFF_S"
        Me.NumericUpDown_OFF_S.ReadOnly = True
        Me.NumericUpDown_OFF_S.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_OFF_S.TabIndex = 1
        '
        'NumericUpDown_OFF_M
        '
        Me.NumericUpDown_OFF_M.Location = New System.Drawing.Point(90, 44)
        Me.NumericUpDown_OFF_M.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown_OFF_M.Name = "NumericUpDown_OFF_M"
        Me.NumericUpDown_OFF_M.ReadOnly = True
        Me.NumericUpDown_OFF_M.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_OFF_M.TabIndex = 1
        '
        'NumericUpDown_ON_S
        '
        Me.NumericUpDown_ON_S.Location = New System.Drawing.Point(135, 16)
        Me.NumericUpDown_ON_S.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown_ON_S.Name = "NumericUpDown_ON_S"
        Me.NumericUpDown_ON_S.ReadOnly = True
        Me.NumericUpDown_ON_S.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_ON_S.TabIndex = 1
        '
        'NumericUpDown_OFF_H
        '
        Me.NumericUpDown_OFF_H.Location = New System.Drawing.Point(45, 44)
        Me.NumericUpDown_OFF_H.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NumericUpDown_OFF_H.Name = "NumericUpDown_OFF_H"
        Me.NumericUpDown_OFF_H.ReadOnly = True
        Me.NumericUpDown_OFF_H.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_OFF_H.TabIndex = 1
        '
        'NumericUpDown_ON_M
        '
        Me.NumericUpDown_ON_M.Location = New System.Drawing.Point(90, 16)
        Me.NumericUpDown_ON_M.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown_ON_M.Name = "NumericUpDown_ON_M"
        Me.NumericUpDown_ON_M.ReadOnly = True
        Me.NumericUpDown_ON_M.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_ON_M.TabIndex = 1
        '
        'NumericUpDown_On_H
        '
        Me.NumericUpDown_On_H.Location = New System.Drawing.Point(45, 16)
        Me.NumericUpDown_On_H.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NumericUpDown_On_H.Name = "NumericUpDown_On_H"
        Me.NumericUpDown_On_H.ReadOnly = True
        Me.NumericUpDown_On_H.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_On_H.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(125, 47)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(8, 12)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = ":"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 47)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(28, 12)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "OFF:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(80, 48)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(8, 12)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = ":"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(125, 19)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(8, 12)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = ":"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(80, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(8, 12)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = ":"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(13, 19)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(24, 12)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "ON:"
        '
        'GroupBox_LED_Direct
        '
        Me.GroupBox_LED_Direct.Controls.Add(Me.ComboBox_LED_direct)
        Me.GroupBox_LED_Direct.Controls.Add(Me.Label52)
        Me.GroupBox_LED_Direct.Location = New System.Drawing.Point(248, 115)
        Me.GroupBox_LED_Direct.Name = "GroupBox_LED_Direct"
        Me.GroupBox_LED_Direct.Size = New System.Drawing.Size(203, 45)
        Me.GroupBox_LED_Direct.TabIndex = 100
        Me.GroupBox_LED_Direct.TabStop = False
        Me.GroupBox_LED_Direct.Text = "Direct control:"
        Me.GroupBox_LED_Direct.Visible = False
        '
        'ComboBox_LED_direct
        '
        Me.ComboBox_LED_direct.FormattingEnabled = True
        Me.ComboBox_LED_direct.Location = New System.Drawing.Point(51, 18)
        Me.ComboBox_LED_direct.Name = "ComboBox_LED_direct"
        Me.ComboBox_LED_direct.Size = New System.Drawing.Size(51, 20)
        Me.ComboBox_LED_direct.TabIndex = 1
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(14, 22)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(30, 12)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "LED:"
        '
        'GroupBox_LS_mech
        '
        Me.GroupBox_LS_mech.Controls.Add(Me.NumericUpDown_TriggerLvl)
        Me.GroupBox_LS_mech.Controls.Add(Me.NumericUpDown_Oversample)
        Me.GroupBox_LS_mech.Controls.Add(Me.NumericUpDown_Hysteresis)
        Me.GroupBox_LS_mech.Controls.Add(Me.Label74)
        Me.GroupBox_LS_mech.Controls.Add(Me.Label73)
        Me.GroupBox_LS_mech.Controls.Add(Me.Label13)
        Me.GroupBox_LS_mech.Location = New System.Drawing.Point(15, 263)
        Me.GroupBox_LS_mech.Name = "GroupBox_LS_mech"
        Me.GroupBox_LS_mech.Size = New System.Drawing.Size(187, 100)
        Me.GroupBox_LS_mech.TabIndex = 108
        Me.GroupBox_LS_mech.TabStop = False
        Me.GroupBox_LS_mech.Text = "Light Sensor mechanism:"
        '
        'NumericUpDown_TriggerLvl
        '
        Me.NumericUpDown_TriggerLvl.Location = New System.Drawing.Point(113, 21)
        Me.NumericUpDown_TriggerLvl.Name = "NumericUpDown_TriggerLvl"
        Me.NumericUpDown_TriggerLvl.Size = New System.Drawing.Size(45, 22)
        Me.NumericUpDown_TriggerLvl.TabIndex = 109
        '
        'NumericUpDown_Oversample
        '
        Me.NumericUpDown_Oversample.Location = New System.Drawing.Point(114, 71)
        Me.NumericUpDown_Oversample.Name = "NumericUpDown_Oversample"
        Me.NumericUpDown_Oversample.Size = New System.Drawing.Size(44, 22)
        Me.NumericUpDown_Oversample.TabIndex = 72
        '
        'NumericUpDown_Hysteresis
        '
        Me.NumericUpDown_Hysteresis.Location = New System.Drawing.Point(113, 46)
        Me.NumericUpDown_Hysteresis.Name = "NumericUpDown_Hysteresis"
        Me.NumericUpDown_Hysteresis.Size = New System.Drawing.Size(44, 22)
        Me.NumericUpDown_Hysteresis.TabIndex = 72
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(13, 71)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(89, 12)
        Me.Label74.TabIndex = 71
        Me.Label74.Text = "Oversample Num:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(14, 49)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(74, 12)
        Me.Label73.TabIndex = 71
        Me.Label73.Text = "Hysteresis: (%)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 12)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Trigger Level: (%)"
        '
        'GroupBox_Thresh12
        '
        Me.GroupBox_Thresh12.Controls.Add(Me.Label71)
        Me.GroupBox_Thresh12.Controls.Add(Me.Label72)
        Me.GroupBox_Thresh12.Controls.Add(Me.NumericUpDown_thresh2)
        Me.GroupBox_Thresh12.Controls.Add(Me.NumericUpDown_thresh1)
        Me.GroupBox_Thresh12.Controls.Add(Me.Label70)
        Me.GroupBox_Thresh12.Controls.Add(Me.Label69)
        Me.GroupBox_Thresh12.Location = New System.Drawing.Point(215, 44)
        Me.GroupBox_Thresh12.Name = "GroupBox_Thresh12"
        Me.GroupBox_Thresh12.Size = New System.Drawing.Size(204, 69)
        Me.GroupBox_Thresh12.TabIndex = 107
        Me.GroupBox_Thresh12.TabStop = False
        Me.GroupBox_Thresh12.Text = "Dimming by Light sensor"
        Me.GroupBox_Thresh12.Visible = False
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(111, 44)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(80, 12)
        Me.Label71.TabIndex = 2
        Me.Label71.Text = "% --> 20% LED"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(111, 22)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(86, 12)
        Me.Label72.TabIndex = 2
        Me.Label72.Text = "% --> 100% LED"
        '
        'NumericUpDown_thresh2
        '
        Me.NumericUpDown_thresh2.Location = New System.Drawing.Point(65, 41)
        Me.NumericUpDown_thresh2.Name = "NumericUpDown_thresh2"
        Me.NumericUpDown_thresh2.Size = New System.Drawing.Size(42, 22)
        Me.NumericUpDown_thresh2.TabIndex = 1
        Me.NumericUpDown_thresh2.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NumericUpDown_thresh1
        '
        Me.NumericUpDown_thresh1.Location = New System.Drawing.Point(65, 15)
        Me.NumericUpDown_thresh1.Name = "NumericUpDown_thresh1"
        Me.NumericUpDown_thresh1.Size = New System.Drawing.Size(42, 22)
        Me.NumericUpDown_thresh1.TabIndex = 1
        Me.NumericUpDown_thresh1.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(8, 44)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(57, 12)
        Me.Label70.TabIndex = 0
        Me.Label70.Text = "threshold2:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(8, 24)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(57, 12)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "threshold1:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(261, 264)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(53, 12)
        Me.Label51.TabIndex = 98
        Me.Label51.Text = "DO mode:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ComboBox_DO_status)
        Me.GroupBox10.Controls.Add(Me.ComboBox_DI_status)
        Me.GroupBox10.Controls.Add(Me.Label63)
        Me.GroupBox10.Controls.Add(Me.Label62)
        Me.GroupBox10.Location = New System.Drawing.Point(248, 214)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(202, 45)
        Me.GroupBox10.TabIndex = 93
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "DI/DO status:"
        '
        'ComboBox_DO_status
        '
        Me.ComboBox_DO_status.Enabled = False
        Me.ComboBox_DO_status.FormattingEnabled = True
        Me.ComboBox_DO_status.Items.AddRange(New Object() {"OPEN", "GROUNDED"})
        Me.ComboBox_DO_status.Location = New System.Drawing.Point(112, 19)
        Me.ComboBox_DO_status.Name = "ComboBox_DO_status"
        Me.ComboBox_DO_status.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox_DO_status.TabIndex = 2
        '
        'ComboBox_DI_status
        '
        Me.ComboBox_DI_status.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox_DI_status.Enabled = False
        Me.ComboBox_DI_status.FormattingEnabled = True
        Me.ComboBox_DI_status.Items.AddRange(New Object() {"Hi", "Lo"})
        Me.ComboBox_DI_status.Location = New System.Drawing.Point(38, 19)
        Me.ComboBox_DI_status.Name = "ComboBox_DI_status"
        Me.ComboBox_DI_status.Size = New System.Drawing.Size(39, 20)
        Me.ComboBox_DI_status.TabIndex = 1
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(89, 23)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(24, 12)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "DO:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(14, 23)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 12)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "DI:"
        '
        'ComboBox_FadeInOut
        '
        Me.ComboBox_FadeInOut.FormattingEnabled = True
        Me.ComboBox_FadeInOut.Items.AddRange(New Object() {"OFF", "FAST", "SLOW"})
        Me.ComboBox_FadeInOut.Location = New System.Drawing.Point(123, 169)
        Me.ComboBox_FadeInOut.Name = "ComboBox_FadeInOut"
        Me.ComboBox_FadeInOut.Size = New System.Drawing.Size(76, 20)
        Me.ComboBox_FadeInOut.TabIndex = 106
        Me.ComboBox_FadeInOut.Text = "OFF"
        '
        'CheckBox_applyall
        '
        Me.CheckBox_applyall.AutoSize = True
        Me.CheckBox_applyall.Location = New System.Drawing.Point(285, 411)
        Me.CheckBox_applyall.Name = "CheckBox_applyall"
        Me.CheckBox_applyall.Size = New System.Drawing.Size(76, 16)
        Me.CheckBox_applyall.TabIndex = 105
        Me.CheckBox_applyall.Text = "apply to all"
        Me.ToolTip1.SetToolTip(Me.CheckBox_applyall, "configure all devices at once")
        Me.CheckBox_applyall.UseVisualStyleBackColor = True
        '
        'TextBox_desciption
        '
        Me.TextBox_desciption.Location = New System.Drawing.Point(95, 12)
        Me.TextBox_desciption.Name = "TextBox_desciption"
        Me.TextBox_desciption.ReadOnly = True
        Me.TextBox_desciption.Size = New System.Drawing.Size(147, 22)
        Me.TextBox_desciption.TabIndex = 93
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 12)
        Me.Label7.TabIndex = 104
        Me.Label7.Text = "Device Info:"
        '
        'Button_sync_status
        '
        Me.Button_sync_status.Location = New System.Drawing.Point(370, 428)
        Me.Button_sync_status.Name = "Button_sync_status"
        Me.Button_sync_status.Size = New System.Drawing.Size(80, 30)
        Me.Button_sync_status.TabIndex = 103
        Me.Button_sync_status.Text = "Update"
        Me.ToolTip1.SetToolTip(Me.Button_sync_status, "Update")
        Me.Button_sync_status.UseVisualStyleBackColor = True
        '
        'ComboBox_DO_Mode
        '
        Me.ComboBox_DO_Mode.FormattingEnabled = True
        Me.ComboBox_DO_Mode.Items.AddRange(New Object() {"Light Sensor", "LED state", "Diagnostic"})
        Me.ComboBox_DO_Mode.Location = New System.Drawing.Point(320, 261)
        Me.ComboBox_DO_Mode.Name = "ComboBox_DO_Mode"
        Me.ComboBox_DO_Mode.Size = New System.Drawing.Size(99, 20)
        Me.ComboBox_DO_Mode.TabIndex = 99
        '
        'ComboBox_LED_indicator
        '
        Me.ComboBox_LED_indicator.FormattingEnabled = True
        Me.ComboBox_LED_indicator.Items.AddRange(New Object() {"OFF", "ON"})
        Me.ComboBox_LED_indicator.Location = New System.Drawing.Point(122, 197)
        Me.ComboBox_LED_indicator.Name = "ComboBox_LED_indicator"
        Me.ComboBox_LED_indicator.Size = New System.Drawing.Size(76, 20)
        Me.ComboBox_LED_indicator.TabIndex = 97
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(29, 173)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(60, 12)
        Me.Label65.TabIndex = 96
        Me.Label65.Text = "Fade in/out:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(21, 200)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(74, 12)
        Me.Label50.TabIndex = 96
        Me.Label50.Text = "LED indicator:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox_DO_active)
        Me.GroupBox1.Controls.Add(Me.ComboBox_DI_Active)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(248, 163)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(202, 45)
        Me.GroupBox1.TabIndex = 95
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DI/DO active polarity:"
        '
        'ComboBox_DO_active
        '
        Me.ComboBox_DO_active.FormattingEnabled = True
        Me.ComboBox_DO_active.Items.AddRange(New Object() {"Lo", "Hi"})
        Me.ComboBox_DO_active.Location = New System.Drawing.Point(112, 19)
        Me.ComboBox_DO_active.Name = "ComboBox_DO_active"
        Me.ComboBox_DO_active.Size = New System.Drawing.Size(38, 20)
        Me.ComboBox_DO_active.TabIndex = 96
        '
        'ComboBox_DI_Active
        '
        Me.ComboBox_DI_Active.FormattingEnabled = True
        Me.ComboBox_DI_Active.Items.AddRange(New Object() {"Lo", "Hi"})
        Me.ComboBox_DI_Active.Location = New System.Drawing.Point(41, 20)
        Me.ComboBox_DI_Active.Name = "ComboBox_DI_Active"
        Me.ComboBox_DI_Active.Size = New System.Drawing.Size(36, 20)
        Me.ComboBox_DI_Active.TabIndex = 95
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(89, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 12)
        Me.Label22.TabIndex = 94
        Me.Label22.Text = "DO:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 12)
        Me.Label11.TabIndex = 94
        Me.Label11.Text = "DI:"
        '
        'ComboBox_config_baudrate
        '
        Me.ComboBox_config_baudrate.FormattingEnabled = True
        Me.ComboBox_config_baudrate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.ComboBox_config_baudrate.Location = New System.Drawing.Point(123, 105)
        Me.ComboBox_config_baudrate.Name = "ComboBox_config_baudrate"
        Me.ComboBox_config_baudrate.Size = New System.Drawing.Size(75, 20)
        Me.ComboBox_config_baudrate.TabIndex = 91
        '
        'TextBox_AmbientLight
        '
        Me.TextBox_AmbientLight.Location = New System.Drawing.Point(123, 229)
        Me.TextBox_AmbientLight.Name = "TextBox_AmbientLight"
        Me.TextBox_AmbientLight.ReadOnly = True
        Me.TextBox_AmbientLight.Size = New System.Drawing.Size(75, 22)
        Me.TextBox_AmbientLight.TabIndex = 72
        Me.TextBox_AmbientLight.Text = "NA"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(21, 232)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 12)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "Ambient Light: (%)"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(29, 109)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(50, 12)
        Me.Label48.TabIndex = 90
        Me.Label48.Text = "Baudrate:"
        '
        'NumericUpDown_DeviceID
        '
        Me.NumericUpDown_DeviceID.Location = New System.Drawing.Point(123, 77)
        Me.NumericUpDown_DeviceID.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NumericUpDown_DeviceID.Name = "NumericUpDown_DeviceID"
        Me.NumericUpDown_DeviceID.Size = New System.Drawing.Size(49, 22)
        Me.NumericUpDown_DeviceID.TabIndex = 89
        Me.NumericUpDown_DeviceID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(29, 79)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(55, 12)
        Me.Label47.TabIndex = 88
        Me.Label47.Text = "Device ID:"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Button_Config_Clock)
        Me.GroupBox9.Controls.Add(Me.TextBox_ClockTime)
        Me.GroupBox9.Controls.Add(Me.Label55)
        Me.GroupBox9.Location = New System.Drawing.Point(248, 8)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(203, 45)
        Me.GroupBox9.TabIndex = 87
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "System Clock:"
        '
        'Button_Config_Clock
        '
        Me.Button_Config_Clock.Image = CType(resources.GetObject("Button_Config_Clock.Image"), System.Drawing.Image)
        Me.Button_Config_Clock.Location = New System.Drawing.Point(153, 16)
        Me.Button_Config_Clock.Name = "Button_Config_Clock"
        Me.Button_Config_Clock.Size = New System.Drawing.Size(24, 24)
        Me.Button_Config_Clock.TabIndex = 3
        Me.Button_Config_Clock.UseVisualStyleBackColor = True
        '
        'TextBox_ClockTime
        '
        Me.TextBox_ClockTime.Location = New System.Drawing.Point(51, 18)
        Me.TextBox_ClockTime.Name = "TextBox_ClockTime"
        Me.TextBox_ClockTime.Size = New System.Drawing.Size(88, 22)
        Me.TextBox_ClockTime.TabIndex = 2
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(13, 21)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(32, 12)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Time:"
        '
        'PictureBox_LED_Status
        '
        Me.PictureBox_LED_Status.Image = My.Resources.Resources.LED_OFF
        Me.PictureBox_LED_Status.Location = New System.Drawing.Point(120, 42)
        Me.PictureBox_LED_Status.Name = "PictureBox_LED_Status"
        Me.PictureBox_LED_Status.Size = New System.Drawing.Size(78, 23)
        Me.PictureBox_LED_Status.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_LED_Status.TabIndex = 70
        Me.PictureBox_LED_Status.TabStop = False
        '
        'Button_Apply
        '
        Me.Button_Apply.Location = New System.Drawing.Point(282, 428)
        Me.Button_Apply.Name = "Button_Apply"
        Me.Button_Apply.Size = New System.Drawing.Size(80, 30)
        Me.Button_Apply.TabIndex = 75
        Me.Button_Apply.Text = "Apply change"
        Me.ToolTip1.SetToolTip(Me.Button_Apply, "Apply change")
        Me.Button_Apply.UseVisualStyleBackColor = True
        '
        'ComboBox_LED_CTRL_MODE
        '
        Me.ComboBox_LED_CTRL_MODE.FormattingEnabled = True
        Me.ComboBox_LED_CTRL_MODE.Items.AddRange(New Object() {"DI", "Direct", "Timer", "Light Sensor"})
        Me.ComboBox_LED_CTRL_MODE.Location = New System.Drawing.Point(123, 139)
        Me.ComboBox_LED_CTRL_MODE.Name = "ComboBox_LED_CTRL_MODE"
        Me.ComboBox_LED_CTRL_MODE.Size = New System.Drawing.Size(119, 20)
        Me.ComboBox_LED_CTRL_MODE.TabIndex = 0
        '
        'GroupBox_MotorCtrl
        '
        Me.GroupBox_MotorCtrl.Controls.Add(Me.Button_Wide)
        Me.GroupBox_MotorCtrl.Controls.Add(Me.Button_Tele)
        Me.GroupBox_MotorCtrl.Controls.Add(Me.ComboBox_speed)
        Me.GroupBox_MotorCtrl.Controls.Add(Me.Label64)
        Me.GroupBox_MotorCtrl.Controls.Add(Me.Label_angle)
        Me.GroupBox_MotorCtrl.Controls.Add(Me.Label20)
        Me.GroupBox_MotorCtrl.Controls.Add(Me.Label10)
        Me.GroupBox_MotorCtrl.Controls.Add(Me.TrackBar_AngleLvl)
        Me.GroupBox_MotorCtrl.Location = New System.Drawing.Point(247, 297)
        Me.GroupBox_MotorCtrl.Name = "GroupBox_MotorCtrl"
        Me.GroupBox_MotorCtrl.Size = New System.Drawing.Size(203, 108)
        Me.GroupBox_MotorCtrl.TabIndex = 81
        Me.GroupBox_MotorCtrl.TabStop = False
        Me.GroupBox_MotorCtrl.Text = "Angle Level:"
        '
        'Button_Wide
        '
        Me.Button_Wide.Location = New System.Drawing.Point(16, 84)
        Me.Button_Wide.Name = "Button_Wide"
        Me.Button_Wide.Size = New System.Drawing.Size(50, 20)
        Me.Button_Wide.TabIndex = 80
        Me.Button_Wide.Text = "Wide"
        Me.Button_Wide.UseVisualStyleBackColor = True
        '
        'Button_Tele
        '
        Me.Button_Tele.Location = New System.Drawing.Point(72, 84)
        Me.Button_Tele.Name = "Button_Tele"
        Me.Button_Tele.Size = New System.Drawing.Size(50, 20)
        Me.Button_Tele.TabIndex = 81
        Me.Button_Tele.Text = "Tele"
        Me.Button_Tele.UseVisualStyleBackColor = True
        '
        'ComboBox_speed
        '
        Me.ComboBox_speed.FormattingEnabled = True
        Me.ComboBox_speed.Items.AddRange(New Object() {"0", "1", "2"})
        Me.ComboBox_speed.Location = New System.Drawing.Point(56, 14)
        Me.ComboBox_speed.Name = "ComboBox_speed"
        Me.ComboBox_speed.Size = New System.Drawing.Size(59, 20)
        Me.ComboBox_speed.TabIndex = 108
        Me.ComboBox_speed.Text = "0"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(16, 20)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(34, 12)
        Me.Label64.TabIndex = 107
        Me.Label64.Text = "speed:"
        '
        'Label_angle
        '
        Me.Label_angle.AutoSize = True
        Me.Label_angle.Location = New System.Drawing.Point(81, 59)
        Me.Label_angle.Name = "Label_angle"
        Me.Label_angle.Size = New System.Drawing.Size(30, 12)
        Me.Label_angle.TabIndex = 106
        Me.Label_angle.Text = "angle"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(148, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 12)
        Me.Label20.TabIndex = 82
        Me.Label20.Text = "TELE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "WIDE"
        '
        'TrackBar_AngleLvl
        '
        Me.TrackBar_AngleLvl.LargeChange = 255
        Me.TrackBar_AngleLvl.Location = New System.Drawing.Point(15, 36)
        Me.TrackBar_AngleLvl.Maximum = 65535
        Me.TrackBar_AngleLvl.Name = "TrackBar_AngleLvl"
        Me.TrackBar_AngleLvl.Size = New System.Drawing.Size(163, 45)
        Me.TrackBar_AngleLvl.SmallChange = 255
        Me.TrackBar_AngleLvl.TabIndex = 0
        Me.TrackBar_AngleLvl.TickFrequency = 30
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 12)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "LED Control Mode:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(28, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 12)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "LED Status:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.TrackBar_LightLvl)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 368)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(187, 83)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "LED Dimming:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(133, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 12)
        Me.Label15.TabIndex = 79
        Me.Label15.Text = "100%"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 52)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 12)
        Me.Label14.TabIndex = 79
        Me.Label14.Text = "20%"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(104, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 12)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "80%"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(44, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 12)
        Me.Label16.TabIndex = 79
        Me.Label16.Text = "40%"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(75, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 12)
        Me.Label17.TabIndex = 79
        Me.Label17.Text = "60%"
        '
        'TrackBar_LightLvl
        '
        Me.TrackBar_LightLvl.Location = New System.Drawing.Point(15, 21)
        Me.TrackBar_LightLvl.Maximum = 100
        Me.TrackBar_LightLvl.Minimum = 20
        Me.TrackBar_LightLvl.Name = "TrackBar_LightLvl"
        Me.TrackBar_LightLvl.Size = New System.Drawing.Size(142, 45)
        Me.TrackBar_LightLvl.TabIndex = 78
        Me.TrackBar_LightLvl.Tag = "Level"
        Me.TrackBar_LightLvl.TickFrequency = 10
        Me.TrackBar_LightLvl.Value = 20
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox_Duty)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_Lens2_StartAngle)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_Lens1_StartAngle)
        Me.TabPage4.Controls.Add(Me.Button_fac_upload)
        Me.TabPage4.Controls.Add(Me.Button_sync_factorycode)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_Time)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_Date)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_Lens2Angle)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_Lens1Angle)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_LEDMode)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_DefCurrent)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_MaxCurrent)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_FwVer)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_Model)
        Me.TabPage4.Controls.Add(Me.TextBox_Fac_SN)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(492, 483)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "FactoryCode"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox_Duty
        '
        Me.GroupBox_Duty.Controls.Add(Me.Button_ApplyDuty)
        Me.GroupBox_Duty.Controls.Add(Me.TextBox_MinDutyW5)
        Me.GroupBox_Duty.Controls.Add(Me.TextBox_MinDutyI8)
        Me.GroupBox_Duty.Controls.Add(Me.Label76)
        Me.GroupBox_Duty.Controls.Add(Me.TextBox_MaxDutyW5)
        Me.GroupBox_Duty.Controls.Add(Me.TextBox_MinDutyI9)
        Me.GroupBox_Duty.Controls.Add(Me.TextBox_MaxDutyI9)
        Me.GroupBox_Duty.Controls.Add(Me.TextBox_MaxDutyI8)
        Me.GroupBox_Duty.Controls.Add(Me.Label79)
        Me.GroupBox_Duty.Controls.Add(Me.Label78)
        Me.GroupBox_Duty.Controls.Add(Me.Label77)
        Me.GroupBox_Duty.Controls.Add(Me.Label75)
        Me.GroupBox_Duty.Location = New System.Drawing.Point(291, 88)
        Me.GroupBox_Duty.Name = "GroupBox_Duty"
        Me.GroupBox_Duty.Size = New System.Drawing.Size(185, 122)
        Me.GroupBox_Duty.TabIndex = 8
        Me.GroupBox_Duty.TabStop = False
        Me.GroupBox_Duty.Text = "Duty"
        Me.GroupBox_Duty.Visible = False
        '
        'Button_ApplyDuty
        '
        Me.Button_ApplyDuty.Location = New System.Drawing.Point(126, 86)
        Me.Button_ApplyDuty.Name = "Button_ApplyDuty"
        Me.Button_ApplyDuty.Size = New System.Drawing.Size(48, 27)
        Me.Button_ApplyDuty.TabIndex = 8
        Me.Button_ApplyDuty.Text = "Apply"
        Me.Button_ApplyDuty.UseVisualStyleBackColor = True
        '
        'TextBox_MinDutyW5
        '
        Me.TextBox_MinDutyW5.Location = New System.Drawing.Point(135, 59)
        Me.TextBox_MinDutyW5.Name = "TextBox_MinDutyW5"
        Me.TextBox_MinDutyW5.Size = New System.Drawing.Size(39, 22)
        Me.TextBox_MinDutyW5.TabIndex = 7
        '
        'TextBox_MinDutyI8
        '
        Me.TextBox_MinDutyI8.Location = New System.Drawing.Point(41, 58)
        Me.TextBox_MinDutyI8.Name = "TextBox_MinDutyI8"
        Me.TextBox_MinDutyI8.Size = New System.Drawing.Size(39, 22)
        Me.TextBox_MinDutyI8.TabIndex = 7
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(6, 62)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(27, 12)
        Me.Label76.TabIndex = 6
        Me.Label76.Text = "Min:"
        '
        'TextBox_MaxDutyW5
        '
        Me.TextBox_MaxDutyW5.Location = New System.Drawing.Point(135, 30)
        Me.TextBox_MaxDutyW5.Name = "TextBox_MaxDutyW5"
        Me.TextBox_MaxDutyW5.Size = New System.Drawing.Size(39, 22)
        Me.TextBox_MaxDutyW5.TabIndex = 7
        '
        'TextBox_MinDutyI9
        '
        Me.TextBox_MinDutyI9.Location = New System.Drawing.Point(86, 59)
        Me.TextBox_MinDutyI9.Name = "TextBox_MinDutyI9"
        Me.TextBox_MinDutyI9.Size = New System.Drawing.Size(39, 22)
        Me.TextBox_MinDutyI9.TabIndex = 7
        '
        'TextBox_MaxDutyI9
        '
        Me.TextBox_MaxDutyI9.Location = New System.Drawing.Point(86, 31)
        Me.TextBox_MaxDutyI9.Name = "TextBox_MaxDutyI9"
        Me.TextBox_MaxDutyI9.Size = New System.Drawing.Size(39, 22)
        Me.TextBox_MaxDutyI9.TabIndex = 7
        '
        'TextBox_MaxDutyI8
        '
        Me.TextBox_MaxDutyI8.Location = New System.Drawing.Point(41, 31)
        Me.TextBox_MaxDutyI8.Name = "TextBox_MaxDutyI8"
        Me.TextBox_MaxDutyI8.Size = New System.Drawing.Size(39, 22)
        Me.TextBox_MaxDutyI8.TabIndex = 7
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(145, 16)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(25, 12)
        Me.Label79.TabIndex = 6
        Me.Label79.Text = "W5:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(96, 16)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(18, 12)
        Me.Label78.TabIndex = 6
        Me.Label78.Text = "I9:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(51, 16)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(18, 12)
        Me.Label77.TabIndex = 6
        Me.Label77.Text = "I8:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(6, 37)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(29, 12)
        Me.Label75.TabIndex = 6
        Me.Label75.Text = "Max:"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(405, 398)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(11, 12)
        Me.Label53.TabIndex = 5
        Me.Label53.Text = "~"
        Me.Label53.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(195, 177)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(11, 12)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = "~"
        '
        'TextBox_Fac_Lens2_StartAngle
        '
        Me.TextBox_Fac_Lens2_StartAngle.Location = New System.Drawing.Point(348, 394)
        Me.TextBox_Fac_Lens2_StartAngle.Name = "TextBox_Fac_Lens2_StartAngle"
        Me.TextBox_Fac_Lens2_StartAngle.ReadOnly = True
        Me.TextBox_Fac_Lens2_StartAngle.Size = New System.Drawing.Size(50, 22)
        Me.TextBox_Fac_Lens2_StartAngle.TabIndex = 4
        Me.TextBox_Fac_Lens2_StartAngle.Text = "20"
        Me.TextBox_Fac_Lens2_StartAngle.Visible = False
        '
        'TextBox_Fac_Lens1_StartAngle
        '
        Me.TextBox_Fac_Lens1_StartAngle.Location = New System.Drawing.Point(138, 174)
        Me.TextBox_Fac_Lens1_StartAngle.Name = "TextBox_Fac_Lens1_StartAngle"
        Me.TextBox_Fac_Lens1_StartAngle.ReadOnly = True
        Me.TextBox_Fac_Lens1_StartAngle.Size = New System.Drawing.Size(50, 22)
        Me.TextBox_Fac_Lens1_StartAngle.TabIndex = 4
        Me.TextBox_Fac_Lens1_StartAngle.Text = "20"
        '
        'Button_fac_upload
        '
        Me.Button_fac_upload.Location = New System.Drawing.Point(102, 263)
        Me.Button_fac_upload.Name = "Button_fac_upload"
        Me.Button_fac_upload.Size = New System.Drawing.Size(80, 30)
        Me.Button_fac_upload.TabIndex = 3
        Me.Button_fac_upload.Text = "Apply change"
        Me.Button_fac_upload.UseVisualStyleBackColor = True
        Me.Button_fac_upload.Visible = False
        '
        'Button_sync_factorycode
        '
        Me.Button_sync_factorycode.Location = New System.Drawing.Point(188, 263)
        Me.Button_sync_factorycode.Name = "Button_sync_factorycode"
        Me.Button_sync_factorycode.Size = New System.Drawing.Size(80, 30)
        Me.Button_sync_factorycode.TabIndex = 2
        Me.Button_sync_factorycode.Text = "Update"
        Me.Button_sync_factorycode.UseVisualStyleBackColor = True
        '
        'TextBox_Fac_Time
        '
        Me.TextBox_Fac_Time.Location = New System.Drawing.Point(135, 233)
        Me.TextBox_Fac_Time.Name = "TextBox_Fac_Time"
        Me.TextBox_Fac_Time.Size = New System.Drawing.Size(133, 22)
        Me.TextBox_Fac_Time.TabIndex = 1
        Me.TextBox_Fac_Time.Text = "00:00:00"
        '
        'TextBox_Fac_Date
        '
        Me.TextBox_Fac_Date.Location = New System.Drawing.Point(135, 205)
        Me.TextBox_Fac_Date.Name = "TextBox_Fac_Date"
        Me.TextBox_Fac_Date.Size = New System.Drawing.Size(133, 22)
        Me.TextBox_Fac_Date.TabIndex = 1
        Me.TextBox_Fac_Date.Text = "2000/00/00"
        '
        'TextBox_Fac_Lens2Angle
        '
        Me.TextBox_Fac_Lens2Angle.Location = New System.Drawing.Point(426, 394)
        Me.TextBox_Fac_Lens2Angle.Name = "TextBox_Fac_Lens2Angle"
        Me.TextBox_Fac_Lens2Angle.Size = New System.Drawing.Size(50, 22)
        Me.TextBox_Fac_Lens2Angle.TabIndex = 1
        Me.TextBox_Fac_Lens2Angle.Text = "20"
        Me.TextBox_Fac_Lens2Angle.Visible = False
        '
        'TextBox_Fac_Lens1Angle
        '
        Me.TextBox_Fac_Lens1Angle.Location = New System.Drawing.Point(216, 174)
        Me.TextBox_Fac_Lens1Angle.Name = "TextBox_Fac_Lens1Angle"
        Me.TextBox_Fac_Lens1Angle.Size = New System.Drawing.Size(50, 22)
        Me.TextBox_Fac_Lens1Angle.TabIndex = 1
        Me.TextBox_Fac_Lens1Angle.Text = "20"
        '
        'TextBox_Fac_LEDMode
        '
        Me.TextBox_Fac_LEDMode.Location = New System.Drawing.Point(348, 366)
        Me.TextBox_Fac_LEDMode.Name = "TextBox_Fac_LEDMode"
        Me.TextBox_Fac_LEDMode.Size = New System.Drawing.Size(133, 22)
        Me.TextBox_Fac_LEDMode.TabIndex = 1
        Me.TextBox_Fac_LEDMode.Text = "1"
        Me.TextBox_Fac_LEDMode.Visible = False
        '
        'TextBox_Fac_DefCurrent
        '
        Me.TextBox_Fac_DefCurrent.Location = New System.Drawing.Point(135, 142)
        Me.TextBox_Fac_DefCurrent.Name = "TextBox_Fac_DefCurrent"
        Me.TextBox_Fac_DefCurrent.Size = New System.Drawing.Size(133, 22)
        Me.TextBox_Fac_DefCurrent.TabIndex = 1
        Me.TextBox_Fac_DefCurrent.Text = "100"
        '
        'TextBox_Fac_MaxCurrent
        '
        Me.TextBox_Fac_MaxCurrent.Location = New System.Drawing.Point(135, 115)
        Me.TextBox_Fac_MaxCurrent.Name = "TextBox_Fac_MaxCurrent"
        Me.TextBox_Fac_MaxCurrent.Size = New System.Drawing.Size(133, 22)
        Me.TextBox_Fac_MaxCurrent.TabIndex = 1
        Me.TextBox_Fac_MaxCurrent.Text = "100"
        '
        'TextBox_Fac_FwVer
        '
        Me.TextBox_Fac_FwVer.Location = New System.Drawing.Point(135, 85)
        Me.TextBox_Fac_FwVer.Name = "TextBox_Fac_FwVer"
        Me.TextBox_Fac_FwVer.Size = New System.Drawing.Size(133, 22)
        Me.TextBox_Fac_FwVer.TabIndex = 1
        '
        'TextBox_Fac_Model
        '
        Me.TextBox_Fac_Model.Location = New System.Drawing.Point(135, 56)
        Me.TextBox_Fac_Model.Name = "TextBox_Fac_Model"
        Me.TextBox_Fac_Model.Size = New System.Drawing.Size(133, 22)
        Me.TextBox_Fac_Model.TabIndex = 1
        '
        'TextBox_Fac_SN
        '
        Me.TextBox_Fac_SN.Location = New System.Drawing.Point(135, 26)
        Me.TextBox_Fac_SN.Name = "TextBox_Fac_SN"
        Me.TextBox_Fac_SN.Size = New System.Drawing.Size(133, 22)
        Me.TextBox_Fac_SN.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(34, 238)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 12)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Factory Time:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(35, 210)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(67, 12)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Factory Date:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(238, 397)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Lens2 angle (°):"
        Me.Label18.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(28, 177)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(72, 12)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Lens angle (°):"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(238, 371)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 12)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "LED mode:"
        Me.Label35.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(16, 146)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(101, 12)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Default Current.(%):"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(35, 118)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 12)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Max Current.(%):"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(35, 88)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 12)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "FW Rev/Chks.:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(49, 61)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 12)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Model ID.:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(49, 31)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(54, 12)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Serial No.:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.PictureBox4)
        Me.TabPage5.Controls.Add(Me.PictureBox3)
        Me.TabPage5.Controls.Add(Me.PictureBox2)
        Me.TabPage5.Controls.Add(Me.PictureBox1)
        Me.TabPage5.Controls.Add(Me.Button_Restore)
        Me.TabPage5.Controls.Add(Me.Button_SysRst)
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Controls.Add(Me.TextBox_ACDC)
        Me.TabPage5.Controls.Add(Me.Button_sync_diagnostic)
        Me.TabPage5.Controls.Add(Me.TextBox_POE)
        Me.TabPage5.Controls.Add(Me.Button_ClearBootcount_max)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.GroupBox7)
        Me.TabPage5.Controls.Add(Me.GroupBox6)
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(492, 483)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Diagnostic"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.information_icon64
        Me.PictureBox4.Location = New System.Drawing.Point(287, 165)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 92
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.electrical_icon48
        Me.PictureBox3.Location = New System.Drawing.Point(27, 151)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 91
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.thermometer_icon48
        Me.PictureBox2.Location = New System.Drawing.Point(281, 7)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 90
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.clock_icon
        Me.PictureBox1.Location = New System.Drawing.Point(27, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 89
        Me.PictureBox1.TabStop = False
        '
        'Button_Restore
        '
        Me.Button_Restore.Location = New System.Drawing.Point(302, 391)
        Me.Button_Restore.Name = "Button_Restore"
        Me.Button_Restore.Size = New System.Drawing.Size(80, 30)
        Me.Button_Restore.TabIndex = 88
        Me.Button_Restore.Text = "Restore"
        Me.ToolTip1.SetToolTip(Me.Button_Restore, "restore to default setting")
        Me.Button_Restore.UseVisualStyleBackColor = True
        '
        'Button_SysRst
        '
        Me.Button_SysRst.Location = New System.Drawing.Point(388, 391)
        Me.Button_SysRst.Name = "Button_SysRst"
        Me.Button_SysRst.Size = New System.Drawing.Size(80, 30)
        Me.Button_SysRst.TabIndex = 88
        Me.Button_SysRst.Text = "System Reset"
        Me.ToolTip1.SetToolTip(Me.Button_SysRst, "device reset")
        Me.Button_SysRst.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button_ClearOVP)
        Me.GroupBox4.Controls.Add(Me.TextBox_IR4)
        Me.GroupBox4.Controls.Add(Me.TextBox_IR3)
        Me.GroupBox4.Controls.Add(Me.TextBox_IR2)
        Me.GroupBox4.Controls.Add(Me.TextBox_IR1)
        Me.GroupBox4.Location = New System.Drawing.Point(19, 314)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(236, 138)
        Me.GroupBox4.TabIndex = 87
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LED Voltage: (V)"
        '
        'Button_ClearOVP
        '
        Me.Button_ClearOVP.Image = My.Resources.Resources.Clean
        Me.Button_ClearOVP.Location = New System.Drawing.Point(196, 107)
        Me.Button_ClearOVP.Name = "Button_ClearOVP"
        Me.Button_ClearOVP.Size = New System.Drawing.Size(25, 25)
        Me.Button_ClearOVP.TabIndex = 4
        Me.Button_ClearOVP.UseVisualStyleBackColor = True
        '
        'TextBox_IR4
        '
        Me.TextBox_IR4.Location = New System.Drawing.Point(127, 67)
        Me.TextBox_IR4.Multiline = True
        Me.TextBox_IR4.Name = "TextBox_IR4"
        Me.TextBox_IR4.ReadOnly = True
        Me.TextBox_IR4.Size = New System.Drawing.Size(100, 32)
        Me.TextBox_IR4.TabIndex = 3
        Me.TextBox_IR4.Text = "IR4:"
        '
        'TextBox_IR3
        '
        Me.TextBox_IR3.Location = New System.Drawing.Point(127, 23)
        Me.TextBox_IR3.Multiline = True
        Me.TextBox_IR3.Name = "TextBox_IR3"
        Me.TextBox_IR3.ReadOnly = True
        Me.TextBox_IR3.Size = New System.Drawing.Size(100, 32)
        Me.TextBox_IR3.TabIndex = 2
        Me.TextBox_IR3.Text = "IR3:"
        '
        'TextBox_IR2
        '
        Me.TextBox_IR2.Location = New System.Drawing.Point(12, 67)
        Me.TextBox_IR2.Multiline = True
        Me.TextBox_IR2.Name = "TextBox_IR2"
        Me.TextBox_IR2.ReadOnly = True
        Me.TextBox_IR2.Size = New System.Drawing.Size(100, 32)
        Me.TextBox_IR2.TabIndex = 1
        Me.TextBox_IR2.Text = "IR2:"
        '
        'TextBox_IR1
        '
        Me.TextBox_IR1.Location = New System.Drawing.Point(12, 23)
        Me.TextBox_IR1.Multiline = True
        Me.TextBox_IR1.Name = "TextBox_IR1"
        Me.TextBox_IR1.ReadOnly = True
        Me.TextBox_IR1.Size = New System.Drawing.Size(100, 32)
        Me.TextBox_IR1.TabIndex = 0
        Me.TextBox_IR1.Text = "IR1:"
        '
        'TextBox_ACDC
        '
        Me.TextBox_ACDC.Location = New System.Drawing.Point(261, 303)
        Me.TextBox_ACDC.Name = "TextBox_ACDC"
        Me.TextBox_ACDC.ReadOnly = True
        Me.TextBox_ACDC.Size = New System.Drawing.Size(224, 22)
        Me.TextBox_ACDC.TabIndex = 2
        Me.TextBox_ACDC.Visible = False
        '
        'Button_sync_diagnostic
        '
        Me.Button_sync_diagnostic.Location = New System.Drawing.Point(388, 357)
        Me.Button_sync_diagnostic.Name = "Button_sync_diagnostic"
        Me.Button_sync_diagnostic.Size = New System.Drawing.Size(80, 30)
        Me.Button_sync_diagnostic.TabIndex = 86
        Me.Button_sync_diagnostic.Text = "Update"
        Me.ToolTip1.SetToolTip(Me.Button_sync_diagnostic, "Update")
        Me.Button_sync_diagnostic.UseVisualStyleBackColor = True
        '
        'TextBox_POE
        '
        Me.TextBox_POE.Location = New System.Drawing.Point(261, 331)
        Me.TextBox_POE.Name = "TextBox_POE"
        Me.TextBox_POE.ReadOnly = True
        Me.TextBox_POE.Size = New System.Drawing.Size(224, 22)
        Me.TextBox_POE.TabIndex = 3
        Me.TextBox_POE.Visible = False
        '
        'Button_ClearBootcount_max
        '
        Me.Button_ClearBootcount_max.AutoSize = True
        Me.Button_ClearBootcount_max.Image = My.Resources.Resources.Clean
        Me.Button_ClearBootcount_max.Location = New System.Drawing.Point(429, 196)
        Me.Button_ClearBootcount_max.Name = "Button_ClearBootcount_max"
        Me.Button_ClearBootcount_max.Size = New System.Drawing.Size(25, 25)
        Me.Button_ClearBootcount_max.TabIndex = 2
        Me.Button_ClearBootcount_max.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox_MotorStepNumber)
        Me.GroupBox8.Controls.Add(Me.TextBox_error_code)
        Me.GroupBox8.Controls.Add(Me.TextBox_bootcount)
        Me.GroupBox8.Controls.Add(Me.Label_StepNum)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Location = New System.Drawing.Point(272, 182)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(196, 109)
        Me.GroupBox8.TabIndex = 85
        Me.GroupBox8.TabStop = False
        '
        'TextBox_MotorStepNumber
        '
        Me.TextBox_MotorStepNumber.Location = New System.Drawing.Point(93, 81)
        Me.TextBox_MotorStepNumber.Name = "TextBox_MotorStepNumber"
        Me.TextBox_MotorStepNumber.ReadOnly = True
        Me.TextBox_MotorStepNumber.Size = New System.Drawing.Size(89, 22)
        Me.TextBox_MotorStepNumber.TabIndex = 2
        '
        'TextBox_error_code
        '
        Me.TextBox_error_code.Location = New System.Drawing.Point(77, 48)
        Me.TextBox_error_code.Name = "TextBox_error_code"
        Me.TextBox_error_code.ReadOnly = True
        Me.TextBox_error_code.Size = New System.Drawing.Size(74, 22)
        Me.TextBox_error_code.TabIndex = 2
        '
        'TextBox_bootcount
        '
        Me.TextBox_bootcount.Location = New System.Drawing.Point(77, 16)
        Me.TextBox_bootcount.Name = "TextBox_bootcount"
        Me.TextBox_bootcount.ReadOnly = True
        Me.TextBox_bootcount.Size = New System.Drawing.Size(74, 22)
        Me.TextBox_bootcount.TabIndex = 1
        '
        'Label_StepNum
        '
        Me.Label_StepNum.AutoSize = True
        Me.Label_StepNum.Location = New System.Drawing.Point(6, 85)
        Me.Label_StepNum.Name = "Label_StepNum"
        Me.Label_StepNum.Size = New System.Drawing.Size(82, 12)
        Me.Label_StepNum.TabIndex = 0
        Me.Label_StepNum.Text = "# of Motor Step:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(6, 52)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(58, 12)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "Error code:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 12)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Bootcount:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox_LEDonTime)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.TextBox_System_PowerOnTime)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Location = New System.Drawing.Point(19, 23)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(236, 126)
        Me.GroupBox7.TabIndex = 84
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Time:"
        '
        'TextBox_LEDonTime
        '
        Me.TextBox_LEDonTime.Location = New System.Drawing.Point(15, 81)
        Me.TextBox_LEDonTime.Name = "TextBox_LEDonTime"
        Me.TextBox_LEDonTime.ReadOnly = True
        Me.TextBox_LEDonTime.Size = New System.Drawing.Size(129, 22)
        Me.TextBox_LEDonTime.TabIndex = 86
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(11, 66)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(137, 12)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "LED power on time: (hours)"
        '
        'TextBox_System_PowerOnTime
        '
        Me.TextBox_System_PowerOnTime.Location = New System.Drawing.Point(15, 36)
        Me.TextBox_System_PowerOnTime.Name = "TextBox_System_PowerOnTime"
        Me.TextBox_System_PowerOnTime.ReadOnly = True
        Me.TextBox_System_PowerOnTime.Size = New System.Drawing.Size(129, 22)
        Me.TextBox_System_PowerOnTime.TabIndex = 85
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(148, 12)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "System power on time: (hours)"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox_DC_count)
        Me.GroupBox6.Controls.Add(Me.TextBox_DC_Min)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Controls.Add(Me.Label67)
        Me.GroupBox6.Controls.Add(Me.TextBox_DC_Cur)
        Me.GroupBox6.Controls.Add(Me.Button_ClearPower_max)
        Me.GroupBox6.Controls.Add(Me.TextBox_DC_Avg)
        Me.GroupBox6.Controls.Add(Me.TextBox_DC_Max)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Location = New System.Drawing.Point(19, 165)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(236, 126)
        Me.GroupBox6.TabIndex = 83
        Me.GroupBox6.TabStop = False
        '
        'TextBox_DC_count
        '
        Me.TextBox_DC_count.Location = New System.Drawing.Point(116, 90)
        Me.TextBox_DC_count.Name = "TextBox_DC_count"
        Me.TextBox_DC_count.ReadOnly = True
        Me.TextBox_DC_count.Size = New System.Drawing.Size(53, 22)
        Me.TextBox_DC_count.TabIndex = 92
        '
        'TextBox_DC_Min
        '
        Me.TextBox_DC_Min.Location = New System.Drawing.Point(18, 90)
        Me.TextBox_DC_Min.Name = "TextBox_DC_Min"
        Me.TextBox_DC_Min.ReadOnly = True
        Me.TextBox_DC_Min.Size = New System.Drawing.Size(53, 22)
        Me.TextBox_DC_Min.TabIndex = 91
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(93, 78)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(96, 12)
        Me.Label68.TabIndex = 90
        Me.Label68.Text = "Out of range count:"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(31, 75)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(27, 12)
        Me.Label67.TabIndex = 89
        Me.Label67.Text = "Min:"
        '
        'TextBox_DC_Cur
        '
        Me.TextBox_DC_Cur.Location = New System.Drawing.Point(136, 48)
        Me.TextBox_DC_Cur.Name = "TextBox_DC_Cur"
        Me.TextBox_DC_Cur.ReadOnly = True
        Me.TextBox_DC_Cur.Size = New System.Drawing.Size(53, 22)
        Me.TextBox_DC_Cur.TabIndex = 88
        '
        'Button_ClearPower_max
        '
        Me.Button_ClearPower_max.AutoSize = True
        Me.Button_ClearPower_max.Image = My.Resources.Resources.Clean
        Me.Button_ClearPower_max.Location = New System.Drawing.Point(196, 46)
        Me.Button_ClearPower_max.Name = "Button_ClearPower_max"
        Me.Button_ClearPower_max.Size = New System.Drawing.Size(25, 25)
        Me.Button_ClearPower_max.TabIndex = 2
        Me.Button_ClearPower_max.UseVisualStyleBackColor = True
        '
        'TextBox_DC_Avg
        '
        Me.TextBox_DC_Avg.Location = New System.Drawing.Point(77, 48)
        Me.TextBox_DC_Avg.Name = "TextBox_DC_Avg"
        Me.TextBox_DC_Avg.ReadOnly = True
        Me.TextBox_DC_Avg.Size = New System.Drawing.Size(53, 22)
        Me.TextBox_DC_Avg.TabIndex = 88
        '
        'TextBox_DC_Max
        '
        Me.TextBox_DC_Max.Location = New System.Drawing.Point(18, 48)
        Me.TextBox_DC_Max.Name = "TextBox_DC_Max"
        Me.TextBox_DC_Max.ReadOnly = True
        Me.TextBox_DC_Max.Size = New System.Drawing.Size(53, 22)
        Me.TextBox_DC_Max.TabIndex = 88
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(143, 34)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(26, 12)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "Cur:"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(89, 34)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(28, 12)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Avg:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(31, 34)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(29, 12)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Max:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(11, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 12)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Input: (DCV)"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox_MCU_Temp)
        Me.GroupBox5.Controls.Add(Me.TextBox_LED_Temp)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Button_ClearMCU_max)
        Me.GroupBox5.Controls.Add(Me.Button_ClearLED_max)
        Me.GroupBox5.Location = New System.Drawing.Point(272, 23)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(196, 135)
        Me.GroupBox5.TabIndex = 82
        Me.GroupBox5.TabStop = False
        '
        'TextBox_MCU_Temp
        '
        Me.TextBox_MCU_Temp.Location = New System.Drawing.Point(14, 93)
        Me.TextBox_MCU_Temp.Multiline = True
        Me.TextBox_MCU_Temp.Name = "TextBox_MCU_Temp"
        Me.TextBox_MCU_Temp.ReadOnly = True
        Me.TextBox_MCU_Temp.Size = New System.Drawing.Size(130, 32)
        Me.TextBox_MCU_Temp.TabIndex = 2
        '
        'TextBox_LED_Temp
        '
        Me.TextBox_LED_Temp.Location = New System.Drawing.Point(14, 36)
        Me.TextBox_LED_Temp.Multiline = True
        Me.TextBox_LED_Temp.Name = "TextBox_LED_Temp"
        Me.TextBox_LED_Temp.ReadOnly = True
        Me.TextBox_LED_Temp.Size = New System.Drawing.Size(130, 32)
        Me.TextBox_LED_Temp.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(11, 76)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 12)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "MCU:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(11, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 12)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "LED:"
        '
        'Button_ClearMCU_max
        '
        Me.Button_ClearMCU_max.AutoSize = True
        Me.Button_ClearMCU_max.Image = My.Resources.Resources.Clean
        Me.Button_ClearMCU_max.Location = New System.Drawing.Point(150, 91)
        Me.Button_ClearMCU_max.Name = "Button_ClearMCU_max"
        Me.Button_ClearMCU_max.Size = New System.Drawing.Size(25, 25)
        Me.Button_ClearMCU_max.TabIndex = 2
        Me.Button_ClearMCU_max.UseVisualStyleBackColor = True
        '
        'Button_ClearLED_max
        '
        Me.Button_ClearLED_max.AutoSize = True
        Me.Button_ClearLED_max.Image = My.Resources.Resources.Clean
        Me.Button_ClearLED_max.Location = New System.Drawing.Point(150, 33)
        Me.Button_ClearLED_max.Name = "Button_ClearLED_max"
        Me.Button_ClearLED_max.Size = New System.Drawing.Size(25, 25)
        Me.Button_ClearLED_max.TabIndex = 2
        Me.Button_ClearLED_max.UseVisualStyleBackColor = True
        '
        'TextBox_ClockDate
        '
        Me.TextBox_ClockDate.Location = New System.Drawing.Point(781, 109)
        Me.TextBox_ClockDate.Name = "TextBox_ClockDate"
        Me.TextBox_ClockDate.Size = New System.Drawing.Size(89, 22)
        Me.TextBox_ClockDate.TabIndex = 1
        Me.TextBox_ClockDate.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(738, 113)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(29, 12)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Date:"
        Me.Label54.Visible = False
        '
        'CheckBox_applybyClick
        '
        Me.CheckBox_applybyClick.AutoSize = True
        Me.CheckBox_applybyClick.Location = New System.Drawing.Point(26, 332)
        Me.CheckBox_applybyClick.Name = "CheckBox_applybyClick"
        Me.CheckBox_applybyClick.Size = New System.Drawing.Size(90, 16)
        Me.CheckBox_applybyClick.TabIndex = 109
        Me.CheckBox_applybyClick.Text = "apply by click"
        Me.CheckBox_applybyClick.UseVisualStyleBackColor = True
        Me.CheckBox_applybyClick.Visible = False
        '
        'ComboBox_LED_Select
        '
        Me.ComboBox_LED_Select.FormattingEnabled = True
        Me.ComboBox_LED_Select.Items.AddRange(New Object() {"Both", "Upper", "Lower"})
        Me.ComboBox_LED_Select.Location = New System.Drawing.Point(806, 162)
        Me.ComboBox_LED_Select.Name = "ComboBox_LED_Select"
        Me.ComboBox_LED_Select.Size = New System.Drawing.Size(76, 20)
        Me.ComboBox_LED_Select.TabIndex = 93
        Me.ComboBox_LED_Select.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(740, 162)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(60, 12)
        Me.Label49.TabIndex = 92
        Me.Label49.Text = "LED Select:"
        Me.Label49.Visible = False
        '
        'TextBox_PoE_Cur
        '
        Me.TextBox_PoE_Cur.Location = New System.Drawing.Point(837, 70)
        Me.TextBox_PoE_Cur.Name = "TextBox_PoE_Cur"
        Me.TextBox_PoE_Cur.ReadOnly = True
        Me.TextBox_PoE_Cur.Size = New System.Drawing.Size(53, 22)
        Me.TextBox_PoE_Cur.TabIndex = 88
        Me.TextBox_PoE_Cur.Visible = False
        '
        'TextBox_PoE_Avg
        '
        Me.TextBox_PoE_Avg.Location = New System.Drawing.Point(778, 70)
        Me.TextBox_PoE_Avg.Name = "TextBox_PoE_Avg"
        Me.TextBox_PoE_Avg.ReadOnly = True
        Me.TextBox_PoE_Avg.Size = New System.Drawing.Size(53, 22)
        Me.TextBox_PoE_Avg.TabIndex = 88
        Me.TextBox_PoE_Avg.Visible = False
        '
        'TextBox_PoE_Max
        '
        Me.TextBox_PoE_Max.Location = New System.Drawing.Point(719, 70)
        Me.TextBox_PoE_Max.Name = "TextBox_PoE_Max"
        Me.TextBox_PoE_Max.ReadOnly = True
        Me.TextBox_PoE_Max.Size = New System.Drawing.Size(53, 22)
        Me.TextBox_PoE_Max.TabIndex = 88
        Me.TextBox_PoE_Max.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(844, 56)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(26, 12)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "Cur:"
        Me.Label61.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(720, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 12)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "PoE:"
        Me.Label27.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(790, 56)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(28, 12)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Avg:"
        Me.Label60.Visible = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(732, 56)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(29, 12)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Max:"
        Me.Label59.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 580)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(894, 22)
        Me.StatusStrip1.TabIndex = 90
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(99, 17)
        Me.ToolStripStatusLabel5.Text = "COM Port status"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel6.Text = "text"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.Link_off
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(16, 17)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(102, 18)
        Me.ToolStripStatusLabel1.Text = "COM Port status:"
        '
        'com_port_Status
        '
        Me.com_port_Status.Name = "com_port_Status"
        Me.com_port_Status.Size = New System.Drawing.Size(29, 18)
        Me.com_port_Status.Text = "text"
        '
        'polling_status
        '
        Me.polling_status.Name = "polling_status"
        Me.polling_status.Size = New System.Drawing.Size(0, 18)
        '
        'GroupBox_HostCOM
        '
        Me.GroupBox_HostCOM.Controls.Add(Me.CheckBox_PelcoD_EN)
        Me.GroupBox_HostCOM.Controls.Add(Me.Button_baudrate_Probe)
        Me.GroupBox_HostCOM.Controls.Add(Me.CheckBox_applybyClick)
        Me.GroupBox_HostCOM.Controls.Add(Me.NumericUpDown_pollingtimeout)
        Me.GroupBox_HostCOM.Controls.Add(Me.NumericUpDown_Update_time)
        Me.GroupBox_HostCOM.Controls.Add(Me.ComboBox_UpdateType)
        Me.GroupBox_HostCOM.Controls.Add(Me.Label25)
        Me.GroupBox_HostCOM.Controls.Add(Me.Label21)
        Me.GroupBox_HostCOM.Controls.Add(Me.ComboBox_baudrate)
        Me.GroupBox_HostCOM.Controls.Add(Me.ComboBox2)
        Me.GroupBox_HostCOM.Controls.Add(Me.ComboBox1)
        Me.GroupBox_HostCOM.Controls.Add(Me.TextBox2)
        Me.GroupBox_HostCOM.Controls.Add(Me.TextBox_Serial)
        Me.GroupBox_HostCOM.Controls.Add(Me.Label6)
        Me.GroupBox_HostCOM.Controls.Add(Me.Label5)
        Me.GroupBox_HostCOM.Controls.Add(Me.Label4)
        Me.GroupBox_HostCOM.Controls.Add(Me.Label3)
        Me.GroupBox_HostCOM.Controls.Add(Me.Label2)
        Me.GroupBox_HostCOM.Controls.Add(Me.Label1)
        Me.GroupBox_HostCOM.Location = New System.Drawing.Point(703, 195)
        Me.GroupBox_HostCOM.Name = "GroupBox_HostCOM"
        Me.GroupBox_HostCOM.Size = New System.Drawing.Size(179, 359)
        Me.GroupBox_HostCOM.TabIndex = 91
        Me.GroupBox_HostCOM.TabStop = False
        Me.GroupBox_HostCOM.Text = "Host COM Setting"
        Me.GroupBox_HostCOM.Visible = False
        '
        'CheckBox_PelcoD_EN
        '
        Me.CheckBox_PelcoD_EN.AutoSize = True
        Me.CheckBox_PelcoD_EN.Location = New System.Drawing.Point(26, 310)
        Me.CheckBox_PelcoD_EN.Name = "CheckBox_PelcoD_EN"
        Me.CheckBox_PelcoD_EN.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox_PelcoD_EN.TabIndex = 98
        Me.CheckBox_PelcoD_EN.Text = "Enable Pelco-D"
        Me.CheckBox_PelcoD_EN.UseVisualStyleBackColor = True
        Me.CheckBox_PelcoD_EN.Visible = False
        '
        'Button_baudrate_Probe
        '
        Me.Button_baudrate_Probe.Location = New System.Drawing.Point(75, 82)
        Me.Button_baudrate_Probe.Name = "Button_baudrate_Probe"
        Me.Button_baudrate_Probe.Size = New System.Drawing.Size(87, 24)
        Me.Button_baudrate_Probe.TabIndex = 93
        Me.Button_baudrate_Probe.Text = "Baudrate Probe"
        Me.ToolTip1.SetToolTip(Me.Button_baudrate_Probe, "find out correct baud rate of device")
        Me.Button_baudrate_Probe.UseVisualStyleBackColor = True
        '
        'NumericUpDown_pollingtimeout
        '
        Me.NumericUpDown_pollingtimeout.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_pollingtimeout.Location = New System.Drawing.Point(94, 209)
        Me.NumericUpDown_pollingtimeout.Maximum = New Decimal(New Integer() {9900, 0, 0, 0})
        Me.NumericUpDown_pollingtimeout.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericUpDown_pollingtimeout.Name = "NumericUpDown_pollingtimeout"
        Me.NumericUpDown_pollingtimeout.Size = New System.Drawing.Size(68, 22)
        Me.NumericUpDown_pollingtimeout.TabIndex = 93
        Me.NumericUpDown_pollingtimeout.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'NumericUpDown_Update_time
        '
        Me.NumericUpDown_Update_time.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown_Update_time.Location = New System.Drawing.Point(94, 277)
        Me.NumericUpDown_Update_time.Maximum = New Decimal(New Integer() {99000, 0, 0, 0})
        Me.NumericUpDown_Update_time.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown_Update_time.Name = "NumericUpDown_Update_time"
        Me.NumericUpDown_Update_time.Size = New System.Drawing.Size(68, 22)
        Me.NumericUpDown_Update_time.TabIndex = 97
        Me.NumericUpDown_Update_time.Value = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NumericUpDown_Update_time.Visible = False
        '
        'ComboBox_UpdateType
        '
        Me.ComboBox_UpdateType.FormattingEnabled = True
        Me.ComboBox_UpdateType.Items.AddRange(New Object() {"Manual", "Auto"})
        Me.ComboBox_UpdateType.Location = New System.Drawing.Point(94, 246)
        Me.ComboBox_UpdateType.Name = "ComboBox_UpdateType"
        Me.ComboBox_UpdateType.Size = New System.Drawing.Size(68, 20)
        Me.ComboBox_UpdateType.TabIndex = 15
        Me.ComboBox_UpdateType.Text = "Manual"
        Me.ComboBox_UpdateType.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 281)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 12)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Update time:(ms)"
        Me.Label25.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(9, 249)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 12)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Update type:"
        Me.Label21.Visible = False
        '
        'ComboBox_baudrate
        '
        Me.ComboBox_baudrate.FormattingEnabled = True
        Me.ComboBox_baudrate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.ComboBox_baudrate.Location = New System.Drawing.Point(94, 56)
        Me.ComboBox_baudrate.Name = "ComboBox_baudrate"
        Me.ComboBox_baudrate.Size = New System.Drawing.Size(68, 20)
        Me.ComboBox_baudrate.TabIndex = 12
        Me.ComboBox_baudrate.Text = "38400"
        '
        'ComboBox2
        '
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"None", "Even", "Odd"})
        Me.ComboBox2.Location = New System.Drawing.Point(94, 177)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(68, 20)
        Me.ComboBox2.TabIndex = 11
        Me.ComboBox2.Text = "None"
        '
        'ComboBox1
        '
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"1", "2"})
        Me.ComboBox1.Location = New System.Drawing.Point(94, 143)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(68, 20)
        Me.ComboBox1.TabIndex = 10
        Me.ComboBox1.Text = "1"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(94, 113)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(68, 22)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.Text = "8"
        '
        'TextBox_Serial
        '
        Me.TextBox_Serial.Location = New System.Drawing.Point(94, 18)
        Me.TextBox_Serial.Name = "TextBox_Serial"
        Me.TextBox_Serial.ReadOnly = True
        Me.TextBox_Serial.Size = New System.Drawing.Size(68, 22)
        Me.TextBox_Serial.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 214)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Timeout:(ms)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Parity:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Stop Bits:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Data Bits:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Baud Rate:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Serial Port:"
        '
        'TextBox_devicelist
        '
        Me.TextBox_devicelist.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_devicelist.Location = New System.Drawing.Point(196, 66)
        Me.TextBox_devicelist.Multiline = True
        Me.TextBox_devicelist.Name = "TextBox_devicelist"
        Me.TextBox_devicelist.ReadOnly = True
        Me.TextBox_devicelist.Size = New System.Drawing.Size(500, 455)
        Me.TextBox_devicelist.TabIndex = 92
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'Button_ToolSetting
        '
        Me.Button_ToolSetting.Image = CType(resources.GetObject("Button_ToolSetting.Image"), System.Drawing.Image)
        Me.Button_ToolSetting.Location = New System.Drawing.Point(71, 28)
        Me.Button_ToolSetting.Name = "Button_ToolSetting"
        Me.Button_ToolSetting.Size = New System.Drawing.Size(24, 24)
        Me.Button_ToolSetting.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.Button_ToolSetting, "RD test (disable in final version)")
        Me.Button_ToolSetting.UseVisualStyleBackColor = True
        Me.Button_ToolSetting.Visible = False
        '
        'Button_SearchDevice
        '
        Me.Button_SearchDevice.Image = CType(resources.GetObject("Button_SearchDevice.Image"), System.Drawing.Image)
        Me.Button_SearchDevice.Location = New System.Drawing.Point(9, 28)
        Me.Button_SearchDevice.Name = "Button_SearchDevice"
        Me.Button_SearchDevice.Size = New System.Drawing.Size(24, 24)
        Me.Button_SearchDevice.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.Button_SearchDevice, "Search devices")
        Me.Button_SearchDevice.UseVisualStyleBackColor = True
        '
        'Button_CmdGenerator
        '
        Me.Button_CmdGenerator.Image = My.Resources.Resources.CMD_282475_16
        Me.Button_CmdGenerator.Location = New System.Drawing.Point(40, 28)
        Me.Button_CmdGenerator.Name = "Button_CmdGenerator"
        Me.Button_CmdGenerator.Size = New System.Drawing.Size(24, 24)
        Me.Button_CmdGenerator.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.Button_CmdGenerator, "Command Generator")
        Me.Button_CmdGenerator.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 602)
        Me.Controls.Add(Me.Button_CmdGenerator)
        Me.Controls.Add(Me.TextBox_PoE_Cur)
        Me.Controls.Add(Me.TextBox_PoE_Avg)
        Me.Controls.Add(Me.TextBox_ClockDate)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.GroupBox_HostCOM)
        Me.Controls.Add(Me.TextBox_PoE_Max)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TreeView_ComPort)
        Me.Controls.Add(Me.Button_ToolSetting)
        Me.Controls.Add(Me.Button_SearchDevice)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.ComboBox_LED_Select)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.TextBox_devicelist)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label59)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Configuration Tool"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.NumericUpDown_duration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_LED_Timer.ResumeLayout(False)
        Me.GroupBox_LED_Timer.PerformLayout()
        CType(Me.NumericUpDown_OFF_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_OFF_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ON_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_OFF_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ON_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_On_H, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_LED_Direct.ResumeLayout(False)
        Me.GroupBox_LED_Direct.PerformLayout()
        Me.GroupBox_LS_mech.ResumeLayout(False)
        Me.GroupBox_LS_mech.PerformLayout()
        CType(Me.NumericUpDown_TriggerLvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Oversample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Hysteresis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Thresh12.ResumeLayout(False)
        Me.GroupBox_Thresh12.PerformLayout()
        CType(Me.NumericUpDown_thresh2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_thresh1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown_DeviceID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.PictureBox_LED_Status, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_MotorCtrl.ResumeLayout(False)
        Me.GroupBox_MotorCtrl.PerformLayout()
        CType(Me.TrackBar_AngleLvl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TrackBar_LightLvl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox_Duty.ResumeLayout(False)
        Me.GroupBox_Duty.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox_HostCOM.ResumeLayout(False)
        Me.GroupBox_HostCOM.PerformLayout()
        CType(Me.NumericUpDown_pollingtimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Update_time, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
