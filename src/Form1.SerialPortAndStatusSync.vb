' Handles the serial link to attached units and refreshes the form from their replies. Selecting a
' node in TreeView_ComPort drives it: the root hides the device panels and closes the port, a port
' node reopens SerialPort1 on that port, and a device node makes sure the port is open, reads the
' firmware version and clicks the sync button of the visible tab. Button_sync_status_Click reads
' status item by item, over either the default protocol or Pelco D as CheckBox_PelcoD_EN selects.
' GetReplyMsg and Pelco_D_GetReplyMsg fill the shared ReplyMsg array and the log on Form_Debug.
' ComPortOpenEn tracks whether the port is open, and Sync_Action stops the status sync from
' running twice at once.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens SerialPort1 as 8 data bits, no parity and one stop bit, then sets ComPortOpenEn to 1
    ''' and shows the link-on icon. It beeps on every call, even when the open succeeds. An error
    ''' box appears if the port is already open or Open throws, and the port state is left as it
    ''' was.
    ''' </summary>
    Public Sub OpenSerialPort(ByVal COM_PORT As String, ByVal Baudrate As Integer)
        Dim Msg As String, Caption As String
        Dim Buttons As MessageBoxButtons
        Dim Icon As MessageBoxIcon
        Dim Rtn As DialogResult
        Dim Evt As System.Exception

        ' ===== Setting MessageBox  =====
        Beep()
        ' The message is built before the Try so that the already-open branch and the Catch show
        ' the same text.
        Msg = "Open " + COM_PORT + " failed!"          ' Define message
        Caption = "Error"                      ' Define caption
        Buttons = MessageBoxButtons.OK         ' Display OK button
        Icon = MessageBoxIcon.Error           ' Display error icon

        '  If there was a problem, Catch the error
        Try
            ' Port settings can be changed only while the port is closed, so callers run
            ' CloseSerialPort first to reach this branch.
            If SerialPort1.IsOpen = False Then
                SerialPort1.PortName = COM_PORT
                SerialPort1.BaudRate = Baudrate
                SerialPort1.Parity = Parity.None
                SerialPort1.DataBits = 8
                SerialPort1.StopBits = StopBits.One
                SerialPort1.Open()
                ' Other handlers read this flag to decide whether the port must be reopened, for
                ' example after a baud rate change.
                ComPortOpenEn = 1
                ToolStripStatusLabel2.Image = My.Resources.Link_on

            Else
                Rtn = MessageBox.Show(Msg, Caption, Buttons, Icon) ' Display message

                Select Case Rtn
                    Case DialogResult.OK
                        ' User pressed OK button
                End Select

            End If
        Catch Evt
            ' Get the error into a System.Exception object variable
            Rtn = MessageBox.Show(Msg, Caption, Buttons, Icon) ' Display message

            Select Case Rtn
                Case DialogResult.OK
                    ' User pressed OK button
            End Select

        End Try

    End Sub

    ''' <summary>
    ''' Does nothing when the port is already closed, so it is safe to call before every open.
    ''' </summary>
    Public Sub CloseSerialPort()
        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
            ComPortOpenEn = 0
            ToolStripStatusLabel2.Image = My.Resources.Link_off
        End If

    End Sub


    ''' <summary>
    ''' Responds to the depth of the chosen node: level 0 is the PC root, level 1 a COM port, and
    ''' level 2 a device under a port. Each branch shows its own panel and leaves Timer1 in a known
    ''' state.
    ''' </summary>
    Private Sub TreeView_ComPort_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView_ComPort.AfterSelect
        If TreeView_ComPort.SelectedNode.Level = 0 Then
            ' TreeNode.ToString returns "TreeNode: " followed by the node text, so this matches a
            ' root whose text is PC.
            If TreeView_ComPort.SelectedNode.ToString = "TreeNode: PC" Then
                TextBox_devicelist.Visible = 1
                DisplaySupportDeviceList()
                GroupBox_HostCOM.Visible = 0
                TabControl2.Visible = 0
                CloseSerialPort()
                Button_SearchDevice.Enabled = 0
            End If
            TreeView_ComPort.SelectedNode.ImageIndex = 0
            TreeView_ComPort.SelectedNode.SelectedImageIndex = 0
            Timer1.Enabled = 0
        ElseIf TreeView_ComPort.SelectedNode.Level = 1 Then
            TextBox_devicelist.Visible = 0
            GroupBox_HostCOM.Location = New Point(198, 71)
            GroupBox_HostCOM.Visible = 1
            TabControl2.Visible = 0

            ' Substring(10) removes the 10-character "TreeNode: " prefix, so "TreeNode: COM3"
            ' gives "COM3".
            ComPortNo = TreeView_ComPort.SelectedNode.ToString
            ComPortNo = ComPortNo.Substring(10, ComPortNo.Length - 10)       ' get port number of the node
            ActiveComPort = ComPortNo
            SelectedNodeNum = e.Node.Index
            TextBox_Serial.Text = ComPortNo

            ' Closing first lets OpenSerialPort reach its configure branch with the newly chosen
            ' port.
            CloseSerialPort()
            OpenSerialPort(ComPortNo, ComboBox_baudrate.Text)
            ToolStripStatusLabel6.Text = ComPortNo & " " & ComboBox_baudrate.Text & ",N , 8, 1"
            ' Only a port selection sets ComPortNo_pre. A device selection later compares its
            ' parent port against it.
            ComPortNo_pre = ComPortNo
            TreeView_ComPort.SelectedNode.ImageIndex = 1
            TreeView_ComPort.SelectedNode.SelectedImageIndex = 2
            Button_SearchDevice.Enabled = 1
            Timer1.Enabled = 0


        ElseIf TreeView_ComPort.SelectedNode.Level = 2 Then
            Dim devID_hex As String

            ' The device ID is read as the two characters just before the last character of the
            ' node string. If the string ends in "1A)", it gives "1A", which is 26 in decimal.
            devID_hex = TreeView_ComPort.SelectedNode.ToString.Substring(TreeView_ComPort.SelectedNode.ToString.Length - 3, 2)
            ' Index 11 is the second character of the node text once the 10-character prefix is
            ' skipped.
            drv_type = TreeView_ComPort.SelectedNode.ToString.Substring(11, 1)

            DeviceID = Convert.ToInt32(devID_hex, 16)       ' Convert from HEX format str to Int32 type
            NumericUpDown_DeviceID.Value = DeviceID

            If drv_type = "A" Then
                GroupBox_MotorCtrl.Visible = 1

            Else
                GroupBox_MotorCtrl.Visible = 0

            End If


            ' If the device sits under a different port from the one last opened, closing here
            ' sets ComPortOpenEn to 0, so the block below reopens on the parent's port.
            If ComPortNo_pre <> e.Node.Parent.Text Then
                CloseSerialPort()
            End If

            TextBox_devicelist.Visible = 0
            GroupBox_HostCOM.Visible = 0
            TabControl2.Visible = 1
            TreeView_ComPort.SelectedNode.ImageIndex = 3
            TreeView_ComPort.SelectedNode.SelectedImageIndex = 3

            If ComPortOpenEn = 0 Then
                CloseSerialPort()
                OpenSerialPort(e.Node.Parent.Text, ComboBox_baudrate.Text)
                ' Waits 100 ms on the UI thread after opening, before the first command is sent.
                System.Threading.Thread.Sleep(100)
            End If

            ' For testing only
            SendCommandAndRecv(DeviceID, Command.Get_FwVersion, 0, 8)

            ' A result of 0 means no valid 8-byte reply arrived, so the firmware-gated controls
            ' below keep their current state.
            If CheckReplyDataCorrect(8) = 0 Then        ' No Unit
                Form_Debug.RichTextBox_TXRX.AppendText("didn't receive reply data" & vbNewLine)
                GroupBox_LS_mech.Enabled = 0

            Else
                Dim fw_str As String

                ' Each reply byte becomes two hex digits, and the pair is then parsed as decimal,
                ' e.g. bytes 01 and 42 give "0142" and then 142. Val stops at a hex digit A to F,
                ' so bytes 01 and 4A give 14.
                fw_str = ReplyMsg(3).ToString("X2") & ReplyMsg(4).ToString("X2")
                deviceFwVer = Val(fw_str.Substring(0, 4))
                Debug.Print("Fw ver: " & CStr(deviceFwVer))

                ' Firmware below FwVerForPELCO_D gets the hysteresis, oversample, Wide and Tele
                ' controls disabled. The same threshold also gates the extra reads in the status
                ' sync.
                If deviceFwVer < FwVerForPELCO_D Then
                    Label73.Enabled = 0
                    Label74.Enabled = 0
                    NumericUpDown_Hysteresis.Enabled = 0
                    NumericUpDown_Oversample.Enabled = 0
                    Button_Wide.Enabled = 0
                    Button_Tele.Enabled = 0

                Else
                    Label73.Enabled = 1
                    Label74.Enabled = 1
                    NumericUpDown_Hysteresis.Enabled = 1
                    NumericUpDown_Oversample.Enabled = 1
                    Button_Wide.Enabled = 1
                    Button_Tele.Enabled = 1

                End If

            End If

            ' Strips the 10-character prefix plus the last 6 characters of the node text to leave
            ' the description.
            TextBox_desciption.Text = TreeView_ComPort.SelectedNode.ToString.Substring(10, TreeView_ComPort.SelectedNode.ToString.Length - 16)

            ' PerformClick runs the chosen tab's sync handler at once, so fresh data is loaded for
            ' the new device.
            If TabControl2.SelectedIndex = 0 Then
                Button_sync_status.PerformClick()

            ElseIf TabControl2.SelectedIndex = 1 Then
                Button_sync_factorycode.PerformClick()

            ElseIf TabControl2.SelectedIndex = 2 Then
                Button_sync_diagnostic.PerformClick()

            End If

            DeviceID_pre = NumericUpDown_DeviceID.Value
            Button_SearchDevice.Enabled = 1
            Timer1.Enabled = 0

            ' Index 1 of the update type starts periodic polling every NumericUpDown_Update_time
            ' milliseconds. Any other index leaves the timer off, with a 1000 ms interval ready.
            If ComboBox_UpdateType.SelectedIndex = 1 Then
                Timer1.Interval = NumericUpDown_Update_time.Value
                Timer1.Enabled = 1
            Else
                Timer1.Interval = 1000
                Timer1.Enabled = 0

            End If

        End If


    End Sub


    ''' <summary>
    ''' Shows FwVer and SupportPlatfm in an About box. The Select branches do nothing.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim Msg As String, Caption As String
        Dim Buttons As MessageBoxButtons
        Dim Icon As MessageBoxIcon

        Msg = FwVer & vbCrLf & SupportPlatfm & vbCrLf & vbCrLf & vbCrLf ' Define message
        Caption = "About"                      ' Define caption
        Buttons = MessageBoxButtons.OK          ' Display OK button
        Icon = MessageBoxIcon.Question          ' Display question icon

        Select Case MessageBox.Show(Msg, Caption, Buttons, Icon) ' Display message

            Case DialogResult.OK
                ' User pressed OK button
            Case DialogResult.Cancel
                ' User pressed Cancel button
        End Select

    End Sub

    ''' <summary>
    ''' The status text is refreshed in any case, but the port is reopened at the new speed only if
    ''' it was already open.
    ''' </summary>
    Private Sub ComboBox_baudrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_baudrate.SelectedIndexChanged
        ToolStripStatusLabel6.Text = ComPortNo & " " & ComboBox_baudrate.Text & ",N , 8, 1"
        If ComPortOpenEn = 1 Then
            CloseSerialPort()
            OpenSerialPort(ComPortNo, ComboBox_baudrate.Text)
        End If

    End Sub

    ''' <summary>
    ''' Reads each status item from the device at DeviceID in a fixed order and stops at the first
    ''' failed read. Fields after that point keep their previous values. Every exit path resets
    ''' Sync_Action to 0 first, because a flag left at 1 would make every later click return at
    ''' once.
    ''' </summary>
    Private Sub Button_sync_status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_sync_status.Click
        Dim mode_ary(1) As Byte
        Dim datetime_ary(2) As Integer
        Dim time_ary(2) As Integer
        Dim timer_on_ary(2) As Integer
        Dim timer_off_ary(2) As Integer

        mode_ary(0) = 0
        mode_ary(1) = 0


        ' TimeDelay pumps messages while waiting for replies, so a second click can arrive before
        ' this run finishes.
        If Sync_Action <> 0 Then        ' Prevent call this sync button subroutine mutiple times before it's first called is finished.
            Exit Sub
        End If

        Sync_Action = 1

        '============ top info ==============================================
        If CheckBox_PelcoD_EN.Checked = False Then          ' Melvebex protocol
            ' Each Get_ helper returns 0 on failure, and that ends the whole sync.
            If Get_ConfigurationStatus() = 0 Then     ' get Configuration status
                Sync_Action = 0
                Exit Sub
            End If


            If Get_SystemClockDate() = 0 Then    ' get System Clock Date
                Sync_Action = 0
                Exit Sub
            End If

        Else        ' Pelco D protocol
            ReDim datetime_ary(2)
            datetime_ary(0) = 0
            datetime_ary(1) = 0
            datetime_ary(2) = 0
            datetime_ary = PelcoD_GetClockDate()
            ' Fields are zero-padded, the year to four digits and the month and day to two.
            TextBox_ClockDate.Text = Format(datetime_ary(0), "0000") & "/" & Format(datetime_ary(1), "00") & "/" & Format((datetime_ary(2)), "00")
        End If


        If CheckBox_PelcoD_EN.Checked = False Then
            If Get_SystemClockTime() = 0 Then     ' get System Clock Time
                Sync_Action = 0
                Exit Sub
            End If

        Else        ' Pelco D protocol
            ReDim time_ary(2)
            time_ary(0) = 0
            time_ary(1) = 0
            time_ary(2) = 0
            time_ary = PelcoD_GetClockTime()
            ' A time of 9, 5 and 0 is shown as "09:05:00".
            TextBox_ClockTime.Text = Format(time_ary(0), "00") & ":" & Format(time_ary(1), "00") & ":" & Format((time_ary(2)), "00")

        End If


        If CheckBox_PelcoD_EN.Checked = False Then
            If Get_AmbientLightSensorValue() = 0 Then   ' get Ambient Light
                Sync_Action = 0
                Exit Sub
            End If

        Else        ' Pelco D protocol
            TextBox_AmbientLight.Text = PelcoD_GetAmbientLight()
        End If


        '============ control mode ==============================================
        ' Get control mode by Defog
        If CheckBox_PelcoD_EN.Checked = False Then
            ' Only the validity of the reply is checked here; no field of it is read.
            SendCommandAndRecv(DeviceID, Command.Get_Defogging_Mode, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then        ' No Unit
                Sync_Action = 0
                Exit Sub
            End If
        End If


        '============ timer LED on ==============================================
        If CheckBox_PelcoD_EN.Checked = False Then
            SendCommandAndRecv(DeviceID, Command.Get_TimerLEDon, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then        ' No Unit
                Sync_Action = 0
                Exit Sub
            End If

            ' ReplyMsg bytes 4 to 6 hold hours, minutes and seconds. They are applied only if the
            ' hour is under 24 and both other values are under 60; otherwise the controls keep
            ' their values.
            If ((ReplyMsg(4) < 24) And (ReplyMsg(5) < 60) And (ReplyMsg(6) < 60)) Then
                NumericUpDown_On_H.Value = ReplyMsg(4)
                NumericUpDown_ON_M.Value = ReplyMsg(5)
                NumericUpDown_ON_S.Value = ReplyMsg(6)

            End If

        Else        ' Pelco D protocol
            ReDim timer_on_ary(2)
            timer_on_ary(0) = 0
            timer_on_ary(1) = 0
            timer_on_ary(2) = 0
            timer_on_ary = PelcoD_GetTimerLEDon()
            NumericUpDown_On_H.Value = timer_on_ary(0)
            NumericUpDown_ON_M.Value = timer_on_ary(1)
            NumericUpDown_ON_S.Value = timer_on_ary(2)

        End If


        '============ timer LED off ==============================================
        If CheckBox_PelcoD_EN.Checked = False Then
            SendCommandAndRecv(DeviceID, Command.Get_TimerLEDoff, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then        ' No Unit
                Sync_Action = 0
                Exit Sub
            End If

            If ((ReplyMsg(4) < 24) And (ReplyMsg(5) < 60) And (ReplyMsg(6) < 60)) Then
                NumericUpDown_OFF_H.Value = ReplyMsg(4)
                NumericUpDown_OFF_M.Value = ReplyMsg(5)
                NumericUpDown_OFF_S.Value = ReplyMsg(6)

            End If

        Else        ' Pelco D protocol
            ReDim timer_off_ary(2)
            timer_off_ary(0) = 0
            timer_off_ary(1) = 0
            timer_off_ary(2) = 0
            timer_off_ary = PelcoD_GetTimerLEDoff()
            NumericUpDown_OFF_H.Value = timer_off_ary(0)
            NumericUpDown_OFF_M.Value = timer_off_ary(1)
            NumericUpDown_OFF_S.Value = timer_off_ary(2)

        End If


        '============ hyst for LS ==============================================
        If deviceFwVer >= FwVerForPELCO_D Then
            NumericUpDown_TriggerLvl.Value = PelcoD_GetAmbientThresholdLvl()
            ' mode_ary is reused for each call that returns a pair: element 0 goes to the first
            ' control and element 1 to the second.
            mode_ary = PelcoD_GetAmbientHystOversample()
            NumericUpDown_Hysteresis.Value = mode_ary(0)
            NumericUpDown_Oversample.Value = mode_ary(1)
            TrackBar_LightLvl.Value = PelcoD_GetBrightness()
            mode_ary = PelcoD_GetLEDdimmingByLS()
            NumericUpDown_thresh1.Value = mode_ary(0)
            NumericUpDown_thresh2.Value = mode_ary(1)
            ' The duration is read only when deviceFwVer, parsed from the version reply, is at
            ' least 140.
            If deviceFwVer >= 140 Then
                NumericUpDown_duration.Value = PelcoD_GetLEDduration()
            End If
        End If

        '============ control mode ==============================================
        ' Get control mode
        If CheckBox_PelcoD_EN.Checked = True Then        ' Pelco-D protocol
            ' A LED state of 1 sets Config_LED_Status to 1 and any other state sets it to 0,
            ' before UpdateLED_STATUS_PIC redraws the picture.
            mode_ary(0) = PelcoD_GetLEDstate()
            ComboBox_LED_direct.SelectedIndex = mode_ary(0)
            If mode_ary(0) = 1 Then
                Config_LED_Status = 1
            Else
                Config_LED_Status = 0
            End If
            UpdateLED_STATUS_PIC()

            mode_ary(1) = PelcoD_GetIndicator()     ' indicator
            ComboBox_LED_indicator.SelectedIndex = mode_ary(1)

            ComboBox_LED_CTRL_MODE.SelectedIndex = PelcoD_GetLEDctrl()

            ComboBox_FadeInOut.SelectedIndex = PelcoD_GetFadeInout()

            ' Bit 4 of the polarity byte selects the DI entry and bit 0 the DO entry. For example,
            ' 0x10 gives DI index 1 and DO index 0. The value is read from the device twice, once
            ' for each combo box.
            ComboBox_DI_Active.SelectedIndex = (PelcoD_GetDIOpolarity() >> 4) And 1

            ComboBox_DO_active.SelectedIndex = PelcoD_GetDIOpolarity() And 1

            ComboBox_DO_Mode.SelectedIndex = PelcoD_GetDoMode()

        End If


        '============ lens position etc. ==============================================
        If Get_Fac_LensAngle() = 0 Then   ' get lens angle
            Sync_Action = 0
            Exit Sub
        End If

        If Get_LensPosition() = 0 Then   ' get lens position
            Sync_Action = 0
            Exit Sub
        End If

        ' DI DO status
        If GetDIDOStatus() = 0 Then
            Sync_Action = 0
            Exit Sub
        End If


        Sync_Action = 0

    End Sub

    ''' <summary>
    ''' Sums bytes 1 to 6 of the command, skipping byte 0, and keeps the sum modulo 256 at each
    ''' step. For example, bytes 200 and 100 with the rest zero give 300 mod 256 = 44.
    ''' </summary>
    Function checksumCal(ByVal cmd_array As Byte()) As Byte
        Dim checksum_tmp, i As Integer
        checksum_tmp = 0
        For i = 1 To 6

            checksum_tmp += cmd_array(i)
            checksum_tmp = checksum_tmp Mod 256
        Next

        checksumCal = checksum_tmp

    End Function
    ''' <summary>
    ''' Same sum as checksumCal, but over bytes 1 to 5 only.
    ''' </summary>
    Function checksumCal7b(ByVal cmd_array As Byte()) As Byte
        Dim checksum_tmp, i As Integer
        checksum_tmp = 0
        For i = 1 To 5

            checksum_tmp += cmd_array(i)
            checksum_tmp = checksum_tmp Mod 256
        Next

        checksumCal7b = checksum_tmp

    End Function
    ''' <summary>
    ''' Same sum as checksumCal, over bytes 1 to 8.
    ''' </summary>
    Function checksumCal_10b(ByVal cmd_array As Byte()) As Byte
        Dim checksum_tmp, i As Integer
        checksum_tmp = 0
        For i = 1 To 8

            checksum_tmp += cmd_array(i)
            checksum_tmp = checksum_tmp Mod 256
        Next

        checksumCal_10b = checksum_tmp

    End Function
    ''' <summary>
    ''' Same sum as checksumCal, over bytes 1 to 10.
    ''' </summary>
    Function checksumCal_12b(ByVal cmd_array As Byte()) As Byte
        Dim checksum_tmp, i As Integer
        checksum_tmp = 0
        For i = 1 To 10

            checksum_tmp += cmd_array(i)
            checksum_tmp = checksum_tmp Mod 256
        Next

        checksumCal_12b = checksum_tmp

    End Function


    ''' <summary>
    ''' Busy-waits DT milliseconds, measured with TickCount differences, while calling DoEvents. The
    ''' form stays responsive, but event handlers can run during the wait.
    ''' </summary>
    Private Sub TimeDelay(ByVal DT As Integer)
        Dim StartTime As Integer
        StartTime = System.Environment.TickCount
        Do While DT > System.Environment.TickCount - StartTime
            Application.DoEvents()
        Loop

    End Sub

    ''' <summary>
    ''' Waits, reads all bytes waiting on SerialPort1, copies a reply into ReplyMsg and logs it to
    ''' Form_Debug. It returns 1 if bytes were read, and 0 if none were waiting or the read threw.
    ''' </summary>
    Private Function GetReplyMsg(ByVal Len As Integer)
        Dim idx, idx2, byteslen, readlenstart As Integer
        Dim inByte As Byte
        Dim buffer() As Byte
        Dim mynum As Integer = 0

        ' clear reply msg array before receive commands
        For idx = 0 To Len - 1
            ' Clearing first means a reply that is not copied below leaves zeros, not stale bytes
            ' from the previous command.
            ReplyMsg(idx) = 0       ' clear values in the array
        Next

        'Delay before reading port to wait for hardware respond
        TimeDelay(50 + 172800 / SerialPort1.BaudRate)

        ' The wait above is 50 ms plus 172800 divided by the baud rate. At 9600 baud that is 50 +
        ' 18 = 68 ms.
        idx = 0
        byteslen = 0
        readlenstart = 0
        SerialPort1.ReadTimeout = NumericUpDown_pollingtimeout.Value
        Try
            ' Nothing waiting after the delay counts as no reply.
            If SerialPort1.BytesToRead > 0 Then
                ReDim buffer(SerialPort1.BytesToRead - 1)
                byteslen = SerialPort1.Read(buffer, 0, SerialPort1.BytesToRead)            ' put buffer data into string
                If byteslen = 0 Then
                    Return 0
                End If

                For Each inByte In buffer
                    mynum += 1
                    idx += 1
                    ' mynum and idx rise together, so readlenstart is always 0. The copy happens
                    ' once, when the 8th byte is reached, and takes the first Len bytes of the
                    ' buffer. With fewer than 8 bytes nothing is copied, yet the function still
                    ' returns 1.
                    If mynum = 8 Then
                        readlenstart = mynum - idx
                        myDateEnds = Now()
                        For idx2 = 0 To Len - 1
                            ReplyMsg(idx2) = buffer(readlenstart + idx2)    ' put buffer data into string
                        Next idx2
                        ' Elapsed milliseconds since myDateStarts, shown beside the logged reply.
                        totalDuration = CLng((myDateEnds.Ticks - myDateStarts.Ticks) / TimeSpan.TicksPerMillisecond)
                        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Red
                        Form_Debug.RichTextBox_TXRX.AppendText("rx: " & ReplyMsg(0).ToString("X2") & ReplyMsg(1).ToString("X2") & ReplyMsg(2).ToString("X2") & ReplyMsg(3).ToString("X2") & ReplyMsg(4).ToString("X2") & ReplyMsg(5).ToString("X2") & ReplyMsg(6).ToString("X2") & ReplyMsg(7).ToString("X2"))
                        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Green
                        Form_Debug.RichTextBox_TXRX.AppendText("(" & CStr(totalDuration) & "ms)" & vbCrLf)
                        Form_Debug.TextBox_Rx.Text = CInt(Form_Debug.TextBox_Rx.Text) + 1
                        Form_Debug.RichTextBox_TXRX.ScrollToCaret()
                        Form_Debug.RichTextBox_TXRX.Refresh()
                        ' When the received count passes the line limit, a mismatch between the
                        ' sent and received counts is counted and the log is saved. Both counters
                        ' and the log are then reset.
                        If Form_Debug.TextBox_Rx.Text > Form_Debug.NumericUpDown_linelimit.Value Then
                            If Form_Debug.TextBox_Tx.Text <> Form_Debug.TextBox_Rx.Text Then
                                Form_Debug.TextBox_notmatch.Text = CInt(Form_Debug.TextBox_notmatch.Text) + 1
                                Call Write_log_to_file()
                                Form_Debug.RichTextBox_TXRX.SaveFile(Application.StartupPath & "\richboxlog.txt")
                            End If

                            Form_Debug.TextBox_Tx.Text = 0
                            Form_Debug.TextBox_Rx.Text = 0
                            Form_Debug.RichTextBox_TXRX.Clear()
                        End If
                    End If
                Next

            Else
                Return 0
            End If
            Return 1


        Catch ex As System.Exception

            ' Any exception while reading sets CommErr, shows a message and counts as no reply.
            CommErr = 1
            MsgBox("read timeout!!!")
            Return (0)

        End Try

    End Function

    ''' <summary>
    ''' Works like GetReplyMsg, but copies once Len bytes are reached instead of 8. It also writes
    ''' all Len bytes as hex into TextBox_RxData.
    ''' </summary>
    Private Function Pelco_D_GetReplyMsg(ByVal Len As Integer)
        Dim idx, idx_2, idx_3, byteslen, readlenstart As Integer
        Dim inByte As Byte
        Dim buffer() As Byte
        Dim mynum As Integer = 0

        ' clear reply msg array before receive commands
        For idx = 0 To Len - 1
            ReplyMsg(idx) = 0       ' clear values in the array
        Next

        'Delay before reading port to wait for hardware respond
        TimeDelay(50 + 172800 / SerialPort1.BaudRate)

        idx = 0
        byteslen = 0
        readlenstart = 0
        SerialPort1.ReadTimeout = NumericUpDown_pollingtimeout.Value
        Try
            If SerialPort1.BytesToRead > 0 Then
                ReDim buffer(SerialPort1.BytesToRead - 1)
                byteslen = SerialPort1.Read(buffer, 0, SerialPort1.BytesToRead)            ' put buffer data into string
                If byteslen = 0 Then
                    Return 0

                End If

                For Each inByte In buffer
                    mynum += 1
                    idx += 1
                    If mynum = Len Then
                        readlenstart = mynum - idx
                        myDateEnds = Now()
                        For idx_2 = 0 To Len - 1
                            ReplyMsg(idx_2) = buffer(readlenstart + idx_2)    ' put buffer data into string
                        Next idx_2
                        totalDuration = CLng((myDateEnds.Ticks - myDateStarts.Ticks) / TimeSpan.TicksPerMillisecond)
                        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Red
                        ' The log line shows only bytes 0 to 6, whatever Len is.
                        Form_Debug.RichTextBox_TXRX.AppendText("rx: " & ReplyMsg(0).ToString("X2") & ReplyMsg(1).ToString("X2") & ReplyMsg(2).ToString("X2") & ReplyMsg(3).ToString("X2") & ReplyMsg(4).ToString("X2") & _
                                                               ReplyMsg(5).ToString("X2") & ReplyMsg(6).ToString("X2"))
                        idx_3 = 0
                        Form_Debug.TextBox_RxData.Clear()
                        ' This point is reached only after mynum equals Len, so Len is at least 1
                        ' and the loop ends.
                        Do
                            Form_Debug.TextBox_RxData.Text &= ReplyMsg(idx_3).ToString("X2")
                            idx_3 += 1
                        Loop Until idx_3 = Len
                        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Green
                        Form_Debug.RichTextBox_TXRX.AppendText("(" & CStr(totalDuration) & "ms)" & vbCrLf)
                        Form_Debug.TextBox_Rx.Text = CInt(Form_Debug.TextBox_Rx.Text) + 1
                        Form_Debug.RichTextBox_TXRX.ScrollToCaret()
                        Form_Debug.RichTextBox_TXRX.Refresh()
                        If Form_Debug.TextBox_Rx.Text > Form_Debug.NumericUpDown_linelimit.Value Then
                            If Form_Debug.TextBox_Tx.Text <> Form_Debug.TextBox_Rx.Text Then
                                Form_Debug.TextBox_notmatch.Text = CInt(Form_Debug.TextBox_notmatch.Text) + 1
                                Call Write_log_to_file()
                                Form_Debug.RichTextBox_TXRX.SaveFile(Application.StartupPath & "\richboxlog.txt")
                            End If

                            Form_Debug.TextBox_Tx.Text = 0
                            Form_Debug.TextBox_Rx.Text = 0
                            Form_Debug.RichTextBox_TXRX.Clear()
                        End If
                    End If
                Next

            Else
                Return 0
            End If
            Return 1


        Catch ex As System.Exception

            CommErr = 1
            MsgBox("read timeout!!!")
            Return (0)

        End Try

    End Function

End Class
