' Reads and writes a device's factory record (firmware version, serial number, model, IR current,
' lens angles, production date and time), applies LED and I/O settings, and reads voltage
' diagnostics. A device is reached either by raw command/reply pairs or by PelcoD helper calls,
' and CheckBox_PelcoD_EN picks which. Raw replies land in the shared ReplyMsg buffer. The check
' functions test its 0xFF header and checksum, and callers stop as soon as a check returns 0.
' Sync_Action serves as a busy flag: the sync handler sets it, and every failure path resets it,
' including inside the check functions. Setting handlers store a selection in a Config_* field and
' send it to the device only when CheckBox_applybyClick is checked.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Sync_Button"
    ''' <summary>
    ''' Fills every factory text box from the device. A raw reply that fails its check ends the
    ''' handler early, so the fields after it keep their old text.
    ''' </summary>
    Private Sub Button_sync_factorycode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_sync_factorycode.Click
        Dim data, ModeTemp As Integer

        ' A click while a sync is still running is ignored until Sync_Action returns to 0.
        If Sync_Action = 0 Then
            Sync_Action = 1

            If CheckBox_PelcoD_EN.Checked = False Then
                'get fw version
                SendCommandAndRecv(DeviceID, Command.Get_FwVersion, 0, 8)
                ' Bytes 3 to 6 of the 8-byte reply are shown as "AABB/CCDD". The first four
                ' characters later select the serial-number format.
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                Else
                    TextBox_Fac_FwVer.Text = ReplyMsg(3).ToString("X2") & ReplyMsg(4).ToString("X2") & "/" & ReplyMsg(5).ToString("X2") & ReplyMsg(6).ToString("X2")
                    ' The firmware text is four hex digits read back as a decimal number. Bytes 01
                    ' 40 give "0140", which becomes 140. Val stops at a hex digit A to F, so "014A"
                    ' gives 14.
                    ModeTemp = Val(TextBox_Fac_FwVer.Text.Substring(0, 4))
                    ' Below 135, request 20 returns 10 bytes, and six serial bytes give 12 hex
                    ' digits. Otherwise it returns 12 bytes, and the low nibble of byte 4 plus
                    ' bytes 5 to 10 give 13 digits. Button_fac_upload_Click splits the serial
                    ' using the same threshold.
                    If ModeTemp < 135 Then
                        'get SN
                        SendCommandAndRecv(DeviceID, 20, 0, 10)
                        If CheckReplyDataCorrect_10b(10) = 0 Then
                            Sync_Action = 0
                            Exit Sub
                        Else
                            TextBox_Fac_SN.Text = ReplyMsg(3).ToString("X2") & ReplyMsg(4).ToString("X2") & ReplyMsg(5).ToString("X2") & ReplyMsg(6).ToString("X2") + ReplyMsg(7).ToString("X2") + ReplyMsg(8).ToString("X2")
                        End If
                    Else
                        SendCommandAndRecv(DeviceID, 20, 0, 12)
                        If CheckReplyDataCorrect_12b(12) = 0 Then
                            Sync_Action = 0
                            Exit Sub
                        Else
                            TextBox_Fac_SN.Text = (ReplyMsg(4) And &HF).ToString("X1") & ReplyMsg(5).ToString("X2") & ReplyMsg(6).ToString("X2") & ReplyMsg(7).ToString("X2") + ReplyMsg(8).ToString("X2") + ReplyMsg(9).ToString("X2") + ReplyMsg(10).ToString("X2")
                        End If
                    End If
                End If

                'get model id
                SendCommandAndRecv(DeviceID, 21, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                Else
                    TextBox_Fac_Model.Text = ReplyMsg(3).ToString("X2") & ReplyMsg(4).ToString("X2") & ReplyMsg(5).ToString("X2") & ReplyMsg(6).ToString("X2")
                End If
                'get ir current
                SendCommandAndRecv(DeviceID, 23, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                Else
                    ' Only bytes 4 and 6 are used: the maximum current and the default current.
                    TextBox_Fac_MaxCurrent.Text = CStr(ReplyMsg(4))
                    TextBox_Fac_DefCurrent.Text = CStr(ReplyMsg(6))
                End If

                Get_Fac_LensAngle()
                'get production date
                SendCommandAndRecv(DeviceID, 25, 0, 8)
                If CheckReplyDataCorrect(8) = 0 Then
                    Sync_Action = 0
                    Exit Sub
                Else
                    data = ReplyMsg(3)
                    ' The year is big-endian in bytes 3 and 4, so 07 E7 gives 2023. Year, month
                    ' and day are clamped only from above, and the clamps overwrite ReplyMsg in
                    ' place.
                    data = (data << 8) Or (ReplyMsg(4))
                    If data > 2099 Then
                        data = 2099
                    End If

                    If ReplyMsg(5) > 12 Then
                        ReplyMsg(5) = 12
                    End If

                    If ReplyMsg(6) > 31 Then
                        ReplyMsg(6) = 31
                    End If

                    ' Produces "YYYY/MM/DD", for example "2023/05/09". The upload reads the text
                    ' back at positions 1, 6 and 9, so the layout must stay fixed.
                    TextBox_Fac_Date.Text = Format$(data, "0000") & "/" & Format$(ReplyMsg(5), "00") & "/" & Format$(ReplyMsg(6), "00")

                    'get production time
                    SendCommandAndRecv(DeviceID, 26, 0, 8)
                    ' The time request sits inside the date's success branch, so a failed date
                    ' reply also skips the time.
                    If CheckReplyDataCorrect(8) = 0 Then
                        Sync_Action = 0
                        Exit Sub
                    Else
                        ' Hour, minute and second come from bytes 4 to 6 and are capped at 24, 60
                        ' and 60. Byte 3 is not shown, and the upload sends 0 in its place.
                        If ReplyMsg(4) > 24 Then
                            ReplyMsg(4) = 24
                        End If

                        If ReplyMsg(5) > 60 Then
                            ReplyMsg(5) = 60
                        End If

                        If ReplyMsg(6) > 60 Then
                            ReplyMsg(6) = 60
                        End If

                        ' The "HH:MM:SS" layout matches the Mid positions 1, 4 and 7 used by the
                        ' upload.
                        TextBox_Fac_Time.Text = Format$(ReplyMsg(4), "00") & ":" & Format$(ReplyMsg(5), "00") & ":" & Format$(ReplyMsg(6), "00")
                    End If
                End If
            Else
                ' The PelcoD path runs no reply checks and takes its values from the arrays the
                ' helpers return. Element 0 of the serial array is not displayed.
                Dim sn_arr() As Integer = {0, 0, 0, 0, 0, 0, 0, 0}
                Dim pelco_reply() As Integer = {0, 0, 0, 0}

                pelco_reply = PelcoD_GetFwVersion()
                TextBox_Fac_FwVer.Text = pelco_reply(0).ToString("X2") & pelco_reply(1).ToString("X2") & "/" & pelco_reply(2).ToString("X2") & pelco_reply(3).ToString("X2")

                'get SN 
                sn_arr = PelcoD_GetSerialNum()
                TextBox_Fac_SN.Text = sn_arr(1).ToString("X1") & sn_arr(2).ToString("X2") & sn_arr(3).ToString("X2") & sn_arr(4).ToString("X2") + sn_arr(5).ToString("X2") + sn_arr(6).ToString("X2") + sn_arr(7).ToString("X2")

                'get model id
                pelco_reply = PelcoD_GetModelID()
                TextBox_Fac_Model.Text = pelco_reply(0).ToString("X2") & pelco_reply(1).ToString("X2") & pelco_reply(2).ToString("X2") & pelco_reply(3).ToString("X2")

                'get ir current
                pelco_reply = PelcoD_GetCurrent()
                TextBox_Fac_MaxCurrent.Text = CStr(pelco_reply(1))
                TextBox_Fac_DefCurrent.Text = CStr(pelco_reply(3))

                Get_Fac_LensAngle()

                pelco_reply = PelcoD_GetFacDate()
                ' Elements 0 and 1 form the year, as in the raw path, but no clamping is applied
                ' here.
                pelco_reply(0) = (pelco_reply(0) << 8) Or (pelco_reply(1))
                TextBox_Fac_Date.Text = Format$(pelco_reply(0), "0000") & "/" & Format$(pelco_reply(2), "00") & "/" & Format$(pelco_reply(3), "00")
                pelco_reply = PelcoD_GetFacTime()
                TextBox_Fac_Time.Text = Format$(pelco_reply(1), "00") & ":" & Format$(pelco_reply(2), "00") & ":" & Format$(pelco_reply(3), "00")
            End If

            ' The duty read depends on deviceFwVer, not on the ModeTemp value parsed from the text
            ' box above.
            If deviceFwVer >= 140 Then
                Get_Duty()
            End If
            ' Reached only when every step succeeded, since each failure has already cleared the
            ' flag itself.
            Sync_Action = 0
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes the text boxes back to the device with commands 148 to 155. It expects text in the
    ''' layouts a sync produces. TextBox_Fac_FwVer needs at least four characters, otherwise
    ''' Substring throws.
    ''' </summary>
    Private Sub Button_fac_upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_fac_upload.Click
        Dim data1, data2, data3, data4, ModeTemp As Integer

        ModeTemp = Val(TextBox_Fac_FwVer.Text.Substring(0, 4))

        ' A 12-digit serial such as "0123456789AB" is sent as "&H0123" with command 155 and
        ' "&H456789AB" with command 148. A 13-digit serial is split after five digits instead.
        If ModeTemp < 135 Then
            SendCommandAndRecv(DeviceID, 155, "&H" & (Mid$(TextBox_Fac_SN.Text, 1, 4)), 0)
            SendCommandAndRecv(DeviceID, 148, "&H" & Mid$(TextBox_Fac_SN.Text, 5, 8), 0)
        Else
            SendCommandAndRecv(DeviceID, 155, "&H" & (Mid$(TextBox_Fac_SN.Text, 1, 5)), 0)
            SendCommandAndRecv(DeviceID, 148, "&H" & Mid$(TextBox_Fac_SN.Text, 6, 8), 0)
        End If
        SendCommandAndRecv(DeviceID, 149, "&H" & (Mid$(TextBox_Fac_Model.Text, 1, 8)), 0)

        ' The default current takes two hex digits, so 10 goes out as 0A below the 00 byte.
        SendCommandAndRecv(DeviceID, 151, "&H" & Hex(TextBox_Fac_MaxCurrent.Text) + "00" + Hex(TextBox_Fac_DefCurrent.Text).PadLeft(2, "0"c), 0)

        ' The text is converted implicitly to Integer, so non-numeric text throws before anything
        ' is sent.
        data1 = TextBox_Fac_Lens1_StartAngle.Text
        data2 = TextBox_Fac_Lens1Angle.Text
        data3 = TextBox_Fac_Lens2_StartAngle.Text
        data4 = TextBox_Fac_Lens2Angle.Text
        SendCommandByteAndRecv(DeviceID, 152, data1, data2, data3, data4, 0)

        ' The year goes out as high byte then low byte: 2023 >> 8 = 7 and 2023 Mod 256 = 231. This
        ' reverses how the sync handler built it.
        data1 = Mid$(TextBox_Fac_Date.Text, 1, 4)
        data1 = data1 >> 8
        data2 = Mid$(TextBox_Fac_Date.Text, 1, 4)
        data2 = data2 Mod 256
        data3 = Mid$(TextBox_Fac_Date.Text, 6, 2)
        data4 = Mid$(TextBox_Fac_Date.Text, 9, 2)

        SendCommandByteAndRecv(DeviceID, 153, data1, data2, data3, data4, 0)

        ' The time command carries a zero first byte and then the hour, minute and second.
        data1 = 0
        data2 = Mid$(TextBox_Fac_Time.Text, 1, 2)
        data3 = Mid$(TextBox_Fac_Time.Text, 4, 2)
        data4 = Mid$(TextBox_Fac_Time.Text, 7, 2)

        SendCommandByteAndRecv(DeviceID, 154, data1, data2, data3, data4, 0)
    End Sub
#Region "lab"

    ''' <summary>
    ''' DeviceID changes locally on every change, and it is sent to the device only in
    ''' apply-by-click mode.
    ''' </summary>
    Private Sub NumericUpDown_DeviceID_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_DeviceID.ValueChanged
        DeviceID = Convert.ToByte(NumericUpDown_DeviceID.Value)
        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetDeviceID(DeviceID)
        End If
    End Sub

    Private Sub ComboBox_config_baudrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_config_baudrate.SelectedIndexChanged
        Config_Baudrate = ComboBox_config_baudrate.SelectedIndex

        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetBaudrate(Config_Baudrate)
        End If
    End Sub

    ''' <summary>
    ''' Index 0 shows the duration controls, 1 the direct group, 2 the timer group and 4 the
    ''' threshold group. Index 3 shows none of them. Resetting ComboBox_LED_direct can fire its
    ''' handler, which sends command 39 when Sync_Action is 0.
    ''' </summary>
    Private Sub ComboBox_LED_CTRL_MODE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_LED_CTRL_MODE.SelectedIndexChanged
        Config_LED_Control = ComboBox_LED_CTRL_MODE.SelectedIndex

        If ComboBox_LED_CTRL_MODE.SelectedIndex = 0 Then
            Label_duration.Location = New Point(260, 139)
            NumericUpDown_duration.Location = New Point(340, 135)
            Label_duration.Visible = True
            NumericUpDown_duration.Visible = True
        Else
            Label_duration.Visible = False
            NumericUpDown_duration.Visible = False
        End If

        If ComboBox_LED_CTRL_MODE.SelectedIndex = 1 Then
            GroupBox_LED_Direct.Visible = 1
            ComboBox_LED_direct.SelectedIndex = 0
            GroupBox_LED_Direct.Location = New Point(247, 93)
        Else
            GroupBox_LED_Direct.Visible = 0
        End If

        If ComboBox_LED_CTRL_MODE.SelectedIndex = 2 Then
            GroupBox_LED_Timer.Visible = 1
            GroupBox_LED_Timer.Location = New Point(247, 93)
        Else
            GroupBox_LED_Timer.Visible = 0
        End If

        If ComboBox_LED_CTRL_MODE.SelectedIndex = 4 Then
            GroupBox_Thresh12.Visible = 1
            GroupBox_Thresh12.Location = New Point(247, 93)
        Else
            GroupBox_Thresh12.Visible = 0
        End If

        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetLEDctrl(Config_LED_Control)
        End If
    End Sub

    ''' <summary>
    ''' The selection is only stored here and is never sent from this handler.
    ''' </summary>
    Private Sub ComboBox_LED_Select_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_LED_Select.SelectedIndexChanged
        Config_LED_Select = ComboBox_LED_Select.SelectedIndex
    End Sub

    ''' <summary>
    ''' Index 0 maps to 0, and every other index maps to 1.
    ''' </summary>
    Private Sub ComboBox_LED_indicator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_LED_indicator.SelectedIndexChanged
        If ComboBox_LED_indicator.SelectedIndex = 0 Then
            Config_LED_Indicator = 0
        Else
            Config_LED_Indicator = 1
        End If

        If CheckBox_applybyClick.Checked = True Then
            PelcoD_Setindicator(Config_LED_Indicator)
        End If
    End Sub

    ''' <summary>
    ''' The 100 ms sleep blocks the UI thread on every scroll event.
    ''' </summary>
    Private Sub TrackBar_LightLvl_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_LightLvl.Scroll
        Dim result As Single

        System.Threading.Thread.Sleep(100)
        result = TrackBar_LightLvl.Value
        ' Maps the track value onto 0 to 31. A value of 60 gives 16, a value of 100 gives 32 and
        ' is held at 31, and values below 20 go negative. The device, however, receives the raw
        ' track value and not this level.
        result = result - 20
        result = (result * 32) / 80
        If (result >= 32I) Then
            result = 31.0!
        End If

        Config_LED_Light_Level = CInt(result)
        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetBrightness(TrackBar_LightLvl.Value)
        End If
    End Sub

    Private Sub ComboBox_LED_direct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_LED_direct.SelectedIndexChanged
        ' Command 39 goes out only when no sync is running. The status picture is refreshed either
        ' way.
        If Sync_Action = 0 Then
            If ComboBox_LED_direct.SelectedIndex = 0 Then
                Config_LED_Status = 0
                SendCommandByteAndRecv(DeviceID, 39, 0, 0, 0, 0, 0)
            Else
                Config_LED_Status = 1
                SendCommandByteAndRecv(DeviceID, 39, 0, 0, 0, 1, 0)
            End If

            If CheckBox_applybyClick.Checked = True Then
                PelcoD_SetLEDstate(Config_LED_Status)
            End If
        End If

        UpdateLED_STATUS_PIC()
    End Sub

    ''' <summary>
    ''' Each polarity handler sends both values, pairing the new one with the other's stored
    ''' setting.
    ''' </summary>
    Private Sub ComboBox_DI_Active_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_DI_Active.SelectedIndexChanged
        Config_DI_Active = ComboBox_DI_Active.SelectedIndex

        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetDIOpolarity(Config_DI_Active, Config_DO_Active)
        End If
    End Sub

    Private Sub ComboBox_DO_active_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_DO_active.SelectedIndexChanged
        Config_DO_Active = ComboBox_DO_active.SelectedIndex

        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetDIOpolarity(Config_DI_Active, Config_DO_Active)
        End If
    End Sub

    Private Sub ComboBox_DO_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_DO_Mode.SelectedIndexChanged
        Config_DO_Mode = ComboBox_DO_Mode.SelectedIndex

        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetDoMode(Config_DO_Mode)
        End If
    End Sub

    ''' <summary>
    ''' Converts the slider position into a displayed angle between the start angle and the Lens1
    ''' angle. Restarting Timer2 with a 1000 ms interval restarts its countdown on each scroll.
    ''' </summary>
    Private Sub TrackBar_AngleLvl_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_AngleLvl.Scroll
        Dim data As Integer

        Config_Angle_Level = TrackBar_AngleLvl.Value
        Timer2.Enabled = 0

        ' Older firmware scales by 256 twice, and the Integer assignments round at every step.
        ' With value 32768, start 10 and angle 90: 32768/256 = 128, 128*80 = 10240, and 10240/256
        ' = 40. The newer branch gives 32768*80/65536 = 40. Both show 90 - 40 = 50°.
        If deviceFwVer < FwVerForPELCO_D Then
            data = TrackBar_AngleLvl.Value
            data = data / 256
            data = data * (CDbl(TextBox_Fac_Lens1Angle.Text) - CDbl(TextBox_Fac_Lens1_StartAngle.Text))
            data = data / 256
        Else
            data = TrackBar_AngleLvl.Value
            data = data * (CDbl(TextBox_Fac_Lens1Angle.Text) - CDbl(TextBox_Fac_Lens1_StartAngle.Text))
            data = data / 65536
        End If

        data = CDbl(TextBox_Fac_Lens1Angle.Text) - data
        Label_angle.Text = CStr(data) + "°"

        Timer2.Interval = 1000
        Timer2.Enabled = 1
    End Sub

    Private Sub Button_ToolSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ToolSetting.Click
        ' Toggles factory mode. This shows or hides the upload button, the editable factory boxes,
        ' the PelcoD and apply-by-click checkboxes, the duty group and the debug window.
        If FactoryCodeWriteEn = 0 Then
            FactoryCodeWriteEn = 1
            Button_fac_upload.Visible = 1

            Form_Debug.Show()
            ' Places the debug window 710 pixels to the right of the main form.
            Form_Debug.Location = New Point(Me.Location.X + 710, Me.Location.Y)
            EnableFacroryTextBox()

            ComboBox_UpdateType.Visible = True
            CheckBox_applybyClick.Visible = True
            CheckBox_PelcoD_EN.Visible = 1
            GroupBox_Duty.Visible = True
        Else
            FactoryCodeWriteEn = 0
            Button_fac_upload.Visible = 0
            DisableFacroryTextBox()
            CheckBox_applybyClick.Visible = 0
            CheckBox_PelcoD_EN.Visible = 0
            GroupBox_Duty.Visible = 0

            Form_Debug.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns 1 on success and 0 when any raw reply fails. The PelcoD results are copied into
    ''' ReplyMsg(3..6), so one decoding serves both paths.
    ''' </summary>
    Function Get_DC_Voltage()
        Dim data, data1, data2, data3 As Integer
        Dim pelco_reply() As Integer

        If CheckBox_PelcoD_EN.Checked = False Then
            'get voltage
            SendCommandAndRecv(DeviceID, 49, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then
                Return (0)
            End If
        Else
            pelco_reply = PelcoD_GetDiagMaxVoltage()
            ReplyMsg(3) = pelco_reply(0)
            ReplyMsg(4) = pelco_reply(1)
            ReplyMsg(5) = pelco_reply(2)
            ReplyMsg(6) = pelco_reply(3)
        End If

        ' Each value is two big-endian bytes in millivolts, so 30 39 gives 12345, shown as
        ' 12.345V. Command 49 carries the maximum and average, and command 50 carries the minimum
        ' and current values.
        data = ReplyMsg(3)
        data = (data << 8) Or (ReplyMsg(4))
        data1 = ReplyMsg(5)
        data1 = (data1 << 8) Or (ReplyMsg(6))


        If CheckBox_PelcoD_EN.Checked = False Then
            'get voltage
            SendCommandAndRecv(DeviceID, 50, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then
                Return (0)
            End If
        Else
            pelco_reply = PelcoD_GetDiagCurVoltage()
            ReplyMsg(3) = pelco_reply(0)
            ReplyMsg(4) = pelco_reply(1)
            ReplyMsg(5) = pelco_reply(2)
            ReplyMsg(6) = pelco_reply(3)
        End If

        data2 = ReplyMsg(3)
        data2 = (data2 << 8) Or (ReplyMsg(4))
        data3 = ReplyMsg(5)
        data3 = (data3 << 8) Or (ReplyMsg(6))

        Diag_ACDC_Voltage_Max = data / 1000
        Diag_ACDC_Voltage_Avg = data1 / 1000
        Diag_ACDC_Voltage_Min = data2 / 1000
        Diag_ACDC_Voltage_Cur = data3 / 1000
        TextBox_DC_Max.Text = CStr(Diag_ACDC_Voltage_Max) + "V"
        TextBox_DC_Avg.Text = CStr(Diag_ACDC_Voltage_Avg) + "V"
        TextBox_DC_Cur.Text = CStr(Diag_ACDC_Voltage_Cur) + "V"
        TextBox_DC_Min.Text = CStr(Diag_ACDC_Voltage_Min) + "V"

        If CheckBox_PelcoD_EN.Checked = False Then
            SendCommandAndRecv(DeviceID, 64, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then
                Return (0)
            End If
        Else
            ' Only elements 1 and 3 are copied, because the decoding below reads just bytes 4 and
            ' 6.
            pelco_reply = PelcoD_GetDiagOutrangeCounter()
            ReplyMsg(4) = pelco_reply(1)
            ReplyMsg(6) = pelco_reply(3)
        End If


        data2 = ReplyMsg(4)
        data3 = ReplyMsg(6)

        TextBox_DC_count.Text = CStr(data3)

        ' The overheat count is appended to whatever the temperature boxes already hold. Those
        ' boxes should be filled first, and each repeated call appends again. The MCU count is
        ' always shown as 0.
        TextBox_LED_Temp.Text = TextBox_LED_Temp.Text & ", Overheat count: " & CStr(data2)
        TextBox_MCU_Temp.Text = TextBox_MCU_Temp.Text & ", Overheat count: 0"

        Return (1)
    End Function

    ''' <summary>
    ''' Raw commands only. Command 51 gives the maximum and average in millivolts, and command 52
    ''' gives the current value from bytes 5 and 6.
    ''' </summary>
    Function Get_POE()
        Dim data, data1, data2 As Integer

        SendCommandAndRecv(DeviceID, 51, 0, 8)
        If CheckReplyDataCorrect(8) = 0 Then
            Return (0)
        End If

        data = ReplyMsg(3)
        data = (data << 8) Or (ReplyMsg(4))
        data1 = ReplyMsg(5)
        data1 = (data1 << 8) Or (ReplyMsg(6))


        SendCommandAndRecv(DeviceID, 52, 0, 8)
        If CheckReplyDataCorrect(8) = 0 Then
            Return (0)
        End If

        data2 = ReplyMsg(5)
        data2 = (data2 << 8) Or (ReplyMsg(6))

        Diag_POE_Voltage_Max = data / 1000
        Diag_POE_Voltage_Avg = data1 / 1000
        Diag_POE_Voltage_Cur = data2 / 1000
        TextBox_PoE_Max.Text = CStr(Diag_POE_Voltage_Max) + "V"
        TextBox_PoE_Avg.Text = CStr(Diag_POE_Voltage_Avg) + "V"
        TextBox_PoE_Cur.Text = CStr(Diag_POE_Voltage_Cur) + "V"

        Return (1)
    End Function

    ''' <summary>
    ''' Returns 1 when byte 0 is 0xFF and the last byte matches the checksum: checksumCal for length
    ''' 8, checksumCal7b for any other length. On failure it logs to the debug window, zeroes the
    ''' first Length bytes and clears Sync_Action.
    ''' </summary>
    Function CheckReplyDataCorrect(ByVal Length As Integer)
        Dim i As Integer

        If Length = 8 Then
            If ((ReplyMsg(0) <> &HFF) Or (ReplyMsg(Length - 1) <> checksumCal(ReplyMsg))) Then
                Form_Debug.RichTextBox_TXRX.AppendText("wrong chks, recieve:" + CStr(ReplyMsg(Length - 1)) + " =/=" + Hex(checksumCal(ReplyMsg)) + vbCrLf)
                For i = 0 To (Length - 1)
                    ReplyMsg(i) = 0
                Next
                Sync_Action = 0
                Return (0)
            End If
        Else
            If ((ReplyMsg(0) <> &HFF) Or (ReplyMsg(Length - 1) <> checksumCal7b(ReplyMsg))) Then
                Form_Debug.RichTextBox_TXRX.AppendText("wrong chks, recieve:" + CStr(ReplyMsg(Length - 1)) + " =/=" + Hex(checksumCal(ReplyMsg)) + vbCrLf)
                For i = 0 To (Length - 1)
                    ReplyMsg(i) = 0
                Next
                Sync_Action = 0
                Return (0)
            End If
        End If
        Return (1)
    End Function

    ''' <summary>
    ''' Runs the same test as CheckReplyDataCorrect for the 8-byte checksum, but without logging or
    ''' clearing the buffer.
    ''' </summary>
    Function CheckReplyData(ByVal Length As Integer)
        If ((ReplyMsg(0) <> &HFF) Or (ReplyMsg(Length - 1) <> checksumCal(ReplyMsg))) Then
            Sync_Action = 0
            Return (0)
        End If
        Return (1)
    End Function

    ''' <summary>
    ''' Uses the 10-byte checksum and reports a failure in a modal message box.
    ''' </summary>
    Function CheckReplyDataCorrect_10b(ByVal Length As Integer)
        Dim i As Integer

        If ((ReplyMsg(0) <> &HFF) Or (ReplyMsg(Length - 1) <> checksumCal_10b(ReplyMsg))) Then
            MsgBox("wrong chks, recieve:" + CStr(ReplyMsg(Length - 1)) + " =/=" + Hex(checksumCal_10b(ReplyMsg)))
            For i = 0 To (Length - 1)
                ReplyMsg(i) = 0
            Next
            Sync_Action = 0
            Return (0)
        End If
        Return (1)
    End Function

    ''' <summary>
    ''' Uses the 12-byte checksum and reports a failure in a modal message box, otherwise behaving
    ''' like the 10-byte check.
    ''' </summary>
    Function CheckReplyDataCorrect_12b(ByVal Length As Integer)
        Dim i As Integer

        If ((ReplyMsg(0) <> &HFF) Or (ReplyMsg(Length - 1) <> checksumCal_12b(ReplyMsg))) Then
            MsgBox("(12b)wrong chks, recieve:" + CStr(ReplyMsg(Length - 1)) + " =/=" + Hex(checksumCal_12b(ReplyMsg)))
            For i = 0 To (Length - 1)
                ReplyMsg(i) = 0
            Next
            Sync_Action = 0
            Return (0)
        End If
        Return (1)
    End Function
    ''' <summary>
    ''' Reads a byte as signed two's complement: 200 gives 255 - 200 + 1 = 56, which becomes -56. A
    ''' value of 255 gives -1, 128 gives -128, and 0 to 127 are unchanged.
    ''' </summary>
    Function Conv_2sCompToInteger(ByVal data As Byte)
        Dim data1 As Integer

        data1 = data
        If (data > 127) Then
            data1 = 255 - data + 1
            data1 = -(data1)
        Else
            data1 = data
        End If

        Return data1
    End Function
#End Region

End Class
