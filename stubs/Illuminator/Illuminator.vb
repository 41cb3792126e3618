' Stand-in for the LED illuminator, for tests and tries on machines with no device. It plays one
' device on a serial line: socat joins its standard input and output to a pseudo-terminal that the
' program opens as its port. It keeps its settings in memory and answers the native 8-byte frames
' and the Pelco-D 7-byte frames from them, and takes a firmware image over XModem-1K in its boot
' loader. It answers only while the line runs at its own baud rate.
' Arguments: device ID (default 1), baud rate (default 38400), port link (default /dev/ttyUSB0).
Imports System.Collections.Generic
Imports System.IO
Imports System.Threading

Module Illuminator

    ReadOnly Rates() As Integer = {1200, 2400, 4800, 9600, 19200, 38400, 57600, 115200}
    Dim Link As String = "/dev/ttyUSB0"
    Dim Output As Stream
    ReadOnly Incoming As New List(Of Byte)

    ' ===== what the device holds =====
    Dim Id, BaudIndex, LightLevel, LedControl, Fade, DiActive, DoActive, DoMode, Trigger, Indicator, LedOn As Integer
    Dim FwVersion As Integer = &H140, FwChecksum As Integer = &H5A3C
    Dim Serial As Long = &H1234567890ABCL
    Dim Model As Long = &H10088100L
    Dim MaxCurrent As Integer = 200, DefCurrent As Integer = 100
    Dim Lens() As Integer = {10, 60, 10, 60}
    Dim FacDate As New Date(2018, 1, 10, 9, 30, 0)
    Dim ClockOffset As TimeSpan
    Dim TimerOn() As Integer = {18, 0, 0}, TimerOff() As Integer = {6, 0, 0}
    Dim Position, ZoomSpeed, ZoomDirection As Integer
    Dim ZoomStart As Date
    Dim Thresh1 As Integer = 30, Thresh2 As Integer = 70, Duration As Integer = 300
    Dim Hysteresis As Integer = 5, Oversample As Integer = 10, AmbientThreshold As Integer = 20, Brightness As Integer = 100
    Dim Ambient As Integer = 42
    Dim LedTempMax As Integer = 45, LedTemp As Integer = 38, McuTempMax As Integer = 41, McuTemp As Integer = 35
    Dim VoltMax As Integer = 12500, VoltAvg As Integer = 12000, VoltMin As Integer = 11500, VoltCur As Integer = 12100
    Dim PoeMax As Integer = 48500, PoeAvg As Integer = 48000, PoeCur As Integer = 47900
    Dim SysOnTime As Integer = 3600, LedOnTime As Integer = 1800, BootCount As Integer = 7
    Dim ErrorCode As Integer = &H100
    Dim LedVolts() As Integer = {3200, 3210, 3220, 3230}
    Dim OverheatCount As Integer = 2, OutRangeCount As Integer = 3
    Dim Ocp() As Integer = {1, 2, 3, 4}
    Dim MaxDuty() As Integer = {90, 91, 92}, MinDuty() As Integer = {10, 11, 12}
    Dim MotorSteps As Integer = 2400
    Dim DefaultId, DefaultBaud As Integer

    ' ===== boot loader =====
    Dim InBootLoader As Boolean
    Dim LastC As Date
    Dim Image As MemoryStream

    Sub Main(ByVal args() As String)
        DefaultId = If(args.Length > 0, CInt(args(0)), 1)
        DefaultBaud = Array.IndexOf(Rates, If(args.Length > 1, CInt(args(1)), 38400))
        If args.Length > 2 Then Link = args(2)
        RestoreDefaults()
        Output = Console.OpenStandardOutput()
        Dim reader As New Thread(AddressOf ReadInput)
        reader.IsBackground = True
        reader.Start()
        Do
            Thread.Sleep(5)
            SyncLock Incoming
                If InBootLoader Then ServeBootLoader() Else ServeFrames()
            End SyncLock
        Loop
    End Sub

    Sub RestoreDefaults()
        Id = DefaultId : BaudIndex = DefaultBaud
        LightLevel = 31 : LedControl = 0 : Fade = 0 : DiActive = 0 : DoActive = 0 : DoMode = 0
        Trigger = 3 : Indicator = 1 : LedOn = 0
    End Sub

    Sub ReadInput()
        Dim input As Stream = Console.OpenStandardInput()
        Dim buf(4095) As Byte
        Do
            Dim n As Integer = input.Read(buf, 0, buf.Length)
            If n <= 0 Then Environment.Exit(0)
            SyncLock Incoming
                For i As Integer = 0 To n - 1
                    Incoming.Add(buf(i))
                Next
            End SyncLock
        Loop
    End Sub

    ''' <summary>The speed the program has set on the line, as stty reads it.</summary>
    Function LineSpeed() As Integer
        Try
            Dim p As Process = Process.Start(New ProcessStartInfo("stty", "-F " & Link & " speed") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return CInt(text.Trim())
        Catch
            Return 0
        End Try
    End Function

    Sub Send(ByVal bytes() As Byte)
        Output.Write(bytes, 0, bytes.Length)
        Output.Flush()
    End Sub

    Function Sum(ByVal b() As Byte, ByVal first As Integer, ByVal last As Integer) As Byte
        Dim s As Integer = 0
        For i As Integer = first To last
            s = (s + b(i)) Mod 256
        Next
        Return CByte(s)
    End Function

    ' ===== frames =====
    Sub ServeFrames()
        Do
            While Incoming.Count > 0 AndAlso Incoming(0) <> &HFF
                Incoming.RemoveAt(0)
            End While
            If Incoming.Count < 7 Then Exit Sub
            Dim f() As Byte = Incoming.ToArray()
            Dim length As Integer
            If f.Length >= 8 AndAlso f(7) = Sum(f, 1, 6) AndAlso Not (f(6) = Sum(f, 1, 5) AndAlso f(7) = &HFF) Then
                length = 8
            ElseIf f(6) = Sum(f, 1, 5) Then
                length = 7
            ElseIf f.Length >= 8 Then
                Incoming.RemoveAt(0)
                Continue Do
            Else
                Exit Sub
            End If
            Incoming.RemoveRange(0, length)
            If LineSpeed() <> Rates(BaudIndex) Then Continue Do
            If f(1) <> Id AndAlso f(1) <> &H80 Then Continue Do
            If length = 8 Then Native(f) Else PelcoD(f)
        Loop
    End Sub

    Function Word(ByVal f() As Byte) As Long
        Return (CLng(f(3)) << 24) Or (CLng(f(4)) << 16) Or (CLng(f(5)) << 8) Or f(6)
    End Function

    Sub Reply(ByVal cmd As Integer, ByVal d0 As Integer, ByVal d1 As Integer, ByVal d2 As Integer, ByVal d3 As Integer)
        Dim r() As Byte = {&HFF, CByte(Id), CByte(cmd), CByte(d0 And &HFF), CByte(d1 And &HFF), CByte(d2 And &HFF), CByte(d3 And &HFF), 0}
        r(7) = Sum(r, 1, 6)
        Send(r)
    End Sub

    Sub Reply32(ByVal cmd As Integer, ByVal value As Integer)
        Reply(cmd, value >> 24, value >> 16, value >> 8, value)
    End Sub

    Sub Reply16(ByVal cmd As Integer, ByVal high As Integer, ByVal low As Integer)
        Reply(cmd, high >> 8, high, low >> 8, low)
    End Sub

    Function Clock() As Date
        Return Date.Now + ClockOffset
    End Function

    Sub Native(ByVal f() As Byte)
        Dim cmd As Integer = f(2)
        Select Case cmd
            Case &H10 : BootCount += 1
            Case &H11
                If Word(f) = &H5050A0A Then
                    InBootLoader = True : Image = New MemoryStream()
                End If
            Case &H14
                ' The serial number: 12 hex digits below firmware 135, 13 from 135 on.
                Dim r As New List(Of Byte) From {&HFF, CByte(Id), &H14}
                If FwDecimal() >= 135 Then r.Add(0)
                For shift As Integer = 48 To 0 Step -8
                    If shift < 48 OrElse FwDecimal() >= 135 Then r.Add(CByte((Serial >> shift) And If(shift = 48, &HF, &HFF)))
                Next
                r.Add(Sum(r.ToArray(), 1, r.Count - 1))
                Send(r.ToArray())
            Case &H15 : Reply32(cmd, CInt(Model))
            Case &H16 : Reply16(cmd, FwVersion, FwChecksum)
            Case &H17 : Reply(cmd, 0, MaxCurrent, 0, DefCurrent)
            Case &H18 : Reply(cmd, Lens(0), Lens(1), Lens(2), Lens(3))
            Case &H19 : Reply(cmd, FacDate.Year >> 8, FacDate.Year, FacDate.Month, FacDate.Day)
            Case &H1A : Reply(cmd, 0, FacDate.Hour, FacDate.Minute, FacDate.Second)
            Case &H20
                Reply(cmd, Id, (BaudIndex << 5) Or LightLevel, (LedControl << 5) Or (LedOn << 4) Or (Fade << 2) Or (DiActive << 1) Or DoActive, (DoMode << 4) Or (Trigger << 1) Or Indicator)
            Case &H21
                Id = f(3) : BaudIndex = f(4) >> 5 : LightLevel = f(4) And &H1F
                LedControl = f(5) >> 5 : Fade = (f(5) >> 2) And 3 : DiActive = (f(5) >> 1) And 1 : DoActive = f(5) And 1
                DoMode = (f(6) >> 4) And 3 : Trigger = (f(6) >> 1) And 7 : Indicator = f(6) And 1
            Case &H22 : Reply(cmd, Clock().Year >> 8, Clock().Year, Clock().Month, Clock().Day)
            Case &H24 : Reply(cmd, 0, Clock().Hour, Clock().Minute, Clock().Second)
            Case &H25 : ClockOffset = Clock().Date.AddHours(f(4)).AddMinutes(f(5)).AddSeconds(f(6)) - Date.Now
            Case &H26 : Reply(cmd, 0, 0, 0, LedOn)
            Case &H27 : LedOn = f(6) And 1
            Case &H28 : Reply(cmd, 0, LensPosition() >> 8, LensPosition(), 0)
            Case &H29 : Position = CInt(Word(f) >> 16)
            Case &H2A : Reply(cmd, 0, TimerOn(0), TimerOn(1), TimerOn(2))
            Case &H2B : TimerOn = New Integer() {f(4), f(5), f(6)}
            Case &H2C : Reply(cmd, 0, TimerOff(0), TimerOff(1), TimerOff(2))
            Case &H2D : TimerOff = New Integer() {f(4), f(5), f(6)}
            Case &H2E : Reply(cmd, 0, 0, DiActive, DoActive)
            Case &H30 : Reply(cmd, LedTempMax, LedTemp, McuTempMax, McuTemp)
            Case &H31 : Reply16(cmd, VoltMax, VoltAvg)
            Case &H32 : Reply16(cmd, VoltMin, VoltCur)
            Case &H33 : Reply16(cmd, PoeMax, PoeAvg)
            Case &H34 : Reply16(cmd, 0, PoeCur)
            Case &H35 : Reply32(cmd, SysOnTime)
            Case &H36 : Reply32(cmd, LedOnTime)
            Case &H37 : Reply32(cmd, Ambient)
            Case &H38 : Reply32(cmd, BootCount)
            Case &H39 : BootCount = 0
            Case &H3A To &H3D : Reply(cmd, 0, 0, LedVolts(cmd - &H3A) >> 8, LedVolts(cmd - &H3A))
            Case &H3F : Reply32(cmd, ErrorCode)
            Case &H40 : Reply(cmd, 0, OverheatCount, 0, OutRangeCount)
            Case &H42 : Reply(cmd, Ocp(0), Ocp(1), Ocp(2), Ocp(3))
            Case &H94 : Serial = (Serial And &HFFFFF00000000L) Or (Word(f) And &HFFFFFFFFL)
            Case &H95 : Model = Word(f)
            Case &H97 : MaxCurrent = f(4) : DefCurrent = f(6)
            Case &H98 : Lens = New Integer() {f(3), f(4), f(5), f(6)}
            Case &H99 : FacDate = New Date((CInt(f(3)) << 8) Or f(4), f(5), f(6)) + FacDate.TimeOfDay
            Case &H9A : FacDate = FacDate.Date.AddHours(f(4)).AddMinutes(f(5)).AddSeconds(f(6))
            Case &H9B : Serial = (Serial And &HFFFFFFFFL) Or ((Word(f) And &HFFFFFL) << 32)
            Case &HB0
                If f(5) = 1 Then LedTempMax = LedTemp
                If f(6) = 1 Then McuTempMax = McuTemp
            Case &HB1 : VoltMax = VoltCur
            Case &HC2 : Ocp = New Integer() {0, 0, 0, 0} : ErrorCode = ErrorCode And Not &HF00
        End Select
    End Sub

    Function FwDecimal() As Integer
        Return CInt(Val(FwVersion.ToString("X4")))
    End Function

    ''' <summary>The lens moves while Wide or Tele is held, 20000 steps a second.</summary>
    Function LensPosition() As Integer
        If ZoomDirection <> 0 Then
            Position = Math.Max(0, Math.Min(65535, Position + ZoomDirection * CInt((Date.Now - ZoomStart).TotalMilliseconds * 20)))
            ZoomStart = Date.Now
        End If
        Return Position
    End Function

    ' ===== Pelco-D =====
    Sub PelcoReply(ByVal b2 As Integer, ByVal b3 As Integer, ByVal b4 As Integer, ByVal b5 As Integer)
        Dim r() As Byte = {&HFF, CByte(Id), CByte(b2 And &HFF), CByte(b3 And &HFF), CByte(b4 And &HFF), CByte(b5 And &HFF), 0}
        r(6) = Sum(r, 1, 5)
        Send(r)
    End Sub

    Sub PelcoAck()
        Send(New Byte() {&HFF, CByte(Id), 0, CByte(Id)})
    End Sub

    Sub PelcoD(ByVal f() As Byte)
        Dim c1 As Integer = f(2), c2 As Integer = f(3), d1 As Integer = f(4), d2 As Integer = f(5)
        Select Case c2
            Case &H6D : Settings(c1, d1, d2)
            Case &H6F : Diagnostics(c1, d1, d2)
            Case &H73 : Information(c1, d1, d2)
            Case &H7F : AmbientThreshold = d2 : PelcoAck()
            Case &H83 : PelcoReply(0, &H87, 0, AmbientThreshold)
            Case &H7D : Brightness = d2
            Case &H81 : PelcoReply(0, &H85, 0, Brightness)
            Case &H85 : PelcoReply(0, &H89, 0, Oversample)
            Case &H67 : BaudIndex = d2
            Case &H4F : Position = (d1 << 8) Or d2
            Case &H55 : PelcoReply(0, &H5D, LensPosition() >> 8, LensPosition())
            Case &H23 : PelcoReply(0, &H27, 0, ZoomSpeed)
            Case &H25 : ZoomSpeed = d2
            Case &HF : BootCount += 1 : PelcoReply(0, &HF, 0, 0)
            Case &H29 : RestoreDefaults()
            Case &H80 : AmbientThreshold = Math.Max(0, AmbientThreshold - 10)
            Case &H40, &H20, &H0
                ' The standard commands the debug window sends: 2 and 4 step the brightness, 1
                ' the threshold; with no bit set the frame stops the lens.
                If c1 = 2 Then Brightness = Math.Min(100, Brightness + 10)
                If c1 = 4 Then Brightness = Math.Max(20, Brightness - 10)
                If c1 = 1 Then AmbientThreshold = Math.Min(100, AmbientThreshold + 10)
                If c1 <> 0 Then Exit Sub
                LensPosition()
                ZoomDirection = If(c2 = &H20, 1, If(c2 = &H40, -1, 0))
                ZoomStart = Date.Now
        End Select
    End Sub

    Sub Settings(ByVal c1 As Integer, ByVal d1 As Integer, ByVal d2 As Integer)
        Select Case c1
            Case &H2 : PelcoReply(0, &H71, 0, LedControl)
            Case &H4 : PelcoReply(0, &H71, 0, Fade)
            Case &H6 : PelcoReply(0, &H71, 0, (DiActive << 4) Or DoActive)
            Case &H8 : PelcoReply(0, &H71, 0, DoMode)
            Case &HA : PelcoReply(0, &H71, 0, LedOn)
            Case &HC : PelcoReply(0, &H71, 0, Indicator)
            Case &H10 : PelcoReply(Clock().Year >> 8, Clock().Year, Clock().Month, Clock().Day)
            Case &H14 : PelcoReply(0, Clock().Hour, Clock().Minute, Clock().Second)
            Case &H18 : PelcoReply(0, TimerOn(0), TimerOn(1), TimerOn(2))
            Case &H1C : PelcoReply(0, TimerOff(0), TimerOff(1), TimerOff(2))
            Case &H20 : PelcoReply(0, 0, DiActive, DoActive)
            Case &H22 : PelcoReply(0, &H71, Hysteresis, Oversample)
            Case &H24 : PelcoReply(0, &H71, Thresh1, Thresh2)
            Case &H26 : PelcoReply(0, &H71, Duration >> 8, Duration)
            Case &H82 : LedControl = d2
            Case &H84 : Fade = d2
            Case &H86 : DiActive = d1 : DoActive = d2
            Case &H88 : DoMode = d2
            Case &H8A : LedOn = d2
            Case &H8C : Indicator = d2
            Case &H8E : Id = d2
            Case &H94 : ClockOffset = Clock().Date.AddHours(d2) - Date.Now
            Case &H96 : ClockOffset = Clock().Date.AddHours(Clock().Hour).AddMinutes(d1).AddSeconds(d2) - Date.Now
            Case &H98 : TimerOn(0) = d2
            Case &H9A : TimerOn(1) = d1 : TimerOn(2) = d2
            Case &H9C : TimerOff(0) = d2
            Case &H9E : TimerOff(1) = d1 : TimerOff(2) = d2
            Case &HA2 : Hysteresis = d1 : Oversample = d2 : PelcoAck()
            Case &HA4 : Thresh1 = d1 : Thresh2 = d2 : PelcoAck()
            Case &HA6 : Duration = (d1 << 8) Or d2 : PelcoAck()
        End Select
    End Sub

    Sub Diagnostics(ByVal c1 As Integer, ByVal d1 As Integer, ByVal d2 As Integer)
        Select Case c1
            Case &H2 : PelcoReply(LedTempMax, LedTemp, McuTempMax, McuTemp)
            Case &H4 : PelcoReply(VoltMax >> 8, VoltMax, VoltAvg >> 8, VoltAvg)
            Case &H6 : PelcoReply(VoltMin >> 8, VoltMin, VoltCur >> 8, VoltCur)
            Case &H8 : PelcoReply(SysOnTime >> 24, SysOnTime >> 16, SysOnTime >> 8, SysOnTime)
            Case &HA : PelcoReply(LedOnTime >> 24, LedOnTime >> 16, LedOnTime >> 8, LedOnTime)
            Case &HC : PelcoReply(0, &H73, 0, Ambient)
            Case &HE : PelcoReply(0, 0, BootCount >> 8, BootCount)
            Case &H10, &H12, &H14, &H16 : PelcoReply(0, 0, LedVolts((c1 - &H10) \ 2) >> 8, LedVolts((c1 - &H10) \ 2))
            Case &H18 : PelcoReply(ErrorCode >> 24, ErrorCode >> 16, ErrorCode >> 8, ErrorCode)
            Case &H1A : PelcoReply(0, OverheatCount, 0, OutRangeCount)
            Case &H1C : PelcoReply(Ocp(0), Ocp(1), Ocp(2), Ocp(3))
            Case &H20 : PelcoReply(MotorSteps >> 24, MotorSteps >> 16, MotorSteps >> 8, MotorSteps)
            Case Else
                Select Case c1
                    Case &H82
                        If d1 = 1 Then LedTempMax = LedTemp
                        If d2 = 1 Then McuTempMax = McuTemp
                    Case &H84 : VoltMax = VoltCur
                    Case &H86 : VoltMin = VoltCur
                    Case &H8E : BootCount = 0
                    Case &H9A
                        If d1 = 1 Then OverheatCount = 0
                        If d2 = 1 Then OutRangeCount = 0
                    Case &H9C : Ocp = New Integer() {0, 0, 0, 0}
                End Select
                PelcoReply(c1, &H6F, d1, d2)
        End Select
    End Sub

    Sub Information(ByVal c1 As Integer, ByVal d1 As Integer, ByVal d2 As Integer)
        Select Case c1
            Case &H2 : PelcoReply(FwVersion >> 8, FwVersion, FwChecksum >> 8, FwChecksum)
            Case &H4 : PelcoReply(1, 0, 0, 1)
            Case &H6 : PelcoReply(0, 0, 1, 2)
            Case &H8 : PelcoReply(0, CInt(Serial >> 48) And &HF, CInt(Serial >> 40), CInt(Serial >> 32))
            Case &HA : PelcoReply(CInt((Serial >> 24) And &HFF), CInt((Serial >> 16) And &HFF), CInt((Serial >> 8) And &HFF), CInt(Serial And &HFF))
            Case &H10 : PelcoReply(CInt(Model >> 24), CInt(Model >> 16), CInt(Model >> 8), CInt(Model And &HFF))
            Case &H14 : PelcoReply(0, MaxCurrent, 0, DefCurrent)
            Case &H16 : PelcoReply(0, Lens(0), 0, Lens(1))
            Case &H18 : PelcoReply(FacDate.Year >> 8, FacDate.Year, FacDate.Month, FacDate.Day)
            Case &H1C : PelcoReply(0, FacDate.Hour, FacDate.Minute, FacDate.Second)
            Case &H20, &H22, &H24 : PelcoReply(0, MaxDuty((c1 - &H20) \ 2), 0, MinDuty((c1 - &H20) \ 2))
            Case &HA0, &HA2, &HA4
                MaxDuty((c1 - &HA0) \ 2) = d1 : MinDuty((c1 - &HA0) \ 2) = d2
                PelcoAck()
        End Select
    End Sub

    ' ===== boot loader: XModem-1K with CRC at 115200 =====
    Sub ServeBootLoader()
        If Incoming.Count = 0 Then
            ' Only 'C' is ever sent to ask for the transfer, every 300 ms until the first block
            ' arrives, and blocks are then checked by CRC alone; a receiver under the XModem-CRC
            ' scheme may drop back to NAK and the one-byte checksum after a few unanswered 'C's,
            ' which this stub never does.
            If Image.Length = 0 AndAlso (Date.Now - LastC).TotalMilliseconds > 300 AndAlso LineSpeed() = 115200 Then
                Send(New Byte() {67})
                LastC = Date.Now
            End If
            Exit Sub
        End If
        Select Case Incoming(0)
            Case 4
                Incoming.Clear()
                Send(New Byte() {6})
                Dim img() As Byte = Image.ToArray()
                If img.Length >= 47102 Then
                    FwVersion = (CInt(img(47097)) << 8) Or img(47096)
                    FwChecksum = (CInt(img(47101)) << 8) Or img(47100)
                End If
                InBootLoader = False
            Case 2, 1
                Dim size As Integer = If(Incoming(0) = 2, 1024, 128)
                If Incoming.Count < size + 5 Then Exit Sub
                Dim block() As Byte = Incoming.GetRange(0, size + 5).ToArray()
                Incoming.RemoveRange(0, size + 5)
                ' A real line takes this long to carry the block; the answer follows it.
                Thread.Sleep(CInt(block.Length * 10000 / 115200) + 20)
                Dim crc As Integer = 0
                For i As Integer = 3 To size + 2
                    crc = crc Xor (CInt(block(i)) << 8)
                    For bit As Integer = 0 To 7
                        crc = If((crc And &H8000) <> 0, (crc << 1) Xor &H1021, crc << 1) And &HFFFF
                    Next
                Next
                If block(1) = (Not block(2) And &HFF) AndAlso crc = ((CInt(block(size + 3)) << 8) Or block(size + 4)) Then
                    ' A block whose number is neither the next one nor a repeat of the last is
                    ' ACKed and dropped here, whereas XModem treats such a sequence error as fatal
                    ' and the receiver cancels the transfer.
                    If block(1) = CByte((Image.Length \ 1024 + 1) And &HFF) Then Image.Write(block, 3, size)
                    Send(New Byte() {6})
                Else
                    Send(New Byte() {21})
                End If
            ' A CAN byte (24) from the sender is dropped here like any other stray byte and the
            ' stub stays in its boot loader, whereas under XModem CAN aborts the transfer.
            Case Else
                Incoming.RemoveAt(0)
        End Select
    End Sub

End Module
