<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_BaudScan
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_BaudScan))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_StopBaudScan = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RichTextBox_TXRX = New System.Windows.Forms.RichTextBox()
        Me.Button_ok = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Baud rate scan result:"
        '
        'Button_StopBaudScan
        '
        Me.Button_StopBaudScan.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_StopBaudScan.Location = New System.Drawing.Point(176, 208)
        Me.Button_StopBaudScan.Name = "Button_StopBaudScan"
        Me.Button_StopBaudScan.Size = New System.Drawing.Size(80, 30)
        Me.Button_StopBaudScan.TabIndex = 1
        Me.Button_StopBaudScan.Text = "Scan again"
        Me.Button_StopBaudScan.UseVisualStyleBackColor = True
        Me.Button_StopBaudScan.Visible = False
        '
        'Timer1
        '
        '
        'RichTextBox_TXRX
        '
        Me.RichTextBox_TXRX.Location = New System.Drawing.Point(15, 26)
        Me.RichTextBox_TXRX.Name = "RichTextBox_TXRX"
        Me.RichTextBox_TXRX.ReadOnly = True
        Me.RichTextBox_TXRX.Size = New System.Drawing.Size(305, 176)
        Me.RichTextBox_TXRX.TabIndex = 107
        Me.RichTextBox_TXRX.Text = ""
        '
        'Button_ok
        '
        Me.Button_ok.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ok.Location = New System.Drawing.Point(81, 208)
        Me.Button_ok.Name = "Button_ok"
        Me.Button_ok.Size = New System.Drawing.Size(80, 30)
        Me.Button_ok.TabIndex = 108
        Me.Button_ok.Text = "OK"
        Me.Button_ok.UseVisualStyleBackColor = True
        Me.Button_ok.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Checkmark-48.png")
        '
        'Form_BaudScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 244)
        Me.Controls.Add(Me.Button_ok)
        Me.Controls.Add(Me.RichTextBox_TXRX)
        Me.Controls.Add(Me.Button_StopBaudScan)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form_BaudScan"
        Me.Text = "Form_BaudScan"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button_StopBaudScan As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RichTextBox_TXRX As System.Windows.Forms.RichTextBox
    Friend WithEvents Button_ok As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
