Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Pelco-DVII:0x66"
#Region "Diag command"
    ''' <summary>
    ''' Every Pelco-D frame here is seven bytes: 0xFF, device address, two command bytes, two data
    ''' bytes, checksum. The checksum is filled last, after every other byte is set, so it matches
    ''' the final frame.
    ''' </summary>
    Public Sub PelcoD_ClearDiagCurVoltage()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command

        'Assign value to byte array
        data(1) = DeviceID
        ' Clear words in this region are the read words with bit 7 set, e.g. boot count reads with
        ' 0x0E and clears with 0x8E, OCP reads with 0x1C and clears with 0x9C.
        data(2) = &H86 'Diag command word

        'Calculate checksum
        data(6) = checksumCal7b(data)

        'Send command
        PelcoD_SendAndRecv(data, 7) 'Including ACK, Checksum
    End Sub
    ''' <summary>
    ''' Copies reply bytes 2 to 5 into a four-element array, so ReplyMsg must hold at least six
    ''' bytes after the call or the indexing throws. With no declared return type, callers receive
    ''' an Object.
    ''' </summary>
    Public Function PelcoD_GetDiagSys_ontime()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        data(1) = DeviceID
        data(2) = &H8 'Diag command word

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        myArray(0) = ReplyMsg(2)
        myArray(1) = ReplyMsg(3)
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        Return myArray
    End Function
    Public Function PelcoD_GetDiagLED_ontime()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        data(1) = DeviceID
        data(2) = &HA 'Diag command word

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        myArray(0) = ReplyMsg(2)
        myArray(1) = ReplyMsg(3)
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        Return myArray
    End Function
    Public Function PelcoD_GetDiagBootcount()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        data(1) = DeviceID
        data(2) = &HE 'Diag command word

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        ' Only bytes 4 and 5 are copied; elements 0 and 1 stay zero.
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        Return myArray
    End Function
    Public Sub PelcoD_ClearDiagBootcount()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command

        'Assign value to byte array
        data(1) = DeviceID
        data(2) = &H8E 'Diag command word

        'Calculate checksum
        data(6) = checksumCal7b(data)

        'Send command
        PelcoD_SendAndRecv(data, 7) 'Including ACK, Checksum
    End Sub
    Public Function PelcoD_GetDiagLEDVoltage(Num As Integer)
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        data(1) = DeviceID
        ' Num 0, 1 and 2 pick their own word; any other value, negative included, falls through to
        ' 0x16.
        If Num = 0 Then
            data(2) = &H10 'Diag command word
        ElseIf Num = 1 Then
            data(2) = &H12
        ElseIf Num = 2 Then
            data(2) = &H14
        Else
            data(2) = &H16
        End If
        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        ' As with the boot count, elements 0 and 1 stay zero.
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        Return myArray
    End Function
    Public Function PelcoD_GetDiagErrorcode()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        data(1) = DeviceID
        data(2) = &H18 'Diag command word

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        myArray(0) = ReplyMsg(2)
        myArray(1) = ReplyMsg(3)
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        Return myArray
    End Function
    Public Function PelcoD_GetDiagOutrangeCounter()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        data(1) = DeviceID
        data(2) = &H1A  'Diag command word

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        myArray(0) = ReplyMsg(2)
        myArray(1) = ReplyMsg(3)
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        Return myArray
    End Function
    Public Sub PelcoD_ClearDiagOutrangeCounter(ByVal Num As Integer)
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command

        'Assign value to byte array
        data(1) = DeviceID
        data(2) = &H9A 'Diag command word

        ' Exactly one of the two data bytes is set to 1: Num 0 picks byte 4, any other value picks
        ' byte 5.
        If Num = 0 Then
            data(4) = 1
            data(5) = 0
        Else
            data(4) = 0
            data(5) = 1
        End If
        'Calculate checksum
        data(6) = checksumCal7b(data)

        'Send command
        PelcoD_SendAndRecv(data, 7) 'Including ACK, Checksum
    End Sub
    Public Function PelcoD_GetDiagOCPCounter()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        data(1) = DeviceID
        data(2) = &H1C  'Diag command word

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        myArray(0) = ReplyMsg(2)
        myArray(1) = ReplyMsg(3)
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        Return myArray
    End Function
    Public Sub PelcoD_ClearDiagOCPCounter()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H6F, &H0, &H0, &H0} 'PelcoD command

        'Assign value to byte array
        data(1) = DeviceID
        data(2) = &H9C 'Diag command word

        'Calculate checksum
        data(6) = checksumCal7b(data)

        'Send command
        PelcoD_SendAndRecv(data, 7) 'Including ACK, Checksum
    End Sub
#End Region

#Region "Duty command"
    'Get one duty
    Public Function PelcoD_GetDuty(id As Byte)
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H73, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        data(1) = DeviceID
        ' id goes out unchecked as the command word, with 0x73 in byte 3.
        data(2) = id  'Duty command word

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        myArray(0) = ReplyMsg(2)
        myArray(1) = ReplyMsg(3)
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        Return myArray
    End Function
    'Get all duty
    Public Function PelcoD_GetDuty()
        ' Unlike the per-id read, this puts 0x20 in byte 2 and 0x6F in byte 3, and folds the four
        ' reply bytes into one number.
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H20, &H6F, &H0, &H0, &H0} 'PelcoD command
        Dim myArray As Integer() = New Integer(3) {0, 0, 0, 0}
        Dim dutyI9 As Integer

        data(1) = DeviceID

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 7) 'Including tcpcomm_ACK, Checksum
        myArray(0) = ReplyMsg(2)
        myArray(1) = ReplyMsg(3)
        myArray(2) = ReplyMsg(4)
        myArray(3) = ReplyMsg(5)
        ' Example: reply bytes 01 02 03 04 give &H01020304 = 16909060. A first byte of 0x80 or
        ' more lands in the sign bit, so the result is negative.
        dutyI9 = myArray(0) 'High byte first
        dutyI9 <<= 8
        dutyI9 = dutyI9 Or myArray(1)
        dutyI9 <<= 8
        dutyI9 = dutyI9 Or myArray(2)
        dutyI9 <<= 8
        dutyI9 = dutyI9 Or myArray(3)
        Return dutyI9
    End Function

#End Region

#Region "General command"
    Private Sub Button_ClearOVP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ClearOVP.Click
        ' Unchecked uses the non-Pelco-D command path; checked clears the OCP counter through
        ' Pelco-D instead.
        If CheckBox_PelcoD_EN.Checked = False Then
            Me.SendCommandByteAndRecv(DeviceID, &HC2, &H0, &H0, &H1, &H0, &H0) '0xC2: OVP reset for CJ040/080ZOOM
        Else
            PelcoD_ClearDiagOCPCounter()
        End If
        ' The refresh runs after the clear so the diagnostic view shows the counters as they now
        ' stand.
        Button_sync_diagnostic.PerformClick()
    End Sub
    Public Sub PelcoD_SoftReset()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &HF, &H0, &H0, &H0} 'PelcoD command

        'Assign value to byte array
        data(1) = DeviceID

        'Calculate checksum
        data(6) = checksumCal7b(data)

        'Send command
        PelcoD_SendAndRecv(data, 7) 'Including ACK, Checksum
    End Sub
    Public Sub PelcoD_RestoreDefault()
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H29, &H0, &H0, &H0} 'PelcoD command

        'Assign value to byte array
        data(1) = DeviceID

        'Calculate checksum
        data(6) = checksumCal7b(data)

        'Send command
        PelcoD_SendAndRecv(data, 0)
    End Sub
    ''' <summary>
    ''' Zoom runs only while the button is held: MouseDown starts it and MouseUp sends a frame with
    ''' both command bytes zero to stop it. Without that stop frame the lens keeps moving.
    ''' </summary>
    Private Sub Button_Wide_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_Wide.MouseDown
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H40, &H0, &H0, &H0} 'PelcoD command

        data(1) = DeviceID

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 0)
    End Sub
    Private Sub Button_Wide_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_Wide.MouseUp
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H0, &H0, &H0, &H0} 'PelcoD command

        data(1) = DeviceID

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 0)
        ' Position is read only after the stop frame, so it reflects where the lens came to rest.
        Get_LensPosition()
    End Sub

    Private Sub Button_Tele_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_Tele.MouseDown
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H20, &H0, &H0, &H0} 'PelcoD command

        data(1) = DeviceID

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 0)
    End Sub
    Private Sub Button_Tele_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_Tele.MouseUp
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H0, &H0, &H0, &H0} 'PelcoD command

        data(1) = DeviceID

        data(6) = checksumCal7b(data)

        PelcoD_SendAndRecv(data, 0)
        Get_LensPosition()
    End Sub
#End Region
    Private Sub Button_ApplyDuty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ApplyDuty.Click
        Dim data As Byte() = New Byte(6) {&HFF, &H0, &H0, &H73, &H0, &H0, &H0} 'PelcoD command

        data(1) = DeviceID
        data(2) = &HA0  'Duty command word
        ' Text converts implicitly to Byte, so all six boxes are checked before any group is sent:
        ' empty, non-numeric or out-of-range text (outside 0 to 255) sends nothing.
        Dim duty As Byte
        For Each box As TextBox In {TextBox_MaxDutyI8, TextBox_MinDutyI8, TextBox_MaxDutyI9, TextBox_MinDutyI9, TextBox_MaxDutyW5, TextBox_MinDutyW5}
            If Not Byte.TryParse(box.Text, duty) Then
                MsgBox("duty is out of range (0~255)")
                Exit Sub
            End If
        Next
        data(4) = TextBox_MaxDutyI8.Text
        data(5) = TextBox_MinDutyI8.Text
        data(6) = checksumCal7b(data)
        PelcoD_SendAndRecv(data, 4) 'Including tcpcomm_ACK, Checksum

        ' The same frame is reused, so bytes 2, 4 and 5 are overwritten and the checksum
        ' recomputed for each group.
        data(2) = &HA2  'Duty command word
        data(4) = TextBox_MaxDutyI9.Text
        data(5) = TextBox_MinDutyI9.Text
        data(6) = checksumCal7b(data)
        PelcoD_SendAndRecv(data, 4) 'Including tcpcomm_ACK, Checksum


        data(2) = &HA4  'Duty command word
        data(4) = TextBox_MaxDutyW5.Text
        data(5) = TextBox_MinDutyW5.Text
        data(6) = checksumCal7b(data)
        PelcoD_SendAndRecv(data, 4) 'Including tcpcomm_ACK, Checksum
    End Sub
#End Region

    Private Sub Button_CmdGenerator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CmdGenerator.Click
        Form_Commander.Show()
    End Sub
End Class
