Option Explicit On

Imports System
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.Linq

Namespace XModem1
Public Class XModem
    ' event fired whenever a packet is received
    Public Event PacketReceived As EventHandler
    Public Delegate Sub PacketSentEventHandler(ByVal TXStringSize As Integer)
    Public Event PacketSent As PacketSentEventHandler

    ' system ports (COM1, COM2 etc)
    Dim port As SerialPort = Nothing
    Dim SOH As Byte = 1
    Dim STX As Byte = 2
    Dim EOT As Byte = 4
    Dim ACK As Byte = 6
    Dim NAK As Byte = 21
    Dim CAN As Byte = 24
    Dim CTRLZ As Byte = 26
    ''' <summary>
    ''' 67 is ASCII 'C', which the receiver sends to request CRC mode.
    ''' </summary>
    Dim C_pad As Byte = 67
    Dim MAXRETRANS As UShort = 25
    ''' <summary>
    ''' Holds 3 header bytes, up to 1024 data bytes and 2 CRC bytes, which is 1029 bytes.
    ''' </summary>
    Dim xbuff As Byte() = New Byte(1029) {}
    Dim bufsz As Integer
    ''' <summary>
    ''' Set to 1 for CRC or 0 for checksum by the receiver's start character. It is also the number
    ''' of trailer bytes beyond the first.
    ''' </summary>
    Dim crc As Integer = -1

    Dim packetno As Byte = 1
    Dim i As Integer
    Dim c As Integer
    Dim len As Integer = 0
    Dim retry As Integer

    ' set up the serial port
    Public Sub New(ByVal port As SerialPort)
        Me.port = port
    End Sub

    ' attempt to receive the file
    ' 'useCRC' tells us whether to use checksums or CRCs
    ' return the array of bytes that make up the file (or null if the transfer failed)
    Public Function XModemReceive(ByVal useCRC As Boolean) As Byte()

        Dim c As Integer
        Dim inputStream As MemoryStream = New MemoryStream()
        Dim startChar As Integer
        Dim j As Integer
        Dim len As Double
        Dim errors As Integer
        Dim percentComplete As Double
        ' This local Integer hides the Byte field, so every receive starts again at packet 1.
        Dim packetno As Integer = 1

        ' initialise
        errors = 0
        percentComplete = 0

        ' send the initial char to the sender to get things moving,
        ' either a 'C' (for useCRC) or a NAK (!useCRC)
        ' 'C' means we want to use CRC checksums, NAK means use 1-byte checksums
        If useCRC Then
            writeByte(C_pad)
        Else
            writeByte(NAK)
        End If

        ' keep looping until we've received the whole file
        While True
            ' wait for a response from the sender - this should be either STX or SOH
            Try
                c = Form1.SerialPort1.ReadByte()
            Catch
                c = 0
            End Try
            ' wait for start of header
            ' either 01 or 02 depending if the sender is using 128 or 1024 chunk sizes
            startChar = c
            If c = SOH OrElse c = STX Then
                errors = 0

                ' start of header character was received
                ' bufsz will be either 128 or 1024, depending on whether we're sending using 128-byte
                ' chunks, or 1024-byte chunks
                bufsz = 128
                If startChar = STX Then
                    bufsz = 1024
                End If
                xbuff(0) = CByte(c)

                ' next two chars are the packet number and the 1's complement of it
                ' A sender that stalls mid-packet cancels the transfer.
                For j = 0 To bufsz + (If(useCRC, 1, 0)) + 3 - 1
                    c = readByte()
                    If c < 0 Then Exit While
                    xbuff(j + 1) = CByte(c)
                Next

                ' validate the data
                ' if it fails, we send a NAK, and wait for the correct packet
                If xbuff(1) = Not xbuff(2) AndAlso xbuff(1) = packetno AndAlso check(useCRC, xbuff, 3, bufsz) Then
                    ' write the packet to the memory stream and increment the packet number
                    inputStream.Write(xbuff, 3, bufsz)
                    writeByte(ACK)
                    ' update UI with progress
                    len = bufsz
                    ' Each 1024-byte block adds 1.0 and each 128-byte block adds 0.125.
                    len /= 1024
                    percentComplete += len

                    RaiseEvent PacketReceived(Me, Nothing)
                    packetno += 1
                    ' Packet numbers after 255 continue at 0, matching the sender's Byte counter.
                    If packetno >= 256 Then
                        packetno = 0
                    End If
                ElseIf xbuff(1) = Not xbuff(2) AndAlso xbuff(1) = (packetno + 255) Mod 256 AndAlso check(useCRC, xbuff, 3, bufsz) Then
                    ' The previous packet again: the sender missed its ACK, so it is acknowledged
                    ' once more and not kept twice.
                    writeByte(ACK)
                Else
                    ' failure, request re-send
                    writeByte(NAK)
                End If
            ElseIf c = EOT Then
                ' sender has finished - acknowledge
                Form1.SerialPort1.DiscardInBuffer()
                writeByte(ACK)
                ' return the received data
                Return inputStream.ToArray()
            ElseIf c = CAN Then
                ' cancellation request
                Form1.SerialPort1.ReadTimeout = 500
                ' Only a second CAN ends the transfer. A lone CAN is ignored and the loop waits
                ' for the next byte.
                If readByte() = CAN Then
                    Form1.SerialPort1.DiscardInBuffer()
                    writeByte(ACK)
                    ' cancelled, return null
                    Return Nothing
                End If
            Else
                errors += 1
                Form1.SerialPort1.DiscardInBuffer()
                writeByte(NAK)
            End If

            ' errors is cleared by every valid start byte, so this counts only consecutive bad or
            ' missing bytes. A timed-out read counts as 0.
            If errors >= 16 Then
                Exit While
            End If
        End While

        ' cancel the whole thing
        writeByte(CAN)
        writeByte(CAN)
        writeByte(CAN)
        Form1.SerialPort1.DiscardInBuffer()
        ' failed, return null
        Return Nothing
    End Function

    Private Function check(ByVal isCRC As Boolean, ByVal buf As Byte(), ByVal index As Integer, ByVal sz As Integer) As Boolean
        ' is a 2-byte CRC?
        If isCRC Then
            ' calculate the CRC of the incoming data..
            Dim crc As UShort = CRC16.CRC16_ccitt(buf, index, sz)
            ' .. and then the CRC sent to us by the sender..
            Dim recvCRC As UShort = CUShort((CInt(buf(sz + index)) << 8) + buf(sz + index + 1))
            ' compare them - if they match, it's a success
            If crc = recvCRC Then
                Return True
            End If
        Else
            ' calculate the checksum
            Dim checksum As Byte = 0
            Dim i As Integer
            For i = 0 To sz - 1
                ' Example: checksum 200 plus byte 100 gives 300 And &HFF = 44.
                checksum = CByte((CInt(checksum) + buf(i + index)) And &HFF)
            Next

            ' compare it with the send checksum
            If checksum = buf(sz + index) Then
                Return True
            End If
        End If

        ' no match. failure.
        Return False
    End Function

    ''' <summary>
    ''' Returns the padded byte count on success, -1 when the receiver cancels, -2 when no start
    ''' character arrives within 16 reads, -4 after 25 unacknowledged sends of one block, and -5
    ''' when EOT is never acknowledged. len and packetno are instance fields that this method does
    ''' not reset.
    ''' </summary>
    Public Function XmodemTransmit(ByVal src As Byte(), ByVal srcsz As Integer) As Integer
        retry = 0

        ' first we wait for the receiver to send us a CRC or an ACK
        Do
            Form1.SerialPort1.DiscardInBuffer()
            System.Threading.Thread.Sleep(50)
            Form1.SerialPort1.ReadTimeout = 500
            ' A read that times out gives -1 and counts as one of the retries below.
            c = readByte()
            If c >= 0 Then
                ' CRC mode - start sending the file
                If c = C_pad Then
                    ' The receiver's 'C' selects CRC-16 mode and a NAK selects the 1-byte
                    ' checksum.
                    crc = 1
                    Return startTrans(src, srcsz)
                End If
                ' XModem mode - start sending the file
                If c = NAK Then
                    crc = 0
                    Return startTrans(src, srcsz)
                End If

                ' cancel request sent from the receiver
                If c = CAN Then
                    Form1.SerialPort1.ReadTimeout = 500
                    ' A lone CAN followed by silence is ignored.
                    If InlineAssignHelper(c, readByte()) = CAN Then
                        writeByte(ACK)
                        Form1.SerialPort1.DiscardInBuffer()
                        Return -1
                    End If
                End If
            End If
            ' Up to 16 reads, each with a 500 ms timeout.
            retry += 1
        Loop While retry <= 15

        ' timed out, cancel the transfer
        writeByte(CAN)
        writeByte(CAN)
        writeByte(CAN)
        Form1.SerialPort1.DiscardInBuffer()
        ' timeout
        Return -2
    End Function

    ' send the file
    Private Function startTrans(ByVal src As Byte(), ByVal srcsz As Integer) As Integer
        Dim ccrc As UShort
        Dim cks As Byte

        Form_Upgrade.TextBox_log.Text &= "Start trans " + vbCrLf
        Dim wait_ACK As Boolean
        ' we keep going until we've sent all the data
        While True
            ' we'll be sending 1024-byte chunks
            bufsz = 1024

            ' 1024-byte chunks start with STX
            ' 128-byte chunks start with SOH
            xbuff(0) = STX

            ' the next two bytes are the packet number, and the 1's complement of it
            xbuff(1) = packetno
            xbuff(2) = Not packetno
            c = srcsz - len

            Form_Upgrade.TextBox_log.Text &= "Packet No.:" + packetno.ToString + ", Remaining data:" + (c + 1024).ToString + vbCrLf
            Form_Upgrade.TextBox_log.SelectionStart = Form_Upgrade.TextBox_log.Text.Length
            Form_Upgrade.TextBox_log.ScrollToCaret()
            Form_Upgrade.TextBox_log.Refresh()

            ' if the data left is less than the packet size,
            ' only send the remainder
            If c > bufsz Then
                c = bufsz
            End If

            ' A negative c means everything, padding included, has been sent, so EOT follows.
            ' Example: srcsz 1500 sends 1024 bytes, then 476 bytes plus CTRLZ; len becomes 2048, c
            ' is -548, and 2048 is returned. Example: srcsz 2048 also sends a third block holding
            ' only CTRLZ, and 3072 is returned.
            If c >= 0 Then
                ' clear the packet buffer
                xbuff = memset(xbuff, 3, 0, bufsz)

                ' if we've got no more data left, send CTRL+Z - this tells the remote end we've finished sending
                ' 'len' is the total number of bytes total that have been sent so far
                If c = 0 Then
                    xbuff(3) = CTRLZ
                Else
                    ' add the data to the packet buffer
                    xbuff = memcpy(xbuff, 3, src, len, c)

                    ' if our packet buffer is only half full, add a CTRL+Z to signify the end
                    ' this stops extra \0 bytes being added to the stream
                    If c < bufsz Then
                        xbuff(3 + c) = CTRLZ
                    End If
                End If

                ' if CRC is being used, calculate the 16-bit CRC, otherwise, just do a checksum
                If crc = 1 Then
                    ccrc = CRC16.CRC16_ccitt(xbuff, 3, bufsz)
                    ' The CRC is sent high byte first, the order check() expects.
                    xbuff(bufsz + 3) = CByte(((ccrc >> 8) And &HFF))
                    xbuff(bufsz + 4) = CByte((ccrc And &HFF))
                Else
                    cks = 0
                    Dim checksum As Integer
                    ' Both branches add modulo 256, the same as check() does. Example: cks 200
                    ' plus byte 100 gives 300 - 256 = 44.
                    For i = 3 To bufsz + 2
                        checksum = CInt(cks) + xbuff(i)
                        If checksum > 255 Then
                            cks = CByte(cks + (xbuff(i) - 256))
                        Else
                            cks += xbuff(i)
                        End If
                    Next
                    xbuff(bufsz + 3) = cks
                End If

                ' send the packet in two parts - first the data up to the packet buffer size (e.g 128, 1024)
                ' then in the 2 byte CRC
                retry = 0
                wait_ACK = False
                While retry < MAXRETRANS AndAlso Not wait_ACK
                    retry += 1
                    ' With CRC on, crc is 1 and 1029 bytes go out: STX, packet number, its
                    ' complement, 1024 data bytes and 2 CRC bytes. With checksum, crc is 0 and
                    ' 1028 bytes go out.
                    writeBuffer(xbuff, bufsz + 4 + crc)
                    Form1.SerialPort1.DiscardInBuffer()
                    System.Threading.Thread.Sleep(50)

                    ' if an ACK returned, increment the packet number and data length transferred
                    ' exit if CAN characters are received
                    Form1.SerialPort1.ReadTimeout = 5000
                    ' A read that times out gives -1, which is shown below, and the block is sent
                    ' again.
                    c = readByte()
                    If c >= 0 Then
                        If c = ACK Then
                            ' Progress always advances by a full 1024, including the final short
                            ' or CTRLZ-only block.
                            Form1.Update_Progress(bufsz)
                            ' The wrap is written out because adding 1 to a Byte holding 255 would
                            ' overflow instead of rolling over to 0.
                            If packetno = 255 Then
                                packetno = 0
                            Else
                                packetno += 1
                            End If
                            len += bufsz
                            wait_ACK = True
                        End If
                        If c = CAN Then
                            ' A lone CAN followed by silence is ignored.
                            If InlineAssignHelper(c, readByte()) = CAN Then
                                writeByte(ACK)
                                Form1.SerialPort1.DiscardInBuffer()
                                Return -1
                            End If
                        End If
                        If c = NAK Then
                            ' ignore, retry
                        End If
                    Else
                        MsgBox("rd c:0x" & c)
                    End If
                End While
                If Not wait_ACK Then
                    ' no response after transfer, cancel
                    writeByte(CAN)
                    writeByte(CAN)
                    writeByte(CAN)
                    Form1.SerialPort1.DiscardInBuffer()
                    Return -4 ' xmit error
                End If
            Else
                ' sends end of transmission (EOT)
                ' waits for up to 10 seconds for an ACK - retries 10 times
                ' if no ACK after that time, just assume we've finished
                retry = 0
                ' Sends EOT up to 10 times. A timed-out read leaves c at its earlier non-ACK
                ' value, so that attempt counts as no ACK.
                Do
                    writeByte(EOT)
                    System.Threading.Thread.Sleep(500)
                    Form1.SerialPort1.ReadTimeout = 500
                    Try
                        c = Form1.SerialPort1.ReadByte()
                    Catch ex As Exception
                    End Try
                    If c = ACK Then
                        Exit Do
                    End If
                    retry += 1
                Loop While retry <= 9
                Form1.SerialPort1.DiscardInBuffer()
                If c <> ACK Then
                    Return -5
                End If
                ' return the length of bytes trasmitted
                Return len
            End If
        End While
    End Function
    ' write the buffer to the serial port
    Private Sub writeBuffer(ByVal xbuff As Byte(), ByVal size As Integer)
        Form1.SerialPort1.Write(xbuff, 0, size)
    End Sub

    ' read a single byte from the serial port, or -1 when none comes within its read timeout
    Private Function readByte() As Integer
        Try
            Return Form1.SerialPort1.ReadByte()
        Catch ex As TimeoutException
            Return -1
        End Try
    End Function

    ' write a single byte to the serial port
    Private Sub writeByte(ByVal b As Byte)
        Dim tmp As Byte() = New Byte(0) {}
        tmp(0) = b
        Form1.SerialPort1.Write(tmp, 0, 1)
    End Sub

    ' set a block of memory
    Private Function memset(ByVal xbuff As Byte(), ByVal index As Integer, ByVal c As Byte, ByVal num As Integer) As Byte()
        Dim i As Integer
        For i = 0 To num - 1
            xbuff(i + index) = c
        Next
        Return xbuff
    End Function

    ' copy a block of memory
    Private Function memcpy(ByVal dest As Byte(), ByVal d_i As Integer, ByVal src As Byte(), ByVal d_s As Integer, ByVal num As Integer) As Byte()
        Dim i As Integer
        For i = 0 To num - 1
            dest(i + d_i) = src(i + d_s)
        Next
        Return dest
    End Function

    ''' <summary>
    ''' Stores the value in target and also returns it, so one expression can read a byte into c and
    ''' compare it.
    ''' </summary>
    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function
End Class
End Namespace
