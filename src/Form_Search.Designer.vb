<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Search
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
        Me.TextBox_StartAddr = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button_StartSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridView_defaultID = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Model = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Default = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView_defaultID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox_StartAddr
        '
        Me.TextBox_StartAddr.Location = New System.Drawing.Point(15, 59)
        Me.TextBox_StartAddr.Name = "TextBox_StartAddr"
        Me.TextBox_StartAddr.Size = New System.Drawing.Size(300, 22)
        Me.TextBox_StartAddr.TabIndex = 7
        Me.TextBox_StartAddr.Text = "0"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(346, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, 27)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button_StartSearch
        '
        Me.Button_StartSearch.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_StartSearch.Location = New System.Drawing.Point(346, 22)
        Me.Button_StartSearch.Name = "Button_StartSearch"
        Me.Button_StartSearch.Size = New System.Drawing.Size(66, 27)
        Me.Button_StartSearch.TabIndex = 5
        Me.Button_StartSearch.Text = "OK"
        Me.Button_StartSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Enter start address between 1 to 127 decimal"
        '
        'DataGridView_defaultID
        '
        Me.DataGridView_defaultID.AllowUserToAddRows = False
        Me.DataGridView_defaultID.AllowUserToDeleteRows = False
        Me.DataGridView_defaultID.AllowUserToResizeRows = False
        Me.DataGridView_defaultID.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridView_defaultID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView_defaultID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._Type, Me.Model, Me._Default, Me._Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.DataGridView_defaultID.Location = New System.Drawing.Point(12, 121)
        Me.DataGridView_defaultID.Name = "DataGridView_defaultID"
        Me.DataGridView_defaultID.ReadOnly = True
        Me.DataGridView_defaultID.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView_defaultID.RowTemplate.Height = 24
        Me.DataGridView_defaultID.Size = New System.Drawing.Size(451, 386)
        Me.DataGridView_defaultID.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 19)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Default device ID of models:"
        '
        '_Type
        '
        Me._Type.HeaderText = "Type"
        Me._Type.Name = "_Type"
        Me._Type.ReadOnly = True
        Me._Type.Width = 55
        '
        'Model
        '
        Me.Model.HeaderText = "Model"
        Me.Model.MinimumWidth = 80
        Me.Model.Name = "Model"
        Me.Model.ReadOnly = True
        Me.Model.Width = 90
        '
        '_Default
        '
        Me._Default.HeaderText = "Default ID"
        Me._Default.MinimumWidth = 2
        Me._Default.Name = "_Default"
        Me._Default.ReadOnly = True
        Me._Default.Width = 50
        '
        '_Column4
        '
        Me._Column4.HeaderText = ""
        Me._Column4.Name = "_Column4"
        Me._Column4.ReadOnly = True
        Me._Column4.Width = 10
        '
        'Column5
        '
        Me.Column5.HeaderText = "Type"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 60
        '
        'Column6
        '
        Me.Column6.HeaderText = "Model"
        Me.Column6.MinimumWidth = 8
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 90
        '
        'Column7
        '
        Me.Column7.HeaderText = "Default ID"
        Me.Column7.MinimumWidth = 2
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 50
        '
        'Form_Search
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 531)
        Me.Controls.Add(Me.DataGridView_defaultID)
        Me.Controls.Add(Me.TextBox_StartAddr)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button_StartSearch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form_Search"
        Me.Text = "Search device"
        CType(Me.DataGridView_defaultID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_StartAddr As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button_StartSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView_defaultID As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents _Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Model As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Default As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
