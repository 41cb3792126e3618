''' <summary>
''' Builds seven-byte Pelco-D style command frames from the setting controls and shows each frame as
''' hex text in its own box, then sends a box's text when asked. Choosing a model in the three model
''' lists works out a device address and writes it to TextBox_IDaddr. That box's change handler
''' clamps the address, stores it in device_id and rebuilds every command, so all frames carry the
''' current address in byte 1. Each frame starts with &amp;HFF, holds command bytes in 2 and 3 and
''' setting bytes in 4 and 5, and ends with a byte from Form1.checksumCal7b.
''' </summary>
Public Class Form_Commander

    Dim type As Integer
    Dim light As Integer
    Dim angle As Integer
    ''' <summary>
    ''' Holds the address put in byte 1 of every frame. It stays 1 until TextBox_IDaddr holds a
    ''' number that parses.
    ''' </summary>
    Dim device_id As Byte = 1

    Private Sub ComboBox_Model_type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Model_type.SelectedIndexChanged
        type = ComboBox_Model_type.SelectedIndex
        ' Model index 2 gets a shorter light list and angle list. Refilling a list and setting its
        ' index to 0 raises that list's own change handler along the way.
        If type = 2 Then
            ComboBox_Model_light.Items.Clear()
            ComboBox_Model_light.Items.Add("I8")
            ComboBox_Model_light.SelectedIndex = 0
            ComboBox_Model_angle.Items.Clear()
            ComboBox_Model_angle.Items.Add("1040")
            ComboBox_Model_angle.Items.Add("2040")
            ComboBox_Model_angle.SelectedIndex = 0
        Else
            ComboBox_Model_light.Items.Clear()
            ComboBox_Model_light.Items.Add("I8")
            ComboBox_Model_light.Items.Add("I9")
            ComboBox_Model_light.Items.Add("W5")
            ComboBox_Model_light.SelectedIndex = 0
            ComboBox_Model_angle.Items.Clear()
            ComboBox_Model_angle.Items.Add("1040")
            ComboBox_Model_angle.Items.Add("2040")
            ComboBox_Model_angle.Items.Add("4080")
            ComboBox_Model_angle.Items.Add("90120")
            ComboBox_Model_angle.Items.Add("180")
            ComboBox_Model_angle.SelectedIndex = 0
        End If
        ' This runs after both lists are refilled, so the address box ends with the value for the
        ' finished selection, whatever the calls along the way wrote.
        ShowDeviceID()
    End Sub

    Private Sub ComboBox_Model_light_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Model_light.SelectedIndexChanged
        light = ComboBox_Model_light.SelectedIndex
        ShowDeviceID()
    End Sub

    Private Sub ComboBox_Model_angle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Model_angle.SelectedIndexChanged
        angle = ComboBox_Model_angle.SelectedIndex
        ShowDeviceID()
    End Sub

    Sub ShowDeviceID()
        ' Each light index starts its own block of ten addresses, and the angle index picks the
        ' place inside it. For example, light index 1 with angle index 2 gives 2 + 11 = 13. Model
        ' index 2 ignores light and gives angle index + 31.
        Dim address As Integer = 1
        Select Case type
            Case 2 ' for CA80
                address = ComboBox_Model_angle.SelectedIndex + 31
            Case Else
                Select Case light
                    Case 1
                        address = ComboBox_Model_angle.SelectedIndex + 11
                    Case 2
                        address = ComboBox_Model_angle.SelectedIndex + 21
                    Case Else
                        address = ComboBox_Model_angle.SelectedIndex + 1
                End Select
        End Select
        ' Setting the text raises TextBox_IDaddr_TextChanged, which stores the address and
        ' rebuilds every command.
        TextBox_IDaddr.Text = address
    End Sub
    Sub PasteArrayToTextBox(txtbox As TextBox, array() As Byte)
        ' Each byte becomes two uppercase hex digits, so a frame is always 14 characters. For
        ' example, &HFF then &H01 starts "FF01". SendCmdtoUart depends on this fixed width.
        txtbox.Text = array(0).ToString("X2") & array(1).ToString("X2") & array(2).ToString("X2") & array(3).ToString("X2") & array(4).ToString("X2") & array(5).ToString("X2") & array(6).ToString("X2")
    End Sub
    Sub Handler_LED_ctrl()
        ' With nothing selected the method returns early, and the box keeps whatever frame it last
        ' showed.
        If ComboBox_LED_CTRL_MODE.SelectedIndex < 0 Then Return
        Dim dataout() As Byte = {&HFF, 0, &H82, &H6D, 0, 0, 0}

        dataout(1) = device_id
        dataout(5) = ComboBox_LED_CTRL_MODE.SelectedIndex
        ' Indexes 0, 1 and 2 are sent as 0, 1 and 3, so the value 2 never goes out for this
        ' setting.
        If dataout(5) = 2 Then dataout(5) += 1
        ' The checksum is worked out from the array once bytes 0 to 5 are filled, so it must come
        ' last.
        dataout(6) = Form1.checksumCal7b(dataout)
        PasteArrayToTextBox(TextBox_PelcoD_Cmd_ctrlmode, dataout)
    End Sub
    Private Sub ComboBox_LED_CTRL_MODE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_LED_CTRL_MODE.SelectedIndexChanged
        Handler_LED_ctrl()
    End Sub

    Sub Handler_Brightness()
        If NumericUpDown_brightness.Value < 0 Then Return
        Dim dataout() As Byte = {&HFF, 0, 0, &H7D, 0, 0, 0}
        dataout(1) = device_id
        ' Value is a Decimal that is turned into a Byte. The control's range has to stay within 0
        ' to 255, because a larger value throws OverflowException.
        dataout(5) = NumericUpDown_brightness.Value
        dataout(6) = Form1.checksumCal7b(dataout)
        PasteArrayToTextBox(TextBox_PelcoD_Cmd_brightness, dataout)
    End Sub
    Private Sub NumericUpDown_brightness_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_brightness.ValueChanged
        Handler_Brightness()
    End Sub

    Sub Handler_TriggerLvl()
        If NumericUpDown_TriggerLvl.Value < 0 Then Return
        Dim dataout() As Byte = {&HFF, 0, 0, &H7F, 0, 0, 0}

        dataout(1) = device_id
        dataout(5) = NumericUpDown_TriggerLvl.Value
        dataout(6) = Form1.checksumCal7b(dataout)
        PasteArrayToTextBox(TextBox_PelcoD_Cmd_triggerlvl, dataout)
    End Sub
    Private Sub NumericUpDown_TriggerLvl_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_TriggerLvl.ValueChanged
        Handler_TriggerLvl()
    End Sub

    Sub Handler_Hysteresis()
        ' Hysteresis and oversample share one frame, in bytes 4 and 5. A change to either control
        ' rebuilds the frame from both current values.
        If NumericUpDown_Hysteresis.Value < 0 Or NumericUpDown_Oversample.Value < 0 Then Return
        Dim dataout() As Byte = {&HFF, 0, &HA2, &H6D, 0, 0, 0}

        dataout(1) = device_id
        dataout(4) = NumericUpDown_Hysteresis.Value
        dataout(5) = NumericUpDown_Oversample.Value
        dataout(6) = Form1.checksumCal7b(dataout)
        PasteArrayToTextBox(TextBox_PelcoD_Cmd_hysteresis, dataout)
    End Sub
    Private Sub NumericUpDown_Hysteresis_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Hysteresis.ValueChanged
        Handler_Hysteresis()
    End Sub
    Private Sub NumericUpDown_Oversample_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Oversample.ValueChanged
        Handler_Hysteresis()
    End Sub

    Sub Handler_DIO_polarity()
        If ComboBox_DI_Active.SelectedIndex < 0 Or ComboBox_DO_active.SelectedIndex < 0 Then Return
        Dim dataout() As Byte = {&HFF, 0, &H86, &H6D, 0, 0, 0}

        dataout(1) = device_id
        ' The DI index goes in byte 4 and the DO index in byte 5. Both lists must have a
        ' selection, or no frame is built.
        dataout(4) = ComboBox_DI_Active.SelectedIndex
        dataout(5) = ComboBox_DO_active.SelectedIndex
        dataout(6) = Form1.checksumCal7b(dataout)
        PasteArrayToTextBox(TextBox_PelcoD_Cmd_DIO, dataout)
    End Sub
    Private Sub ComboBox_DI_Active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_DI_Active.SelectedIndexChanged
        Handler_DIO_polarity()
    End Sub
    Private Sub ComboBox_DO_active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_DO_active.SelectedIndexChanged
        Handler_DIO_polarity()
    End Sub


    Sub Handler_DO_mode()
        If ComboBox_DO_Mode.SelectedIndex < 0 Then Return
        Dim dataout() As Byte = {&HFF, 0, &H88, &H6D, 0, 0, 0}

        dataout(1) = device_id
        dataout(5) = ComboBox_DO_Mode.SelectedIndex
        dataout(6) = Form1.checksumCal7b(dataout)
        PasteArrayToTextBox(TextBox_PelcoD_Cmd_DOmode, dataout)
    End Sub
    Private Sub ComboBox_DO_Mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_DO_Mode.SelectedIndexChanged
        Handler_DO_mode()
    End Sub

    Sub Handler_Fadeinout()
        If ComboBox_FadeInOut.SelectedIndex < 0 Then Return
        Dim dataout() As Byte = {&HFF, 0, &H84, &H6D, 0, 0, 0}

        dataout(1) = device_id
        dataout(5) = ComboBox_FadeInOut.SelectedIndex
        dataout(6) = Form1.checksumCal7b(dataout)
        PasteArrayToTextBox(TextBox_PelcoD_Cmd_Fadeinout, dataout)
    End Sub
    Private Sub ComboBox_FadeInOut_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_FadeInOut.SelectedIndexChanged
        Handler_Fadeinout()
    End Sub

    Sub Handler_Indicator()
        If ComboBox_LED_indicator.SelectedIndex < 0 Then Return
        Dim dataout() As Byte = {&HFF, 0, &H8C, &H6D, 0, 0, 0}

        dataout(1) = device_id
        dataout(5) = ComboBox_LED_indicator.SelectedIndex
        dataout(6) = Form1.checksumCal7b(dataout)
        PasteArrayToTextBox(TextBox_PelcoD_Cmd_indicator, dataout)
    End Sub
    Private Sub ComboBox_LED_indicator_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_LED_indicator.SelectedIndexChanged
        Handler_Indicator()
    End Sub

    Sub SendCmdtoUart(str As String)
        Dim dataout() As Byte = {&HFF, 0, &H8C, &H6D, 0, 0, 0}
        ' Each pair of characters is one byte. A text of fewer than 14 digits, such as the empty
        ' box of a setting not yet chosen, sends nothing.
        If Len(str) < 14 Then Return
        ' Mid counts from 1, and "&H" makes CInt read each pair as hex, so "FF0100..." gives &HFF,
        ' &H01 and so on. Only the first 14 characters are read. A pair that is not hex throws
        ' InvalidCastException.
        dataout(0) = CInt("&H" & Mid(str, 1, 2))
        dataout(1) = CInt("&H" & Mid(str, 3, 2))
        dataout(2) = CInt("&H" & Mid(str, 5, 2))
        dataout(3) = CInt("&H" & Mid(str, 7, 2))
        dataout(4) = CInt("&H" & Mid(str, 9, 2))
        dataout(5) = CInt("&H" & Mid(str, 11, 2))
        dataout(6) = CInt("&H" & Mid(str, 13, 2))
        ' This passes the seven parsed bytes exactly as they appeared in the box. If the box was
        ' edited by hand, its checksum is not worked out again.
        Form1.PelcoD_SendAndRecv(dataout, 0)
    End Sub
    Private Sub Button_send_ctrl_Click(sender As Object, e As EventArgs)
        SendCmdtoUart(TextBox_PelcoD_Cmd_ctrlmode.Text)
    End Sub

    Private Sub Button_send_DO_Click(sender As Object, e As EventArgs)
        SendCmdtoUart(TextBox_PelcoD_Cmd_DOmode.Text)
    End Sub

    Private Sub Button_send_br_Click(sender As Object, e As EventArgs)
        SendCmdtoUart(TextBox_PelcoD_Cmd_brightness.Text)
    End Sub

    Private Sub Button_send_triggerlvl_Click(sender As Object, e As EventArgs)
        SendCmdtoUart(TextBox_PelcoD_Cmd_triggerlvl.Text)
    End Sub

    Private Sub Button_send_hysteresis_Click(sender As Object, e As EventArgs)
        SendCmdtoUart(TextBox_PelcoD_Cmd_hysteresis.Text)
    End Sub

    Private Sub Button_send_polarity_Click(sender As Object, e As EventArgs)
        SendCmdtoUart(TextBox_PelcoD_Cmd_DIO.Text)
    End Sub

    Private Sub Button_send_fadeinout_Click(sender As Object, e As EventArgs)
        SendCmdtoUart(TextBox_PelcoD_Cmd_Fadeinout.Text)
    End Sub

    Private Sub Button_send_indicator_Click(sender As Object, e As EventArgs)
        SendCmdtoUart(TextBox_PelcoD_Cmd_indicator.Text)
    End Sub

    Private Sub Form_Commander_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres the form on the primary screen. The / division gives a Double, which is
        ' converted to Integer for Point.
        Me.Location = New Point((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2, (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Show()
    End Sub

    Private Sub TextBox_IDaddr_TextChanged(sender As Object, e As EventArgs) Handles TextBox_IDaddr.TextChanged
        Dim addr As Integer
        ' Text that is not a whole number is ignored, so device_id and the frames keep their old
        ' address.
        If Not Integer.TryParse(TextBox_IDaddr.Text, addr) Then Return
        ' Writing 127 or 1 back to the box runs this handler again, and then the value passes.
        If addr > 127 Then
            addr = 127
            MsgBox("device id is out of range (1~127) ")
            TextBox_IDaddr.Text = 127
        ElseIf addr < 1 Then
            addr = 1
            TextBox_IDaddr.Text = 1
        End If
        device_id = addr

        ' Refresh all commands ================= START
        Handler_Brightness()
        ' Each handler builds its frame again from its own controls with the new device_id, so
        ' every shown frame matches the box. A handler with no selection leaves its box unchanged.
        Handler_DIO_polarity()
        Handler_DO_mode()
        Handler_Fadeinout()
        Handler_Hysteresis()
        Handler_Indicator()
        Handler_LED_ctrl()
        Handler_TriggerLvl()
        ' Refresh all commands ================= END

    End Sub
End Class
