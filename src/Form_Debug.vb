''' <summary>
''' Debug panel that drives a lens device and a Pelco-D style serial link by building command bytes
''' from its own controls and handing them to the shared Form1 instance, which handles the actual
''' transport. Hex text boxes for the address, command and data bytes feed a checksum that is
''' recomputed on every edit. The command list fills those boxes with a preset and sets the reply
''' length used by the raw send button. The fixed-function buttons build six-byte frames (address,
''' two command bytes, two data bytes, checksum) in local arrays and send each one with a NOP either
''' before or after it. The lens position, calibration and download-mode buttons pass control values
''' to Form1 unchanged.
''' </summary>
Public Class Form_Debug

    Private Sub btnFwUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form1.FwUpgrade()
    End Sub


    ''' <summary>
    ''' Asks Form1 to read the current lens position; this form does not handle the reply.
    ''' </summary>
    Private Sub Button_PosInq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PosInq.Click
        Form1.Get_LensPosition()
    End Sub

    ''' <summary>
    ''' Moves the lens to the first target at the shared speed level. Both goto buttons read the
    ''' same speed control and differ only in which target control they use.
    ''' </summary>
    Private Sub Button_Goto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Goto1.Click
        Form1.Set_LensPosition(NumericUpDown_target1.Value, NumericUpDown_speedlvl.Value)
    End Sub

    ''' <summary>
    ''' The NumericUpDown values are Decimal, and any range limit comes only from each control's
    ''' Minimum and Maximum.
    ''' </summary>
    Private Sub Button_Goto2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Goto2.Click
        Form1.Set_LensPosition(NumericUpDown_Target2.Value, NumericUpDown_speedlvl.Value)
    End Sub

    ''' <summary>
    ''' Clears the traffic log and sets the receive and transmit counter boxes to "0". The integer
    ''' is converted to text when it is assigned.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RichTextBox_TXRX.Clear()
        TextBox_Rx.Text = 0
        TextBox_Tx.Text = 0
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Calibration runs entirely in Form1 and takes no input from this form.
        Form1.Lens_Calibration()
    End Sub

    'debug port download
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' The debug ID is passed directly from the numeric control without any range check in this
        ' form.
        Form1.EnterDownloadMode(NumericUpDown_DbgID.Value)

    End Sub

    'Pelco-D
    Public Sub CalculateChksum()

        ' Recomputes the Pelco-D checksum shown in TextBox_chksum from the five hex text boxes. It
        ' runs on every TextChanged of those boxes, so it also runs on partial input while the
        ' user is typing.
        Dim id As Integer
        Dim cmd1 As Integer
        Dim cmd2 As Integer
        Dim data1 As Integer
        Dim data2 As Integer
        Dim chksum As Integer

        ' Any empty box makes the method exit and leaves TextBox_chksum at its previous value, so
        ' a stale checksum can stay on screen, and Button4 sends that value. Only emptiness is
        ' tested: text such as "G" makes Convert.ToInt32 with base 16 throw FormatException inside
        ' the TextChanged handler.
        If (TextBox_id.Text = "" Or TextBox_cmd1.Text = "" Or TextBox_cmd2.Text = "" Or TextBox_data1.Text = "" Or TextBox_data2.Text = "") Then
            Exit Sub
        Else
            '計算checksum數值
            id = Convert.ToInt32(TextBox_id.Text, 16)
            ' Each box is read as hex, so "10" means 16, not ten.
            cmd1 = Convert.ToInt32(TextBox_cmd1.Text, 16)
            cmd2 = Convert.ToInt32(TextBox_cmd2.Text, 16)
            data1 = Convert.ToInt32(TextBox_data1.Text, 16)
            data2 = Convert.ToInt32(TextBox_data2.Text, 16)

            ' The five bytes are added, but the 0xFF sync byte is not included, as in the Pelco-D
            ' checksum. Example: 01 + 02 + 55 + 00 + 00 = 0x58.
            chksum = id + cmd1 + cmd2 + data1 + data2
            ' Only the low byte is kept. Five boxes of FF add up to 1275, and 1275 Mod 256 = 251,
            ' which is shown as "FB". A box holding more than FF is added as typed before the
            ' reduction.
            chksum = chksum Mod 256
            ' "X2" pads the result to two upper-case hex digits, so 5 is shown as "05", the form
            ' that Button4 parses back as hex.
            TextBox_chksum.Text = chksum.ToString("X2")
        End If

    End Sub


    ''' <summary>
    ''' This handler and the four below it only trigger a recompute. Typing in a box and choosing a
    ''' ComboBox preset both refresh the checksum through this path.
    ''' </summary>
    Private Sub TextBox_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_id.TextChanged
        CalculateChksum()
    End Sub
    Private Sub TextBox_cmd1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_cmd1.TextChanged
        CalculateChksum()
    End Sub
    Private Sub TextBox_cmd2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_cmd2.TextChanged
        CalculateChksum()
    End Sub

    Private Sub TextBox_data1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_data1.TextChanged
        CalculateChksum()
    End Sub

    Private Sub TextBox_data2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_data2.TextChanged
        CalculateChksum()
    End Sub

    ''' <summary>
    ''' Frame buffer for the raw send. Index 0 is the 0xFF sync byte, 1 is the address, 2–3 are the
    ''' command bytes, 4–5 are the data bytes and 6 is the checksum. The same buffer is overwritten
    ''' on every click.
    ''' </summary>
    Private pelco_D_cmd() As Byte = {&HFF, &H1, &H0, &H0, &H0, &H0, &H0}
    ''' <summary>
    ''' Expected reply length, set by the command list selection. It keeps its default of zero until
    ''' an item is chosen.
    ''' </summary>
    Private pelco_D_receive_length As Byte

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Clears the reply box before sending, so text from an earlier command does not remain.
        TextBox_RxData.Clear()

        pelco_D_cmd(0) = &HFF
        ' Each Int32 parsed from a hex box is narrowed to Byte when assigned. A value above FF,
        ' such as "100", raises OverflowException, and an empty or non-hex box raises
        ' FormatException, both before anything is sent.
        pelco_D_cmd(1) = Convert.ToInt32(TextBox_id.Text, 16)
        pelco_D_cmd(2) = Convert.ToInt32(TextBox_cmd1.Text, 16)
        pelco_D_cmd(3) = Convert.ToInt32(TextBox_cmd2.Text, 16)
        pelco_D_cmd(4) = Convert.ToInt32(TextBox_data1.Text, 16)
        pelco_D_cmd(5) = Convert.ToInt32(TextBox_data2.Text, 16)
        ' The checksum comes from the displayed box and is not recomputed here, so the frame
        ' carries whatever CalculateChksum last wrote there.
        pelco_D_cmd(6) = Convert.ToInt32(TextBox_chksum.Text, 16)

        ' Only indices 1 to 6 are passed, so the sync byte at index 0 is not part of the call. The
        ' reply length is whatever the last ComboBox selection set.
        Form1.PelcoD_SendCommandByteAndRecv(pelco_D_cmd(1), pelco_D_cmd(2), pelco_D_cmd(3), pelco_D_cmd(4), pelco_D_cmd(5), pelco_D_cmd(6), pelco_D_receive_length)

    End Sub

    ''' <summary>
    ''' Fills the four command and data boxes with a preset and sets pelco_D_receive_length; the
    ''' address box is left as it is. Each assignment fires TextChanged, so the checksum is
    ''' recomputed after every field and ends up matching the full preset. Values are written as
    ''' text and read back as hex, so 80 becomes 0x80.
    ''' </summary>
    Private Sub ComboBox_cmdlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_cmdlist.SelectedIndexChanged
        '選擇command中的格式內容
        Select Case ComboBox_cmdlist.SelectedIndex
            ' The standard presets (cases 0 to 6) all set a reply length of zero.
            Case 0 'Standard - nop
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = 0
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 0

            Case 1 'Standard - Brightness -10%
                ' Read back as hex, this gives cmd1 = 4, the same byte Button_brightness_DEC
                ' sends. The next two presets use 2 and 1, matching the brightness-increase and
                ' threshold-increase buttons.
                TextBox_cmd1.Text = 4
                TextBox_cmd2.Text = 0
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 0

            Case 2 'Standard - Brightness +10%
                TextBox_cmd1.Text = 2
                TextBox_cmd2.Text = 0
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 0

            Case 3 'Standard - Threshold +10%
                TextBox_cmd1.Text = 1
                TextBox_cmd2.Text = 0
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 0

            Case 4 'Standard -Threshold -10%
                TextBox_cmd1.Text = 0
                ' Read back as hex, "80" is 0x80 = 128, the same cmd2 byte that
                ' Button_Threshold_DEC sends.
                TextBox_cmd2.Text = 80
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 0

            Case 5 'Standard - Wide Start
                TextBox_cmd1.Text = 0
                ' "40" parses as 0x40 = 64, which matches wide_cmd(2) in the wide buttons. The
                ' "20" below parses as 0x20 = 32, which matches tele_cmd(2).
                TextBox_cmd2.Text = 40
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 0

            Case 6 'Standard - Tele Start
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = 20
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 0

            Case 7 'Extended Command seperate Line
            Case 8 'Set Preset 0x03
                TextBox_cmd1.Text = 0
                ' Extended codes are written as two-digit strings so that values such as "0F" or
                ' "A1" keep their hex form. Plain integers such as 3 in data2 also work, because a
                ' single digit has the same value in hex.
                TextBox_cmd2.Text = "03"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                ' The Set, Clear, GoTo and Reset presets expect a 4-byte reply. The Get and Query
                ' presets further down expect 7.
                pelco_D_receive_length = 4
            Case 9 'Clear Preset 0x05
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "05"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 10 'GoToPreset 0x07
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "07"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 11 'Remote Reset 0x0F
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "0F"
                TextBox_data1.Text = 0
                ' data2 is preset to 3 here and in the zoom speed preset, and to 4 in the baud
                ' rate preset. All other presets leave both data bytes at zero for the user to
                ' fill in.
                TextBox_data2.Text = 3
                pelco_D_receive_length = 4
            Case 12 'Set Zoom Speed 0x25
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "25"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 3
                pelco_D_receive_length = 4
            Case 13 'Reset System Defaults 0x29
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "29"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 14 'Query Command 0x45
            Case 15 'Set Zoom Position (65535) 0x4F
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "4F"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 16 'Get Zoom Position 0x55
                ' cmd1 is 2 for this preset and for the device type and version queries. Every
                ' other extended preset uses 0.
                TextBox_cmd1.Text = 2
                TextBox_cmd2.Text = "55"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 17 'Set Baud rate 0x67
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "67"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 4
                pelco_D_receive_length = 4
            Case 18 'Query Device Type 0x6B
                TextBox_cmd1.Text = 2
                TextBox_cmd2.Text = "6B"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 19 'Query Diagnostic info 0x6F
            Case 20 'Query Version info 0x73
                TextBox_cmd1.Text = 2
                TextBox_cmd2.Text = "73"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 21 'Macro Command 0x75
            Case 22 'Set Brightness Level (%) 0x7D
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "7D"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 23 'Set Ambient Threshold (%) 0x7F
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "7F"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 24 'Get Brightness Level (%) 0x81
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "81"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 25 'Get Ambient Threshold (%) 0x83
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "83"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 26 'Get Ambient Hystereis/oversample 0x85
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "85"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 27 'Set Ambient Hystereis/oversample 0x87
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "87"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 28 'Get LED dimming threshold 0x89
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "89"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 29 'Set LED dimming threshold 0x8B
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "8B"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 30 'Get LED_CTRL_FADE_INOUT 0x8D
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "8D"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 31 'Set LED_CTRL_FADE_INOUT 0x8F
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "8F"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 32 'GET_DIO_POLARITY_DO_MODE 0x91
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "91"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 33 'SET_DIO_POLARITY_DO_MODE 0x93
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "93"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 34 'GET_LED_STATE_INDICATOR_CTRL 0x95
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "95"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 35 'SET_LED_STATE_INDICATOR_CTRL 0x97
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "97"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 36 'SET_DEVICE_ID_ADDRESS 0x99
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "99"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 37 'GET_LED_MAX_CURRENT_TEMP 0xA1
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "A1"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 38 'GET_MCU_MAX_CURRENT_TEMP 0xA3
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "A3"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 39 'CLEAR_MAX_TEMP_RECORD 0xA5
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "A5"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 40 'GET_MAX_INPUT_VOLTAGE 0xA7
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "A7"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 41 'CLEAR_MAX_INPUT_VOLTAGE 0xA9
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "A9"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 4
            Case 42 'GET_SYSTEM_POWER_ON_TIME_MSB 0xAB
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "AB"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 43 'GET_SYSTEM_POWER_ON_TIME_LSB 0xAD
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "AD"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 44 'GET_LED_POWER_ON_TIME_MSB 0xB1
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "B1"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 45 'GET_LED_POWER_ON_TIME_LSB 0xB3
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "B3"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 46 'GET_BOOTCOUNT 0xB5
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "B5"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 47 'GET_LED1_VOLTAGE 0xB7
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "B7"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 48 'GET_LED2_VOLTAGE 0xB9
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "B9"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 49 'GET_LED3_VOLTAGE 0xBB
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "BB"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 50 'GET_LED4_VOLTAGE 0xBD
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "BD"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 51 'GET_AMBINET_LIGHT 0xBF
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "BF"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 52 'GET_LED_OVERHEAT_COUNT 0xC1
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "C1"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 53 'GET_INPUT_VOLTAGE_OUT_OF_RANGE 0xC3
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "C3"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 54 'GET_LED1_OVP_OUT_OF_RANGE 0xC5
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "C5"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 55 'GET_LED2_OVP_OUT_OF_RANGE 0xC7
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "C7"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 56 'GET_LED3_OVP_OUT_OF_RANGE 0xC9
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "C9"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 57 'GET_LED4_OVP_OUT_OF_RANGE 0xCB
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "CB"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
            Case 58 'GET_EEPROM_DATA 0xCD
                TextBox_cmd1.Text = 0
                TextBox_cmd2.Text = "CD"
                TextBox_data1.Text = 0
                TextBox_data2.Text = 0
                pelco_D_receive_length = 7
        End Select

    End Sub

    ''' <summary>
    ''' Byte-level checksum for frames built in code. Each argument is widened to Integer before the
    ''' addition, so the sum can pass 255 without overflowing a Byte, and it is reduced only
    ''' afterwards. Example: 01 + 00 + 80 + 00 + 00 = 0x81. It is declared without As, so it returns
    ''' Object, and the callers narrow that back to Byte when they assign it.
    ''' </summary>
    Public Function CalculateChksum(ByVal id As Byte, ByVal cmd1 As Byte, ByVal cmd2 As Byte, ByVal data1 As Byte, ByVal data2 As Byte)
        Dim chksum As Byte

        chksum = CByte((CInt(id) + CInt(cmd1) + CInt(cmd2) + CInt(data1) + CInt(data2)) Mod 256)
        Return chksum

    End Function

    ''' <summary>
    ''' Sends a NOP frame, with all command and data bytes zero, to the address in TextBox_id. Most
    ''' button handlers below call it before their command, and the two stop buttons call it after.
    ''' </summary>
    Public Sub SendNOP()

        ' Six elements (0 to 5): address, cmd1, cmd2, data1, data2, checksum. Unlike pelco_D_cmd,
        ' this array has no sync slot, so every index is one lower.
        Dim nop_cmd(5) As Byte
        ' This is never assigned, so the reply length passed on is its default of zero.
        Dim nop_receive_length As Byte

        nop_cmd(0) = 1
        nop_cmd(1) = 0
        nop_cmd(2) = 0
        nop_cmd(3) = 0
        nop_cmd(4) = 0
        nop_cmd(5) = 0

        ' The literal 1 set above is replaced by the parsed address box. An empty or non-hex box
        ' throws here, so every handler that calls SendNOP first fails before sending its own
        ' command.
        nop_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        ' For address 01 every other byte is zero, so the checksum is also 01.
        nop_cmd(5) = CalculateChksum(nop_cmd(0), nop_cmd(1), nop_cmd(2), nop_cmd(3), nop_cmd(4))

        ' Sends the frame through the same Form1 routine that Button4 uses, with the bytes in the
        ' same order.
        Form1.PelcoD_SendCommandByteAndRecv(nop_cmd(0), nop_cmd(1), nop_cmd(2), nop_cmd(3), nop_cmd(4), nop_cmd(5), nop_receive_length)

    End Sub

    ''' <summary>
    ''' Sends a NOP, then a frame with cmd1 = 2 and all other bytes zero. These are the same bytes
    ''' as the "Brightness +10%" preset.
    ''' </summary>
    Private Sub Button_brightness_INC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_brightness_INC.Click

        Dim BrightnessINC_cmd(5) As Byte
        Dim BrightnessINC_receive_length As Byte

        'cmd flow = send nop then 
        SendNOP()

        ' Index 0 is a placeholder that the address box overwrites a few lines below, and index 5
        ' is replaced by the computed checksum.
        BrightnessINC_cmd(0) = 1
        BrightnessINC_cmd(1) = 2
        BrightnessINC_cmd(2) = 0
        BrightnessINC_cmd(3) = 0
        BrightnessINC_cmd(4) = 0
        BrightnessINC_cmd(5) = 0

        BrightnessINC_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        ' For address 01 the checksum is 01 + 02 = 0x03.
        BrightnessINC_cmd(5) = CalculateChksum(BrightnessINC_cmd(0), BrightnessINC_cmd(1), BrightnessINC_cmd(2), BrightnessINC_cmd(3), BrightnessINC_cmd(4))

        Form1.PelcoD_SendCommandByteAndRecv(BrightnessINC_cmd(0), BrightnessINC_cmd(1), BrightnessINC_cmd(2), BrightnessINC_cmd(3), BrightnessINC_cmd(4), BrightnessINC_cmd(5), BrightnessINC_receive_length)


    End Sub

    ''' <summary>
    ''' Same flow as the brightness-increase button, but with cmd1 = 4, matching the "Brightness
    ''' -10%" preset.
    ''' </summary>
    Private Sub Button_brightness_DEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_brightness_DEC.Click

        Dim BrightnessDEC_cmd(5) As Byte
        Dim BrightnessDEC_receive_length As Byte

        'cmd flow = send nop then 
        SendNOP()

        BrightnessDEC_cmd(0) = 1
        BrightnessDEC_cmd(1) = 4
        BrightnessDEC_cmd(2) = 0
        BrightnessDEC_cmd(3) = 0
        BrightnessDEC_cmd(4) = 0
        BrightnessDEC_cmd(5) = 0

        BrightnessDEC_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        ' For address 01 the checksum is 0x05.
        BrightnessDEC_cmd(5) = CalculateChksum(BrightnessDEC_cmd(0), BrightnessDEC_cmd(1), BrightnessDEC_cmd(2), BrightnessDEC_cmd(3), BrightnessDEC_cmd(4))

        Form1.PelcoD_SendCommandByteAndRecv(BrightnessDEC_cmd(0), BrightnessDEC_cmd(1), BrightnessDEC_cmd(2), BrightnessDEC_cmd(3), BrightnessDEC_cmd(4), BrightnessDEC_cmd(5), BrightnessDEC_receive_length)

    End Sub

    ''' <summary>
    ''' Same flow with cmd1 = 1, matching the "Threshold +10%" preset. For address 01 the checksum
    ''' is 0x02.
    ''' </summary>
    Private Sub Button_Threshold_INC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Threshold_INC.Click

        Dim ThreshINC_cmd(5) As Byte
        Dim ThreshINC_receive_length As Byte

        'cmd flow = send nop then 
        SendNOP()

        ThreshINC_cmd(0) = 1
        ThreshINC_cmd(1) = 1
        ThreshINC_cmd(2) = 0
        ThreshINC_cmd(3) = 0
        ThreshINC_cmd(4) = 0
        ThreshINC_cmd(5) = 0

        ThreshINC_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        ThreshINC_cmd(5) = CalculateChksum(ThreshINC_cmd(0), ThreshINC_cmd(1), ThreshINC_cmd(2), ThreshINC_cmd(3), ThreshINC_cmd(4))

        Form1.PelcoD_SendCommandByteAndRecv(ThreshINC_cmd(0), ThreshINC_cmd(1), ThreshINC_cmd(2), ThreshINC_cmd(3), ThreshINC_cmd(4), ThreshINC_cmd(5), ThreshINC_receive_length)

    End Sub

    ''' <summary>
    ''' Here the code goes in cmd2 = 128 (0x80) instead of cmd1. For address 01 the checksum is
    ''' 0x81.
    ''' </summary>
    Private Sub Button_Threshold_DEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Threshold_DEC.Click

        Dim ThreshDEC_cmd(5) As Byte
        Dim ThreshDEC_receive_length As Byte

        'cmd flow = send nop then 
        SendNOP()

        ThreshDEC_cmd(0) = 1
        ThreshDEC_cmd(1) = 0
        ThreshDEC_cmd(2) = 128
        ThreshDEC_cmd(3) = 0
        ThreshDEC_cmd(4) = 0
        ThreshDEC_cmd(5) = 0

        ThreshDEC_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        ThreshDEC_cmd(5) = CalculateChksum(ThreshDEC_cmd(0), ThreshDEC_cmd(1), ThreshDEC_cmd(2), ThreshDEC_cmd(3), ThreshDEC_cmd(4))

        Form1.PelcoD_SendCommandByteAndRecv(ThreshDEC_cmd(0), ThreshDEC_cmd(1), ThreshDEC_cmd(2), ThreshDEC_cmd(3), ThreshDEC_cmd(4), ThreshDEC_cmd(5), ThreshDEC_receive_length)

    End Sub

    ''' <summary>
    ''' Sends the same cmd2 = 64 frame as the wide go button, but the NOP comes after the command
    ''' instead of before it.
    ''' </summary>
    Private Sub Button_wide_stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_wide_stop.Click

        Dim wide_cmd(5) As Byte
        Dim wide_receive_length As Byte

        wide_cmd(0) = 1
        wide_cmd(1) = 0
        wide_cmd(2) = 64
        wide_cmd(3) = 0
        wide_cmd(4) = 0
        wide_cmd(5) = 0

        wide_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        wide_cmd(5) = CalculateChksum(wide_cmd(0), wide_cmd(1), wide_cmd(2), wide_cmd(3), wide_cmd(4))

        Form1.PelcoD_SendCommandByteAndRecv(wide_cmd(0), wide_cmd(1), wide_cmd(2), wide_cmd(3), wide_cmd(4), wide_cmd(5), wide_receive_length)

        ' The NOP is sent only after the call to Form1 for the command has returned.
        SendNOP()

    End Sub

    ''' <summary>
    ''' Sends a NOP first, then cmd2 = 64 (0x40). Address 01 gives checksum 0x41.
    ''' </summary>
    Private Sub Button_wide_go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_wide_go.Click

        Dim wide_cmd(5) As Byte
        Dim wide_receive_length As Byte

        'cmd flow = send nop then 
        SendNOP()

        wide_cmd(0) = 1
        wide_cmd(1) = 0
        wide_cmd(2) = 64
        wide_cmd(3) = 0
        wide_cmd(4) = 0
        wide_cmd(5) = 0

        wide_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        wide_cmd(5) = CalculateChksum(wide_cmd(0), wide_cmd(1), wide_cmd(2), wide_cmd(3), wide_cmd(4))

        Form1.PelcoD_SendCommandByteAndRecv(wide_cmd(0), wide_cmd(1), wide_cmd(2), wide_cmd(3), wide_cmd(4), wide_cmd(5), wide_receive_length)

    End Sub

    ''' <summary>
    ''' Sends a NOP first, then cmd2 = 32 (0x20). Address 01 gives checksum 0x21.
    ''' </summary>
    Private Sub Button_tele_go_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_tele_go.Click

        Dim tele_cmd(5) As Byte
        Dim tele_receive_length As Byte

        'cmd flow = send nop then 
        SendNOP()

        tele_cmd(0) = 1
        tele_cmd(1) = 0
        tele_cmd(2) = 32
        tele_cmd(3) = 0
        tele_cmd(4) = 0
        tele_cmd(5) = 0

        tele_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        tele_cmd(5) = CalculateChksum(tele_cmd(0), tele_cmd(1), tele_cmd(2), tele_cmd(3), tele_cmd(4))

        Form1.PelcoD_SendCommandByteAndRecv(tele_cmd(0), tele_cmd(1), tele_cmd(2), tele_cmd(3), tele_cmd(4), tele_cmd(5), tele_receive_length)

    End Sub

    ''' <summary>
    ''' Sends the same cmd2 = 32 frame as the tele go button, followed by a NOP instead of preceded
    ''' by one.
    ''' </summary>
    Private Sub Button_tele_stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_tele_stop.Click

        Dim tele_cmd(5) As Byte
        Dim tele_receive_length As Byte

        tele_cmd(0) = 1
        tele_cmd(1) = 0
        tele_cmd(2) = 32
        tele_cmd(3) = 0
        tele_cmd(4) = 0
        tele_cmd(5) = 0

        tele_cmd(0) = Convert.ToInt32(TextBox_id.Text, 16)
        tele_cmd(5) = CalculateChksum(tele_cmd(0), tele_cmd(1), tele_cmd(2), tele_cmd(3), tele_cmd(4))

        Form1.PelcoD_SendCommandByteAndRecv(tele_cmd(0), tele_cmd(1), tele_cmd(2), tele_cmd(3), tele_cmd(4), tele_cmd(5), tele_receive_length)

        ' This NOP reuses the address box, so if that box changed between the two calls, the two
        ' frames go to different addresses.
        SendNOP()

    End Sub
End Class
