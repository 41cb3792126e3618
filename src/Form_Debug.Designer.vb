<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Debug
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TextBox_notmatch = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox_Rx = New System.Windows.Forms.TextBox
        Me.NumericUpDown_linelimit = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox_Tx = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.RichTextBox_TXRX = New System.Windows.Forms.RichTextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.NumericUpDown_speedlvl = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.NumericUpDown_Position = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown_Target2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_target1 = New System.Windows.Forms.NumericUpDown
        Me.Button_Goto2 = New System.Windows.Forms.Button
        Me.Button_PosInq = New System.Windows.Forms.Button
        Me.Button_Goto1 = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.NumericUpDown_DbgID = New System.Windows.Forms.NumericUpDown
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TextBox_ReadConfig = New System.Windows.Forms.TextBox
        Me.TextBox_WriteConfig = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Button_tele_stop = New System.Windows.Forms.Button
        Me.Button_wide_stop = New System.Windows.Forms.Button
        Me.Button_Threshold_DEC = New System.Windows.Forms.Button
        Me.Button_tele_go = New System.Windows.Forms.Button
        Me.Button_wide_go = New System.Windows.Forms.Button
        Me.Button_Threshold_INC = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Button_brightness_DEC = New System.Windows.Forms.Button
        Me.Button_brightness_INC = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComboBox_cmdlist = New System.Windows.Forms.ComboBox
        Me.TextBox_RxData = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox_chksum = New System.Windows.Forms.TextBox
        Me.TextBox_data2 = New System.Windows.Forms.TextBox
        Me.TextBox_data1 = New System.Windows.Forms.TextBox
        Me.TextBox_cmd2 = New System.Windows.Forms.TextBox
        Me.TextBox_cmd1 = New System.Windows.Forms.TextBox
        Me.TextBox_id = New System.Windows.Forms.TextBox
        Me.TextBox_sync = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.NumericUpDown_linelimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_speedlvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Position, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Target2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_target1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown_DbgID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(12, 28)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(338, 500)
        Me.TabControl1.TabIndex = 99
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TextBox_notmatch)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.TextBox_Rx)
        Me.TabPage5.Controls.Add(Me.NumericUpDown_linelimit)
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.TextBox_Tx)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.RichTextBox_TXRX)
        Me.TabPage5.Controls.Add(Me.Button1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(330, 474)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TXRX"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TextBox_notmatch
        '
        Me.TextBox_notmatch.Location = New System.Drawing.Point(95, 432)
        Me.TextBox_notmatch.Name = "TextBox_notmatch"
        Me.TextBox_notmatch.ReadOnly = True
        Me.TextBox_notmatch.Size = New System.Drawing.Size(72, 22)
        Me.TextBox_notmatch.TabIndex = 113
        Me.TextBox_notmatch.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(35, 436)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 12)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "not match:"
        '
        'TextBox_Rx
        '
        Me.TextBox_Rx.Location = New System.Drawing.Point(94, 407)
        Me.TextBox_Rx.Name = "TextBox_Rx"
        Me.TextBox_Rx.ReadOnly = True
        Me.TextBox_Rx.Size = New System.Drawing.Size(72, 22)
        Me.TextBox_Rx.TabIndex = 111
        Me.TextBox_Rx.Text = "0"
        '
        'NumericUpDown_linelimit
        '
        Me.NumericUpDown_linelimit.Location = New System.Drawing.Point(94, 352)
        Me.NumericUpDown_linelimit.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown_linelimit.Name = "NumericUpDown_linelimit"
        Me.NumericUpDown_linelimit.Size = New System.Drawing.Size(73, 22)
        Me.NumericUpDown_linelimit.TabIndex = 107
        Me.NumericUpDown_linelimit.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 410)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 12)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "# of Rx CMD:"
        '
        'TextBox_Tx
        '
        Me.TextBox_Tx.Location = New System.Drawing.Point(94, 380)
        Me.TextBox_Tx.Name = "TextBox_Tx"
        Me.TextBox_Tx.ReadOnly = True
        Me.TextBox_Tx.Size = New System.Drawing.Size(73, 22)
        Me.TextBox_Tx.TabIndex = 110
        Me.TextBox_Tx.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 356)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 106
        Me.Label4.Text = "Line limit:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 383)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 12)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "# of Tx CMD:"
        '
        'RichTextBox_TXRX
        '
        Me.RichTextBox_TXRX.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBox_TXRX.Name = "RichTextBox_TXRX"
        Me.RichTextBox_TXRX.Size = New System.Drawing.Size(311, 343)
        Me.RichTextBox_TXRX.TabIndex = 105
        Me.RichTextBox_TXRX.Text = ""
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.Clean
        Me.Button1.Location = New System.Drawing.Point(177, 349)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.TrackBar1)
        Me.TabPage4.Controls.Add(Me.NumericUpDown_speedlvl)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.NumericUpDown_Position)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.NumericUpDown_Target2)
        Me.TabPage4.Controls.Add(Me.NumericUpDown_target1)
        Me.TabPage4.Controls.Add(Me.Button_Goto2)
        Me.TabPage4.Controls.Add(Me.Button_PosInq)
        Me.TabPage4.Controls.Add(Me.Button_Goto1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(330, 474)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Motor"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(14, 195)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(49, 24)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Calib"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(142, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "WIDE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 12)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "TELE"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 333)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 12)
        Me.Label9.TabIndex = 8
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(18, 42)
        Me.TrackBar1.Maximum = 255
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(157, 45)
        Me.TrackBar1.TabIndex = 7
        Me.TrackBar1.TickFrequency = 30
        '
        'NumericUpDown_speedlvl
        '
        Me.NumericUpDown_speedlvl.Location = New System.Drawing.Point(56, 93)
        Me.NumericUpDown_speedlvl.Name = "NumericUpDown_speedlvl"
        Me.NumericUpDown_speedlvl.Size = New System.Drawing.Size(86, 22)
        Me.NumericUpDown_speedlvl.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(2, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 12)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Speed Lvl:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Position:"
        '
        'NumericUpDown_Position
        '
        Me.NumericUpDown_Position.Location = New System.Drawing.Point(56, 14)
        Me.NumericUpDown_Position.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown_Position.Name = "NumericUpDown_Position"
        Me.NumericUpDown_Position.Size = New System.Drawing.Size(86, 22)
        Me.NumericUpDown_Position.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 12)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Target:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Target:"
        '
        'NumericUpDown_Target2
        '
        Me.NumericUpDown_Target2.Location = New System.Drawing.Point(56, 155)
        Me.NumericUpDown_Target2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown_Target2.Name = "NumericUpDown_Target2"
        Me.NumericUpDown_Target2.Size = New System.Drawing.Size(86, 22)
        Me.NumericUpDown_Target2.TabIndex = 1
        '
        'NumericUpDown_target1
        '
        Me.NumericUpDown_target1.Location = New System.Drawing.Point(56, 127)
        Me.NumericUpDown_target1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDown_target1.Name = "NumericUpDown_target1"
        Me.NumericUpDown_target1.Size = New System.Drawing.Size(86, 22)
        Me.NumericUpDown_target1.TabIndex = 1
        '
        'Button_Goto2
        '
        Me.Button_Goto2.Location = New System.Drawing.Point(148, 156)
        Me.Button_Goto2.Name = "Button_Goto2"
        Me.Button_Goto2.Size = New System.Drawing.Size(40, 20)
        Me.Button_Goto2.TabIndex = 0
        Me.Button_Goto2.Text = "Go to"
        Me.Button_Goto2.UseVisualStyleBackColor = True
        '
        'Button_PosInq
        '
        Me.Button_PosInq.Location = New System.Drawing.Point(148, 14)
        Me.Button_PosInq.Name = "Button_PosInq"
        Me.Button_PosInq.Size = New System.Drawing.Size(40, 20)
        Me.Button_PosInq.TabIndex = 0
        Me.Button_PosInq.Text = "Get"
        Me.Button_PosInq.UseVisualStyleBackColor = True
        '
        'Button_Goto1
        '
        Me.Button_Goto1.Location = New System.Drawing.Point(148, 128)
        Me.Button_Goto1.Name = "Button_Goto1"
        Me.Button_Goto1.Size = New System.Drawing.Size(40, 20)
        Me.Button_Goto1.TabIndex = 0
        Me.Button_Goto1.Text = "Go to"
        Me.Button_Goto1.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(330, 474)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Test"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown_DbgID)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(199, 82)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Upgrade"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "ID:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(113, 44)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 30)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Enter D/L"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'NumericUpDown_DbgID
        '
        Me.NumericUpDown_DbgID.Location = New System.Drawing.Point(43, 16)
        Me.NumericUpDown_DbgID.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NumericUpDown_DbgID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DbgID.Name = "NumericUpDown_DbgID"
        Me.NumericUpDown_DbgID.Size = New System.Drawing.Size(86, 22)
        Me.NumericUpDown_DbgID.TabIndex = 1
        Me.NumericUpDown_DbgID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TextBox_ReadConfig)
        Me.TabPage2.Controls.Add(Me.TextBox_WriteConfig)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(330, 474)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "Config"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TextBox_ReadConfig
        '
        Me.TextBox_ReadConfig.Location = New System.Drawing.Point(85, 50)
        Me.TextBox_ReadConfig.Name = "TextBox_ReadConfig"
        Me.TextBox_ReadConfig.ReadOnly = True
        Me.TextBox_ReadConfig.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_ReadConfig.TabIndex = 3
        '
        'TextBox_WriteConfig
        '
        Me.TextBox_WriteConfig.Location = New System.Drawing.Point(86, 16)
        Me.TextBox_WriteConfig.Name = "TextBox_WriteConfig"
        Me.TextBox_WriteConfig.ReadOnly = True
        Me.TextBox_WriteConfig.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_WriteConfig.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 12)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Read back:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 12)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Write Config:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button_tele_stop)
        Me.TabPage3.Controls.Add(Me.Button_wide_stop)
        Me.TabPage3.Controls.Add(Me.Button_Threshold_DEC)
        Me.TabPage3.Controls.Add(Me.Button_tele_go)
        Me.TabPage3.Controls.Add(Me.Button_wide_go)
        Me.TabPage3.Controls.Add(Me.Button_Threshold_INC)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Button_brightness_DEC)
        Me.TabPage3.Controls.Add(Me.Button_brightness_INC)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.ComboBox_cmdlist)
        Me.TabPage3.Controls.Add(Me.TextBox_RxData)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.TextBox_chksum)
        Me.TabPage3.Controls.Add(Me.TextBox_data2)
        Me.TabPage3.Controls.Add(Me.TextBox_data1)
        Me.TabPage3.Controls.Add(Me.TextBox_cmd2)
        Me.TabPage3.Controls.Add(Me.TextBox_cmd1)
        Me.TabPage3.Controls.Add(Me.TextBox_id)
        Me.TabPage3.Controls.Add(Me.TextBox_sync)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(330, 474)
        Me.TabPage3.TabIndex = 7
        Me.TabPage3.Text = "Pelco-D"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button_tele_stop
        '
        Me.Button_tele_stop.Location = New System.Drawing.Point(104, 311)
        Me.Button_tele_stop.Name = "Button_tele_stop"
        Me.Button_tele_stop.Size = New System.Drawing.Size(24, 24)
        Me.Button_tele_stop.TabIndex = 12
        Me.Button_tele_stop.Text = "S"
        Me.Button_tele_stop.UseVisualStyleBackColor = True
        '
        'Button_wide_stop
        '
        Me.Button_wide_stop.Location = New System.Drawing.Point(104, 283)
        Me.Button_wide_stop.Name = "Button_wide_stop"
        Me.Button_wide_stop.Size = New System.Drawing.Size(24, 24)
        Me.Button_wide_stop.TabIndex = 12
        Me.Button_wide_stop.Text = "S"
        Me.Button_wide_stop.UseVisualStyleBackColor = True
        '
        'Button_Threshold_DEC
        '
        Me.Button_Threshold_DEC.Location = New System.Drawing.Point(104, 253)
        Me.Button_Threshold_DEC.Name = "Button_Threshold_DEC"
        Me.Button_Threshold_DEC.Size = New System.Drawing.Size(24, 24)
        Me.Button_Threshold_DEC.TabIndex = 12
        Me.Button_Threshold_DEC.Text = "-"
        Me.Button_Threshold_DEC.UseVisualStyleBackColor = True
        '
        'Button_tele_go
        '
        Me.Button_tele_go.Location = New System.Drawing.Point(74, 311)
        Me.Button_tele_go.Name = "Button_tele_go"
        Me.Button_tele_go.Size = New System.Drawing.Size(24, 24)
        Me.Button_tele_go.TabIndex = 13
        Me.Button_tele_go.Text = "G"
        Me.Button_tele_go.UseVisualStyleBackColor = True
        '
        'Button_wide_go
        '
        Me.Button_wide_go.Location = New System.Drawing.Point(74, 283)
        Me.Button_wide_go.Name = "Button_wide_go"
        Me.Button_wide_go.Size = New System.Drawing.Size(24, 24)
        Me.Button_wide_go.TabIndex = 13
        Me.Button_wide_go.Text = "G"
        Me.Button_wide_go.UseVisualStyleBackColor = True
        '
        'Button_Threshold_INC
        '
        Me.Button_Threshold_INC.Location = New System.Drawing.Point(74, 253)
        Me.Button_Threshold_INC.Name = "Button_Threshold_INC"
        Me.Button_Threshold_INC.Size = New System.Drawing.Size(24, 24)
        Me.Button_Threshold_INC.TabIndex = 13
        Me.Button_Threshold_INC.Text = "+"
        Me.Button_Threshold_INC.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(13, 317)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 12)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "Tele:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(13, 289)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 12)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "Wide:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(13, 259)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 12)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Threshold:"
        '
        'Button_brightness_DEC
        '
        Me.Button_brightness_DEC.Location = New System.Drawing.Point(104, 224)
        Me.Button_brightness_DEC.Name = "Button_brightness_DEC"
        Me.Button_brightness_DEC.Size = New System.Drawing.Size(24, 24)
        Me.Button_brightness_DEC.TabIndex = 10
        Me.Button_brightness_DEC.Text = "-"
        Me.Button_brightness_DEC.UseVisualStyleBackColor = True
        '
        'Button_brightness_INC
        '
        Me.Button_brightness_INC.Location = New System.Drawing.Point(74, 224)
        Me.Button_brightness_INC.Name = "Button_brightness_INC"
        Me.Button_brightness_INC.Size = New System.Drawing.Size(24, 24)
        Me.Button_brightness_INC.TabIndex = 10
        Me.Button_brightness_INC.Text = "+"
        Me.Button_brightness_INC.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(13, 230)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(57, 12)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "Brightness:"
        '
        'ComboBox_cmdlist
        '
        Me.ComboBox_cmdlist.FormattingEnabled = True
        Me.ComboBox_cmdlist.Items.AddRange(New Object() {"Standard - nop", "Standard - Brightness -10%", "Standard - Brightness +10%", "Standard - Threshold +10%", "Standard -Threshold -10%", "Standard - Wide Start", "Standard - Tele Start", "===Extended Command===", "Set Preset" & Global.Microsoft.VisualBasic.ChrW(9) & " " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x03", "Clear Preset" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x05", "GoToPreset" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x07", "Remote Reset" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x0F", "Set Zoom Speed " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x25", "Reset System Defaults " & Global.Microsoft.VisualBasic.ChrW(9) & "0x29", "Query Command" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x45", "Set Zoom Position" & Global.Microsoft.VisualBasic.ChrW(9) & "(65535)" & Global.Microsoft.VisualBasic.ChrW(9) & "0x4F", "Get Zoom Position" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x55", "Set Baud rate" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x67", "Query Device Type" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x6B", "Query Diagnostic info" & Global.Microsoft.VisualBasic.ChrW(9) & "0x6F", "Query Version info" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x73", "Macro Command" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x75", "Set Brightness Level" & Global.Microsoft.VisualBasic.ChrW(9) & " (%)" & Global.Microsoft.VisualBasic.ChrW(9) & "0x7D", "Set Ambient Threshold (%)" & Global.Microsoft.VisualBasic.ChrW(9) & "0x7F", "Get Brightness Level (%)" & Global.Microsoft.VisualBasic.ChrW(9) & "0x81", "Get Ambient Threshold (%)" & Global.Microsoft.VisualBasic.ChrW(9) & "0x83", "Get Ambient Hystereis/oversample" & Global.Microsoft.VisualBasic.ChrW(9) & "0x85", "Set Ambient Hystereis/oversample" & Global.Microsoft.VisualBasic.ChrW(9) & "0x87", "Get LED dimming threshold" & Global.Microsoft.VisualBasic.ChrW(9) & "0x89", "Set LED dimming threshold" & Global.Microsoft.VisualBasic.ChrW(9) & "0x8B", "Get LED_CTRL_FADE_INOUT" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x8D" & Global.Microsoft.VisualBasic.ChrW(9), "Set LED_CTRL_FADE_INOUT" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x8F" & Global.Microsoft.VisualBasic.ChrW(9), "GET_DIO_POLARITY_DO_MODE" & Global.Microsoft.VisualBasic.ChrW(9) & "0x91" & Global.Microsoft.VisualBasic.ChrW(9), "SET_DIO_POLARITY_DO_MODE" & Global.Microsoft.VisualBasic.ChrW(9) & "0x93" & Global.Microsoft.VisualBasic.ChrW(9), "GET_LED_STATE_INDICATOR_CTRL" & Global.Microsoft.VisualBasic.ChrW(9) & "0x95" & Global.Microsoft.VisualBasic.ChrW(9), "SET_LED_STATE_INDICATOR_CTRL" & Global.Microsoft.VisualBasic.ChrW(9) & "0x97" & Global.Microsoft.VisualBasic.ChrW(9), "SET_DEVICE_ID_ADDRESS" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x99" & Global.Microsoft.VisualBasic.ChrW(9), "GET_LED_MAX_CURRENT_TEMP" & Global.Microsoft.VisualBasic.ChrW(9) & "0xA1" & Global.Microsoft.VisualBasic.ChrW(9), "GET_MCU_MAX_CURRENT_TEMP" & Global.Microsoft.VisualBasic.ChrW(9) & "0xA3" & Global.Microsoft.VisualBasic.ChrW(9), "CLEAR_MAX_TEMP_RECORD" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xA5", "GET_MAX_INPUT_VOLTAGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xA7", "CLEAR_MAX_INPUT_VOLTAGE" & Global.Microsoft.VisualBasic.ChrW(9) & "0xA9", "GET_SYSTEM_POWER_ON_TIME_MSB" & Global.Microsoft.VisualBasic.ChrW(9) & "0xAB", "GET_SYSTEM_POWER_ON_TIME_LSB" & Global.Microsoft.VisualBasic.ChrW(9) & "0xAD", "GET_LED_POWER_ON_TIME_MSB" & Global.Microsoft.VisualBasic.ChrW(9) & "0xB1", "GET_LED_POWER_ON_TIME_LSB" & Global.Microsoft.VisualBasic.ChrW(9) & "0xB3", "GET_BOOTCOUNT" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xB5", "GET_LED1_VOLTAGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xB7", "GET_LED2_VOLTAGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xB9", "GET_LED3_VOLTAGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xBB", "GET_LED4_VOLTAGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xBD", "GET_AMBINET_LIGHT" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xBF", "GET_LED_OVERHEAT_COUNT" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xC1", "GET_INPUT_VOLTAGE_OUT_OF_RANGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xC3", "GET_LED1_OVP_OUT_OF_RANGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xC5", "GET_LED2_OVP_OUT_OF_RANGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xC7", "GET_LED3_OVP_OUT_OF_RANGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xC9", "GET_LED4_OVP_OUT_OF_RANGE" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xCB", "GET_EEPROM_DATA" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0xCD"})
        Me.ComboBox_cmdlist.Location = New System.Drawing.Point(44, 9)
        Me.ComboBox_cmdlist.Name = "ComboBox_cmdlist"
        Me.ComboBox_cmdlist.Size = New System.Drawing.Size(238, 20)
        Me.ComboBox_cmdlist.TabIndex = 8
        '
        'TextBox_RxData
        '
        Me.TextBox_RxData.Location = New System.Drawing.Point(45, 182)
        Me.TextBox_RxData.Name = "TextBox_RxData"
        Me.TextBox_RxData.Size = New System.Drawing.Size(237, 22)
        Me.TextBox_RxData.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(11, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 12)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Cmd:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(20, 188)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(22, 12)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Rx:"
        '
        'TextBox_chksum
        '
        Me.TextBox_chksum.Location = New System.Drawing.Point(134, 98)
        Me.TextBox_chksum.Name = "TextBox_chksum"
        Me.TextBox_chksum.ReadOnly = True
        Me.TextBox_chksum.Size = New System.Drawing.Size(27, 22)
        Me.TextBox_chksum.TabIndex = 5
        Me.TextBox_chksum.Text = "00"
        '
        'TextBox_data2
        '
        Me.TextBox_data2.Location = New System.Drawing.Point(95, 98)
        Me.TextBox_data2.Name = "TextBox_data2"
        Me.TextBox_data2.Size = New System.Drawing.Size(27, 22)
        Me.TextBox_data2.TabIndex = 4
        Me.TextBox_data2.Text = "00"
        '
        'TextBox_data1
        '
        Me.TextBox_data1.Location = New System.Drawing.Point(54, 98)
        Me.TextBox_data1.Name = "TextBox_data1"
        Me.TextBox_data1.Size = New System.Drawing.Size(27, 22)
        Me.TextBox_data1.TabIndex = 3
        Me.TextBox_data1.Text = "00"
        '
        'TextBox_cmd2
        '
        Me.TextBox_cmd2.Location = New System.Drawing.Point(134, 49)
        Me.TextBox_cmd2.Name = "TextBox_cmd2"
        Me.TextBox_cmd2.Size = New System.Drawing.Size(27, 22)
        Me.TextBox_cmd2.TabIndex = 2
        Me.TextBox_cmd2.Text = "73"
        '
        'TextBox_cmd1
        '
        Me.TextBox_cmd1.Location = New System.Drawing.Point(95, 49)
        Me.TextBox_cmd1.Name = "TextBox_cmd1"
        Me.TextBox_cmd1.Size = New System.Drawing.Size(27, 22)
        Me.TextBox_cmd1.TabIndex = 2
        Me.TextBox_cmd1.Text = "02"
        '
        'TextBox_id
        '
        Me.TextBox_id.Location = New System.Drawing.Point(54, 49)
        Me.TextBox_id.Name = "TextBox_id"
        Me.TextBox_id.Size = New System.Drawing.Size(27, 22)
        Me.TextBox_id.TabIndex = 2
        Me.TextBox_id.Text = "01"
        '
        'TextBox_sync
        '
        Me.TextBox_sync.Location = New System.Drawing.Point(13, 49)
        Me.TextBox_sync.Name = "TextBox_sync"
        Me.TextBox_sync.ReadOnly = True
        Me.TextBox_sync.Size = New System.Drawing.Size(27, 22)
        Me.TextBox_sync.TabIndex = 2
        Me.TextBox_sync.Text = "FF"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(135, 83)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(26, 12)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "chks"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(94, 83)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(30, 12)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "data2"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(52, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 12)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "data1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(130, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 12)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "cmd2"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(93, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 12)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "cmd1"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 12)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Sync"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(60, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 12)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "ID"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(22, 126)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(43, 23)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Send"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label30)
        Me.TabPage6.Controls.Add(Me.Label29)
        Me.TabPage6.Controls.Add(Me.ListBox1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(330, 474)
        Me.TabPage6.TabIndex = 8
        Me.TabPage6.Text = "error code"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(220, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(59, 12)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Bit position"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(65, 37)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(25, 12)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "item"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Items.AddRange(New Object() {"//system or module                                            ", "ErrorCode_WDTTimeout_bm" & Global.Microsoft.VisualBasic.ChrW(9) & "0x00000001", "ErrorCode_RTC_CalibFailCmd_bm" & Global.Microsoft.VisualBasic.ChrW(9) & "0x00000002", "ErrorCode_EEPROM_WrFail_bm" & Global.Microsoft.VisualBasic.ChrW(9) & "0x00000004", "", "//LED functions", "ErrorCode_OVP1_bm" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x00000100", "ErrorCode_OVP2_bm" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x00000200", "ErrorCode_OVP3_bm" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x00000400", "ErrorCode_OVP4_bm" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x00000800", "ErrorCode_LED_OverTemp" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x00001000", "ErrorCode_LED_UnderTemp" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x00002000", "", "//Peripheral                            " & Global.Microsoft.VisualBasic.ChrW(9) & "                  ", "ErrorCode_LowPowerSupply_bm" & Global.Microsoft.VisualBasic.ChrW(9) & "0x00010000", "ErrorCode_TempSensorFail_bm" & Global.Microsoft.VisualBasic.ChrW(9) & "0x00020000", "ErrorCode_MCU_OverTemp" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x00040000", "ErrorCode_MCU_UnderTemp" & Global.Microsoft.VisualBasic.ChrW(9) & "0x00080000", "ErrorCode_RTC_WriteFail" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "0x00100000", "ErrorCode_I2C_EEP_WriteFail" & Global.Microsoft.VisualBasic.ChrW(9) & "0x00200000", "ErrorCode_I2C_EXT_RTC_TestFail " & Global.Microsoft.VisualBasic.ChrW(9) & "0x00400000"})
        Me.ListBox1.Location = New System.Drawing.Point(25, 52)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(279, 256)
        Me.ListBox1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 16)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "(for RD test)"
        '
        'Form_Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 602)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form_Debug"
        Me.Text = "Debug"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.NumericUpDown_linelimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_speedlvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Position, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Target2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_target1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown_DbgID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Position As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_target1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button_PosInq As System.Windows.Forms.Button
    Friend WithEvents Button_Goto1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Target2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button_Goto2 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown_speedlvl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox_TXRX As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox_Rx As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown_linelimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Tx As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_notmatch As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown_DbgID As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_ReadConfig As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_WriteConfig As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_chksum As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_data2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_data1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_cmd2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_cmd1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_id As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_sync As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox_RxData As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_cmdlist As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button_brightness_DEC As System.Windows.Forms.Button
    Friend WithEvents Button_brightness_INC As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button_wide_stop As System.Windows.Forms.Button
    Friend WithEvents Button_Threshold_DEC As System.Windows.Forms.Button
    Friend WithEvents Button_wide_go As System.Windows.Forms.Button
    Friend WithEvents Button_Threshold_INC As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button_tele_stop As System.Windows.Forms.Button
    Friend WithEvents Button_tele_go As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
