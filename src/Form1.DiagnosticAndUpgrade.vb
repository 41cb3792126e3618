' Reads diagnostic values from the device, runs the firmware upgrade over the serial port, and
' writes the device configuration. Every device read has two paths: a raw command checked with
' CheckReplyDataCorrect, or a PelcoD_ helper whose four returned bytes are copied into
' ReplyMsg(3..6), so both paths share the same decoding. The upgrade path in sendfile sends the
' enter-download command, reopens the port at 115200, waits for the XModem 'C', transmits the
' file, then reconnects at the configured baud and reads the firmware version back.
' Update_Progress depends on fileSize and TransmittedSize, which sendfile resets before each
' transfer. UpdateConfigData packs the configuration fields into one integer, broadcasts it with
' command 0x21, then sets the PELCO-D extras and the LED state.
Imports System.Threading


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads temperatures, DC input, on-times, ambient light, boot count, error code, LED channel
    ''' voltages and over-range counts in a fixed order, filling the text boxes as each read
    ''' succeeds. The first failed read stops the rest, so boxes after it keep their old text.
    ''' </summary>
    Private Sub Button_sync_diagnostic_Click(sender As Object, e As EventArgs) Handles Button_sync_diagnostic.Click

        ' Sync_Action works as a busy flag, so a click that arrives while a sync is running is
        ' ignored. Every early exit sets it back to 0, and any new exit path must do the same or
        ' the button stops responding.
        If Sync_Action = 0 Then
            Sync_Action = 1

            Dim tmp_data(3) As Integer
            Dim tmp_int As Integer


            tmp_data(0) = 0 : tmp_data(1) = 0 : tmp_data(2) = 0 : tmp_data(3) = 0

            If CheckBox_PelcoD_EN.Checked = False Then
                ' Command 48 (0x30) expects an 8-byte reply. Bytes 3 to 6 hold the LED maximum,
                ' LED current, MCU maximum and MCU current temperatures, and each one goes through
                ' Conv_2sCompToInteger.
                SendCommandAndRecv(DeviceID, 48, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If

                'LED Temperature
                Config_LED_Temperature_Max = Conv_2sCompToInteger(ReplyMsg(3))
                Config_LED_Temperature_Cur = Conv_2sCompToInteger(ReplyMsg(4))

                Config_MCU_Temperature_Max = Conv_2sCompToInteger(ReplyMsg(5))
                Config_MCU_Temperature_Cur = Conv_2sCompToInteger(ReplyMsg(6))
            Else
                ' The PELCO-D helper returns the four temperature bytes in the same order as
                ' ReplyMsg(3..6) on the raw path.
                tmp_data = PelcoD_GetDiagTemperature()

                Config_LED_Temperature_Max = Conv_2sCompToInteger(tmp_data(0))
                Config_LED_Temperature_Cur = Conv_2sCompToInteger(tmp_data(1))
                Config_MCU_Temperature_Max = Conv_2sCompToInteger(tmp_data(2))
                Config_MCU_Temperature_Cur = Conv_2sCompToInteger(tmp_data(3))
            End If

            TextBox_LED_Temp.Text = "Max: " & Config_LED_Temperature_Max & "°C, Cur: " & Config_LED_Temperature_Cur & "°C"
            TextBox_MCU_Temp.Text = "Max: " & Config_MCU_Temperature_Max & "°C, Cur: " & Config_MCU_Temperature_Cur & "°C"

            'DC input
            If Get_DC_Voltage() = 0 Then
                ' Get_DC_Voltage returning 0 counts as a failed read, and the busy flag is cleared
                ' before leaving.
                Sync_Action = 0
                Exit Sub
            End If


            If CheckBox_PelcoD_EN.Checked = False Then
                '0x35: get LED_on_time, system
                SendCommandAndRecv(DeviceID, &H35, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                ' Copying the helper bytes into ReplyMsg lets the shared decoding below run
                ' unchanged for both protocols. This overwrites what the previous read left in the
                ' reply buffer.
                tmp_data = PelcoD_GetDiagSys_ontime()
                ReplyMsg(3) = tmp_data(0)
                ReplyMsg(4) = tmp_data(1)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            ' Builds a 32-bit value with ReplyMsg(3) as the most significant byte. For example,
            ' bytes 00 00 01 2C give 0x12C = 300.
            tmp_int = ReplyMsg(3)
            tmp_int = tmp_int << 8
            tmp_int = tmp_int Or ReplyMsg(4)
            tmp_int = tmp_int << 8
            tmp_int = tmp_int Or ReplyMsg(5)
            tmp_int = tmp_int << 8
            tmp_int = tmp_int Or ReplyMsg(6)
            Diag_SysPowerOnTime = tmp_int

            If CheckBox_PelcoD_EN.Checked = False Then
                '0x36: get LED_on_time, LED
                SendCommandAndRecv(DeviceID, &H36, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                tmp_data = PelcoD_GetDiagLED_ontime()
                ReplyMsg(3) = tmp_data(0)
                ReplyMsg(4) = tmp_data(1)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            tmp_int = ReplyMsg(3)
            tmp_int = tmp_int << 8
            tmp_int = tmp_int Or ReplyMsg(4)
            tmp_int = tmp_int << 8
            tmp_int = tmp_int Or ReplyMsg(5)
            tmp_int = tmp_int << 8
            tmp_int = tmp_int Or ReplyMsg(6)
            Diag_LEDPowerOnTime = tmp_int

            ' The Integer on-time values are converted to text implicitly when assigned.
            TextBox_System_PowerOnTime.Text = Diag_SysPowerOnTime
            TextBox_LEDonTime.Text = Diag_LEDPowerOnTime

            'Ambient Light sensor
            If Get_AmbientLightSensorValue() = 0 Then
                ' A zero from the ambient light read counts as failure, just like the other reads.
                Sync_Action = 0
                Exit Sub
            End If


            If CheckBox_PelcoD_EN.Checked = False Then
                '0x38: get bootcount
                SendCommandAndRecv(DeviceID, &H38, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                tmp_data = PelcoD_GetDiagBootcount()
                ReplyMsg(3) = tmp_data(0)
                ReplyMsg(4) = tmp_data(1)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            ' Same big-endian assembly as the on-time values: bytes 00 00 00 05 give a boot count
            ' of 5.
            tmp_int = ReplyMsg(3)
            tmp_int <<= 8
            tmp_int = tmp_int Or ReplyMsg(4)
            tmp_int <<= 8
            tmp_int = tmp_int Or ReplyMsg(5)
            tmp_int <<= 8
            tmp_int = tmp_int Or ReplyMsg(6)
            Diag_Bootcount = tmp_int

            TextBox_bootcount.Text = Diag_Bootcount

            '0x3f: get error code
            If CheckBox_PelcoD_EN.Checked = False Then
                SendCommandAndRecv(DeviceID, &H3F, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                tmp_data = PelcoD_GetDiagErrorcode()
                ReplyMsg(3) = tmp_data(0)
                ReplyMsg(4) = tmp_data(1)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            ' The error code is shown as eight hex digits with byte 3 first. For example, bytes 00
            ' 00 01 0A display as "0000010A".
            TextBox_error_code.Text = ReplyMsg(3).ToString("X2") & ReplyMsg(4).ToString("X2") & ReplyMsg(5).ToString("X2") & ReplyMsg(6).ToString("X2")

            'LED voltage
            '0x3a: get LED voltage
            If CheckBox_PelcoD_EN.Checked = False Then
                SendCommandAndRecv(DeviceID, &H3A, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                ' Index 0 to 3 selects the same channel as raw commands 0x3A to 0x3D. Only helper
                ' bytes 2 and 3 are used, so ReplyMsg(3) and ReplyMsg(4) keep whatever the earlier
                ' read put there.
                tmp_data = PelcoD_GetDiagLEDVoltage(0)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            ' The channel voltage is a 16-bit big-endian millivolt value. For example, 0x0C 0x80
            ' gives 3200 mV.
            tmp_int = ReplyMsg(5)
            tmp_int = (tmp_int << 8) Or ReplyMsg(6)
            TextBox_IR1.Text = "IR1: " & tmp_int & "mV"

            '0x3b: get LED voltage
            If CheckBox_PelcoD_EN.Checked = False Then
                SendCommandAndRecv(DeviceID, &H3B, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                tmp_data = PelcoD_GetDiagLEDVoltage(1)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            tmp_int = ReplyMsg(5)
            ' In Visual Basic, << binds tighter than Or, so this gives the same result as the
            ' bracketed form used for IR1.
            tmp_int = tmp_int << 8 Or ReplyMsg(6)
            TextBox_IR2.Text = "IR2: " & tmp_int & "mV"

            '0x3c: get LED voltage
            If CheckBox_PelcoD_EN.Checked = False Then
                SendCommandAndRecv(DeviceID, &H3C, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                tmp_data = PelcoD_GetDiagLEDVoltage(2)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            tmp_int = ReplyMsg(5)
            tmp_int = tmp_int << 8 Or ReplyMsg(6)
            TextBox_IR3.Text = "IR3: " & tmp_int & "mV"

            '0x3d: get LED voltage
            If CheckBox_PelcoD_EN.Checked = False Then
                SendCommandAndRecv(DeviceID, &H3D, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                tmp_data = PelcoD_GetDiagLEDVoltage(3)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            tmp_int = ReplyMsg(5)
            tmp_int = tmp_int << 8 Or ReplyMsg(6)
            TextBox_IR4.Text = "IR4: " & tmp_int & "mV"

            '0x42: get LED OCP count
            If CheckBox_PelcoD_EN.Checked = False Then
                ' Command 0x42 returns one over-range count byte per channel, in ReplyMsg(3) to
                ' ReplyMsg(6) for IR1 to IR4.
                SendCommandAndRecv(DeviceID, &H42, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                End If
            Else
                tmp_data = PelcoD_GetDiagOCPCounter()
                ReplyMsg(3) = tmp_data(0)
                ReplyMsg(4) = tmp_data(1)
                ReplyMsg(5) = tmp_data(2)
                ReplyMsg(6) = tmp_data(3)
            End If

            ' The counts are appended to the voltage text set just above, so this step must follow
            ' the four voltage reads.
            tmp_int = ReplyMsg(3)
            TextBox_IR1.Text &= ", over range count: " & tmp_int
            tmp_int = ReplyMsg(4)
            TextBox_IR2.Text &= ", over range count: " & tmp_int
            tmp_int = ReplyMsg(5)
            TextBox_IR3.Text &= ", over range count: " & tmp_int
            tmp_int = ReplyMsg(6)
            TextBox_IR4.Text &= ", over range count: " & tmp_int

            ' The step number is shown only when firmware is 201 or higher and drv_type is "A". On
            ' older firmware the controls' visibility is left as it was.
            If deviceFwVer >= 201 Then
                If drv_type = "A" Then
                    TextBox_MotorStepNumber.Visible = True
                    Label_StepNum.Visible = True

                    TextBox_MotorStepNumber.Text = PelcoD_GetDuty()
                Else
                    TextBox_MotorStepNumber.Visible = False
                    Label_StepNum.Visible = False
                End If
            End If


            ' Clearing the flag after the last step allows the next diagnostic click to run.
            Sync_Action = 0
        End If

    End Sub

    ''' <summary>
    ''' Command 0x11 carries the four payload bytes 05 05 0A 0A packed into one integer, with a
    ''' reply length of 0. This version targets the ID passed in rather than the one on the upgrade
    ''' form.
    ''' </summary>
    Public Sub EnterDownloadMode(ID As Integer)

        'enter upgrade mode
        'CMD 0x11, MSG data: 0x05, 0x05, 0x0A, 0x0A
        SendCommandAndRecv(ID, &H11, &H5050A0A, 0)

    End Sub

    ''' <summary>
    ''' Each failure after the mode switch leaves the port open at 115200. Only the success path
    ''' clicks the upgrade form's close button.
    ''' </summary>
    Public Sub sendfile()

        Dim filedata() As Byte
        Dim tempReact(3) As Byte
        Dim t As Integer = 0

        tempReact(0) = 0 : tempReact(1) = 0 : tempReact(2) = 0 : tempReact(3) = 0

        ' Dropping stale input first keeps old bytes from being read as a reply.
        SerialPort1.DiscardInBuffer()

        ' The empty-path check comes before any command is sent, so the device is never switched
        ' to download mode without a file.
        If Form_Upgrade.TextBox_filepath.Text = "" Then 'Check if no file is selected , take note: "" is empty string
            MsgBox("Please select bin file")
            Return 'exit this function if no file selected
        End If

        Form_Upgrade.TextBox_log.Text &= "Send upgrade CMD" & vbCrLf '带&和=必须联用，即&=，意思是拼接文本或数字并赋值，会造成望文生义的问题
        Form_Upgrade.ToolStripStatusLabel_Status.Text &= "Enter upgrade mode"


        ' After the download command the port is reopened at a fixed 115200 for the transfer. The
        ' configured baud rate is restored after the file is sent.
        FwUpgrade_EnterDownload()

        CloseSerialPort()

        OpenSerialPort(Form_Upgrade.cmbCOM.Text, 115200)

        ' The 3 s wait, the buffer discard and the 400 ms sleep give the device time to switch
        ' modes before the 'C' is polled for.
        TimeDelay(3000)
        Form_Upgrade.TextBox_log.Text &= "waiting for ack" & vbCrLf

        SerialPort1.DiscardInBuffer()
        Thread.Sleep(400)


        ' This loop ends when byte 67 ('C', the XModem request to start) arrives, or after 11
        ' passes without it. Each pass waits up to 500 ms, then drops the rest of the buffer so the
        ' next read sees a fresh byte.
        Do

            SerialPort1.ReadTimeout = 500

            Try

                ' ReadByte returns an Integer that is stored in a Byte. On a timeout, tempReact(0)
                ' keeps its previous value (0 at first) and the log gets " read timeout" with no
                ' line break.
                tempReact(0) = SerialPort1.ReadByte()
            Catch ex As Exception
                Form_Upgrade.TextBox_log.Text &= " read timeout"
            End Try
            SerialPort1.DiscardInBuffer()
            Thread.Sleep(50)


            Form_Upgrade.ToolStripStatusLabel_Status.Text &= "->"
            t += 1
        Loop Until tempReact(0) = 67 Or t > 10

        ' "X1" logs the byte in hex, so a correct 'C' appears as "43".
        Form_Upgrade.TextBox_log.Text &= "got c=" & tempReact(0).ToString("X1") & vbCrLf


        If tempReact(0) <> 67 Then
            MsgBox("Can't enter download mode")
            Form_Upgrade.TextBox_log.Text &= "retry(" & t & ")" & vbCrLf
            Form_Upgrade.ToolStripStatusLabel_Status.Text &= "X"
            Exit Sub
        End If

        '////////////////////////////////////////////////////////////////
        'sending file

        Form_Upgrade.ToolStripStatusLabel_Status.Text &= "OK->"
        TimeDelay(200)
        Form_Upgrade.ToolStripStatusLabel_Status.Text &= "->Send file..."
        Form_Upgrade.TextBox_log.Text &= "Send bin file..." & vbCrLf

        '//load file
        Dim fs As System.IO.FileStream

        ' The whole file is read into memory in one array. A zero-length file gives an empty array
        ' because ReDim to -1 has no elements.
        fs = New System.IO.FileStream(Form_Upgrade.TextBox_filepath.Text, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim length As Integer = Convert.ToInt32(fs.Length)

        ReDim filedata(length - 1)
        fs.Read(filedata, 0, length)
        fs.Close()

        ' Update_Progress adds to TransmittedSize and divides by fileSize, so both must be reset
        ' here before each transfer starts.
        fileSize = length
        TransmittedSize = 0

        ' The XModem1.XModem object is built with port and given the full byte array and its
        ' length in a single call.
        x_modem = New XModem1.XModem(port)

        x_modem.XmodemTransmit(filedata, length)

        Form_Upgrade.TextBox_log.SelectionStart = Form_Upgrade.TextBox_log.Text.Length()
        Form_Upgrade.TextBox_log.ScrollToCaret()
        Form_Upgrade.TextBox_log.Refresh()

        TimeDelay(1000)

        ' Closing and reopening at the baud rate chosen on the upgrade form returns to normal
        ' command traffic after the transfer.
        CloseSerialPort()

        Form_Upgrade.TextBox_log.Text &= "change to " & Form_Upgrade.cmbCOM.Text & " " & Form_Upgrade.ComboBox_config_baudrate.Text & vbCrLf
        Form_Upgrade.TextBox_log.SelectionStart = Form_Upgrade.TextBox_log.Text.Length()
        Form_Upgrade.TextBox_log.ScrollToCaret()
        Form_Upgrade.TextBox_log.Refresh()

        OpenSerialPort(Form_Upgrade.cmbCOM.Text, Form_Upgrade.ComboBox_config_baudrate.Text)

        TimeDelay(500)


        ' A correct 8-byte reply to the firmware version read means the new image booted.
        SendCommandAndRecv(Form_Upgrade.NumericUpDown_DeviceID.Value, Command.Get_FwVersion, 0, 8)

        System.Threading.Thread.Sleep(200)
        'read f/w ver


        If CheckReplyDataCorrect(8) = 0 Then

            ' If the version read fails, one more byte is awaited for up to 8 s. A 67 ('C') means
            ' the device is still asking for XModem data. t_data stays 0 on a timeout, and both
            ' outcomes leave Upgrade_SuccessFlag at 0.
            Dim t_data As Integer
            'no response!! "C"
            System.Threading.Thread.Sleep(50)
            SerialPort1.ReadTimeout = 8000
            Try

                t_data = SerialPort1.ReadByte()
            Catch ex As Exception
                MsgBox("read timeout! " & "Please check the connection!")
            End Try

            If t_data = 67 Then
                Form_Upgrade.TextBox_log.Text &= "still in upgrade mode" & vbCrLf
                Upgrade_SuccessFlag = 0
            Else
                Form_Upgrade.TextBox_log.Text &= "No response" & vbCrLf
                Upgrade_SuccessFlag = 0
            End If
            Exit Sub

        Else
            'read fw ver
            Dim ver_str As String = ReplyMsg(3).ToString("X2") & ReplyMsg(4).ToString("X2") & "/" & ReplyMsg(5).ToString("X2") & ReplyMsg(6).ToString("X2")

            ' The version string is bytes 3 and 4, a slash, then bytes 5 and 6, all in hex. For
            ' example, reply bytes 01 02 00 05 read as "0102/0005".
            Form_Upgrade.TextBox_log.Text &= "Read back F/W ver=" & ver_str
            Form_Upgrade.TextBox_log.SelectionStart = Form_Upgrade.TextBox_log.Text.Length()
            Form_Upgrade.TextBox_log.ScrollToCaret()

            Form_Upgrade.TextBox_log.Refresh()

            ' Upgrade_SuccessFlag becomes 1 only here, after a correct 8-byte version reply.
            Upgrade_SuccessFlag = 1
            Form_Upgrade.ToolStripStatusLabel_Status.Text &= "Done"

            MsgBox("F/W upgrade Complete! Current F/W version: " & ver_str)

            'Disconnect the COM after pop up the message box, to avoid Access to the port 'COM' is denied. if click upgrade again
            Form_Upgrade.CloseCom.PerformClick()
        End If


    End Sub


    ''' <summary>
    ''' Sends the same 0x11 command as EnterDownloadMode, but to the device ID chosen on the upgrade
    ''' form.
    ''' </summary>
    Public Sub FwUpgrade_EnterDownload()
        'enter upgrade mode
        'CMD 0x11, MSG data: 0x05, 0x05, 0x0A, 0x0A

        SendCommandAndRecv(Form_Upgrade.NumericUpDown_DeviceID.Value, &H11, &H5050A0A, 0)
    End Sub

    ''' <summary>
    ''' Writes the single ASCII character "A" to the port.
    ''' </summary>
    Public Sub FwUpgrade_SendA()
        SerialPort1.Write("A", 0, 1)
    End Sub


    Public Sub FwUpgrade()
        sendfile()
    End Sub

    ''' <summary>
    ''' Adds each transmitted chunk and recomputes the percentage with floating division, converted
    ''' to Integer. For example, 512 of 2048 bytes gives 25. The debug box shows the unclamped
    ''' figure, and the progress bar gets a value clamped to 100.
    ''' </summary>
    Public Sub Update_Progress(ByVal TXStringSize As Integer)
        TransmittedSize += TXStringSize
        Dim ProgressPercentage As Integer = (TransmittedSize / fileSize) * 100
        Form_Upgrade.TextBox_debug.Text = ProgressPercentage
        If ProgressPercentage > 100 Then
            ProgressPercentage = 100
        End If
        Form_Upgrade.ProgressBar1.Value = ProgressPercentage
        Form_Upgrade.ProgressBar1.Refresh()
    End Sub

    ''' <summary>
    ''' Packed layout from the low bit up: LED_Indicator bit 0, LightSensor_Trigger bits 1-3,
    ''' DO_Mode bits 4-7, DO_Active bit 8, DI_Active bit 9, LED_Select bits 10-12, LED_Control bits
    ''' 13-15, LED_Light_Level bits 16-20, Baudrate bits 21-23 and DeviceID from bit 24. Each value
    ''' must fit its width or it overlaps the field above it. For example, DeviceID 1 with every
    ''' other field 0 gives "01000000".
    ''' </summary>
    Public Sub UpdateConfigData()

        Dim msg1 As String = "Device ID has been changed.Please search again"
        Dim msg2 As String = "Baudrate has been changed.Please search again"
        Dim msg3 As String = "Device ID and Baudrate has been changed.Please search again"
        Dim caption As String = "Comfirm"
        Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
        Dim result1 As DialogResult
        Dim result2 As DialogResult
        Dim result3 As DialogResult
        Dim icon As MessageBoxIcon = MessageBoxIcon.Information

        Dim tempConfig As Integer

        ' start to assemble number from MSB to LSB, first is device ID, then Baudrate

        tempConfig = DeviceID
        tempConfig <<= 3
        tempConfig = tempConfig Or Config_Baudrate
        tempConfig <<= 5
        tempConfig = tempConfig Or Config_LED_Light_Level
        tempConfig <<= 3
        tempConfig = tempConfig Or Config_LED_Control
        tempConfig <<= 1
        tempConfig = tempConfig << 2

        tempConfig = tempConfig Or Config_LED_Select 'make sure LED mapping is OK
        tempConfig <<= 1
        tempConfig = tempConfig Or Config_DI_Active
        tempConfig <<= 1
        tempConfig = tempConfig Or Config_DO_Active
        tempConfig <<= 2
        tempConfig = tempConfig << 2

        tempConfig = tempConfig Or Config_DO_Mode
        tempConfig <<= 3
        tempConfig = tempConfig Or Config_LightSensor_Trigger
        tempConfig <<= 1
        tempConfig = tempConfig Or Config_LED_Indicator
        Form_Debug.TextBox_WriteConfig.Text = tempConfig.ToString("X8")

        ' The four branches cover: ID changed only, baud changed only, both changed, or neither. A
        ' baud change is detected by comparing the config combo with the connection combo. When
        ' something changes, the broadcast uses DeviceID_pre, the tree node is cleared and the
        ' user is asked to search again. DeviceID_pre is updated only when the ID itself changed.
        If (DeviceID <> DeviceID_pre) And (ComboBox_config_baudrate.SelectedIndex = ComboBox_baudrate.SelectedIndex) Then '//need check if force using different look on Config panel or not
            SendBroadcastCommandAndRecv(DeviceID_pre, &H21, tempConfig, 0)                           ' broadcast command
            result1 = MessageBox.Show(msg1 & " ID:" & DeviceID_pre & "->" & DeviceID, caption, buttons, icon)
            ClearCurrentTreeViewNode()
            DeviceID_pre = DeviceID
        ElseIf (DeviceID = DeviceID_pre) And (ComboBox_config_baudrate.SelectedIndex <> ComboBox_baudrate.SelectedIndex) Then '//need check if force using different look on Config panel or not
            SendBroadcastCommandAndRecv(DeviceID_pre, &H21, tempConfig, 0)                           ' broadcast command
            result2 = MessageBox.Show(msg2, caption, buttons, icon)
            ClearCurrentTreeViewNode()
        ElseIf (DeviceID <> DeviceID_pre) And (ComboBox_config_baudrate.SelectedIndex <> ComboBox_baudrate.SelectedIndex) Then '//need check if force using different look on Config panel or not
            SendBroadcastCommandAndRecv(DeviceID_pre, &H21, tempConfig, 0)                           ' broadcast command
            result3 = MessageBox.Show(msg3 & " ID:" & DeviceID_pre & "->" & DeviceID, caption, buttons, icon)
            ClearCurrentTreeViewNode()
            DeviceID_pre = DeviceID
        Else
            SendBroadcastCommandAndRecv(DeviceID, &H21, tempConfig, 0)                           ' broadcast command
        End If

        ' After a 200 ms pause, the PELCO-D thresholds, hysteresis, oversampling and dimming
        ' levels are sent only when deviceFwVer is at least FwVerForPELCO_D.
        TimeDelay(200)
        If deviceFwVer >= FwVerForPELCO_D Then
            'for PELCO_D protocol
            PelcoD_SetAmbientThresholdLvl(Config_LightSensor_Trigger_Pencentage)
            PelcoD_SetAmbientHyst_Ovsample(NumericUpDown_Hysteresis.Value, NumericUpDown_Oversample.Value)
            PelcoD_SetLEDdimmingByLS(NumericUpDown_thresh1.Value, NumericUpDown_thresh2.Value)

            If deviceFwVer >= 140 Then

                Dim tmp_data() As Byte = {0, 0}

                ' The duration is split into a high and a low byte. For example, 300 becomes 0x01
                ' and 0x2C. A value of 65536 or more would not fit in the high Byte.
                tmp_data(0) = NumericUpDown_duration.Value >> 8
                tmp_data(1) = (NumericUpDown_duration.Value) And &HFF
                PelcoD_SetLEDduration(tmp_data(0), tmp_data(1))
            End If


        End If


        ' Index 0 means off and sends 0 with command 0x27; any other index sends 1. The status
        ' picture is refreshed afterwards from Config_LED_Status.
        If ComboBox_LED_direct.SelectedIndex = 0 Then 'off
            Config_LED_Status = 0
            SendCommandAndRecv(DeviceID, &H27, 0, 0)                          'set LED status 
        Else
            Config_LED_Status = 1
            SendCommandAndRecv(DeviceID, &H27, 1, 0)                          'set LED status
        End If
        UpdateLED_STATUS_PIC()
    End Sub

    ''' <summary>
    ''' With apply-all checked, the user must confirm first. A YesNo box returns only Yes or No, and
    ''' No leaves without applying or syncing. Without apply-all the config is applied directly.
    ''' Either way, applying ends by clicking the status sync button so the panel shows the device's
    ''' new state.
    ''' </summary>
    Private Sub Button_Apply_Click(sender As Object, e As EventArgs) Handles Button_Apply.Click

        Dim msg As String = "Are you sure to apply all device on RS485 bus?"
        Dim caption As String = "Comfirm"
        Dim buttons As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim result As DialogResult
        Dim icon As MessageBoxIcon = MessageBoxIcon.Question
        If CheckBox_applyall.Checked = True Then

            result = MessageBox.Show(msg, caption, buttons, icon)
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    UpdateConfigData()

                Case Windows.Forms.DialogResult.No
                    Exit Sub

                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub

                Case Windows.Forms.DialogResult.Abort

                Case Windows.Forms.DialogResult.Retry

                Case Windows.Forms.DialogResult.Ignore

            End Select

        Else           ' Send broadcast command
            UpdateConfigData()
        End If

        Button_sync_status.PerformClick()

    End Sub

    ''' <summary>
    ''' The image changes only when Config_LED_Status differs from Config_LED_Status_pre, and _pre
    ''' is updated to match, so repeated calls with the same status leave the picture untouched.
    ''' </summary>
    Public Sub UpdateLED_STATUS_PIC()
        If (Config_LED_Status = 1) And (Config_LED_Status_pre = 0) Then
            PictureBox_LED_Status.Image = My.Resources.Resources.LED_ON
            Config_LED_Status_pre = 1
        ElseIf (Config_LED_Status = 0) And (Config_LED_Status_pre = 1) Then
            PictureBox_LED_Status.Image = My.Resources.Resources.LED_OFF
            Config_LED_Status_pre = 0
        End If

    End Sub


End Class
