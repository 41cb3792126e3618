Imports System.IO
Imports System.Reflection
Imports ObvaVex

''' <summary>Answers the program's message boxes and keeps their texts.</summary>
Class Dialogs
    Public Shared ReadOnly Seen As New List(Of String)
    ''' <summary>The answers for the next boxes, in turn; with none left a box gets Yes or OK.</summary>
    Public Shared ReadOnly Answers As New Queue(Of DialogResult)
    Shared WithEvents Clock As New Timer With {.Interval = 50}

    Shared Sub Start()
        Clock.Start()
    End Sub

    Shared Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim text As String = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
            If Seen.Count > 0 AndAlso Seen(Seen.Count - 1) Is Nothing Then Continue For
            Seen.Add(text)
            Dim wanted As DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
            Dim buttons = f.Controls.OfType(Of Button)().ToList()
            Dim b = If(buttons.FirstOrDefault(Function(x) x.DialogResult = wanted OrElse x.Text.Replace("&", "") = wanted.ToString()), buttons.First())
            b.PerformClick()
        Next
    End Sub
End Class

''' <summary>The device stand-in of stubs/ on the port /dev/ttyUSB0.</summary>
Class Device
    Public Const Port As String = "/dev/ttyUSB0"
    Shared Running As Process

    Shared Function Root() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(d, "stubs"))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        Loop
        Return d
    End Function

    ''' <summary>Starts a fresh stand-in with its defaults, at this ID and baud rate.</summary>
    Shared Sub Start(Optional ByVal id As Integer = 1, Optional ByVal baud As Integer = 38400)
        StopStarted()
        Dim stubs As String = Path.Combine(Root(), "stubs")
        Running = Process.Start(New ProcessStartInfo("bash", "-c ""exec '" & stubs & "/start-device.sh' " & id & " " & baud & " " & Port & " >'" & stubs & "/out/device.log' 2>&1""") With {.UseShellExecute = False})
        Dim until As Date = Date.Now.AddSeconds(60)
        Do Until File.Exists(Port) OrElse Date.Now > until
            Threading.Thread.Sleep(100)
        Loop
        Threading.Thread.Sleep(1500)
    End Sub

    ''' <summary>Stops the stand-in that Start started, and only that one: the id is socat's, whose
    ''' SIGTERM ends the stand-in and removes the port link.</summary>
    Shared Sub StopStarted()
        If Running Is Nothing Then Exit Sub
        If Not Running.HasExited Then Process.Start("kill", CStr(Running.Id)).WaitForExit()
        Running.WaitForExit(10000)
        Running = Nothing
        Dim until As Date = Date.Now.AddSeconds(10)
        Do While File.Exists(Port) AndAlso Date.Now < until
            Threading.Thread.Sleep(100)
        Loop
    End Sub
End Class

''' <summary>The program's own main window, as My.Forms gives it, and ways to reach into it.</summary>
Module Program
    Function Window() As Form1
        Dim f As Form1 = ObvaVex.My.MyProject.Forms.Form1
        If Not f.Visible Then f.Show()
        Return f
    End Function

    Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Sub Check(ByVal condition As Boolean, ByVal what As String)
        If Not condition Then Throw New Exception("check failed: " & what)
    End Sub

    Sub Same(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        If Not Object.Equals(CStr(expected), CStr(actual)) Then Throw New Exception(what & ": expected <" & CStr(expected) & "> but was <" & CStr(actual) & ">")
    End Sub

    Function PortNode() As TreeNode
        Return Window().TreeView_ComPort.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = Device.Port)
    End Function

    ''' <summary>Selects the stand-in's port in the tree, which opens it.</summary>
    Sub SelectPort()
        Window().TreeView_ComPort.SelectedNode = Nothing
        Window().TreeView_ComPort.SelectedNode = PortNode()
    End Sub

    ''' <summary>Searches from this address as a user does: Search, the start address, OK.</summary>
    Sub Search(ByVal start As Integer)
        SelectPort()
        Window().Button_SearchDevice.PerformClick()
        ObvaVex.My.MyProject.Forms.Form_Search.TextBox_StartAddr.Text = CStr(start)
        ObvaVex.My.MyProject.Forms.Form_Search.Button_StartSearch.PerformClick()
        Do While Application.OpenForms.OfType(Of Form_ScanDevice)().Any()
            Pump(50)
        Loop
        ObvaVex.My.MyProject.Forms.Form_Search.Close()
    End Sub

    ''' <summary>Finds the device at this address and selects it, which syncs the open tab.</summary>
    Sub SelectDevice(Optional ByVal id As Integer = 1)
        Search(id)
        Dim node As TreeNode = PortNode().Nodes.Cast(Of TreeNode)().First(Function(n) n.Text.EndsWith("(0x" & id.ToString("X2") & ")"))
        Window().TreeView_ComPort.SelectedNode = node
    End Sub
    ''' <summary>Clicks the status strip until the tool-settings button shows, then opens the tool
    ''' settings (debug window, factory-code upload, duty and Pelco-D switches).</summary>
    Sub OpenToolSettings()
        If Field(Window(), "FactoryCodeWriteEn") = 1 Then Exit Sub
        For i As Integer = 1 To 11
            Invoke(Window().StatusStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(Window().ToolStripStatusLabel6))
        Next
        Window().Button_ToolSetting.PerformClick()
    End Sub

    Function HexOf(ByVal bytes As IEnumerable(Of Byte)) As String
        Return String.Concat(bytes.Select(Function(b) b.ToString("X2")))
    End Function
    ''' <summary>Clicks this sync button with the Pelco-D box checked.</summary>
    Sub SyncOverPelcoD(ByVal sync As Button)
        Window().CheckBox_PelcoD_EN.Checked = True
        Try
            sync.PerformClick()
        Finally
            Window().CheckBox_PelcoD_EN.Checked = False
        End Try
    End Sub
End Module
