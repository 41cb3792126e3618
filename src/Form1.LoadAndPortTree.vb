' Sets up the main form at startup, shows the supported-device text, and keeps a tree of serial
' ports. The tree's root node holds one child per port name, and each port child can hold device
' children. The tree methods find the port child through the shared SelectedNodeNum index. The
' search button reopens the serial port before it shows the search form.
Imports System.ComponentModel
Imports System.Threading
Imports System.IO.Ports
Imports System
Imports System.Object
Imports System.BitConverter
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports ObvaVex.XModem1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the box first so repeated calls rebuild the text rather than append to it. It then
    ''' writes FwVer, SupportPlatfm, a blank line, a header and SupportDevList.
    ''' </summary>
    Public Sub DisplaySupportDeviceList()
        TextBox_devicelist.Clear()

        TextBox_devicelist.Text += FwVer & vbCrLf
        TextBox_devicelist.Text += SupportPlatfm & vbCrLf & vbCrLf
        TextBox_devicelist.Text += "Supprt Modules" & vbCrLf
        TextBox_devicelist.Text += SupportDevList & vbCrLf

    End Sub

    ''' <summary>
    ''' The close goes ahead only on Yes, which leaves e.Cancel untouched; any other answer sets
    ''' e.Cancel so the form stays open.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim m As String = "Are you sure to exit?"
        Dim c As String = "Comfirm"
        Dim btn = MessageBoxButtons.YesNo
        Dim icon = MessageBoxIcon.Question
        Select Case MessageBox.Show(m, c, btn, icon)
            Case Windows.Forms.DialogResult.Yes
                Exit Select
            Case Windows.Forms.DialogResult.No

                e.Cancel = True
            Case Windows.Forms.DialogResult.Cancel

                e.Cancel = True

        End Select

    End Sub

    ''' <summary>
    ''' Clears only the device children under the port node at SelectedNodeNum; the port node itself
    ''' stays. The index must lie within the root's children, or the collection indexer throws.
    ''' </summary>
    Public Sub ClearTreeViewList()
        Dim Node As TreeNode = TreeView_ComPort.Nodes(0)
        Dim nn As TreeNode

        nn = Node.Nodes(SelectedNodeNum)
        nn.Nodes.Clear()

    End Sub
    ''' <summary>
    ''' Removes the tree's currently selected node with all its children, whichever node that is.
    ''' SelectedNode must not be Nothing.
    ''' </summary>
    Public Sub ClearCurrentTreeViewNode()
        Dim Node As TreeNode = TreeView_ComPort.Nodes(0)
        Dim nn As TreeNode

        nn = Node.Nodes(SelectedNodeNum)
        TreeView_ComPort.SelectedNode.Remove()

    End Sub
    ''' <summary>
    ''' Adds a device child under the port node at SelectedNodeNum, using image index 3 for both its
    ''' normal and selected states. For example, DeviceName "LED" with DeviceId 10 gives "LED
    ''' (0x0A)", because of the two-digit hex format.
    ''' </summary>
    Public Sub AddTreeViewList(ByVal Node_Index As Integer, ByVal DeviceName As String, ByVal DeviceId As Integer)
        Dim Node As TreeNode = TreeView_ComPort.Nodes(0)
        Dim nn As TreeNode

        nn = Node.Nodes(SelectedNodeNum)
        nn.Nodes.Add("Node0", DeviceName & " (" & "0x" & DeviceId.ToString("X2") & ")", 3, 3)

        TreeView_ComPort.ExpandAll()

    End Sub

    ''' <summary>
    ''' Unlocks every factory field for editing; DisableFacroryTextBox reverses this for the same
    ''' twelve boxes.
    ''' </summary>
    Private Sub EnableFacroryTextBox()
        TextBox_Fac_SN.ReadOnly = False
        TextBox_Fac_Model.ReadOnly = False
        TextBox_Fac_FwVer.ReadOnly = False
        TextBox_Fac_MaxCurrent.ReadOnly = False
        TextBox_Fac_DefCurrent.ReadOnly = False
        TextBox_Fac_LEDMode.ReadOnly = False
        TextBox_Fac_Lens1_StartAngle.ReadOnly = False
        TextBox_Fac_Lens2_StartAngle.ReadOnly = False
        TextBox_Fac_Lens1Angle.ReadOnly = False
        TextBox_Fac_Lens2Angle.ReadOnly = False
        TextBox_Fac_Date.ReadOnly = False
        TextBox_Fac_Time.ReadOnly = False
    End Sub

    Private Sub DisableFacroryTextBox()

        TextBox_Fac_SN.ReadOnly = True
        TextBox_Fac_Model.ReadOnly = True
        TextBox_Fac_FwVer.ReadOnly = True
        TextBox_Fac_MaxCurrent.ReadOnly = True
        TextBox_Fac_DefCurrent.ReadOnly = True
        TextBox_Fac_LEDMode.ReadOnly = True
        TextBox_Fac_Lens1_StartAngle.ReadOnly = True
        TextBox_Fac_Lens2_StartAngle.ReadOnly = True
        TextBox_Fac_Lens1Angle.ReadOnly = True
        TextBox_Fac_Lens2Angle.ReadOnly = True
        TextBox_Fac_Date.ReadOnly = True
        TextBox_Fac_Time.ReadOnly = True
    End Sub
    ''' <summary>
    ''' Reads root node 0 before adding ports, so the designer must supply that root.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Node As TreeNode = TreeView_ComPort.Nodes(0)


        ' Narrows the window by 193 pixels, then centres it on the primary screen using the new
        ' width.
        Me.Width = Me.Width - 193
        Me.Show()
        Me.Location = New Point((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2, (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Show()

        DisplaySupportDeviceList()

        ToolStripStatusLabel6.Text = ComboBox_baudrate.Text + ",N , 8, 1"

        ' Each port name reported by the system becomes a child of the root with image index 1.
        ' Sorting then orders these children by name.
        For Each sname As String In System.IO.Ports.SerialPort.GetPortNames()
            Node.Nodes.Add("Node0", sname, 1)

        Next

        TreeView_ComPort.Sorted = True
        TreeView_ComPort.ExpandAll()
        TreeView_ComPort.Focus()

        ' Convert.ToByte throws OverflowException if the spinner value falls outside 0 to 255.
        DeviceID = Convert.ToByte(NumericUpDown_DeviceID.Value)

        ComboBox_baudrate.SelectedIndex = 5
        Config_Baudrate = ComboBox_baudrate.SelectedIndex
        ComboBox_config_baudrate.SelectedIndex = 5
        ComboBox_LED_Select.SelectedIndex = 0
        Config_LED_Select = ComboBox_LED_Select.SelectedIndex
        Config_LED_Status_pre = 0
        ComboBox_LED_CTRL_MODE.SelectedIndex = 0
        Config_LED_Control = ComboBox_LED_CTRL_MODE.SelectedIndex
        ComboBox_DI_Active.SelectedIndex = 0
        ComboBox_DO_active.SelectedIndex = 0
        Config_DI_Active = ComboBox_DI_Active.SelectedIndex

        Config_DO_Active = ComboBox_DO_active.SelectedIndex
        ComboBox_LED_indicator.SelectedIndex = 1           '默认关闭View Light LED Indicator
        Config_LED_Indicator = 1
        ComboBox_DO_Mode.SelectedIndex = 0
        Config_DO_Mode = ComboBox_DO_Mode.SelectedIndex
        TrackBar_LightLvl.Value = 100
        Config_LED_Light_Level = TrackBar_LightLvl.Value
        ' Maps the slider value to a level code: 100 gives (100 - 20) / 5 = 16.
        Config_LED_Light_Level = Config_LED_Light_Level - 20
        Config_LED_Light_Level = Config_LED_Light_Level / 5
        ComboBox_LED_direct.Items.Add("OFF")
        ComboBox_LED_direct.Items.Add("ON")

        ComboBox_LED_direct.SelectedIndex = 0
        DisableFacroryTextBox()
        GroupBox_MotorCtrl.Visible = False
        Button_SearchDevice.Enabled = False
    End Sub

    Private Sub ListView_comport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Closes any open port and reopens it with the name from TextBox_Serial and the baud rate
    ''' text. CInt throws if that text is not numeric.
    ''' </summary>
    Private Sub Button_SearchDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SearchDevice.Click

        CloseSerialPort()
        OpenSerialPort(TextBox_Serial.Text, CInt(ComboBox_baudrate.Text))

        Form_Search.Show()
        Form_Search.Location = New Point((Screen.PrimaryScreen.Bounds.Width - Form_Search.Size.Width) / 2, (Screen.PrimaryScreen.Bounds.Height - Form_Search.Size.Height) / 2)

    End Sub


End Class
