Imports ObvaVex

''' <summary>The main window's jobs, run as a user runs them, against the device stand-in.</summary>
Class MainWindowTests
    ''' <summary>
    ''' Selecting the port's tree node opens it at the rate chosen in the main window. The status
    ''' strip shows the port, the rate and the fixed "N , 8, 1" settings.
    ''' </summary>
    Public Shared Sub SelectingAPortOpensItAndAnotherRateReopensIt()
        SelectPort()
        Check(Window().SerialPort1.IsOpen, "port open")
        Same(Device.Port & " 38400,N , 8, 1", Window().ToolStripStatusLabel6.Text, "status strip")
        ' Changing the rate selection while the port is open reopens it, and index 3 gives 9600.
        ' Index 5 is then restored for later tests.
        Window().ComboBox_baudrate.SelectedIndex = 3
        Same(9600, Window().SerialPort1.BaudRate, "reopened rate")
        Same(Device.Port & " 9600,N , 8, 1", Window().ToolStripStatusLabel6.Text, "status strip")
        Window().ComboBox_baudrate.SelectedIndex = 5
    End Sub

    Public Shared Sub SearchFindsTheDeviceByItsModelNameFromBelowOnly()
        Search(1)
        ' Search lists each device found as its model name followed by its ID in hex.
        Same("CM48I8-1040 (0x01)", String.Join(",", PortNode().Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text)), "devices found")
        Search(2)
        ' The device has ID 1, and a search starting at 2 finds nothing, so the search does not go
        ' below its start address.
        Same(0, PortNode().Nodes.Count, "devices found from 2")
    End Sub

    Public Shared Sub StartAddressRules()
        Window().Button_SearchDevice.PerformClick()
        Dim s As Form_Search = ObvaVex.My.MyProject.Forms.Form_Search
        s.TextBox_StartAddr.Text = "20"
        ' 200 is out of range: an error box appears and StartScanAddress keeps the 20 accepted
        ' just before.
        s.TextBox_StartAddr.Text = "200"
        Check(Dialogs.Seen.Any(Function(t) t.Contains("between 0 and 127")), "error shown")
        Same(20, Window().StartScanAddress, "address kept")
        ' Setting CurrentCell does not raise the mouse-click handler, so the handler is invoked by
        ' reflection for the same column 5 and row 6. That cell yields start address 42.
        s.DataGridView_defaultID.CurrentCell = s.DataGridView_defaultID.Rows(6).Cells(5)
        Invoke(s, "DataGridView_defaultID_CellMouseClick", s.DataGridView_defaultID, New DataGridViewCellMouseEventArgs(5, 6, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Same(42, Window().StartScanAddress, "address picked from the grid")
        s.Close()
    End Sub

    Public Shared Sub SyncStatusShowsWhatTheDeviceHolds()
        ' After Device.Start the device holds its defaults, and SelectDevice syncs them into the
        ' window. The expected values here are those defaults, with the timer shown as unpadded
        ' numbers.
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

''' <summary>
''' Each test finds the device at ID 1 first. Some also open tool settings, which makes the Pelco-D
''' box reachable.
''' </summary>
Class MainWindowReadTests
    Public Shared Sub PelcoDSyncShowsWhatTheDeviceHolds()
        SelectDevice()
        Dim w As Form1 = Window()
        OpenToolSettings()
        ' These fields are zeroed or cleared first, so each expected value must come from the
        ' Pelco-D sync.
        w.NumericUpDown_On_H.Value = 0 : w.NumericUpDown_OFF_H.Value = 0 : w.TextBox_AmbientLight.Text = "" : w.TextBox_ClockDate.Text = ""
        SyncOverPelcoD(w.Button_sync_status)
        Same(Date.Now.ToString("yyyy/MM/dd"), w.TextBox_ClockDate.Text, "clock date")
        Same("42", w.TextBox_AmbientLight.Text, "ambient light")
        Same("18/6", w.NumericUpDown_On_H.Value & "/" & w.NumericUpDown_OFF_H.Value, "LED timer hours")
        Same("OFF/1/0/0/0", w.ComboBox_LED_direct.Text & "/" & w.ComboBox_LED_indicator.SelectedIndex & "/" & w.ComboBox_LED_CTRL_MODE.SelectedIndex & "/" & w.ComboBox_FadeInOut.SelectedIndex & "/" & w.ComboBox_DO_Mode.SelectedIndex, "LED settings")
    End Sub

    Public Shared Sub FactoryCodeSyncShowsAndUploadWrites()
        SelectDevice()
        Dim w As Form1 = Window()
        OpenToolSettings()
        ' Tab 1 holds the factory code. Its values are already shown, before any sync is clicked.
        w.TabControl2.SelectedIndex = 1
        Same("0140/5A3C|1234567890ABC|10088100|200/100|10,60,10,60|2018/01/10|09:30:00", String.Join("|", w.TextBox_Fac_FwVer.Text, w.TextBox_Fac_SN.Text, w.TextBox_Fac_Model.Text, w.TextBox_Fac_MaxCurrent.Text & "/" & w.TextBox_Fac_DefCurrent.Text, String.Join(",", w.TextBox_Fac_Lens1_StartAngle.Text, w.TextBox_Fac_Lens1Angle.Text, w.TextBox_Fac_Lens2_StartAngle.Text, w.TextBox_Fac_Lens2Angle.Text), w.TextBox_Fac_Date.Text, w.TextBox_Fac_Time.Text), "factory code")
        w.TextBox_Fac_SN.Text = ""
        ' The serial number is cleared so that the Pelco-D factory-code sync has to fill it again.
        SyncOverPelcoD(w.Button_sync_factorycode)
        Same("1234567890ABC", w.TextBox_Fac_SN.Text, "serial number over Pelco-D")
        w.TextBox_Fac_SN.Text = "FEDCBA9876543" : w.TextBox_Fac_Model.Text = "20088200" : w.TextBox_Fac_DefCurrent.Text = "10"
        w.TextBox_Fac_Lens1Angle.Text = "45" : w.TextBox_Fac_Date.Text = "2024/12/31" : w.TextBox_Fac_Time.Text = "23:58:07"
        ' Upload writes the edited fields. Max current was not edited and reads back as its
        ' default 200.
        w.Button_fac_upload.PerformClick()
        w.TextBox_Fac_SN.Text = "" : w.TextBox_Fac_Date.Text = ""
        ' The serial number and date are cleared so the plain sync must bring back the uploaded
        ' values.
        w.Button_sync_factorycode.PerformClick()
        Same("FEDCBA9876543|20088200|200/10|45|2024/12/31|23:58:07", String.Join("|", w.TextBox_Fac_SN.Text, w.TextBox_Fac_Model.Text, w.TextBox_Fac_MaxCurrent.Text & "/" & w.TextBox_Fac_DefCurrent.Text, w.TextBox_Fac_Lens1Angle.Text, w.TextBox_Fac_Date.Text, w.TextBox_Fac_Time.Text), "written factory code")
        w.TabControl2.SelectedIndex = 0
        ' Restarting the device restores its factory code for later tests.
        Device.Start()
    End Sub

    Public Shared Sub DiagnosticSyncShowsTheDiagnosticValues()
        SelectDevice()
        Dim w As Form1 = Window()
        ' Tab 2 shows the diagnostic values as soon as it is selected, with no sync click.
        w.TabControl2.SelectedIndex = 2
        Same("Max: 45°C, Cur: 38°C, Overheat count: 2|Max: 41°C, Cur: 35°C, Overheat count: 0", w.TextBox_LED_Temp.Text & "|" & w.TextBox_MCU_Temp.Text, "temperatures")
        Same("12.5V/12V/11.5V/12.1V/3", String.Join("/", w.TextBox_DC_Max.Text, w.TextBox_DC_Avg.Text, w.TextBox_DC_Min.Text, w.TextBox_DC_Cur.Text, w.TextBox_DC_count.Text), "DC input")
        Same("3600/1800/7/00000100", String.Join("/", w.TextBox_System_PowerOnTime.Text, w.TextBox_LEDonTime.Text, w.TextBox_bootcount.Text, w.TextBox_error_code.Text), "counters")
        Same("IR1: 3200mV, over range count: 1|IR4: 3230mV, over range count: 4", w.TextBox_IR1.Text & "|" & w.TextBox_IR4.Text, "LED voltages")
        OpenToolSettings()
        SyncOverPelcoD(w.Button_sync_diagnostic)
        ' Only the text before the first comma, the voltage, is compared. The Pelco-D sync also
        ' fills IR2 and IR3.
        Same("IR1: 3200mV|IR2: 3210mV|IR3: 3220mV|IR4: 3230mV", String.Join("|", {w.TextBox_IR1, w.TextBox_IR2, w.TextBox_IR3, w.TextBox_IR4}.Select(Function(t) t.Text.Split(","c)(0))), "LED voltages over Pelco-D")
        w.TabControl2.SelectedIndex = 0
    End Sub
End Class

Class MainWindowSettingsTests
    Public Shared Sub ApplyWritesTheConfigurationAndTheProgramFollowsANewIdAndRate()
        SelectDevice()
        Dim w As Form1 = Window()
        w.ComboBox_LED_indicator.SelectedIndex = 0
        w.ComboBox_DO_Mode.SelectedIndex = 1
        w.TrackBar_LightLvl.Value = 60
        ' Setting a TrackBar's Value in code does not raise Scroll, so its handler is invoked by
        ' reflection to take the new level.
        Invoke(w, "TrackBar_LightLvl_Scroll", w.TrackBar_LightLvl, EventArgs.Empty)
        w.Button_Apply.PerformClick()
        ' Apply ends with a configuration read, which the debug window keeps as hex. Its first two
        ' digits are the device ID, as the 05 check below shows.
        Same("01B00016", ObvaVex.My.MyProject.Forms.Form_Debug.TextBox_ReadConfig.Text, "configuration read back")
        Same("0/1", w.ComboBox_LED_indicator.SelectedIndex & "/" & w.ComboBox_DO_Mode.SelectedIndex, "shown after the apply")

        w.NumericUpDown_DeviceID.Value = 5
        w.Button_Apply.PerformClick()
        Check(Dialogs.Seen.Any(Function(t) t.StartsWith("Device ID has been changed")), "ID change told")
        Same("05", ObvaVex.My.MyProject.Forms.Form_Debug.TextBox_ReadConfig.Text.Substring(0, 2), "device answers at its new ID")
        ' The search starts at 1 and goes upward, so it reaches the device at its new ID 5.
        Search(1)
        Same("CM48I8-1040 (0x05)", PortNode().Nodes(0).Text, "found at its new ID")

        SelectDevice(5)
        ' After the device's rate changes, the program stays at its old rate and finds nothing.
        ' Switching the program to index 3 finds the device, and the sync shows the device rate as
        ' index 3.
        w.ComboBox_config_baudrate.SelectedIndex = 3
        w.Button_Apply.PerformClick()
        Check(Dialogs.Seen.Any(Function(t) t.StartsWith("Baudrate has been changed")), "rate change told")
        Search(5)
        Same(0, PortNode().Nodes.Count, "no answer at the old rate")
        w.ComboBox_baudrate.SelectedIndex = 3
        SelectDevice(5)
        Same(3, w.ComboBox_config_baudrate.SelectedIndex, "found and synced at the new rate")
        w.ComboBox_baudrate.SelectedIndex = 5
        Device.Start()
    End Sub

    Public Shared Sub SettingsApplyOnChange()
        SelectDevice()
        Dim w As Form1 = Window()
        OpenToolSettings()
        ' With apply-by-click checked, each change is written as it is made, with no Apply click.
        ' The Finally unchecks it so edits elsewhere do not write.
        w.CheckBox_applybyClick.Checked = True
        Try
            w.ComboBox_LED_direct.SelectedIndex = 1
            w.NumericUpDown_TriggerLvl.Value = 50
            w.NumericUpDown_Hysteresis.Value = 7
            w.NumericUpDown_Oversample.Value = 12
            w.NumericUpDown_thresh1.Value = 33
            w.NumericUpDown_thresh2.Value = 66
            w.ComboBox_DI_Active.SelectedIndex = 1
            w.ComboBox_DO_active.SelectedIndex = 1
            w.ComboBox_FadeInOut.SelectedIndex = 2
            w.ComboBox_LED_indicator.SelectedIndex = 0
            w.ComboBox_LED_CTRL_MODE.SelectedIndex = 2
            w.ComboBox_DO_Mode.SelectedIndex = 2
            w.ComboBox_speed.SelectedIndex = 2
            w.TrackBar_LightLvl.Value = 80
            Invoke(w, "TrackBar_LightLvl_Scroll", w.TrackBar_LightLvl, EventArgs.Empty)
        Finally
            w.CheckBox_applybyClick.Checked = False
        End Try
        SyncOverPelcoD(w.Button_sync_status)
        ' ON is the text of LED direction index 1. Every value is read back over Pelco-D, so each
        ' must have reached the device.
        Same("ON/50/7/12/33/66/80", String.Join("/", w.ComboBox_LED_direct.Text, w.NumericUpDown_TriggerLvl.Value, w.NumericUpDown_Hysteresis.Value, w.NumericUpDown_Oversample.Value, w.NumericUpDown_thresh1.Value, w.NumericUpDown_thresh2.Value, w.TrackBar_LightLvl.Value), "levels")
        Same("1/1/2/0/2/2/2", String.Join("/", w.ComboBox_DI_Active.SelectedIndex, w.ComboBox_DO_active.SelectedIndex, w.ComboBox_FadeInOut.SelectedIndex, w.ComboBox_LED_indicator.SelectedIndex, w.ComboBox_LED_CTRL_MODE.SelectedIndex, w.ComboBox_DO_Mode.SelectedIndex, w.ComboBox_speed.SelectedIndex), "modes")
        Device.Start()
    End Sub

    Public Shared Sub ApplyDutyWritesTheDutyLimits()
        SelectDevice()
        Dim w As Form1 = Window()
        OpenToolSettings()
        w.TabControl2.SelectedIndex = 1
        ' The first Apply writes all four limits. The second has an empty minimum, is refused with
        ' a message, and sends nothing, so MaxDutyI8 reads back 80, not 60. The I9 boxes were
        ' never edited and read back 91/11.
        w.TextBox_MaxDutyI8.Text = "80" : w.TextBox_MinDutyI8.Text = "5"
        w.TextBox_MaxDutyW5.Text = "70" : w.TextBox_MinDutyW5.Text = "6"
        w.Button_ApplyDuty.PerformClick()
        w.TextBox_MaxDutyI8.Text = "60" : w.TextBox_MinDutyW5.Text = ""
        w.Button_ApplyDuty.PerformClick()
        Check(Dialogs.Seen.Contains("duty is out of range (0~255)"), "an empty box is refused")
        ' The factory-code sync refills the duty boxes from the device.
        w.Button_sync_factorycode.PerformClick()
        w.TabControl2.SelectedIndex = 0
        Same("80/5/91/11/70/6", String.Join("/", w.TextBox_MaxDutyI8.Text, w.TextBox_MinDutyI8.Text, w.TextBox_MaxDutyI9.Text, w.TextBox_MinDutyI9.Text, w.TextBox_MaxDutyW5.Text, w.TextBox_MinDutyW5.Text), "duty limits, none sent with the empty box")
    End Sub

    Public Shared Sub WideTeleAndTheAngleBarMoveTheLens()
        SelectDevice()
        Dim w As Form1 = Window()
        ' Mouse down and up are invoked by reflection because the lens moves only while the button
        ' is held; PerformClick gives no hold.
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Invoke(w.Button_Tele, "OnMouseDown", press)
        Pump(1000)
        Invoke(w.Button_Tele, "OnMouseUp", press)
        Dim tele As Integer = w.TrackBar_AngleLvl.Value
        Check(tele > 15000, "tele moved the lens, to " & tele)
        Invoke(w.Button_Wide, "OnMouseDown", press)
        Pump(300)
        Invoke(w.Button_Wide, "OnMouseUp", press)
        Check(w.TrackBar_AngleLvl.Value < tele, "wide moved it back, to " & w.TrackBar_AngleLvl.Value)

        ' Moving the bar to 32768 and running its scroll handler sends the lens there and shows
        ' 35°. Pumping for 1.5 s lets the lens arrive, and the bar is zeroed so Get_LensPosition
        ' must set it back from the device.
        w.TrackBar_AngleLvl.Value = 32768
        Invoke(w, "TrackBar_AngleLvl_Scroll", w.TrackBar_AngleLvl, EventArgs.Empty)
        Same("35°", w.Label_angle.Text, "angle shown")
        Pump(1500)
        w.TrackBar_AngleLvl.Value = 0
        w.Get_LensPosition()
        Same(32768, w.TrackBar_AngleLvl.Value, "lens position after the move")
    End Sub

    Public Shared Sub PeriodicPollShowsWhatChanges()
        Dim w As Form1 = Window()
        ' Update type 1 polls the device every 1000 ms. SendCommandAndRecv changes the LED on the
        ' device behind the window, and 2500 ms covers at least two polls. The Finally stops
        ' polling.
        w.ComboBox_UpdateType.SelectedIndex = 1
        w.NumericUpDown_Update_time.Value = 1000
        Try
            SelectDevice()
            Same("OFF", w.ComboBox_LED_direct.Text, "LED before")
            w.SendCommandAndRecv(1, &H27, 1, 0)
            Pump(2500)
            Same("ON", w.ComboBox_LED_direct.Text, "LED after a poll")
        Finally
            w.ComboBox_UpdateType.SelectedIndex = 0
            w.Timer1.Enabled = False
        End Try
        Device.Start()
    End Sub

    Public Shared Sub ClearResetAndRestoreDefault()
        SelectDevice()
        Dim w As Form1 = Window()
        w.TabControl2.SelectedIndex = 2
        w.Button_ClearBootcount_max.PerformClick()
        Same("0", w.TextBox_bootcount.Text, "boot count cleared")
        w.Button_ClearLED_max.PerformClick()
        w.Button_ClearMCU_max.PerformClick()
        ' After clearing, each maximum equals its current value: the device's 38 °C and 35 °C,
        ' then 12.1 V.
        Check(w.TextBox_LED_Temp.Text.StartsWith("Max: 38°C") AndAlso w.TextBox_MCU_Temp.Text.StartsWith("Max: 35°C"), "temperature maxima cleared")
        w.Button_ClearPower_max.PerformClick()
        Same("12.1V", w.TextBox_DC_Max.Text, "power maximum cleared")
        w.Button_ClearOVP.PerformClick()
        Same("IR1: 3200mV, over range count: 0", w.TextBox_IR1.Text, "OVP counters cleared")
        w.Button_SysRst.PerformClick()
        w.Button_sync_diagnostic.PerformClick()
        ' The boot count was cleared to 0, so one reset makes it 1.
        Same("1", w.TextBox_bootcount.Text, "boot count after a reset")
        w.TabControl2.SelectedIndex = 0
        ' The indicator is changed and applied so that the restore has something visible to undo.
        w.ComboBox_LED_indicator.SelectedIndex = 0
        w.Button_Apply.PerformClick()
        Same(0, w.ComboBox_LED_indicator.SelectedIndex, "indicator changed")
        w.TabControl2.SelectedIndex = 2
        w.Button_Restore.PerformClick()
        ' Restore drops the device's tree node. Finding the device again shows the indicator back
        ' at its default, 1.
        Same(0, PortNode().Nodes.Count, "device node removed after a restore")
        w.TabControl2.SelectedIndex = 0
        SelectDevice()
        Same(1, w.ComboBox_LED_indicator.SelectedIndex, "indicator back to its default")
    End Sub

    Public Shared Sub AboutCloseAndTheHiddenToolSettings()
        Dim w As Form1 = Window()
        w.HelpToolStripMenuItem.PerformClick()
        Check(Dialogs.Seen.Any(Function(t) t.StartsWith("Configuration Tool (Ver 1.0.2.3)")), "about box")
        ' The queued No answers the exit question, so the window stays open.
        Dialogs.Answers.Enqueue(DialogResult.No)
        w.Close()
        Check(Dialogs.Seen.Contains("Are you sure to exit?") AndAlso w.Visible, "closing asks and No keeps the window")
        ' The private click counter is reset and the button hidden, so counting starts from zero.
        ' Ten clicks leave the button hidden and the eleventh shows it, which is why
        ' OpenToolSettings clicks eleven times.
        w.GetType().GetField("StatusStripClicks", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(w, 0)
        w.Button_ToolSetting.Visible = False
        For i As Integer = 1 To 10
            Invoke(w.StatusStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(w.ToolStripStatusLabel6))
        Next
        Check(Not w.Button_ToolSetting.Visible, "hidden after ten clicks")
        Invoke(w.StatusStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(w.ToolStripStatusLabel6))
        Check(w.Button_ToolSetting.Visible, "shown after eleven")
    End Sub
End Class
