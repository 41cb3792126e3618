<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ScanDevice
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_Scan = New System.Windows.Forms.Label()
        Me.ProgressBar_Scan = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'Label_Scan
        '
        Me.Label_Scan.AutoSize = True
        Me.Label_Scan.Location = New System.Drawing.Point(12, 12)
        Me.Label_Scan.Name = "Label_Scan"
        Me.Label_Scan.Size = New System.Drawing.Size(120, 12)
        Me.Label_Scan.Text = "Searching..."
        '
        'ProgressBar_Scan
        '
        Me.ProgressBar_Scan.Location = New System.Drawing.Point(12, 36)
        Me.ProgressBar_Scan.Maximum = 127
        Me.ProgressBar_Scan.Name = "ProgressBar_Scan"
        Me.ProgressBar_Scan.Size = New System.Drawing.Size(296, 20)
        '
        'Form_ScanDevice
        '
        Me.ClientSize = New System.Drawing.Size(320, 68)
        Me.Controls.Add(Me.ProgressBar_Scan)
        Me.Controls.Add(Me.Label_Scan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Form_ScanDevice"
        Me.Text = "Search Device"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Scan As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_Scan As System.Windows.Forms.ProgressBar
End Class
