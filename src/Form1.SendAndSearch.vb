' Builds serial command frames for a device, sends them, logs them and optionally waits for a
' reply. There are two frame forms: a native 8-byte frame whose last byte comes from checksumCal,
' and a 7-byte Pelco D frame whose bytes the caller supplies. Each sender sets CommTXRX_En to 1
' before using the port, clears the input buffer, logs the frame as hex in the debug window and
' bumps its Tx counter, then writes the frame. It waits for a reply when recv_length is positive,
' and after a short sleep sets CommTXRX_En back to 0. After a send, the search and factory
' routines read the reply from the shared ReplyMsg array and turn it into a model name or text box
' values.
Imports System
Imports System.IO
Imports System.Drawing.Image
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Long)

    ''' <summary>
    ''' Adds one line to testlog.txt in the application folder, holding the time of day and the
    ''' current match, Tx and Rx text box values. The writer opens in append mode and is closed on
    ''' each call, so earlier entries are kept and the file is not held open between calls.
    ''' </summary>
    Public Sub Write_log_to_file()
        Dim my_file As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\testlog.txt", True)

        my_file.WriteLine(TimeOfDay & " , match:" & Form_Debug.TextBox_notmatch.Text & ", Tx:" & Form_Debug.TextBox_Tx.Text & ", Rx:" & Form_Debug.TextBox_Rx.Text)
        my_file.Close()

    End Sub 'add log to file

    ''' <summary>
    ''' Sends the first seven bytes of send_array exactly as given, with no checksum worked out
    ''' here, so the caller must pass a complete Pelco D frame. The array needs at least seven
    ''' elements, because the log line reads indexes 0 to 6. If recv_length is positive and
    ''' Pelco_D_GetReplyMsg does not return 1, a message box reports that the device did not
    ''' respond.
    ''' </summary>
    Public Sub PelcoD_SendAndRecv(ByVal send_array As Byte(), ByVal recv_length As Integer)
        CommTXRX_En = 1

        If ComPortOpenEn = 0 Then Exit Sub

        ' Drops stale input so the reply read after this write starts with this command's answer.
        SerialPort1.DiscardInBuffer()

        myDateStarts = Now()
        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Blue
        Form_Debug.RichTextBox_TXRX.AppendText("[" & Form_Debug.TextBox_Tx.Text & "] tx: " & send_array(0).ToString("X2") & send_array(1).ToString("X2") & send_array(2).ToString("X2") & send_array(3).ToString("X2") & send_array(4).ToString("X2") & send_array(5).ToString("X2") & send_array(6).ToString("X2") & " <--[Pelco D]" & vbCrLf)
        ' The Tx text box also serves as the send counter; CType throws if its text is not an
        ' integer.
        Form_Debug.TextBox_Tx.Text = CType(Form_Debug.TextBox_Tx.Text, Integer) + 1
        ' A failed write is shown to the user but does not end the method, so the reply wait below
        ' still runs.
        Try
            SerialPort1.Write(send_array, 0, 7)
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


        If recv_length > 0 Then
            If Pelco_D_GetReplyMsg(recv_length) = 1 Then
            Else
                MsgBox("Device no response!!")
            End If
        End If

        Threading.Thread.Sleep(10) '20111122
        CommTXRX_En = 0
    End Sub
    ''' <summary>
    ''' Fills a 7-byte Pelco D frame: the 0xFF sync byte, then address, two command bytes, two data
    ''' bytes, and chks unchanged as the last byte. Each Integer argument goes into a Byte element,
    ''' so a value outside 0 to 255 raises an OverflowException before anything is sent.
    ''' </summary>
    Public Sub PelcoD_SendCommandByteAndRecv(ByVal device_id As Integer, ByVal cmd1 As Integer, ByVal cmd2 As Integer, ByVal data1 As Integer, ByVal data2 As Integer, ByVal chks As Integer, ByVal recv_length As Integer)
        Dim command As Byte() = {&HFF, &H1, &H0, &H0, &H0, &H0, &H0}

        CommTXRX_En = 1

        If ComPortOpenEn = 0 Then Exit Sub

        SerialPort1.DiscardInBuffer()

        command(1) = device_id
        command(2) = cmd1
        command(3) = cmd2
        command(4) = data1
        command(5) = data2
        command(6) = chks

        myDateStarts = Now()
        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Blue
        Form_Debug.RichTextBox_TXRX.AppendText("[" & Form_Debug.TextBox_Tx.Text & "] tx: " & command(0).ToString("X2") & command(1).ToString("X2") & command(2).ToString("X2") & command(3).ToString("X2") & command(4).ToString("X2") & command(5).ToString("X2") & command(6).ToString("X2") & vbCrLf)
        Form_Debug.TextBox_Tx.Text = CType(Form_Debug.TextBox_Tx.Text, Integer) + 1
        Try
            SerialPort1.Write(command, 0, 7)
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


        If recv_length > 0 Then
            If Pelco_D_GetReplyMsg(recv_length) = 1 Then
            Else
                MsgBox("Device no response!!")
            End If
        End If

        ' These two 10 ms sleeps in a row give this sender a 20 ms pause before it clears the
        ' flag, where the other senders pause for 10 ms.
        Threading.Thread.Sleep(10) '20111122
        Threading.Thread.Sleep(10) '20111122
        CommTXRX_En = 0

    End Sub

    ''' <summary>
    ''' Builds the native 8-byte frame from separate data bytes: 0xFF, device id, command, data1 to
    ''' data4, then a checksum. The result of GetReplyMsg is not checked here, so a missing reply
    ''' raises no message.
    ''' </summary>
    Private Sub SendCommandByteAndRecv(ByVal device_id As Integer, ByVal command As Integer, ByVal data1 As Integer, ByVal data2 As Integer, ByVal data3 As Integer, ByVal data4 As Integer, ByVal recv_length As Integer)

        Dim tx_bytes As Byte() = {&HFF, &H1, &H12, &H0, &H0, &H0, &H0, &H0}

        CommTXRX_En = 1

        If ComPortOpenEn = 0 Then Exit Sub

        SerialPort1.DiscardInBuffer()

        tx_bytes(1) = device_id
        tx_bytes(2) = command
        tx_bytes(3) = data1
        tx_bytes(4) = data2
        tx_bytes(5) = data3
        tx_bytes(6) = data4
        ' The checksum is filled in last, after every other byte is set; slot 7 still holds 0 when
        ' checksumCal reads the array.
        tx_bytes(7) = checksumCal(tx_bytes)

        myDateStarts = Now()
        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Blue
        Form_Debug.RichTextBox_TXRX.AppendText("[" & Form_Debug.TextBox_Tx.Text & "] tx: " & tx_bytes(0).ToString("X2") & tx_bytes(1).ToString("X2") & tx_bytes(2).ToString("X2") & tx_bytes(3).ToString("X2") & tx_bytes(4).ToString("X2") & tx_bytes(5).ToString("X2") & tx_bytes(6).ToString("X2") & vbCrLf)
        Form_Debug.TextBox_Tx.Text = CType(Form_Debug.TextBox_Tx.Text, Integer) + 1
        Try
            SerialPort1.Write(tx_bytes, 0, 8)
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        If recv_length > 0 Then GetReplyMsg(recv_length)

        Threading.Thread.Sleep(10) '20111122
        CommTXRX_En = 0

    End Sub
    ''' <summary>
    ''' Sends a native frame whose four data bytes come from data, most significant byte first. For
    ''' example, data = &amp;H01020304 gives bytes 3 to 6 of 01 02 03 04. Only the low 32 bits of
    ''' data reach the frame. The reply is then read through GetReplyMsg when recv_length is
    ''' positive.
    ''' </summary>
    Public Sub SendCommandAndRecv(ByVal device_id As Integer, ByVal command As Integer, ByVal data As Long, ByVal recv_length As Integer)

        Dim threads As Integer
        Dim command_byte As Byte() = {&HFF, &H1, &H12, &H0, &H0, &H0, &H0, &H0}

        CommTXRX_En = 1

        If ComPortOpenEn = 0 Then Exit Sub

        SerialPort1.DiscardInBuffer()

        If DeviceSearchEnable = 0 Then
            command_byte(1) = device_id
        Else
            command_byte(1) = device_id
        End If
        command_byte(2) = command
        ' Each shift moves one byte of data to the bottom, and And &HFF keeps only that byte, so
        ' it fits the Byte slot.
        command_byte(3) = (data >> 24) And &HFF
        command_byte(4) = (data >> 16) And &HFF
        command_byte(5) = (data >> 8) And &HFF
        command_byte(6) = data And &HFF
        command_byte(7) = checksumCal(command_byte)

        myDateStarts = Now()
        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Blue
        Form_Debug.RichTextBox_TXRX.AppendText("[" & Form_Debug.TextBox_Tx.Text & "] tx: " & command_byte(0).ToString("X2") & command_byte(1).ToString("X2") & command_byte(2).ToString("X2") & command_byte(3).ToString("X2") & command_byte(4).ToString("X2") & command_byte(5).ToString("X2") & command_byte(6).ToString("X2") & command_byte(7).ToString("X2") & vbCrLf)
        Form_Debug.TextBox_Tx.Text = CType(Form_Debug.TextBox_Tx.Text, Integer) + 1
        Try
            SerialPort1.Write(command_byte, 0, 8)
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


        If recv_length > 0 Then

            If (GetReplyMsg(recv_length) = 1) Then

                threads = 3
                Do
                    threads = threads + 1
                Loop Until threads = recv_length - 1
            End If

        End If

        Threading.Thread.Sleep(10) '20111122
        CommTXRX_En = 0

    End Sub
    ''' <summary>
    ''' Builds the same frame as SendCommandAndRecv, except for how the address byte is picked.
    ''' </summary>
    Public Sub SendBroadcastCommandAndRecv(ByVal device_id As Integer, ByVal command As Integer, ByVal data As Long, ByVal recv_length As Integer)

        Dim threads As Integer
        Dim command_byte As Byte() = {&HFF, &H1, &H12, &H0, &H0, &H0, &H0, &H0}

        CommTXRX_En = 1

        If ComPortOpenEn = 0 Then Exit Sub

        SerialPort1.DiscardInBuffer()

        ' If no device search is running and CheckBox_applyall is ticked, the address byte becomes
        ' &H80 instead of device_id. During a search, device_id is always used.
        If DeviceSearchEnable = 0 Then
            If CheckBox_applyall.Checked = False Then
                command_byte(1) = device_id
            Else
                command_byte(1) = &H80
            End If
        Else
            command_byte(1) = device_id
        End If
        command_byte(2) = command
        command_byte(3) = (data >> 24) And &HFF
        command_byte(4) = (data >> 16) And &HFF
        command_byte(5) = (data >> 8) And &HFF
        command_byte(6) = data And &HFF
        command_byte(7) = checksumCal(command_byte)

        myDateStarts = Now()
        Form_Debug.RichTextBox_TXRX.SelectionColor = Color.Blue
        Form_Debug.RichTextBox_TXRX.AppendText("[" & Form_Debug.TextBox_Tx.Text & "] tx: " & command_byte(0).ToString("X2") & command_byte(1).ToString("X2") & command_byte(2).ToString("X2") & command_byte(3).ToString("X2") & command_byte(4).ToString("X2") & command_byte(5).ToString("X2") & command_byte(6).ToString("X2") & command_byte(7).ToString("X2") & vbCrLf)
        Form_Debug.TextBox_Tx.Text = CType(Form_Debug.TextBox_Tx.Text, Integer) + 1
        Try
            SerialPort1.Write(command_byte, 0, 8)
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


        If recv_length > 0 Then

            If (GetReplyMsg(recv_length) = 1) Then

                threads = 3
                Do
                    threads = threads + 1
                Loop Until threads = recv_length - 1
            End If

        End If

        Threading.Thread.Sleep(10) '20111122
        CommTXRX_En = 0

    End Sub

    ''' <summary>
    ''' Turns ReplyMsg bytes 3 to 6 from the last model-ID reply into a model string. For example,
    ''' with ReplyMsg(3)=&amp;H10, (4)=&amp;H28, (5)=&amp;HA1 and (6)=1 the result is "CA48I8-50".
    ''' With (5)=&amp;HC1 instead, it becomes "CA48I8-5060".
    ''' </summary>
    Public Function Get_DeviceName()
        Dim tmp_byte As Byte
        Dim tmp_int As Integer
        Dim model_string As String = " "
        Dim model_string_tail As String = " "


        tmp_byte = ReplyMsg(6)
        tmp_byte = tmp_byte And &H1

        ' The high nibble of ReplyMsg(3) picks the family. Values 0 to 2 give "C" plus "A" or "M",
        ' taken from bit 0 of ReplyMsg(6), with tail 24, 48 or 80. Values 4 to 6 give "LF" with
        ' the same tails. Any other value gives "CM" with no tail.
        tmp_int = ReplyMsg(3)
        tmp_int = tmp_int >> 4
        If (tmp_int >= 0) And (tmp_int <= 2) Then
            model_string = "C"
            If tmp_int = 0 Then
                If tmp_byte = 1 Then
                    model_string = model_string + "A"
                Else
                    model_string = model_string + "M"
                End If
                model_string_tail = "24"
            ElseIf tmp_int = 1 Then
                If tmp_byte = 1 Then
                    model_string = model_string + "A"
                Else
                    model_string = model_string + "M"
                End If
                model_string_tail = "48"
            ElseIf tmp_int = 2 Then
                If tmp_byte = 1 Then
                    model_string = model_string + "A"
                Else
                    model_string = model_string + "M"
                End If
                model_string_tail = "80"
            End If
        ElseIf (tmp_int >= 4) And (tmp_int <= 6) Then
            model_string = "LF"
            If tmp_int = 4 Then
                model_string_tail = "24"
            ElseIf tmp_int = 5 Then
                model_string_tail = "48"
            ElseIf tmp_int = 6 Then
                model_string_tail = "80"
            End If
        Else
            model_string = "CM"
            model_string_tail = ""
        End If

        model_string = model_string + model_string_tail

        ' The low three bits of ReplyMsg(5) add I9, I8 or W5 and set LightSourceType. For codes 3
        ' to 7, nothing is added and LightSourceType keeps its earlier value.
        tmp_int = ReplyMsg(5)
        tmp_int = tmp_int And &H7
        If (tmp_int = 0) Then
            model_string = model_string + "I9"
            LightSourceType = "I9"
        ElseIf (tmp_int = 1) Then
            model_string = model_string + "I8"
            LightSourceType = "I8"
        ElseIf (tmp_int = 2) Then
            model_string = model_string + "W5"
            LightSourceType = "W5"
        End If
        model_string = model_string + "-"

        ' First number: the top six bits of ReplyMsg(4) times 5. For &H28 this is 10 × 5 = 50.
        tmp_int = ReplyMsg(4)
        tmp_int = tmp_int >> 2
        tmp_int = tmp_int * 5
        model_string = model_string + tmp_int.ToString

        ' Second number: six bits made from the low two bits of ReplyMsg(4) and the high nibble of
        ' ReplyMsg(5), times 5. It is added only when it differs from the first; &H28 and &HC1
        ' give 12 × 5 = 60.
        Dim tmp_int2 As Integer
        tmp_int2 = ReplyMsg(4)
        tmp_int2 = tmp_int2 << 8
        tmp_int2 = tmp_int2 Or ReplyMsg(5)
        tmp_int2 = tmp_int2 >> 4
        tmp_int2 = tmp_int2 And &H3F
        tmp_int2 = tmp_int2 * 5
        If tmp_int = tmp_int2 Then
        Else
            model_string = model_string + tmp_int2.ToString
        End If


        Return model_string

    End Function
    ''' <summary>
    ''' Clears ReplyMsg(0..7) so that silence reads as zeros, then sends the model-ID request twice,
    ''' 100 ms apart. When CheckReplyData(8) returns 0, the result is "Not Found" if the first two
    ''' reply bytes are zero, and the checksum error text otherwise. With a passing check, a nonzero
    ''' ReplyMsg(2) gives the decoded name.
    ''' </summary>
    Public Function SearchDevicebyModelID(ByVal id As Integer)
        Dim Result As String
        Dim i As Integer

        Threading.Thread.Sleep(200)

        For i = 0 To 7
            ReplyMsg(i) = 0
        Next
        SendCommandAndRecv(id, 21, 0, 8) 'Request Model ID

        Threading.Thread.Sleep(100)
        SendCommandAndRecv(id, 21, 0, 8) 'Request Model ID


        If ((CheckReplyData(8) = 0) And (ReplyMsg(0) = 0) And (ReplyMsg(1) = 0)) Then
            Result = "Not Found"
        ElseIf ((CheckReplyData(8) = 0) And ((ReplyMsg(0) <> 0) Or (ReplyMsg(1) <> 0))) Then
            Result = "Check-sum error on received data"
        ElseIf (ReplyMsg(2) <> 0) Then
            Result = Get_DeviceName()
        Else
            Result = "Not Found"
        End If

        Return Result
    End Function
    ''' <summary>
    ''' Sends one model-ID request while DeviceSearchEnable is 1, and resets the flag afterwards. It
    ''' adds a tree entry only when ReplyMsg(2) is nonzero. Unlike SearchDevicebyModelID, it does no
    ''' checksum test before decoding.
    ''' </summary>
    Public Sub SearchDevice(ByVal id As Integer)
        Dim i As Integer
        Dim tmp_str As String

        DeviceSearchEnable = 1

        For i = 0 To 7
            ReplyMsg(i) = 0
        Next
        SendCommandAndRecv(id, 21, 0, 8) 'Request Model ID

        If ReplyMsg(2) <> 0 Then
            tmp_str = Get_DeviceName()
            AddTreeViewList(0, tmp_str, id)
        End If

        DeviceSearchEnable = 0

    End Sub
    ''' <summary>
    ''' On the native path, it returns 0 and leaves the text boxes unchanged when
    ''' CheckReplyDataCorrect(8) returns 0. Otherwise, reply bytes 3 to 6 fill the start and span
    ''' boxes of both lenses. The Pelco D path always returns 1.
    ''' </summary>
    Public Function Get_Fac_LensAngle()
        If CheckBox_PelcoD_EN.Checked = False Then 'native protocol
            SendCommandAndRecv(DeviceID, 24, 0, 8)
            If CheckReplyDataCorrect(8) = 0 Then
                Return 0
            End If

            TextBox_Fac_Lens1_StartAngle.Text = ReplyMsg(3)
            TextBox_Fac_Lens1Angle.Text = ReplyMsg(4)
            TextBox_Fac_Lens2_StartAngle.Text = ReplyMsg(5)
            TextBox_Fac_Lens2Angle.Text = ReplyMsg(6)

        Else 'pelco D protocol
            Dim tmp_buf As Integer()
            ReDim tmp_buf(1)
            tmp_buf(0) = 0
            tmp_buf(1) = 0

            ' The returned array replaces the zero-filled one and must hold at least two elements.
            ' Both lenses are shown the same pair.
            tmp_buf = PelcoD_GetLensAngle()

            TextBox_Fac_Lens1_StartAngle.Text = tmp_buf(0)
            TextBox_Fac_Lens1Angle.Text = tmp_buf(1)
            TextBox_Fac_Lens2_StartAngle.Text = tmp_buf(0)
            TextBox_Fac_Lens2Angle.Text = tmp_buf(1)
        End If

        Return 1
    End Function
    ''' <summary>
    ''' Reads duty values from three I2C addresses and shows elements 1 and 3 of each result as the
    ''' maximum and minimum; elements 0 and 2 are not used. The zero-filled array is replaced by the
    ''' first call's result, and the function always returns 1.
    ''' </summary>
    Public Function Get_Duty()
        Dim tmp_buf As Integer()

        ReDim tmp_buf(3)
        tmp_buf(0) = 0
        tmp_buf(1) = 0
        tmp_buf(2) = 0
        tmp_buf(3) = 0


        tmp_buf = PelcoD_GetDuty(&H20) 'I2C address (7-bits + Read/Write, 7bits = 0x10
        TextBox_MaxDutyI8.Text = tmp_buf(1)
        TextBox_MinDutyI8.Text = tmp_buf(3)
        tmp_buf = PelcoD_GetDuty(&H22) 'I2C address (7-bits + Read/Write, 7bits = 0x11
        TextBox_MaxDutyI9.Text = tmp_buf(1)
        TextBox_MinDutyI9.Text = tmp_buf(3)
        tmp_buf = PelcoD_GetDuty(&H24) 'I2C address (7-bits + Read/Write, 7bits = 0x12
        TextBox_MaxDutyW5.Text = tmp_buf(1)
        TextBox_MinDutyW5.Text = tmp_buf(3)

        Return 1
    End Function

End Class
