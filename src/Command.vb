''' <summary>
''' Command bytes of the native 8-byte protocol that Form1 sends by name. Each read is its write
''' code less one, as &amp;H20/&amp;H21 and &amp;H24/&amp;H25 are.
''' </summary>
Public Enum Command
    ' Reads the firmware version into reply bytes 3 and 4 and its checksum into bytes 5 and 6.
    Get_FwVersion = &H16
    ' Read of the LED status that &H27 writes.
    Get_Defogging_Mode = &H26
    ' Reads of the LED on and off timers that &H2B and &H2D write.
    Get_TimerLEDon = &H2A
    Get_TimerLEDoff = &H2C
End Enum
