Imports System.IO
Imports ObvaVex

''' <summary>The dialogs' jobs, opened from the program as a user opens them, against the stand-in.</summary>
Class DialogTests
    ''' <summary>
    ''' Shortcut to the program's My.Forms default instances, so a dialog opened by a button in the
    ''' main window is the same object the steps below read and drive.
    ''' </summary>
    Shared ReadOnly Forms As ObvaVex.My.MyProject.MyForms = ObvaVex.My.MyProject.Forms

    Public Shared Sub ClockKeepsSyncsOrTakesAManualTime()
        SelectDevice()
        Dim w As Form1 = Window()
        w.Button_Config_Clock.PerformClick()
        ' The clock dialog opens showing the time the main window already holds, so the two texts
        ' must match exactly.
        Same(w.TextBox_ClockTime.Text, Forms.Form_RTC.TextBox_Time.Text, "kept time shown")
        Forms.Form_RTC.RadioButton_manual.Checked = True
        Forms.Form_RTC.NumericUpDown_HH.Value = 7 : Forms.Form_RTC.NumericUpDown_MM.Value = 8 : Forms.Form_RTC.NumericUpDown_SS.Value = 9
        Forms.Form_RTC.Button_Save.PerformClick()
        ' Manual mode writes 07:08:09. Only hour and minute are checked, because the device clock
        ' may already have ticked past second 09 when it is read back.
        Check(w.TextBox_ClockTime.Text.StartsWith("07:08:"), "manual time read back: " & w.TextBox_ClockTime.Text)
        w.Button_Config_Clock.PerformClick()
        Forms.Form_RTC.RadioButton_sync.Checked = True
        Forms.Form_RTC.Button_Save.PerformClick()
        ' Sync mode sets the device to the PC clock. The read-back time is parsed and must lie
        ' within 5 seconds of now, which leaves room for the write, the read and the dialog round
        ' trip.
        Check(Math.Abs((Date.Parse(w.TextBox_ClockTime.Text) - Date.Now).TotalSeconds) < 5, "PC time read back: " & w.TextBox_ClockTime.Text)
        w.Button_Config_Clock.PerformClick()
        Forms.Form_RTC.RadioButton_keep.Checked = True
        Forms.Form_RTC.Button_Save.PerformClick()
        ' Keep writes no new time. The only effect checked is that Save closes the dialog.
        Check(Not Application.OpenForms.OfType(Of Form_RTC)().Any(), "keep closes the dialog")
    End Sub

    Public Shared Sub LedTimerShowsAndWritesTheOnAndOffTimes()
        SelectDevice()
        Dim w As Form1 = Window()
        ' There are two passes: the first uses the plain protocol and the second has the Pelco-D
        ' box checked. Each pass writes a different hour or second (19 or 20, 7 or 8), so a
        ' read-back cannot pass on what the previous pass left on the device.
        For Each pelco As Boolean In {False, True}
            w.ComboBox_LED_CTRL_MODE.SelectedIndex = 2
            w.Button_Config_Timer.PerformClick()
            Dim t As Form_Timer = Forms.Form_Timer
            ' The timer dialog opens with the on and off hours that the main window currently
            ' shows.
            Same(w.NumericUpDown_On_H.Value & "/" & w.NumericUpDown_OFF_H.Value, t.NumericUpDown_ON_HH.Value & "/" & t.NumericUpDown_OFF_HH.Value, "device's times shown")
            t.NumericUpDown_ON_HH.Value = If(pelco, 20, 19) : t.NumericUpDown_ON_MM.Value = 20 : t.NumericUpDown_ON_SS.Value = 21
            t.NumericUpDown_OFF_HH.Value = 5 : t.NumericUpDown_OFF_MM.Value = 6 : t.NumericUpDown_OFF_SS.Value = If(pelco, 8, 7)
            w.CheckBox_PelcoD_EN.Checked = pelco
            ' The Finally unchecks Pelco-D even when the write throws, so later steps and tests
            ' use the plain protocol.
            Try
                t.Button1.PerformClick()
            Finally
                w.CheckBox_PelcoD_EN.Checked = False
            End Try
            ' Zeroing the hour first means the expected value can only come from the sync, not
            ' from what the dialog wrote into the window.
            w.NumericUpDown_On_H.Value = 0
            w.Button_sync_status.PerformClick()
            Same(If(pelco, "20:20:21/5:6:8", "19:20:21/5:6:7"), w.NumericUpDown_On_H.Value & ":" & w.NumericUpDown_ON_M.Value & ":" & w.NumericUpDown_ON_S.Value & "/" & w.NumericUpDown_OFF_H.Value & ":" & w.NumericUpDown_OFF_M.Value & ":" & w.NumericUpDown_OFF_S.Value, "times read back")
        Next
        ' Control mode and device are put back to their defaults, so the next test starts from a
        ' fresh device at the default rate.
        w.ComboBox_LED_CTRL_MODE.SelectedIndex = 0
        Device.Start()
    End Sub

    Public Shared Sub BaudScanFindsTheDeviceRateAndScansAgain()
        ' The device listens at 9600 while the program stays on its default rate, so the scan has
        ' to find it at another rate.
        Device.Start(1, 9600)
        Try
            SelectPort()
            Window().Button_baudrate_Probe.PerformClick()
            Dim scan As Form_BaudScan = Forms.Form_BaudScan
            ' OK becomes visible only when the scan has finished. The loop has no time limit and
            ' pumps messages so the scan's UI updates can run.
            Do Until scan.Button_ok.Visible
                Pump(100)
            Loop
            ' Each rate tried adds a log line, with the model name found there or Not Found.
            Check(scan.RichTextBox_TXRX.Text.Contains("baud rate: 9600----->CM48I8-1040"), "found at 9600")
            Check(scan.RichTextBox_TXRX.Text.Contains("baud rate: 38400----->Not Found"), "not at 38400")
            ' Clicked once the scan is done, this button starts a new scan, which first empties
            ' the log.
            scan.Button_StopBaudScan.PerformClick()
            Same("", scan.RichTextBox_TXRX.Text, "scan again clears the log")
            ' OK is clicked only after the rescan has logged its 1200 line and one more second of
            ' messages has been pumped.
            Do Until scan.RichTextBox_TXRX.Text.Contains("baud rate: 1200")
                Pump(100)
            Loop
            Pump(1000)
            scan.Button_ok.PerformClick()
            ' OK copies the rate found into the main window's rate box, and the search at that
            ' rate then lists exactly one device.
            Same("9600", Window().ComboBox_baudrate.Text, "rate taken")
            Search(1)
            Same(1, PortNode().Nodes.Count, "device found at the rate taken")
        Finally
            ' The Finally restores rate selection 5 and restarts the device at its defaults, even
            ' when a check fails.
            Window().ComboBox_baudrate.SelectedIndex = 5
            Device.Start()
        End Try
    End Sub

    ''' <summary>An image as Form_Upgrade reads it: version at 47096, checksum at 47100.</summary>
    Private Shared Function FirmwareImage(ByVal version As Integer, ByVal good As Boolean) As String
        ' The image is 47104 bytes (indices 0 to 47103), filled from a Random seeded by the
        ' version, so the same version always gives the same content.
        Dim img(47103) As Byte
        Dim rnd As New Random(version)
        rnd.NextBytes(img)
        ' The version is stored little-endian: &H141 puts 41h at 47096 and 01h at 47097.
        img(47096) = version And &HFF : img(47097) = version >> 8
        Dim sum As Integer = 0
        ' The checksum is the sum of little-endian 16-bit words over bytes 0 to 47095, kept to 16
        ' bits. For example, bytes 34h, 12h add 1234h. The version and checksum bytes lie outside
        ' the sum.
        For i As Integer = 0 To 47095 Step 2
            sum = (sum + img(i) + (CInt(img(i + 1)) << 8)) Mod 65536
        Next
        ' A bad image stores the correct sum plus one, so only the stored checksum is off.
        If Not good Then sum = (sum + 1) Mod 65536
        img(47100) = sum And &HFF : img(47101) = sum >> 8
        ' The file is named by the version in hex, for example fw0141.bin for &H141. Good and bad
        ' images of one version share the name, so the second write replaces the first.
        Dim file As String = Path.Combine(Path.GetTempPath(), "fw" & version.ToString("X4") & ".bin")
        IO.File.WriteAllBytes(file, img)
        Return file
    End Function

    Public Shared Sub FirmwareUpgradeSendsTheImageAndTheDeviceRunsIt()
        Window().FirmwareUpgradeToolStripMenuItem.PerformClick()
        Dim u As Form_Upgrade = Forms.Form_Upgrade
        u.TextBox_filepath.Text = FirmwareImage(&H141, False)
        ' CheckSumCal is called by reflection, running the same check the dialog runs for a chosen
        ' file.
        Invoke(u, "CheckSumCal")
        Check(Dialogs.Seen.Any(Function(t) t.Contains("of bin file is invalid")) AndAlso Not u.btnFwUpdate.Enabled, "a bad checksum is refused")
        u.TextBox_filepath.Text = FirmwareImage(&H141, True)
        ' The file stays open with FileShare.Read while CheckSumCal runs, so the image must be
        ' opened with read sharing or the check fails.
        Using reader As New FileStream(u.TextBox_filepath.Text, FileMode.Open, FileAccess.Read, FileShare.Read)
            Invoke(u, "CheckSumCal")
        End Using
        Check(u.btnFwUpdate.Enabled AndAlso u.TextBox_new_fw_version.Text.StartsWith("0141/"), "a good image is taken while another reader has it open: " & u.TextBox_new_fw_version.Text)
        ' The queued No answers the confirmation box, so this click must ask and then stop before
        ' any port is opened.
        Dialogs.Answers.Enqueue(DialogResult.No)
        u.btnFwUpdate.PerformClick()
        Check(Dialogs.Seen.Contains("Are you sure to upgrade device fimrware?(to0141)"), "asked before the port is opened")
        u.cmbCOM.SelectedItem = Device.Port
        u.OpenCom.PerformClick()
        Same("0140/5A3C", u.TextBox_cur_fw_version.Text, "version before")
        ' An XModem sender on the main window's port, with no receiver asking for a block, must
        ' give up with -2.
        Same(-2, New ObvaVex.XModem1.XModem(Window().SerialPort1).XmodemTransmit(New Byte(99) {}, 100), "XModem gives up when no receiver asks")
        ' No answer is queued this time, so the confirmation gets Yes and the image is sent.
        u.btnFwUpdate.PerformClick()
        Check(Dialogs.Seen.Any(Function(t) t.StartsWith("F/W upgrade Complete! Current F/W version: 0141/" & u.TextBox_new_fw_version.Text.Substring(5))), "upgrade done: " & String.Join("|", Dialogs.Seen))
        Same(100, u.ProgressBar1.Value, "progress")
        ' Reopening the port reads the version the device now runs, which must equal the image's
        ' version.
        u.OpenCom.PerformClick()
        Same(u.TextBox_new_fw_version.Text, u.TextBox_cur_fw_version.Text, "version read afterwards")
        ' ID 9 has no device. The image check is rerun, and the upgrade must then fail to reach a
        ' boot loader.
        u.NumericUpDown_DeviceID.Value = 9
        Invoke(u, "CheckSumCal")
        u.btnFwUpdate.PerformClick()
        Check(Dialogs.Seen.Contains("Can't enter download mode"), "no boot loader at an empty ID")
        u.CloseCom.PerformClick()
        u.Close()
        Device.Start()
    End Sub

    Public Shared Sub ToolSettingsSendTheirFramesAndLogThem()
        SelectDevice()
        OpenToolSettings()
        Dim d As Form_Debug = Forms.Form_Debug
        Dim w As Form1 = Window()
        d.TabControl1.SelectedTab = d.TabPage3
        ' Command 24 with ID 01 builds FF 01 00 81 00 00. The Pelco-D checksum is the sum of the
        ' bytes after FF, mod 256: 01+00+81+00+00 = 82.
        d.ComboBox_cmdlist.SelectedIndex = 24
        d.TextBox_id.Text = "01"
        Same("82", d.TextBox_chksum.Text, "checksum of the typed frame")
        d.Button4.PerformClick()
        ' The reply's checksum follows the same rule: 01+00+85+00+64 = EA.
        Same("FF0100850064EA", d.TextBox_RxData.Text, "reply to the typed frame")
        Check(d.RichTextBox_TXRX.Text.Contains("tx: FF01008100008" & "2") AndAlso d.RichTextBox_TXRX.Text.Contains("rx: FF0100850064EA"), "TX/RX log")
        ' From brightness 100 and threshold 20, one step each gives 90/30, and the reverse steps
        ' give 100/20 again, so each button moves its value by 10.
        d.Button_brightness_DEC.PerformClick()
        d.Button_Threshold_INC.PerformClick()
        Same("90/30", w.PelcoD_GetBrightness() & "/" & w.PelcoD_GetAmbientThresholdLvl(), "brightness down, threshold up")
        d.Button_brightness_INC.PerformClick()
        d.Button_Threshold_DEC.PerformClick()
        Same("100/20", w.PelcoD_GetBrightness() & "/" & w.PelcoD_GetAmbientThresholdLvl(), "brightness up, threshold down")
        d.Button_tele_go.PerformClick()
        Pump(500)
        d.Button_tele_stop.PerformClick()
        Dim tele As Integer = w.PelcoD_GetZoomPosition()
        d.Button_wide_go.PerformClick()
        Pump(200)
        d.Button_wide_stop.PerformClick()
        Dim wide As Integer = w.PelcoD_GetZoomPosition()
        ' Tele runs longer than wide, so the position must end lower than after tele. A third read
        ' equal to the second shows the lens really stopped.
        Check(tele > 5000 AndAlso wide < tele AndAlso w.PelcoD_GetZoomPosition() = wide, "tele and wide go and stop: " & tele & ", " & wide)

        d.TabControl1.SelectedTab = d.TabPage4
        d.NumericUpDown_target1.Value = 4096 : d.NumericUpDown_Target2.Value = 8192
        d.Button_Goto1.PerformClick()
        d.Button_PosInq.PerformClick()
        Same(4096, d.NumericUpDown_Position.Value, "go to 1")
        d.Button_Goto2.PerformClick()
        d.Button_PosInq.PerformClick()
        Same(8192, d.NumericUpDown_Position.Value, "go to 2")
        ' After Button2 the device reports position 256.
        d.Button2.PerformClick()
        d.Button_PosInq.PerformClick()
        Same(256, d.NumericUpDown_Position.Value, "calibration")

        d.TabControl1.SelectedTab = d.TabPage1
        ' Button3 sends the device into its boot loader. At rate index 7 the boot loader sends
        ' byte 67, ASCII C, the XModem-CRC request for the first block.
        d.Button3.PerformClick()
        w.ComboBox_baudrate.SelectedIndex = 7
        w.SerialPort1.ReadTimeout = 2000
        Same(67, w.SerialPort1.ReadByte(), "boot loader asks for the image")
        w.ComboBox_baudrate.SelectedIndex = 5
        Device.Start()
    End Sub

    Public Shared Sub CommandGeneratorBuildsFramesForTheModelId()
        Window().Button_CmdGenerator.PerformClick()
        Dim c As Form_Commander = Forms.Form_Commander
        ' Opening the generator must not show the range message.
        Check(Not Dialogs.Seen.Any(Function(t) t.StartsWith("device id is out of range")), "opening shows no range message")
        c.ComboBox_Model_type.SelectedIndex = 1
        c.ComboBox_Model_light.SelectedIndex = 2
        c.ComboBox_Model_angle.SelectedIndex = 2
        ' These model choices give address 23, which frames carry as 17h.
        Same("23", c.TextBox_IDaddr.Text, "address of a W5 4080")
        c.NumericUpDown_brightness.Value = 80
        c.ComboBox_LED_CTRL_MODE.SelectedIndex = 2
        ' Brightness 80 is 50h, and the checksum is 17+00+7D+00+50 = E4 (23+125+80 = 228).
        Same("FF17007D0050E4", c.TextBox_PelcoD_Cmd_brightness.Text, "brightness frame")
        ' The checksum is 17+82+6D+00+03 = 109h, of which the low byte 09 is kept.
        Same("FF17826D000309", c.TextBox_PelcoD_Cmd_ctrlmode.Text, "light-sensor mode frame")
        c.ComboBox_Model_type.SelectedIndex = 2
        c.ComboBox_Model_angle.SelectedIndex = 1
        Same("32", c.TextBox_IDaddr.Text, "address of a CA80 2040")
        c.TextBox_IDaddr.Text = "200"
        ' A typed ID above 127 shows the range message and is clamped to 127, which frames as 7F.
        Check(Dialogs.Seen.Any(Function(t) t.StartsWith("device id is out of range")) AndAlso c.TextBox_IDaddr.Text = "127", "ID above 127")
        Same("FF7F007D0050", c.TextBox_PelcoD_Cmd_brightness.Text.Substring(0, 12), "frame for ID 127")
        c.TextBox_IDaddr.Text = "-5"
        ' An ID below 1 becomes 1, which frames as 01.
        Same("1|FF01007D0050", c.TextBox_IDaddr.Text & "|" & c.TextBox_PelcoD_Cmd_brightness.Text.Substring(0, 12), "ID below 1")
        ' An empty command string is passed to the send method, and it must not throw.
        c.SendCmdtoUart("")
        c.Close()
    End Sub
End Class
