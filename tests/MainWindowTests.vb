Imports ObvaVex

''' <summary>The main window's jobs, run as a user runs them, against the device stand-in.</summary>
Class MainWindowTests
    Public Shared Sub SelectingAPortOpensItAndAnotherRateReopensIt()
        SelectPort()
        Check(Window().SerialPort1.IsOpen, "port open")
        Same(Device.Port & " 38400,N , 8, 1", Window().ToolStripStatusLabel6.Text, "status strip")
        Window().ComboBox_baudrate.SelectedIndex = 3
        Same(9600, Window().SerialPort1.BaudRate, "reopened rate")
        Same(Device.Port & " 9600,N , 8, 1", Window().ToolStripStatusLabel6.Text, "status strip")
        Window().ComboBox_baudrate.SelectedIndex = 5
    End Sub

    Public Shared Sub SearchFindsTheDeviceByItsModelNameFromBelowOnly()
        Search(1)
        Same("CM48I8-1040 (0x01)", String.Join(",", PortNode().Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text)), "devices found")
        Search(2)
        Same(0, PortNode().Nodes.Count, "devices found from 2")
    End Sub

    Public Shared Sub StartAddressRules()
        Window().Button_SearchDevice.PerformClick()
        Dim s As Form_Search = ObvaVex.My.MyProject.Forms.Form_Search
        s.TextBox_StartAddr.Text = "20"
        s.TextBox_StartAddr.Text = "200"
        Check(Dialogs.Seen.Any(Function(t) t.Contains("between 0 and 127")), "error shown")
        Same(20, Window().StartScanAddress, "address kept")
        s.DataGridView_defaultID.CurrentCell = s.DataGridView_defaultID.Rows(6).Cells(5)
        Invoke(s, "DataGridView_defaultID_CellMouseClick", s.DataGridView_defaultID, New DataGridViewCellMouseEventArgs(5, 6, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Same(42, Window().StartScanAddress, "address picked from the grid")
        s.Close()
    End Sub

    Public Shared Sub SyncStatusShowsWhatTheDeviceHolds()
        SelectDevice()
        Dim w As Form1 = Window()
        Same(Date.Now.ToString("yyyy/MM/dd"), w.TextBox_ClockDate.Text, "clock date")
        Same("42", w.TextBox_AmbientLight.Text, "ambient light")
        Same("18:0:0/6:0:0", w.NumericUpDown_On_H.Value & ":" & w.NumericUpDown_ON_M.Value & ":" & w.NumericUpDown_ON_S.Value & "/" & w.NumericUpDown_OFF_H.Value & ":" & w.NumericUpDown_OFF_M.Value & ":" & w.NumericUpDown_OFF_S.Value, "LED timer")
        Same("5/1/0/OFF", w.ComboBox_config_baudrate.SelectedIndex & "/" & w.ComboBox_LED_indicator.SelectedIndex & "/" & w.ComboBox_LED_CTRL_MODE.SelectedIndex & "/" & w.ComboBox_LED_direct.Text, "configuration")
        Same("20/5/10/30/70/300", w.NumericUpDown_TriggerLvl.Value & "/" & w.NumericUpDown_Hysteresis.Value & "/" & w.NumericUpDown_Oversample.Value & "/" & w.NumericUpDown_thresh1.Value & "/" & w.NumericUpDown_thresh2.Value & "/" & w.NumericUpDown_duration.Value, "light sensor settings")
        Same("60°", w.Label_angle.Text, "lens angle")
    End Sub
End Class
