' Builds and sends seven-byte Pelco-D frames that read and write settings of the device at the
' address held in DeviceID. The settings cover LED dimming, duration, state and fade, digital I/O,
' clock and timers, zoom, identity data and diagnostics. Each method fills a template laid out as
' sync byte &HFF, address, two command bytes, two data bytes and checksum. It sets the address and
' data, takes the checksum from checksumCal7b last, and then hands the frame to PelcoD_SendAndRecv
' with 0, 4 or 7 as the second argument. Readers take their result from the shared ReplyMsg buffer
' right after that call, so no other exchange may run between the send and those reads. In the
' &H6D group a write's first command byte is its read code with bit 7 set, for example &H24 reads
' and &HA4 writes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends two values in data bytes 4 and 5 with command &amp;HA4/&amp;H6D. CByte raises
    ''' OverflowException for any value outside 0 to 255, so in that case nothing is sent. The
    ''' checksum is computed after the address and data are in place because it covers them.
    ''' </summary>
    Public Sub PelcoD_SetLEDdimmingByLS(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &HA4, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(4) = CByte(wr_data1)
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)

        ' The 4 passed here differs from the 7 used by the readers and the 0 used by most other
        ' writes.
        Call PelcoD_SendAndRecv(PelcoD_command, 4)

    End Sub

    ''' <summary>
    ''' Returns a two-element Byte array of the reply values, each capped at 100, or the Integer 0
    ''' when the reply fails the echo check. Callers must therefore tell the two result kinds apart.
    ''' </summary>
    Public Function PelcoD_GetLEDdimmingByLS()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H24, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)
        ' The reply counts as valid only if its byte 3 equals the request's &H6D plus 4, that is
        ' &H71. Byte plus Integer widens to Integer, so this comparison cannot overflow.
        If ReplyMsg(3) = PelcoD_command(3) + 4 Then
            Dim LedDimPercentLS() As Byte = {0, 0}
            ' Example: reply bytes 4 and 5 of 120 and 35 give {100, 35}.
            If ReplyMsg(4) >= 100 Then
                LedDimPercentLS(0) = 100
            Else
                LedDimPercentLS(0) = ReplyMsg(4)
            End If

            If ReplyMsg(5) >= 100 Then
                LedDimPercentLS(1) = 100
            Else
                LedDimPercentLS(1) = ReplyMsg(5)
            End If

            ' Without an As clause the function returns Object, so a caller gets either this array
            ' or a boxed 0.
            Return LedDimPercentLS
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Writes two data bytes with command &amp;HA6, the write form of the &amp;H26 read in
    ''' PelcoD_GetLEDduration. Both values must fit 0 to 255 or CByte throws.
    ''' </summary>
    Public Sub PelcoD_SetLEDduration(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &HA6, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(4) = CByte(wr_data1)
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 4)

    End Sub

    ''' <summary>
    ''' Rebuilds a 16-bit value from reply bytes 4 (high) and 5 (low) after a TimeDelay(20) pause. A
    ''' failed echo check returns 0, which cannot be told apart from a real 0.
    ''' </summary>
    Public Function PelcoD_GetLEDduration()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H26, &H6D, &H0, 0, &H0}
        Dim duration As Integer

        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call TimeDelay(20)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        If ReplyMsg(3) = PelcoD_command(3) + 4 Then
            duration = ReplyMsg(4)
            ' Example: bytes &H01 and &H2C give &H0100 Or &H2C = 300.
            duration = duration << 8
            duration = duration Or ReplyMsg(5)
            Return duration
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' A change to either threshold sends both current thresholds together, but only while
    ''' CheckBox_applybyClick is checked. Convert.ToInt32 rounds the Decimal values half to even.
    ''' </summary>
    Private Sub NumericUpDown_thresh1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_thresh1.ValueChanged

        If CheckBox_applybyClick.Checked Then
            Call PelcoD_SetLEDdimmingByLS(Convert.ToInt32(NumericUpDown_thresh1.Value), Convert.ToInt32(NumericUpDown_thresh2.Value))
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the thresh1 handler, so editing either control writes the same pair in the same
    ''' order.
    ''' </summary>
    Private Sub NumericUpDown_thresh2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_thresh2.ValueChanged
        If CheckBox_applybyClick.Checked Then
            Call PelcoD_SetLEDdimmingByLS(Convert.ToInt32(NumericUpDown_thresh1.Value), Convert.ToInt32(NumericUpDown_thresh2.Value))
        End If

    End Sub


    ''' <summary>
    ''' Only data byte 5 carries the value and byte 4 stays 0. It passes 0 as the reply argument, as
    ''' every write here does except the LED dimming and duration writes and the diagnostic clears.
    ''' </summary>
    Public Sub PelcoD_SetLEDstate(ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H8A, &H6D, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Same frame shape as PelcoD_SetLEDstate, using &amp;H8C, the write form of the &amp;H0C read
    ''' in PelcoD_GetIndicator.
    ''' </summary>
    Public Sub PelcoD_Setindicator(ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H8C, &H6D, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Returns 1 only when the reply passes the echo check and byte 5 equals 1. Any other byte 5
    ''' and any bad reply both return 0, so a failed read looks like 0.
    ''' </summary>
    Public Function PelcoD_GetLEDstate()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &HA, &H6D, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        If ReplyMsg(3) = PelcoD_command(3) + 4 Then
            If ReplyMsg(5) = 1 Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Same decision as PelcoD_GetLEDstate for command &amp;H0C: 1 only for a valid reply whose
    ''' byte 5 is 1, otherwise 0.
    ''' </summary>
    Public Function PelcoD_GetIndicator()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &HC, &H6D, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        If ReplyMsg(3) = PelcoD_command(3) + 4 Then
            If ReplyMsg(5) = 1 Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Caps the value at 6 before sending, so 9 goes out as 6. A negative value is not caught and
    ''' makes CByte throw.
    ''' </summary>
    Public Sub PelcoD_SetLEDctrl(ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H82, &H6D, &H0, 0, &H0}

        If (wr_data2 > &H6) Then
            wr_data2 = &H6
        End If

        PelcoD_command(1) = DeviceID
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Caps the value at 2 before sending; 0 to 2 go through unchanged.
    ''' </summary>
    Public Sub PelcoD_Setfade(ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H84, &H6D, &H0, 0, &H0}

        If (wr_data2 > &H2) Then
            wr_data2 = &H2
        End If

        PelcoD_command(1) = DeviceID
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Reply values 0 to 6 pass through, any value above 6 returns 5 rather than 6, and a failed
    ''' echo check returns 0.
    ''' </summary>
    Public Function PelcoD_GetLEDctrl()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H2, &H6D, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        If ReplyMsg(3) = PelcoD_command(3) + 4 Then
            If ReplyMsg(5) > &H6 Then
                Return 5
            Else
                Return ReplyMsg(5)
            End If
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Maps byte 5 of a valid reply to 1 or 2 when it is exactly that value. Every other value,
    ''' including a bad reply, maps to 0.
    ''' </summary>
    Public Function PelcoD_GetFadeInout()

        Dim PelcoD_command() As Byte = {&HFF, &H0, &H4, &H6D, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        If ReplyMsg(3) = PelcoD_command(3) + 4 Then
            If ReplyMsg(5) = 1 Then
                Return 1
            ElseIf ReplyMsg(5) = 2 Then
                Return 2
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Clamps the new address into 1 to 127, so 0 and negatives become 1 and 200 becomes 127, then
    ''' sends it in byte 5 to the current DeviceID. DeviceID itself is not changed here, so later
    ''' frames keep using the old address until it is updated elsewhere.
    ''' </summary>
    Public Sub PelcoD_SetDeviceID(ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H8E, &H6D, &H0, 0, &H0}

        If (wr_data2 > &H7F) Then
            wr_data2 = &H7F
        End If

        If (wr_data2 <= &H1) Then
            wr_data2 = &H1
        End If

        PelcoD_command(1) = DeviceID
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Uses the command pair &amp;H00/&amp;H67 rather than the &amp;H6D group. The value is capped
    ''' at 7, but a negative value still makes CByte throw.
    ''' </summary>
    Public Sub PelcoD_SetBaudrate(ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H67, &H0, 0, &H0}

        If (wr_data2 > &H7) Then
            wr_data2 = &H7
        End If

        PelcoD_command(1) = DeviceID
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Sends two bytes with &amp;H86, the write form of the &amp;H06 read in PelcoD_GetDIOpolarity,
    ''' which returns only byte 5 of its reply.
    ''' </summary>
    Public Sub PelcoD_SetDIOpolarity(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H86, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(4) = CByte(wr_data1)
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub



    ''' <summary>
    ''' Sends one byte with &amp;H88 and no range limit, although PelcoD_GetDoMode caps what it
    ''' reads back at 2.
    ''' </summary>
    Public Sub PelcoD_SetDoMode(ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H88, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Returns reply byte 5 unchanged if the echo check passes, else 0; reply byte 4 is ignored.
    ''' </summary>
    Public Function PelcoD_GetDIOpolarity()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H6, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        If ReplyMsg(3) = PelcoD_command(3) + 4 Then
            Return ReplyMsg(5)
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' A valid reply above 2 returns 2, and a bad reply returns 0.
    ''' </summary>
    Public Function PelcoD_GetDoMode()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H8, &H6D, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        If ReplyMsg(3) = PelcoD_command(3) + 4 Then
            If ReplyMsg(5) > &H2 Then
                Return 2
            Else
                Return ReplyMsg(5)
            End If
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Sends two data bytes with command &amp;H4F. The read side in PelcoD_GetZoomPosition treats
    ''' byte 4 as the high byte and byte 5 as the low byte.
    ''' </summary>
    Public Sub PelcoD_SetZoomPosition(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H4F, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(4) = CByte(wr_data1)
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Joins reply bytes 4 and 5 with no echo check, so whatever ReplyMsg holds after the exchange
    ''' is returned. For example, &amp;H12 and &amp;H34 give &amp;H1234 = 4660.
    ''' </summary>
    Public Function PelcoD_GetZoomPosition()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H55, &H0, 0, &H0}
        Dim position As Integer


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        position = ReplyMsg(4)
        position = position << 8
        position = position Or ReplyMsg(5)

        Return position

    End Function


    ''' <summary>
    ''' Four values need two frames: &amp;H90 carries the first pair and &amp;H92 the second. The
    ''' same array is reused, so byte 2 and both data bytes are overwritten between sends.
    ''' </summary>
    Public Sub PelcoD_SetClockDate(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer, ByVal wr_data3 As Integer, ByVal wr_data4 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H90, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(4) = CByte(wr_data1)
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

        PelcoD_command(1) = DeviceID
        ' Changing command byte 2 turns the array into the second frame, and the checksum is
        ' recalculated because it covers the new command and data bytes.
        PelcoD_command(2) = &H92
        PelcoD_command(4) = CByte(wr_data3)
        PelcoD_command(5) = CByte(wr_data4)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Element 0 joins reply bytes 2 and 3 as 16 bits, and elements 1 and 2 take bytes 4 and 5.
    ''' There is no echo check because byte 3 carries data in this reply.
    ''' </summary>
    Public Function PelcoD_GetClockDate()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H10, &H6D, &H0, 0, &H0}
        Dim This_date() As Integer = {0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        This_date(0) = ReplyMsg(2)
        This_date(0) = This_date(0) << 8
        This_date(0) = This_date(0) Or ReplyMsg(3)
        This_date(1) = ReplyMsg(4)
        This_date(2) = ReplyMsg(5)

        ' Caps element 0 at &H833 (2099), element 1 at 12 and element 2 at 31. For example, bytes
        ' &H08, &H40, 13, 40 give &H840 = 2112, which returns {2099, 12, 31}.
        If This_date(0) > &H833 Then
            This_date(0) = &H833
        End If

        If This_date(1) > &HC Then
            This_date(1) = &HC
        End If

        If This_date(2) > &H1F Then
            This_date(2) = &H1F
        End If
        Return This_date

    End Function


    ''' <summary>
    ''' Same two-frame pattern as PelcoD_SetClockDate, using &amp;H94 then &amp;H96.
    ''' </summary>
    Public Sub PelcoD_SetClockTime(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer, ByVal wr_data3 As Integer, ByVal wr_data4 As Integer)

        Dim PelcoD_command() As Byte = {&HFF, &H0, &H94, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(4) = CByte(wr_data1)
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H96
        PelcoD_command(4) = CByte(wr_data3)
        PelcoD_command(5) = CByte(wr_data4)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Takes reply bytes 3, 4 and 5 without an echo check and caps the first at 24 and the other
    ''' two at 60.
    ''' </summary>
    Public Function PelcoD_GetClockTime()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H14, &H6D, &H0, 0, &H0}
        Dim This_time() As Integer = {0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        This_time(0) = ReplyMsg(3)
        This_time(1) = ReplyMsg(4)
        This_time(2) = ReplyMsg(5)

        If This_time(0) > &H18 Then
            This_time(0) = &H18
        End If
        If This_time(1) > &H3C Then
            This_time(1) = &H3C
        End If
        If This_time(2) > &H3C Then
            This_time(2) = &H3C
        End If
        ' The text box is filled from the raw reply bytes rather than the capped array. A reply of
        ' 9, 5, 3 shows 09:05:03, and a byte of 70 still shows as 70.
        TextBox_ClockTime.Text = Format(ReplyMsg(3), "00") + ":" + Format(ReplyMsg(4), "00") + ":" + Format(ReplyMsg(5), "00")
        Return This_time
    End Function


    ''' <summary>
    ''' Sends two frames, &amp;H98 then &amp;H9A, each carrying two of the four values; all four
    ''' must fit 0 to 255.
    ''' </summary>
    Public Sub PelcoD_SetTimerLEDon(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer, ByVal wr_data3 As Integer, ByVal wr_data4 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H98, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(4) = CByte(wr_data1)
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H9A
        PelcoD_command(4) = CByte(wr_data3)
        PelcoD_command(5) = CByte(wr_data4)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' Reads with &amp;H18 and caps bytes 3, 4 and 5 as PelcoD_GetClockTime does, but updates no
    ''' control.
    ''' </summary>
    Public Function PelcoD_GetTimerLEDon()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H18, &H6D, &H0, 0, &H0}
        Dim This_time() As Integer = {0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        This_time(0) = ReplyMsg(3)
        This_time(1) = ReplyMsg(4)
        This_time(2) = ReplyMsg(5)

        If This_time(0) > &H18 Then
            This_time(0) = &H18
        End If
        If This_time(1) > &H3C Then
            This_time(1) = &H3C
        End If
        If This_time(2) > &H3C Then
            This_time(2) = &H3C
        End If

        Return This_time
    End Function


    ''' <summary>
    ''' Same as PelcoD_SetTimerLEDon but with &amp;H9C then &amp;H9E.
    ''' </summary>
    Public Sub PelcoD_SetTimerLEDoff(ByVal wr_data1 As Integer, ByVal wr_data2 As Integer, ByVal wr_data3 As Integer, ByVal wr_data4 As Integer)

        Dim PelcoD_command() As Byte = {&HFF, &H0, &H9C, &H6D, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(4) = CByte(wr_data1)
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H9E
        PelcoD_command(4) = CByte(wr_data3)
        PelcoD_command(5) = CByte(wr_data4)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)

    End Sub


    ''' <summary>
    ''' The &amp;H1C counterpart of PelcoD_GetTimerLEDon, with the same caps of 24, 60 and 60.
    ''' </summary>
    Public Function PelcoD_GetTimerLEDoff()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H1C, &H6D, &H0, 0, &H0}
        Dim This_time() As Integer = {0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        This_time(0) = ReplyMsg(3)
        This_time(1) = ReplyMsg(4)
        This_time(2) = ReplyMsg(5)

        If This_time(0) > &H18 Then
            This_time(0) = &H18
        End If
        If This_time(1) > &H3C Then
            This_time(1) = &H3C
        End If
        If This_time(2) > &H3C Then
            This_time(2) = &H3C
        End If

        Return This_time
    End Function


    ''' <summary>
    ''' Returns reply bytes 4 and 5 as a two-element array, with no echo check or range limit.
    ''' </summary>
    Public Function PelcoD_GetDIOstatus()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H20, &H6D, &H0, 0, &H0}
        Dim stat() As Integer = {0, 0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        stat(0) = ReplyMsg(4)
        stat(1) = ReplyMsg(5)

        Return stat
    End Function


    ''' <summary>
    ''' Uses command &amp;H16/&amp;H73 and returns reply bytes 3 and 5, skipping byte 4.
    ''' </summary>
    Public Function PelcoD_GetLensAngle()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H16, &H73, &H0, 0, &H0}
        Dim deg() As Integer = {0, 0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        deg(0) = ReplyMsg(3)
        deg(1) = ReplyMsg(5)

        Return deg
    End Function


    ''' <summary>
    ''' Masking reply byte 5 with &amp;H3 keeps the result within 0 to 3, whatever the reply holds.
    ''' </summary>
    Public Function PelcoD_GetZoomSpeed()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H23, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        Return (ReplyMsg(5) And &H3)

    End Function

    ''' <summary>
    ''' Sends the combo box's SelectedIndex directly as the speed. With no selection the index is
    ''' -1, and CByte throws.
    ''' </summary>
    Private Sub ComboBox_speed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_speed.SelectedIndexChanged
        Call PelcoD_SetZoomSpeed(ComboBox_speed.SelectedIndex)

    End Sub


    ''' <summary>
    ''' Sends the identical frame twice in a row and reads no reply.
    ''' </summary>
    Public Sub PelcoD_SetZoomSpeed(ByVal wr_data2 As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H25, &H0, 0, &H0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(5) = CByte(wr_data2)
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)
        Call PelcoD_SendAndRecv(PelcoD_command, 0)
    End Sub

    ''' <summary>
    ''' In the &amp;H73 group, command byte 2 selects the item: &amp;H2 here, then &amp;H4, &amp;H6,
    ''' &amp;H8, &amp;HA, &amp;H10, &amp;H14, &amp;H18 and &amp;H1C in the methods below. These
    ''' readers copy reply bytes 2 to 5 without checking them.
    ''' </summary>
    Public Function PelcoD_GetFwVersion()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H73, &H0, 0, &H0}
        Dim version() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H2
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        version(0) = ReplyMsg(2)
        version(1) = ReplyMsg(3)
        version(2) = ReplyMsg(4)
        version(3) = ReplyMsg(5)
        Return version
    End Function


    Public Function PelcoD_GetBLVersion()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H73, &H0, 0, &H0}
        Dim version() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H4
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        version(0) = ReplyMsg(2)
        version(1) = ReplyMsg(3)
        version(2) = ReplyMsg(4)
        version(3) = ReplyMsg(5)
        Return version
    End Function


    ''' <summary>
    ''' Returns only reply bytes 4 and 5; bytes 2 and 3 are ignored.
    ''' </summary>
    Public Function PelcoD_GetHWVersion()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H73, &H0, 0, &H0}
        Dim version() As Integer = {0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H6
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        version(0) = ReplyMsg(4)
        version(1) = ReplyMsg(5)
        Return version
    End Function


    ''' <summary>
    ''' Needs two exchanges: item &amp;H08 fills elements 0 to 3 and item &amp;H0A fills elements 4
    ''' to 7, both from reply bytes 2 to 5. The first four values must be copied out of ReplyMsg
    ''' before the second send reuses it.
    ''' </summary>
    Public Function PelcoD_GetSerialNum()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H73, &H0, 0, &H0}
        Dim serial() As Integer = {0, 0, 0, 0, 0, 0, 0, 0}

        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H8
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        serial(0) = ReplyMsg(2)
        serial(1) = ReplyMsg(3)
        serial(2) = ReplyMsg(4)
        serial(3) = ReplyMsg(5)

        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &HA
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        serial(4) = ReplyMsg(2)
        serial(5) = ReplyMsg(3)
        serial(6) = ReplyMsg(4)
        serial(7) = ReplyMsg(5)
        Return serial
    End Function


    ''' <summary>
    ''' Item &amp;H10, returned as four raw reply bytes.
    ''' </summary>
    Public Function PelcoD_GetModelID()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H73, &H0, 0, &H0}
        Dim model_id() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H10
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        model_id(0) = ReplyMsg(2)
        model_id(1) = ReplyMsg(3)
        model_id(2) = ReplyMsg(4)
        model_id(3) = ReplyMsg(5)
        Return model_id
    End Function


    ''' <summary>
    ''' Item &amp;H14; the four reply bytes are returned as received, with no scaling.
    ''' </summary>
    Public Function PelcoD_GetCurrent()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H73, &H0, 0, &H0}
        Dim current() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H14
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        current(0) = ReplyMsg(2)
        current(1) = ReplyMsg(3)
        current(2) = ReplyMsg(4)
        current(3) = ReplyMsg(5)
        Return current
    End Function


    ''' <summary>
    ''' Item &amp;H18, returned as four raw reply bytes without validation.
    ''' </summary>
    Public Function PelcoD_GetFacDate()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H73, &H0, 0, &H0}
        Dim fac_date() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H18
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        fac_date(0) = ReplyMsg(2)
        fac_date(1) = ReplyMsg(3)
        fac_date(2) = ReplyMsg(4)
        fac_date(3) = ReplyMsg(5)
        Return fac_date
    End Function


    ''' <summary>
    ''' Item &amp;H1C, returned as four raw reply bytes without validation.
    ''' </summary>
    Public Function PelcoD_GetFacTime()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H73, &H0, 0, &H0}
        Dim fac_time() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H1C
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        fac_time(0) = ReplyMsg(2)
        fac_time(1) = ReplyMsg(3)
        fac_time(2) = ReplyMsg(4)
        fac_time(3) = ReplyMsg(5)
        Return fac_time
    End Function

    ''' <summary>
    ''' The &amp;H6F group works like &amp;H73: command byte 2 selects the item and reads copy reply
    ''' bytes 2 to 5. The clear commands use the read codes with bit 7 set, &amp;H82 for &amp;H02
    ''' and &amp;H84 for &amp;H04.
    ''' </summary>
    Public Function PelcoD_GetDiagTemperature()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H6F, &H0, 0, &H0}
        Dim DiagTemperature() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H2
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        DiagTemperature(0) = ReplyMsg(2)
        DiagTemperature(1) = ReplyMsg(3)
        DiagTemperature(2) = ReplyMsg(4)
        DiagTemperature(3) = ReplyMsg(5)
        Return DiagTemperature
    End Function


    ''' <summary>
    ''' A Num of 0 sends data bytes 1 and 0, and any other Num sends 0 and 1, so only two choices
    ''' exist. It passes 7 as the reply argument but never reads ReplyMsg.
    ''' </summary>
    Public Sub PelcoD_ClearDiagTemperature(ByVal Num As Integer)
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H6F, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H82
        If Num = 0 Then
            PelcoD_command(4) = 1
            PelcoD_command(5) = 0
        Else
            PelcoD_command(4) = 0
            PelcoD_command(5) = 1
        End If
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

    End Sub


    Public Function PelcoD_GetDiagMaxVoltage()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H6F, &H0, 0, &H0}
        Dim voltage() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H4
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        voltage(0) = ReplyMsg(2)
        voltage(1) = ReplyMsg(3)
        voltage(2) = ReplyMsg(4)
        voltage(3) = ReplyMsg(5)
        Return voltage
    End Function


    ''' <summary>
    ''' Clears with &amp;H84 and both data bytes left at 0. Like the temperature clear, it passes 7
    ''' and ignores the reply.
    ''' </summary>
    Public Sub PelcoD_ClearDiagMaxVoltage()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H6F, &H0, 0, &H0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H84
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)
    End Sub


    ''' <summary>
    ''' Item &amp;H06, copied from reply bytes 2 to 5 in the same way as PelcoD_GetDiagMaxVoltage.
    ''' </summary>
    Public Function PelcoD_GetDiagCurVoltage()
        Dim PelcoD_command() As Byte = {&HFF, &H0, &H0, &H6F, &H0, 0, &H0}
        Dim voltage() As Integer = {0, 0, 0, 0}


        PelcoD_command(1) = DeviceID
        PelcoD_command(2) = &H6
        PelcoD_command(6) = checksumCal7b(PelcoD_command)
        Call PelcoD_SendAndRecv(PelcoD_command, 7)

        voltage(0) = ReplyMsg(2)
        voltage(1) = ReplyMsg(3)
        voltage(2) = ReplyMsg(4)
        voltage(3) = ReplyMsg(5)
        Return voltage
    End Function


End Class
