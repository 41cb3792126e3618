<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Upgrade
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnFwUpdate = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TextBox_filepath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CloseCom = New System.Windows.Forms.Button()
        Me.cmbCOM = New System.Windows.Forms.ComboBox()
        Me.OpenCom = New System.Windows.Forms.Button()
        Me.ComboBox_config_baudrate = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.NumericUpDown_DeviceID = New System.Windows.Forms.NumericUpDown()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TextBox_debug = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_cur_fw_version = New System.Windows.Forms.TextBox()
        Me.TextBox_new_fw_version = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox_log = New System.Windows.Forms.TextBox()
        Me.ComboBox_ID = New System.Windows.Forms.ComboBox()
        CType(Me.NumericUpDown_DeviceID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 221)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(322, 20)
        Me.ProgressBar1.TabIndex = 0
        '
        'btnFwUpdate
        '
        Me.btnFwUpdate.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFwUpdate.Location = New System.Drawing.Point(254, 157)
        Me.btnFwUpdate.Name = "btnFwUpdate"
        Me.btnFwUpdate.Size = New System.Drawing.Size(87, 29)
        Me.btnFwUpdate.TabIndex = 103
        Me.btnFwUpdate.Text = "FW Update"
        Me.ToolTip1.SetToolTip(Me.btnFwUpdate, "start f/w upgrade")
        Me.btnFwUpdate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 203)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 14)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "Status:"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(242, 189)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 22)
        Me.Button1.TabIndex = 105
        Me.Button1.Text = "Send 'A'"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(175, 189)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(61, 22)
        Me.Button2.TabIndex = 106
        Me.Button2.Text = "Enter DN"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(254, 96)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(87, 29)
        Me.Button3.TabIndex = 107
        Me.Button3.Text = "Load"
        Me.ToolTip1.SetToolTip(Me.Button3, "select f/w bin file")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TextBox_filepath
        '
        Me.TextBox_filepath.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_filepath.Location = New System.Drawing.Point(12, 100)
        Me.TextBox_filepath.Name = "TextBox_filepath"
        Me.TextBox_filepath.ReadOnly = True
        Me.TextBox_filepath.Size = New System.Drawing.Size(236, 22)
        Me.TextBox_filepath.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 14)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "f/w bin file:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 14)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "com port:"
        '
        'CloseCom
        '
        Me.CloseCom.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseCom.Location = New System.Drawing.Point(211, 55)
        Me.CloseCom.Name = "CloseCom"
        Me.CloseCom.Size = New System.Drawing.Size(87, 29)
        Me.CloseCom.TabIndex = 114
        Me.CloseCom.Text = "Close COM"
        Me.ToolTip1.SetToolTip(Me.CloseCom, "close com port")
        Me.CloseCom.UseVisualStyleBackColor = True
        '
        'cmbCOM
        '
        Me.cmbCOM.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOM.FormattingEnabled = True
        Me.cmbCOM.Location = New System.Drawing.Point(12, 23)
        Me.cmbCOM.Name = "cmbCOM"
        Me.cmbCOM.Size = New System.Drawing.Size(86, 22)
        Me.cmbCOM.TabIndex = 113
        '
        'OpenCom
        '
        Me.OpenCom.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenCom.Location = New System.Drawing.Point(111, 55)
        Me.OpenCom.Name = "OpenCom"
        Me.OpenCom.Size = New System.Drawing.Size(87, 29)
        Me.OpenCom.TabIndex = 112
        Me.OpenCom.Text = "OPEN COM"
        Me.ToolTip1.SetToolTip(Me.OpenCom, "open com port and connect to target device")
        Me.OpenCom.UseVisualStyleBackColor = True
        '
        'ComboBox_config_baudrate
        '
        Me.ComboBox_config_baudrate.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_config_baudrate.FormattingEnabled = True
        Me.ComboBox_config_baudrate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.ComboBox_config_baudrate.Location = New System.Drawing.Point(111, 24)
        Me.ComboBox_config_baudrate.Name = "ComboBox_config_baudrate"
        Me.ComboBox_config_baudrate.Size = New System.Drawing.Size(75, 22)
        Me.ComboBox_config_baudrate.TabIndex = 117
        Me.ComboBox_config_baudrate.Text = "115200"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(112, 9)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 14)
        Me.Label48.TabIndex = 116
        Me.Label48.Text = "Baudrate:"
        '
        'NumericUpDown_DeviceID
        '
        Me.NumericUpDown_DeviceID.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_DeviceID.Location = New System.Drawing.Point(211, 24)
        Me.NumericUpDown_DeviceID.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.NumericUpDown_DeviceID.Name = "NumericUpDown_DeviceID"
        Me.NumericUpDown_DeviceID.Size = New System.Drawing.Size(75, 22)
        Me.NumericUpDown_DeviceID.TabIndex = 119
        Me.NumericUpDown_DeviceID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DeviceID.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(13, 46)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(61, 14)
        Me.Label47.TabIndex = 118
        Me.Label47.Text = "Device ID:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Status})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 245)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(357, 22)
        Me.StatusStrip1.TabIndex = 120
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel_Status
        '
        Me.ToolStripStatusLabel_Status.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel_Status.Name = "ToolStripStatusLabel_Status"
        Me.ToolStripStatusLabel_Status.Size = New System.Drawing.Size(41, 17)
        Me.ToolStripStatusLabel_Status.Text = "Status"
        '
        'TextBox_debug
        '
        Me.TextBox_debug.Location = New System.Drawing.Point(383, 23)
        Me.TextBox_debug.Name = "TextBox_debug"
        Me.TextBox_debug.Size = New System.Drawing.Size(47, 22)
        Me.TextBox_debug.TabIndex = 121
        Me.TextBox_debug.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 31)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "current f/w version/ checksum:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 39)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "new f/w version/ checksum:"
        '
        'TextBox_cur_fw_version
        '
        Me.TextBox_cur_fw_version.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_cur_fw_version.Location = New System.Drawing.Point(128, 128)
        Me.TextBox_cur_fw_version.Name = "TextBox_cur_fw_version"
        Me.TextBox_cur_fw_version.ReadOnly = True
        Me.TextBox_cur_fw_version.Size = New System.Drawing.Size(120, 22)
        Me.TextBox_cur_fw_version.TabIndex = 123
        '
        'TextBox_new_fw_version
        '
        Me.TextBox_new_fw_version.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_new_fw_version.Location = New System.Drawing.Point(128, 161)
        Me.TextBox_new_fw_version.Name = "TextBox_new_fw_version"
        Me.TextBox_new_fw_version.ReadOnly = True
        Me.TextBox_new_fw_version.Size = New System.Drawing.Size(120, 22)
        Me.TextBox_new_fw_version.TabIndex = 123
        '
        'TextBox_log
        '
        Me.TextBox_log.Location = New System.Drawing.Point(383, 53)
        Me.TextBox_log.Multiline = True
        Me.TextBox_log.Name = "TextBox_log"
        Me.TextBox_log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_log.Size = New System.Drawing.Size(224, 188)
        Me.TextBox_log.TabIndex = 124
        '
        'ComboBox_ID
        '
        Me.ComboBox_ID.FormattingEnabled = True
        Me.ComboBox_ID.Items.AddRange(New Object() {"1   (0x01)", "2   (0x02)", "3   (0x03)", "4   (0x04)", "5   (0x05)", "6   (0x06)", "7   (0x07)", "8   (0x08)", "9   (0x09)", "10   (0x0A)", "11   (0x0B)", "12   (0x0C)", "13   (0x0D)", "14   (0x0E)", "15   (0x0F)", "16   (0x10)", "17   (0x11)", "18   (0x12)", "19   (0x13)", "20   (0x14)", "21   (0x15)", "22   (0x16)", "23   (0x17)", "24   (0x18)", "25   (0x19)", "26   (0x1A)", "27   (0x1B)", "28   (0x1C)", "29   (0x1D)", "30   (0x1E)", "31   (0x1F)", "32   (0x20)", "33   (0x21)", "34   (0x22)", "35   (0x23)", "36   (0x24)", "37   (0x25)", "38   (0x26)", "39   (0x27)", "40   (0x28)", "41   (0x29)", "42   (0x2A)", "43   (0x2B)", "44   (0x2C)", "45   (0x2D)", "46   (0x2E)", "47   (0x2F)", "48   (0x30)", "49   (0x31)", "50   (0x32)", "51   (0x33)", "52   (0x34)", "53   (0x35)", "54   (0x36)", "55   (0x37)", "56   (0x38)", "57   (0x39)", "58   (0x3A)", "59   (0x3B)", "60   (0x3C)", "61   (0x3D)", "62   (0x3E)", "63   (0x3F)", "64   (0x40)", "65   (0x41)", "66   (0x42)", "67   (0x43)", "68   (0x44)", "69   (0x45)", "70   (0x46)", "71   (0x47)", "72   (0x48)", "73   (0x49)", "74   (0x4A)", "75   (0x4B)", "76   (0x4C)", "77   (0x4D)", "78   (0x4E)", "79   (0x4F)", "80   (0x50)", "81   (0x51)", "82   (0x52)", "83   (0x53)", "84   (0x54)", "85   (0x55)", "86   (0x56)", "87   (0x57)", "88   (0x58)", "89   (0x59)", "90   (0x5A)", "91   (0x5B)", "92   (0x5C)", "93   (0x5D)", "94   (0x5E)", "95   (0x5F)", "96   (0x60)", "97   (0x61)", "98   (0x62)", "99   (0x63)", "100   (0x64)", "101   (0x65)", "102   (0x66)", "103   (0x67)", "104   (0x68)", "105   (0x69)", "106   (0x6A)", "107   (0x6B)", "108   (0x6C)", "109   (0x6D)", "110   (0x6E)", "111   (0x6F)", "112   (0x70)", "113   (0x71)", "114   (0x72)", "115   (0x73)", "116   (0x74)", "117   (0x75)", "118   (0x76)", "119   (0x77)", "120   (0x78)", "121   (0x79)", "122   (0x7A)", "123   (0x7B)", "124   (0x7C)", "125   (0x7D)", "126   (0x7E)", "127   (0x7F)"})
        Me.ComboBox_ID.Location = New System.Drawing.Point(12, 62)
        Me.ComboBox_ID.Name = "ComboBox_ID"
        Me.ComboBox_ID.Size = New System.Drawing.Size(86, 20)
        Me.ComboBox_ID.TabIndex = 125
        '
        'Form_Upgrade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 267)
        Me.Controls.Add(Me.ComboBox_ID)
        Me.Controls.Add(Me.TextBox_log)
        Me.Controls.Add(Me.TextBox_new_fw_version)
        Me.Controls.Add(Me.TextBox_cur_fw_version)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox_debug)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.NumericUpDown_DeviceID)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.ComboBox_config_baudrate)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CloseCom)
        Me.Controls.Add(Me.cmbCOM)
        Me.Controls.Add(Me.OpenCom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_filepath)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFwUpdate)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Name = "Form_Upgrade"
        Me.Text = "Firmware Upgrade"
        CType(Me.NumericUpDown_DeviceID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnFwUpdate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TextBox_filepath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CloseCom As System.Windows.Forms.Button
    Friend WithEvents cmbCOM As System.Windows.Forms.ComboBox
    Friend WithEvents OpenCom As System.Windows.Forms.Button
    Friend WithEvents ComboBox_config_baudrate As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_DeviceID As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_Status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBox_debug As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_cur_fw_version As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_new_fw_version As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox_log As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_ID As System.Windows.Forms.ComboBox
End Class
