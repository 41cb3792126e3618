<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_RTC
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
    '請勿使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.RadioButton_sync = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_keep = New System.Windows.Forms.RadioButton()
        Me.RadioButton_manual = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_SS = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_MM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_HH = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox_Date = New System.Windows.Forms.TextBox()
        Me.TextBox_Time = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown_SS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_MM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_HH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(76, 115)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(129, 22)
        Me.DateTimePicker1.TabIndex = 0
        Me.DateTimePicker1.Visible = False
        '
        'Button_Save
        '
        Me.Button_Save.Location = New System.Drawing.Point(220, 180)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Size = New System.Drawing.Size(80, 30)
        Me.Button_Save.TabIndex = 2
        Me.Button_Save.Text = "Save"
        Me.Button_Save.UseVisualStyleBackColor = True
        '
        'RadioButton_sync
        '
        Me.RadioButton_sync.AutoSize = True
        Me.RadioButton_sync.Location = New System.Drawing.Point(23, 43)
        Me.RadioButton_sync.Name = "RadioButton_sync"
        Me.RadioButton_sync.Size = New System.Drawing.Size(174, 16)
        Me.RadioButton_sync.TabIndex = 3
        Me.RadioButton_sync.TabStop = True
        Me.RadioButton_sync.Text = "Synchronize with computer time"
        Me.RadioButton_sync.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton_keep)
        Me.GroupBox1.Controls.Add(Me.RadioButton_manual)
        Me.GroupBox1.Controls.Add(Me.RadioButton_sync)
        Me.GroupBox1.Location = New System.Drawing.Point(30, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 90)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Setting type:"
        '
        'RadioButton_keep
        '
        Me.RadioButton_keep.AutoSize = True
        Me.RadioButton_keep.Location = New System.Drawing.Point(23, 21)
        Me.RadioButton_keep.Name = "RadioButton_keep"
        Me.RadioButton_keep.Size = New System.Drawing.Size(148, 16)
        Me.RadioButton_keep.TabIndex = 5
        Me.RadioButton_keep.TabStop = True
        Me.RadioButton_keep.Text = "Keep current date and time"
        Me.RadioButton_keep.UseVisualStyleBackColor = True
        '
        'RadioButton_manual
        '
        Me.RadioButton_manual.AutoSize = True
        Me.RadioButton_manual.Location = New System.Drawing.Point(23, 65)
        Me.RadioButton_manual.Name = "RadioButton_manual"
        Me.RadioButton_manual.Size = New System.Drawing.Size(58, 16)
        Me.RadioButton_manual.TabIndex = 4
        Me.RadioButton_manual.TabStop = True
        Me.RadioButton_manual.Text = "Manual"
        Me.RadioButton_manual.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Date:"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Time:"
        Me.Label2.Visible = False
        '
        'NumericUpDown_SS
        '
        Me.NumericUpDown_SS.Location = New System.Drawing.Point(166, 158)
        Me.NumericUpDown_SS.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_SS.Name = "NumericUpDown_SS"
        Me.NumericUpDown_SS.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_SS.TabIndex = 9
        Me.NumericUpDown_SS.Visible = False
        '
        'NumericUpDown_MM
        '
        Me.NumericUpDown_MM.Location = New System.Drawing.Point(121, 158)
        Me.NumericUpDown_MM.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_MM.Name = "NumericUpDown_MM"
        Me.NumericUpDown_MM.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_MM.TabIndex = 10
        Me.NumericUpDown_MM.Visible = False
        '
        'NumericUpDown_HH
        '
        Me.NumericUpDown_HH.Location = New System.Drawing.Point(76, 158)
        Me.NumericUpDown_HH.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.NumericUpDown_HH.Name = "NumericUpDown_HH"
        Me.NumericUpDown_HH.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_HH.TabIndex = 11
        Me.NumericUpDown_HH.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(156, 161)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(8, 12)
        Me.Label43.TabIndex = 7
        Me.Label43.Text = ":"
        Me.Label43.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(111, 162)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(8, 12)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = ":"
        Me.Label42.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(220, 150)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 30)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Show data"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'TextBox_Date
        '
        Me.TextBox_Date.Location = New System.Drawing.Point(88, 137)
        Me.TextBox_Date.Name = "TextBox_Date"
        Me.TextBox_Date.Size = New System.Drawing.Size(126, 22)
        Me.TextBox_Date.TabIndex = 13
        Me.TextBox_Date.Visible = False
        '
        'TextBox_Time
        '
        Me.TextBox_Time.Location = New System.Drawing.Point(89, 186)
        Me.TextBox_Time.Name = "TextBox_Time"
        Me.TextBox_Time.Size = New System.Drawing.Size(125, 22)
        Me.TextBox_Time.TabIndex = 14
        Me.TextBox_Time.Visible = False
        '
        'Form_RTC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 217)
        Me.Controls.Add(Me.TextBox_Time)
        Me.Controls.Add(Me.TextBox_Date)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.NumericUpDown_SS)
        Me.Controls.Add(Me.NumericUpDown_MM)
        Me.Controls.Add(Me.NumericUpDown_HH)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button_Save)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Name = "Form_RTC"
        Me.Text = "Clock Time"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown_SS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_MM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_HH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button_Save As System.Windows.Forms.Button
    Friend WithEvents RadioButton_sync As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_manual As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_keep As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_SS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_MM As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_HH As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox_Date As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Time As System.Windows.Forms.TextBox
End Class
