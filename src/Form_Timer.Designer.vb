<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Timer
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NumericUpDown_ON_SS = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_ON_MM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_ON_HH = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_OFF_SS = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_OFF_MM = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_OFF_HH = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.NumericUpDown_ON_SS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ON_MM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ON_HH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_OFF_SS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_OFF_MM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_OFF_HH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NumericUpDown_ON_SS
        '
        Me.NumericUpDown_ON_SS.Location = New System.Drawing.Point(163, 28)
        Me.NumericUpDown_ON_SS.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown_ON_SS.Name = "NumericUpDown_ON_SS"
        Me.NumericUpDown_ON_SS.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_ON_SS.TabIndex = 15
        '
        'NumericUpDown_ON_MM
        '
        Me.NumericUpDown_ON_MM.Location = New System.Drawing.Point(118, 28)
        Me.NumericUpDown_ON_MM.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown_ON_MM.Name = "NumericUpDown_ON_MM"
        Me.NumericUpDown_ON_MM.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_ON_MM.TabIndex = 16
        '
        'NumericUpDown_ON_HH
        '
        Me.NumericUpDown_ON_HH.Location = New System.Drawing.Point(73, 28)
        Me.NumericUpDown_ON_HH.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.NumericUpDown_ON_HH.Name = "NumericUpDown_ON_HH"
        Me.NumericUpDown_ON_HH.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_ON_HH.TabIndex = 17
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(153, 31)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(8, 12)
        Me.Label43.TabIndex = 13
        Me.Label43.Text = ":"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(108, 32)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(8, 12)
        Me.Label42.TabIndex = 14
        Me.Label42.Text = ":"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 12)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "LED ON:"
        '
        'NumericUpDown_OFF_SS
        '
        Me.NumericUpDown_OFF_SS.Location = New System.Drawing.Point(163, 56)
        Me.NumericUpDown_OFF_SS.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown_OFF_SS.Name = "NumericUpDown_OFF_SS"
        Me.NumericUpDown_OFF_SS.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_OFF_SS.TabIndex = 21
        '
        'NumericUpDown_OFF_MM
        '
        Me.NumericUpDown_OFF_MM.Location = New System.Drawing.Point(118, 56)
        Me.NumericUpDown_OFF_MM.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown_OFF_MM.Name = "NumericUpDown_OFF_MM"
        Me.NumericUpDown_OFF_MM.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_OFF_MM.TabIndex = 22
        '
        'NumericUpDown_OFF_HH
        '
        Me.NumericUpDown_OFF_HH.Location = New System.Drawing.Point(73, 56)
        Me.NumericUpDown_OFF_HH.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.NumericUpDown_OFF_HH.Name = "NumericUpDown_OFF_HH"
        Me.NumericUpDown_OFF_HH.Size = New System.Drawing.Size(36, 22)
        Me.NumericUpDown_OFF_HH.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(153, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(8, 12)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = ":"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(108, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(8, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = ":"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "LED OFF:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(118, 96)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 30)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Apply change"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(254, 144)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.NumericUpDown_OFF_SS)
        Me.Controls.Add(Me.NumericUpDown_OFF_MM)
        Me.Controls.Add(Me.NumericUpDown_OFF_HH)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NumericUpDown_ON_SS)
        Me.Controls.Add(Me.NumericUpDown_ON_MM)
        Me.Controls.Add(Me.NumericUpDown_ON_HH)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label2)
        Me.Name = "Form7"
        Me.Text = "Timer: LED ON/OFF"
        CType(Me.NumericUpDown_ON_SS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ON_MM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ON_HH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_OFF_SS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_OFF_MM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_OFF_HH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericUpDown_ON_SS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_ON_MM As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_ON_HH As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_OFF_SS As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_OFF_MM As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_OFF_HH As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
