' Reads the device's configuration, clock, light sensor, input/output and lens state into the
' form's controls and Config_ fields, and sends matching write, clear, restore and reset commands.
' Most operations pick a transport from CheckBox_PelcoD_EN. When it is unchecked,
' SendCommandAndRecv or SendCommandByteAndRecv address a register number and leave the reply in
' the shared ReplyMsg buffer, which CheckReplyDataCorrect validates before any byte is decoded.
' When it is checked, PelcoD_ helpers are used instead; the ones here build a 7-byte frame
' starting with &HFF and DeviceID, with a checksum in the last byte. Because every read overwrites
' ReplyMsg, each reply must be decoded before the next command is sent.
Imports System
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the 8-byte reply of register &amp;H20 and unpacks packed bit fields from bytes 4 to 6
    ''' into Config_ fields and combo box indexes. Returns 1 on success, or 0 if the reply fails
    ''' validation or byte 2 does not echo the register. Setting SelectedIndex or NumericUpDown
    ''' values here can raise those controls' change handlers, which may send commands back when
    ''' CheckBox_applybyClick is checked.
    ''' </summary>
    Function Get_ConfigurationStatus()
        Dim temp_adr As Integer
        Dim regAdr As Integer = &H20
        Call SendCommandAndRecv(DeviceID, regAdr, 0, 8)
        If CheckReplyDataCorrect(8) = 0 Then
            Return 0
        ElseIf ReplyMsg(2) <> regAdr Then 'cmd
            Return 0
        End If

        Dim str As String
        str = ReplyMsg(3).ToString("X2") + ReplyMsg(4).ToString("X2") + ReplyMsg(5).ToString("X2") + ReplyMsg(6).ToString("X2")

        Form_Debug.TextBox_ReadConfig.Text = str

        Dim NumChk As Single
        ' Byte 4 holds the baud-rate index in bits 7-5 and the LED light level in bits 4-0; for
        ' example &HA5 (1010 0101) gives baud index 5 and level 5.
        temp_adr = ReplyMsg(4)
        Config_Baudrate = temp_adr >> 5
        If Config_Baudrate >= 7 Then Config_Baudrate = 7
        ComboBox_config_baudrate.SelectedIndex = Config_Baudrate
        Config_LED_Light_Level = temp_adr And &H1F
        NumChk = Config_LED_Light_Level
        NumChk = NumChk * 80 / 31 + 20

        ' Byte 5 holds LED control in bits 7-5, LED status in bit 4, LED select in bits 3-2, DI
        ' active in bit 1 and DO active in bit 0. For example &HB6 (1011 0110) gives control 5
        ' (later clamped to 4), status 1, select 1, DI 1, DO 0.
        temp_adr = ReplyMsg(5)
        Config_LED_Control = temp_adr >> 5 And 7

        Config_LED_Status = (temp_adr >> 4) And 1
        ComboBox_LED_direct.SelectedIndex = Config_LED_Status
        UpdateLED_STATUS_PIC()

        Config_LED_Select = (temp_adr >> 2) And 3
        ' The two-bit field can reach 3, but the combo box is only given indexes 0 to 2.
        If Config_LED_Select > 2 Then Config_LED_Select = 2

        ComboBox_FadeInOut.SelectedIndex = Config_LED_Select
        Config_DI_Active = (temp_adr >> 1) And 1
        Config_DO_Active = temp_adr And 1
        ComboBox_DI_Active.SelectedIndex = Config_DI_Active
        ComboBox_DO_active.SelectedIndex = Config_DO_Active

        ' Byte 6 holds DO mode in bits 5-4, the light-sensor trigger index in bits 3-1 and the LED
        ' indicator in bit 0.
        temp_adr = ReplyMsg(6)
        If Config_LED_Control > 4 Then Config_LED_Control = 4
        ComboBox_LED_CTRL_MODE.SelectedIndex = Config_LED_Control
        Config_DO_Mode = (temp_adr >> 4) And 3
        If Config_DO_Mode > 2 Then Config_DO_Mode = 2
        ComboBox_DO_Mode.SelectedIndex = Config_DO_Mode
        Config_LightSensor_Trigger = (temp_adr >> 1) And 7
        If Config_LightSensor_Trigger > 6 Then Config_LightSensor_Trigger = 6

        ' Only older firmware has its trigger index turned into a percentage here. Setting Value
        ' fires NumericUpDown_TriggerLvl_ValueChanged, which recomputes Config_LightSensor_Trigger
        ' from that percentage.
        If deviceFwVer < FwVerForPELCO_D Then
            NumericUpDown_TriggerLvl.Value = Convert_Trigger2Level(Config_LightSensor_Trigger)
        End If

        Config_LED_Indicator = temp_adr And 1
        ComboBox_LED_indicator.SelectedIndex = Config_LED_Indicator
        Return 1
    End Function

    ''' <summary>
    ''' Re-reads register &amp;H20 but decodes only the LED status bit (bit 4 of byte 5). Unlike
    ''' Get_ConfigurationStatus, it does not check that byte 2 echoes the register.
    ''' </summary>
    Sub Get_LED_Status()
        Dim regAdr As Integer
        Dim temp_adr As Integer
        regAdr = &H20
        Call SendCommandAndRecv(DeviceID, regAdr, 0, 8)
        If CheckReplyDataCorrect(8) = 0 Then Exit Sub

        temp_adr = ReplyMsg(5)
        Config_LED_Status = (temp_adr >> 4) And 1
        ComboBox_LED_direct.SelectedIndex = Config_LED_Status
        UpdateLED_STATUS_PIC()
    End Sub

    ''' <summary>
    ''' Shows the device date as yyyy/MM/dd in TextBox_ClockDate and returns 1. It returns 0 only
    ''' when a register read fails validation; the Pelco-D branch always returns 1.
    ''' </summary>
    Function Get_SystemClockDate()
        Dim date_int As Integer
        Dim regAdr As Integer
        If CheckBox_PelcoD_EN.Checked = False Then
            regAdr = &H22
            SendCommandAndRecv(DeviceID, regAdr, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then
                Return 0
            End If

            ' The year is big-endian in bytes 3-4; for example &H07, &HE8 gives 2024. Year, month
            ' and day are capped at 2099, 12 and 31, and the month and day caps overwrite ReplyMsg
            ' in place.
            date_int = ReplyMsg(3)
            date_int = date_int << 8
            date_int = date_int Or ReplyMsg(4)

            If date_int > 2099 Then date_int = 2099

            If ReplyMsg(5) > 12 Then ReplyMsg(5) = 12
            If ReplyMsg(6) > 31 Then ReplyMsg(6) = 31
            TextBox_ClockDate.Text = Format(date_int, "0000") + "/" + Format(ReplyMsg(5), "00") + "/" + Format(ReplyMsg(6), "00")
        Else
            Dim DateArr(2) As Integer
            DateArr(0) = 0
            DateArr(1) = 0
            DateArr(2) = 0

            ' The zero-filled array is replaced by the one PelcoD_GetClockDate returns, which must
            ' have at least three elements (year, month, day).
            DateArr = PelcoD_GetClockDate()
            TextBox_ClockDate.Text = Format(DateArr(0), "0000") + "/" + Format(DateArr(1), "00") + "/" + Format(DateArr(2), "00")
        End If
        Return 1
    End Function
    ''' <summary>
    ''' Shows hh:mm:ss from bytes 4 to 6 of register &amp;H24, or from PelcoD_GetClockTime. Hours
    ''' are capped at 24 and minutes and seconds at 60, writing the caps back into ReplyMsg.
    ''' </summary>
    Function Get_SystemClockTime()
        Dim regAdr As Integer
        If CheckBox_PelcoD_EN.Checked = False Then
            regAdr = &H24
            SendCommandAndRecv(DeviceID, regAdr, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then
                Return 0
            End If

            If ReplyMsg(4) > 24 Then ReplyMsg(4) = 24
            If ReplyMsg(5) > 60 Then ReplyMsg(5) = 60
            If ReplyMsg(6) > 60 Then ReplyMsg(6) = 60
            TextBox_ClockTime.Text = Format(ReplyMsg(4), "00") + ":" + Format(ReplyMsg(5), "00") + ":" + Format(ReplyMsg(6), "00")
        Else
            Dim TimeArr(2) As Integer
            TimeArr(0) = 0
            TimeArr(1) = 0
            TimeArr(2) = 0

            TimeArr = PelcoD_GetClockTime()
            TextBox_ClockTime.Text = Format(TimeArr(0), "00") + ":" + Format(TimeArr(1), "00") + ":" + Format(TimeArr(2), "00")
        End If
        Return 1
    End Function
    ''' <summary>
    ''' Runs three reads in sequence and ignores their return values, so one failed read does not
    ''' stop the others. Each read overwrites ReplyMsg before the next starts.
    ''' </summary>
    Sub GetInfoFromDevice()
        Get_LED_Status()
        Get_AmbientLightSensorValue()
        Get_SystemClockTime()
    End Sub

    ''' <summary>
    ''' Register &amp;H37 has no Pelco-D branch here. Bytes 3 to 6 are combined big-endian into one
    ''' Integer; for example 00 00 01 2C gives 300. A byte 3 of &amp;H80 or more ends up in the sign
    ''' bit and produces a negative value.
    ''' </summary>
    Function Get_AmbientLightSensorValue()
        Dim temp_adr As Integer
        Dim regAdr As Integer
        regAdr = &H37
        SendCommandAndRecv(DeviceID, regAdr, 0, 8)
        If CheckReplyDataCorrect(8) = 0 Then
            Return 0
        End If

        temp_adr = ReplyMsg(3)
        temp_adr = temp_adr << 8
        temp_adr = temp_adr Or ReplyMsg(4)
        temp_adr = temp_adr << 8
        temp_adr = temp_adr Or ReplyMsg(5)
        temp_adr = temp_adr << 8
        temp_adr = temp_adr Or ReplyMsg(6)

        Config_LightSensor_Value = temp_adr
        TextBox_AmbientLight.Text = Config_LightSensor_Value
        Return 1
    End Function
    ''' <summary>
    ''' Shows DI and DO status as index 0 for a zero byte and 1 for any other value. Register
    ''' &amp;H2E supplies bytes 5 and 6, or the Pelco-D path supplies a two-element array.
    ''' </summary>
    Function GetDIDOStatus()
        Dim regAdr As Integer

        If CheckBox_PelcoD_EN.Checked = False Then
            regAdr = &H2E
            SendCommandAndRecv(DeviceID, regAdr, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then
                Return 0
            End If
            If ReplyMsg(5) = 0 Then
                ComboBox_DI_status.SelectedIndex = 0
            Else
                ComboBox_DI_status.SelectedIndex = 1
            End If
            If ReplyMsg(6) = 0 Then
                ComboBox_DO_status.SelectedIndex = 0
            Else
                ComboBox_DO_status.SelectedIndex = 1
            End If
        Else
            Dim retArr(1) As Integer
            retArr(0) = 0
            retArr(1) = 0

            retArr = PelcoD_GetDIOstatus()
            If retArr(0) = 0 Then
                ComboBox_DI_status.SelectedIndex = 0
            Else
                ComboBox_DI_status.SelectedIndex = 1
            End If
            If retArr(1) = 0 Then
                ComboBox_DO_status.SelectedIndex = 0
            Else
                ComboBox_DO_status.SelectedIndex = 1
            End If
        End If


        Return 1
    End Function


    ''' <summary>
    ''' Switching tabs refreshes the newly shown tab by clicking its sync button. PerformClick does
    ''' nothing while that button is disabled, so DisableUpdateButton also suppresses this refresh.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        If TabControl2.SelectedIndex = 0 Then
            Button_sync_status.PerformClick()
        ElseIf TabControl2.SelectedIndex = 1 Then
            Button_sync_factorycode.PerformClick()
        ElseIf TabControl2.SelectedIndex = 2 Then
            Button_sync_diagnostic.PerformClick()
        End If
    End Sub

    Private Sub Button_Config_Clock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Config_Clock.Click
        Dim posX As Integer
        Dim posY As Integer

        ' The form is shown before it is centred. The division produces a Double that is rounded
        ' to Integer on assignment; for example a 1920-wide screen and a 301-wide form give 809.5,
        ' which rounds to 810.
        Form_RTC.Show()

        posX = (Screen.PrimaryScreen.Bounds.Width - Form_RTC.Size.Width) / 2
        posY = (Screen.PrimaryScreen.Bounds.Height - Form_RTC.Size.Height) / 2

        Form_RTC.Location = New Point(posX, posY)
    End Sub
    ''' <summary>
    ''' Enables and disables the same four buttons as a group. Because both tab switching and Timer1
    ''' refresh through PerformClick, disabling them also stops those automatic refreshes.
    ''' </summary>
    Private Sub EnableUpdateButton()
        Button_sync_status.Enabled = True
        Button_Apply.Enabled = True
        Button_sync_factorycode.Enabled = True
        Button_sync_diagnostic.Enabled = True
    End Sub
    Private Sub DisableUpdateButton()
        Button_sync_status.Enabled = False
        Button_Apply.Enabled = False
        Button_sync_factorycode.Enabled = False
        Button_sync_diagnostic.Enabled = False
    End Sub
    ''' <summary>
    ''' Polls only when ComboBox_UpdateType is at index 1, refreshing whichever tab is selected in
    ''' the same way as a tab switch.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ComboBox_UpdateType.SelectedIndex = 1 Then
            If TabControl2.SelectedIndex = 0 Then
                Button_sync_status.PerformClick()
            ElseIf TabControl2.SelectedIndex = 1 Then
                Button_sync_factorycode.PerformClick()
            ElseIf TabControl2.SelectedIndex = 2 Then
                Button_sync_diagnostic.PerformClick()
            End If
        End If
    End Sub
    'Timer On Timer Off
    Sub SaveTimer_LEDONOFF()
        ' Sends the LED on-time under register &H2B and then the off-time under &H2D. Each is sent
        ' as a zero first byte followed by hours, minutes and seconds from Form_Timer.
        Dim wData0 As Integer
        Dim wData1 As Integer
        Dim wData2 As Integer
        Dim wData3 As Integer

        wData0 = 0
        wData1 = Convert.ToInt32(Form_Timer.NumericUpDown_ON_HH.Value)
        wData2 = Convert.ToInt32(Form_Timer.NumericUpDown_ON_MM.Value)
        wData3 = Convert.ToInt32(Form_Timer.NumericUpDown_ON_SS.Value)
        If CheckBox_PelcoD_EN.Checked = False Then
            Call SendCommandByteAndRecv(DeviceID, &H2B, wData0, wData1, wData2, wData3, &H0)
        Else
            PelcoD_SetTimerLEDon(wData0, wData1, wData2, wData3)
        End If

        wData0 = 0
        wData1 = Convert.ToInt32(Form_Timer.NumericUpDown_OFF_HH.Value)
        wData2 = Convert.ToInt32(Form_Timer.NumericUpDown_OFF_MM.Value)
        wData3 = Convert.ToInt32(Form_Timer.NumericUpDown_OFF_SS.Value)
        If CheckBox_PelcoD_EN.Checked = False Then
            Call SendCommandByteAndRecv(DeviceID, &H2D, wData0, wData1, wData2, wData3, &H0)
        Else
            PelcoD_SetTimerLEDoff(wData0, wData1, wData2, wData3)
        End If
    End Sub

    ''' <summary>
    ''' Despite the name, sends only the time of day from Form_RTC: a zero first byte, then hours,
    ''' minutes and seconds, under register &amp;H25 or through PelcoD_SetClockTime.
    ''' </summary>
    Sub SaveClockDateTime()
        Dim wData0 As Integer
        Dim wData1 As Integer
        Dim wData2 As Integer
        Dim wData3 As Integer

        wData0 = 0
        wData1 = Convert.ToInt32(Form_RTC.NumericUpDown_HH.Value)
        wData2 = Convert.ToInt32(Form_RTC.NumericUpDown_MM.Value)
        wData3 = Convert.ToInt32(Form_RTC.NumericUpDown_SS.Value)
        If CheckBox_PelcoD_EN.Checked = False Then
            Call SendCommandByteAndRecv(DeviceID, &H25, wData0, wData1, wData2, wData3, &H0)
        Else
            PelcoD_SetClockTime(wData0, wData1, wData2, wData3)
        End If
    End Sub

    Private Sub FirmwareUpgradeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirmwareUpgradeToolStripMenuItem.Click
        Dim posX As Integer
        Dim posY As Integer

        ' Uses the same show-then-centre approach as the clock window, so the form's Size is known
        ' when the position is computed.
        Form_Upgrade.Show()

        posX = (Screen.PrimaryScreen.Bounds.Width - Form_Upgrade.Size.Width) / 2
        posY = (Screen.PrimaryScreen.Bounds.Height - Form_Upgrade.Size.Height) / 2


        Form_Upgrade.Location = New Point(posX, posY)

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub

    Private Sub Button_Config_Timer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Config_Timer.Click
        Dim posX As Integer
        Dim posY As Integer

        Form_Timer.Show()

        posX = (Screen.PrimaryScreen.Bounds.Width - Form_Timer.Size.Width) / 2
        posY = (Screen.PrimaryScreen.Bounds.Height - Form_Timer.Size.Height) / 2


        Form_Timer.Location = New Point(posX, posY)
    End Sub
    ''' <summary>
    ''' Reads the lens position and shows it in the debug window, on the trackbar and as an angle.
    ''' It then sets Config_Angle_Level and Config_Angle_Level_pre equal, so Timer2 sees no pending
    ''' move. Returns 0 only when a register read fails validation.
    ''' </summary>
    Function Get_LensPosition()
        Dim temp_adr As Integer

        If CheckBox_PelcoD_EN.Checked = False Then
            Call SendCommandAndRecv(DeviceID, &H28, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then
                Return 0
            End If

            ' Only byte 4 is used, shifted into the high byte, so the register path yields
            ' multiples of 256 from 0 to 65280.
            temp_adr = ReplyMsg(4)
            temp_adr = temp_adr << 8
            Form_Debug.NumericUpDown_Position.Value = temp_adr
            TrackBar_AngleLvl.Value = temp_adr


            ' The factory angle text boxes are converted to numbers implicitly. The angle is
            ' Lens1Angle minus position times (Lens1Angle minus StartAngle) divided by 65536. For
            ' example, position 32768 with 60 and 20 gives 32768*40/65536 = 20, so the label shows
            ' 40°.
            temp_adr = temp_adr * (TextBox_Fac_Lens1Angle.Text - TextBox_Fac_Lens1_StartAngle.Text())
            temp_adr = temp_adr / (65535 + 1)
            temp_adr = TextBox_Fac_Lens1Angle.Text - temp_adr

            Label_angle.Text = temp_adr & "°"
        Else
            Dim intval As Integer
            intval = PelcoD_GetZoomPosition()
            Form_Debug.NumericUpDown_Position.Value = intval
            TrackBar_AngleLvl.Value = intval

            intval = intval * (TextBox_Fac_Lens1Angle.Text - TextBox_Fac_Lens1_StartAngle.Text())
            intval = intval / (65535 + 1)
            intval = TextBox_Fac_Lens1Angle.Text - intval
            Label_angle.Text = intval & "°"

            ' Only the Pelco-D path also refreshes the zoom speed selection.
            ComboBox_speed.SelectedIndex = PelcoD_GetZoomSpeed()

        End If
        Config_Angle_Level = TrackBar_AngleLvl.Value
        Config_Angle_Level_pre = TrackBar_AngleLvl.Value
        Return 1
    End Function
    ''' <summary>
    ''' Shares register &amp;H29 with Set_LensPosition, but sends the byte sequence 1, 0, 0, 0, 0
    ''' instead of a packed position.
    ''' </summary>
    Sub Lens_Calibration()
        Call SendCommandByteAndRecv(DeviceID, &H29, 1, 0, 0, 0, 0)
    End Sub
    ''' <summary>
    ''' Packs the target into the upper 16 bits and the speed into the lower 16. For example target
    ''' &amp;H1234 and speed 3 give &amp;H12340003. The target is capped only from above, and a
    ''' speed wider than 16 bits would overlap the target bits. Targets of &amp;H8000 or more set
    ''' the sign bit of the packed Integer.
    ''' </summary>
    Sub Set_LensPosition(ByVal target As Integer, ByVal speed As Integer)
        Dim temp_adr As Integer
        temp_adr = target
        If temp_adr > 65535 Then temp_adr = 65535
        temp_adr = temp_adr << 16
        temp_adr = temp_adr Or speed
        Call SendCommandAndRecv(DeviceID, &H29, temp_adr, 0)
    End Sub


    ''' <summary>
    ''' Does nothing on firmware older than FwVerForPELCO_D. Otherwise it sends a pending trackbar
    ''' angle as high and low bytes, marks it sent, and disables itself, so it must be re-enabled
    ''' elsewhere for the next move. Config_Angle_Level must stay within 0 to 65535, or the high
    ''' byte will not fit in a Byte.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If deviceFwVer < FwVerForPELCO_D Then
        Else
            If Config_Angle_Level_pre <> Config_Angle_Level Then
                Dim databuf(1) As Byte
                databuf(0) = Config_Angle_Level >> 8
                databuf(1) = Config_Angle_Level And &HFF
                PelcoD_SetZoomPosition(databuf(0), databuf(1))
                Config_Angle_Level_pre = Config_Angle_Level
                Timer2.Enabled = False
            End If
        End If

    End Sub

    Private Sub Button_SysRst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SysRst.Click
        Dim message, title As String
        Dim MsgResult As DialogResult

        message = "Are you sure to reset device?" ' Define message.
        title = "Comfirm"    ' Define title.
        ' Display message.

        MsgResult = MessageBox.Show(message, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only a Yes answer sends anything: value 1 to register &H10, or a Pelco-D soft reset.
        Select Case MsgResult
            Case DialogResult.Yes
                If CheckBox_PelcoD_EN.Checked = False Then
                    Call SendCommandAndRecv(DeviceID, &H10, 1, 0)
                Else
                    PelcoD_SoftReset()
                End If

            Case DialogResult.No
                Exit Sub
            Case DialogResult.Cancel
                Exit Sub

        End Select

    End Sub

    Private Sub Button_Restore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Restore.Click
        Dim message, title As String
        Dim MsgResult As DialogResult

        message = "Are you sure to restore default?" ' Define message.
        title = "Comfirm"    ' Define title.
        ' Display message.

        MsgResult = MessageBox.Show(message, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case MsgResult
            Case DialogResult.Yes
                ' With Pelco-D unchecked, older firmware gets register &H21 with a code byte that
                ' depends on LightSourceType, while newer firmware uses the Pelco-D restore
                ' anyway.
                If CheckBox_PelcoD_EN.Checked = False Then
                    If LightSourceType = "I9" Then
                        If deviceFwVer < FwVerForPELCO_D Then
                            Call SendCommandByteAndRecv(DeviceID, &H21, DeviceID, &HB2, 0, 7, 0)
                        Else
                            PelcoD_RestoreDefault()
                        End If
                    Else
                        If deviceFwVer < FwVerForPELCO_D Then
                            Call SendCommandByteAndRecv(DeviceID, &H21, DeviceID, &HBF, 0, 7, 0)
                        Else
                            PelcoD_RestoreDefault()
                        End If
                    End If
                Else
                    PelcoD_RestoreDefault()
                End If

                ' Runs after every confirmed restore, whichever transport was used.
                ClearCurrentTreeViewNode()

            Case DialogResult.No
                Exit Sub
            Case DialogResult.Cancel
                Exit Sub

        End Select

    End Sub


    ''' <summary>
    ''' Stores the selected fade mode and sends it immediately only when CheckBox_applybyClick is
    ''' checked. Get_ConfigurationStatus setting this index can therefore also trigger a send.
    ''' </summary>
    Private Sub ComboBox_FadeInOut_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_FadeInOut.SelectedIndexChanged
        Config_LED_Select = ComboBox_FadeInOut.SelectedIndex
        If CheckBox_applybyClick.Checked = True Then
            PelcoD_Setfade(Config_LED_Select)
        End If
    End Sub
    ''' <summary>
    ''' Each clear button sends its clear command and then clicks Button_sync_diagnostic, so the
    ''' diagnostic tab shows the cleared value if that button is enabled.
    ''' </summary>
    Private Sub Button_ClearBootcount_max_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ClearBootcount_max.Click
        If CheckBox_PelcoD_EN.Checked = False Then
            SendCommandAndRecv(DeviceID, &H39, 0, 0)
        Else
            PelcoD_ClearDiagBootcount()
        End If
        Button_sync_diagnostic.PerformClick()
    End Sub

    Private Sub Button_ClearLED_max_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ClearLED_max.Click
        If CheckBox_PelcoD_EN.Checked = False Then
            ' The LED and MCU clears share command &HB0 and differ only in which data slot carries
            ' the 1, matching Pelco-D arguments 0 and 1.
            SendCommandByteAndRecv(DeviceID, &HB0, 0, 0, 1, 0, 0)
        Else
            PelcoD_ClearDiagTemperature(0)
        End If
        Button_sync_diagnostic.PerformClick()
    End Sub
    Private Sub Button_ClearMCU_max_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ClearMCU_max.Click
        If CheckBox_PelcoD_EN.Checked = False Then
            SendCommandByteAndRecv(DeviceID, &HB0, 0, 0, 0, 1, 0)
        Else
            PelcoD_ClearDiagTemperature(1)
        End If
        Button_sync_diagnostic.PerformClick()
    End Sub

    Private Sub Button_ClearPower_max_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ClearPower_max.Click
        If CheckBox_PelcoD_EN.Checked = False Then
            SendCommandByteAndRecv(DeviceID, &HB1, 0, 0, 0, 1, 0)
        Else
            PelcoD_ClearDiagMaxVoltage()
        End If

        Button_sync_diagnostic.PerformClick()
    End Sub

    Private Sub Button_baudrate_Probe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_baudrate_Probe.Click
        Dim posX As Integer
        Dim posY As Integer

        Form_BaudScan.Show()

        posX = (Screen.PrimaryScreen.Bounds.Width - Form_BaudScan.Size.Width) / 2
        posY = (Screen.PrimaryScreen.Bounds.Height - Form_BaudScan.Size.Height) / 2

        Form_BaudScan.Location = New Point(posX, posY)
    End Sub

    ''' <summary>
    ''' The click count is never lowered here, so Button_ToolSetting becomes visible from the
    ''' eleventh click onward.
    ''' </summary>
    Private Sub StatusStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked
        StatusStripClicks = StatusStripClicks + 1
        If StatusStripClicks > 10 Then
            Button_ToolSetting.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Maps a trigger index to a percentage: 0, 5, 10, 20, 50 and 100 for indexes 0 to 5, and 100
    ''' for any other value. Each result falls back into its own bucket in
    ''' NumericUpDown_TriggerLvl_ValueChanged; for example index 3 gives 20, and 20 lies in (15,
    ''' 40], which gives 3 again.
    ''' </summary>
    Function Convert_Trigger2Level(ByVal Percentage As Integer)
        Select Case Percentage
            Case 0
                Return 0
            Case 1
                Return 5
            Case 2
                Return 10
            Case 3
                Return 20
            Case 4
                Return 50
            Case 5
                Return 100
            Case Else
                Return 100
        End Select
    End Function

    Private Sub NumericUpDown_TriggerLvl_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_TriggerLvl.ValueChanged

        If NumericUpDown_TriggerLvl.Value >= 100 Then
            MsgBox("Set trigger level to 100%. The light sensor detection is always active.")
        End If

        ' Buckets the percentage into indexes 0 to 6 by upper bounds 1, 5, 15, 40, 90 and 100; for
        ' example 30 gives 3, and anything above 100 gives 6. Only the raw percentage, not the
        ' index, is sent over Pelco-D.
        Config_LightSensor_Trigger_Pencentage = NumericUpDown_TriggerLvl.Value

        If Config_LightSensor_Trigger_Pencentage <= 1 Then
            Config_LightSensor_Trigger = 0
        ElseIf Config_LightSensor_Trigger_Pencentage <= 5 And Config_LightSensor_Trigger_Pencentage > 1 Then
            Config_LightSensor_Trigger = 1
        ElseIf Config_LightSensor_Trigger_Pencentage <= 15 And Config_LightSensor_Trigger_Pencentage > 5 Then
            Config_LightSensor_Trigger = 2
        ElseIf Config_LightSensor_Trigger_Pencentage <= 40 And Config_LightSensor_Trigger_Pencentage > 15 Then
            Config_LightSensor_Trigger = 3
        ElseIf Config_LightSensor_Trigger_Pencentage <= 90 And Config_LightSensor_Trigger_Pencentage > 40 Then
            Config_LightSensor_Trigger = 4
        ElseIf Config_LightSensor_Trigger_Pencentage <= 100 And Config_LightSensor_Trigger_Pencentage > 90 Then
            Config_LightSensor_Trigger = 5
        Else
            Config_LightSensor_Trigger = 6
        End If
        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetAmbientThresholdLvl(Config_LightSensor_Trigger_Pencentage)
        End If

    End Sub

    ''' <summary>
    ''' Sends command byte &amp;H7F with the percentage in byte 5. The percentage must fit in a
    ''' Byte. The checksum is computed last, after every other byte is filled in, because it depends
    ''' on them.
    ''' </summary>
    Sub PelcoD_SetAmbientThresholdLvl(ByVal wr_data As Integer)
        Dim databuf(6) As Byte
        databuf(0) = &HFF
        databuf(1) = &H0 'DeviceID
        databuf(2) = &H0
        databuf(3) = &H7F
        databuf(4) = &H0
        databuf(5) = &H0
        databuf(6) = &H0

        databuf(1) = DeviceID
        databuf(5) = wr_data
        databuf(6) = checksumCal7b(databuf)

        PelcoD_SendAndRecv(databuf, 4)
    End Sub

    ''' <summary>
    ''' Asks with command byte &amp;H83 and accepts the reply only if its byte 3 equals the
    ''' request's plus 4 (&amp;H87). The threshold is byte 5, capped at 100. A mismatched reply
    ''' returns 0, which looks the same as a real 0.
    ''' </summary>
    Function PelcoD_GetAmbientThresholdLvl()
        Dim databuf(6) As Byte
        databuf(0) = &HFF
        databuf(1) = &H0 'DeviceID
        databuf(2) = &H0
        databuf(3) = &H83
        databuf(4) = &H0
        databuf(5) = &H0 'wr_data
        databuf(6) = &H0

        databuf(1) = DeviceID
        databuf(6) = checksumCal7b(databuf)

        PelcoD_SendAndRecv(databuf, 7)
        If ReplyMsg(3) = databuf(3) + 4 Then
            If ReplyMsg(5) >= 100 Then Return 100
            Return ReplyMsg(5)
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Sends hysteresis in byte 4 and oversample count in byte 5 together in one frame.
    ''' </summary>
    Sub PelcoD_SetAmbientHyst_Ovsample(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer)
        Dim databuf(6) As Byte
        databuf(0) = &HFF
        databuf(1) = &H0 'DeviceID
        databuf(2) = &HA2
        databuf(3) = &H6D
        databuf(4) = &H0
        databuf(5) = &H0 'wr_data
        databuf(6) = &H0

        databuf(1) = DeviceID
        databuf(4) = wr_data1
        databuf(5) = wr_data2
        databuf(6) = checksumCal7b(databuf)

        PelcoD_SendAndRecv(databuf, 4)
    End Sub

    ''' <summary>
    ''' The read counterpart of PelcoD_SetAmbientHyst_Ovsample expects reply command &amp;H71. It
    ''' returns a two-element Byte array of hysteresis and oversample, each capped at 100, and both
    ''' stay 0 on a mismatched reply.
    ''' </summary>
    Function PelcoD_GetAmbientHystOversample()
        Dim databuf(6) As Byte
        databuf(0) = &HFF
        databuf(1) = &H0 'DeviceID
        databuf(2) = &H22
        databuf(3) = &H6D
        databuf(4) = &H0
        databuf(5) = &H0 'wr_data
        databuf(6) = &H0

        databuf(1) = DeviceID
        databuf(6) = checksumCal7b(databuf)

        PelcoD_SendAndRecv(databuf, 7)
        Dim retArr(1) As Byte
        retArr(0) = &H0
        retArr(1) = &H0
        If ReplyMsg(3) = databuf(3) + 4 Then
            If ReplyMsg(4) >= 100 Then
                retArr(0) = 100
            Else
                retArr(0) = ReplyMsg(4)
            End If

            If ReplyMsg(5) >= 100 Then
                retArr(1) = 100
            Else
                retArr(1) = ReplyMsg(5)
            End If
        End If

        Return retArr
    End Function


    ''' <summary>
    ''' Command &amp;H85 expects reply command &amp;H89 and returns byte 5, capped at 100, or 0 on
    ''' mismatch.
    ''' </summary>
    Function PelcoD_GetAmbientOversample()
        Dim databuf(6) As Byte
        databuf(0) = &HFF
        databuf(1) = &H0 'DeviceID
        databuf(2) = &H0
        databuf(3) = &H85
        databuf(4) = &H0
        databuf(5) = &H0 'wr_data
        databuf(6) = &H0

        databuf(1) = DeviceID
        databuf(6) = checksumCal7b(databuf)

        PelcoD_SendAndRecv(databuf, 7)
        If ReplyMsg(3) = databuf(3) + 4 Then
            If ReplyMsg(5) >= 100 Then Return 100
            Return ReplyMsg(5)
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Both handlers send hysteresis and oversample together, so changing one also resends the
    ''' current value of the other. The 100% warning here appears even when nothing is sent.
    ''' </summary>
    Private Sub NumericUpDown_Hysteresis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_Hysteresis.ValueChanged
        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetAmbientHyst_Ovsample(NumericUpDown_Hysteresis.Value, NumericUpDown_Oversample.Value)

        End If

        If NumericUpDown_TriggerLvl.Value + NumericUpDown_Hysteresis.Value >= 100 Then
            MsgBox("The sum of trigger level and hysteresis is 100%. The illuminator is always active.")
        End If

    End Sub

    Private Sub NumericUpDown_Oversample_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_Oversample.ValueChanged
        If CheckBox_applybyClick.Checked = True Then
            PelcoD_SetAmbientHyst_Ovsample(NumericUpDown_Hysteresis.Value, NumericUpDown_Oversample.Value)
        End If
    End Sub

    ''' <summary>
    ''' Puts the brightness in byte 5 and passes 0 as PelcoD_SendAndRecv's second argument, unlike
    ''' the other setters here, which pass 4.
    ''' </summary>
    Sub PelcoD_SetBrightness(ByVal wr_data2 As Integer)
        '//SetBrightness: FF 16 00 7D 00 8C 9D
        Dim databuf(6) As Byte
        databuf(0) = &HFF
        databuf(1) = &H0 'DeviceID
        databuf(2) = &H0
        databuf(3) = &H7D
        databuf(4) = &H0
        databuf(5) = &H0 'wr_data
        databuf(6) = &H0

        databuf(1) = DeviceID
        databuf(5) = wr_data2
        databuf(6) = checksumCal7b(databuf)

        PelcoD_SendAndRecv(databuf, 0)

    End Sub

    ''' <summary>
    ''' Command &amp;H81 expects reply command &amp;H85. A matched reply is clamped to 20 to 100, so
    ''' the 0 returned on mismatch cannot be mistaken for a real reading.
    ''' </summary>
    Function PelcoD_GetBrightness()
        Dim databuf(6) As Byte
        databuf(0) = &HFF
        databuf(1) = &H0 'DeviceID
        databuf(2) = &H0
        databuf(3) = &H81
        databuf(4) = &H0
        databuf(5) = &H0 'wr_data
        databuf(6) = &H0
        Dim brightness As Integer

        databuf(1) = DeviceID
        databuf(6) = checksumCal7b(databuf)

        PelcoD_SendAndRecv(databuf, 7)
        If ReplyMsg(3) = databuf(3) + 4 Then
            brightness = ReplyMsg(5)
            If brightness >= 100 Then
                brightness = 100
            ElseIf brightness <= 20 Then
                brightness = 20
            End If
            Return brightness
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Command bytes &amp;H0C, &amp;H6F expect reply command &amp;H73. The value is byte 5, capped
    ''' at 100, or 0 on mismatch.
    ''' </summary>
    Function PelcoD_GetAmbientLight()
        Dim databuf(6) As Byte
        databuf(0) = &HFF
        databuf(1) = &H0 'DeviceID
        databuf(2) = &HC
        databuf(3) = &H6F
        databuf(4) = &H0
        databuf(5) = &H0 'wr_data
        databuf(6) = &H0

        databuf(1) = DeviceID
        databuf(6) = checksumCal7b(databuf)

        PelcoD_SendAndRecv(databuf, 7)
        If ReplyMsg(3) = databuf(3) + 4 Then
            If ReplyMsg(5) >= 100 Then Return 100
            Return ReplyMsg(5)
        End If
        Return 0

    End Function

End Class
