Namespace XModem1
    Public Class CRC16
        ''' <summary>
        ''' The XModem CRC-16: CCITT polynomial &amp;H1021, start value 0, over count bytes of buf
        ''' from index.
        ''' </summary>
        Public Shared Function CRC16_ccitt(ByVal buf As Byte(), ByVal index As Integer, ByVal count As Integer) As UShort
            Dim crc As Integer = 0
            Dim i, bit As Integer
            For i = index To index + count - 1
                crc = crc Xor (CInt(buf(i)) << 8)
                For bit = 0 To 7
                    If (crc And &H8000) <> 0 Then
                        crc = ((crc << 1) Xor &H1021) And &HFFFF
                    Else
                        crc = (crc << 1) And &HFFFF
                    End If
                Next
            Next
            Return CUShort(crc)
        End Function
    End Class
End Namespace
