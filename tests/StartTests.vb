Imports ObvaVex

''' <summary>The program starts, and its own code talks to the device stand-in.</summary>
Class StartTests
    Public Shared Sub MainWindowListsThePorts()
        Dim root As TreeNode = Window().TreeView_ComPort.Nodes(0)
        Same("PC", root.Text, "root node")
        Check(root.Nodes.Cast(Of TreeNode)().Any(Function(n) n.Text = Device.Port), "the stand-in's port is listed")
        Check(Window().TextBox_devicelist.Text.Contains("Supprt Modules"), "the device list is shown")
    End Sub

    Public Shared Sub SendCommandAndRecvReadsWhatTheDeviceHolds()
        SelectPort()
        ' Device ID 1, command 21 (0x15) and an 8-byte reply; 0x15 comes back as the reply's third
        ' byte.
        Window().SendCommandAndRecv(1, 21, 0, 8)
        Same("FF011510088100AF", HexOf(Window().ReplyMsg.Take(8)), "model reply")
        Same("CM48I8-1040", Window().Get_DeviceName(), "model name")
        ' Called by name through reflection, with command 0x22; that byte comes back third in the
        ' reply.
        Invoke(Window(), "SendCommandByteAndRecv", 1, &H22, 0, 0, 0, 0, 8)
        Same("FF0122", HexOf(Window().ReplyMsg.Take(3)), "clock date reply to a byte command")
    End Sub
End Class
