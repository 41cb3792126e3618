Imports ObvaVex

''' <summary>The reply checks and the no-device paths that every exchange rests on.</summary>
Class ProtocolRulesTests
    ''' <summary>
    ''' The last byte of a good reply is the low byte of the sum of the bytes between the sync byte
    ''' and it: 01+15+10+08+81+00 = 0xAF.
    ''' </summary>
    Public Shared Sub ReplyChecksumRules()
        Dim w As Form1 = Window()
        Dim frame() As Byte = {&HFF, 1, &H15, &H10, 8, &H81, 0, &HAF}
        frame.CopyTo(w.ReplyMsg, 0)
        Same(1, w.CheckReplyDataCorrect(8), "good 8-byte reply")
        ' 0xAE is one below that sum, so the frame fails only on its checksum.
        frame(7) = &HAE
        frame.CopyTo(w.ReplyMsg, 0)
        Same(0, w.CheckReplyData(8), "bad checksum")
        Same("FF0115", HexOf(w.ReplyMsg.Take(3)), "CheckReplyData keeps the reply")
        ' CheckReplyData left the bad frame in place, so the same bytes are checked here.
        Same(0, w.CheckReplyDataCorrect(8), "bad checksum")
        Same("0000000000000000", HexOf(w.ReplyMsg.Take(8)), "CheckReplyDataCorrect clears the reply")
        ' 01+00+71+00+05 = 0x77, the same sum rule at seven bytes.
        Dim pelco() As Byte = {&HFF, 1, 0, &H71, 0, 5, &H77}
        pelco.CopyTo(w.ReplyMsg, 0)
        Same(1, w.CheckReplyDataCorrect(7), "good 7-byte reply")
        ' The checksum still matches, so the reply fails on the missing 0xFF alone.
        w.ReplyMsg(0) = &HFE
        Same(0, w.CheckReplyDataCorrect(7), "7-byte reply without its sync byte")
    End Sub

    Public Shared Sub AnIdWithNoDeviceIsNotFoundAndASyncGivesUp()
        SelectDevice()
        Dim w As Form1 = Window()
        Same("Not Found", w.SearchDevicebyModelID(9), "search at an empty ID")
        Same("CM48I8-1040", w.SearchDevicebyModelID(1), "search at the device's ID")
        w.NumericUpDown_DeviceID.Value = 9
        ' "?" marks the box, so any write by the sync would show.
        w.TextBox_AmbientLight.Text = "?"
        w.Button_sync_status.PerformClick()
        Same("?", w.TextBox_AmbientLight.Text, "nothing shown without a reply")
        Same(0, w.PelcoD_GetBrightness(), "Pelco-D read without a reply")
        Check(Dialogs.Seen.Contains("Device no response!!"), "no response told")
        ' A sync that failed must not block the next one.
        w.NumericUpDown_DeviceID.Value = 1
        w.Button_sync_status.PerformClick()
        Same("42", w.TextBox_AmbientLight.Text, "the next sync runs again")
    End Sub
End Class
