''' <summary>
''' Runs a firmware upgrade window that works through the serial port and helpers owned by Form1.
''' The user picks a bin file, whose word sum is checked against the checksum stored near its end,
''' and only a match enables the upgrade button through UpgradeFwLoad. OpenCom asks the device for
''' its version, or detects that it is in upgrade mode, and fills the current-version box that the
''' upgrade confirmation quotes. The folder of the last bin file is kept in bin_path.txt beside the
''' executable and shared through Form1.Previous_BinFile.
''' </summary>
Public Class Form_Upgrade
    ''' <summary>
    ''' Set to 1 by CheckSumCal when the chosen bin file passes its checksum and to 0 when it fails;
    ''' btnFwUpdate_Click refuses to start while it is 0.
    ''' </summary>
    Dim UpgradeFwLoad As Integer

    Private Sub btnFwUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btnFwUpdate.Click
        ToolStripStatusLabel_Status.Text = ""
        ProgressBar1.Value = 0
        ProgressBar1.Refresh()
        ' Guards the case where the button is enabled but no file has passed the checksum in this
        ' session.
        If UpgradeFwLoad = 0 Then
            MsgBox("Please select the firmware bin file!!!")
            Exit Sub
        End If

        'check current version before popout mseeage box to make sure which message to display
        Dim displaymessage = "Are you sure to upgrade device fimrware?"
        Dim caption = "Comfirm"
        Dim buttons As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim icon As MessageBoxIcon = MessageBoxIcon.Question

        ' OpenCom writes this exact text when the device answers in upgrade mode, so there is no
        ' current version to quote and only the target is shown.
        If TextBox_cur_fw_version.Text = "in upgrade mode" Then
            ' The first four hex digits of the new version come from bytes 47097 and 47096 of the
            ' bin file, as formatted in CheckSumCal.
            displaymessage = displaymessage + "(to" + TextBox_new_fw_version.Text.Substring(0, 4) + ")"
        Else
            ' Mid takes up to four characters, so the empty box of a port not yet opened gives "".
            displaymessage = displaymessage + "(" + Mid(TextBox_cur_fw_version.Text, 1, 4) + "to" + TextBox_new_fw_version.Text.Substring(0, 4) + ")"
        End If
        Dim result = MessageBox.Show(displaymessage, caption, buttons, icon)
        Select Case result
            Case DialogResult.Yes

                Form1.FwUpgrade()
                ' The flag is read right after FwUpgrade returns; on 0 the port is closed, so the
                ' user has to reopen it with OpenCom before trying again.
                If (Form1.Upgrade_SuccessFlag = 0) Then
                    MsgBox("Upgrade fail!!!Please try again!")
                    TextBox_log.Text += "upgrade again!" & vbNewLine   'add to log
                    Form1.CloseSerialPort()
                    Exit Sub
                End If

            Case DialogResult.No
                Exit Sub
            Case DialogResult.Cancel
                Exit Sub
        End Select

    End Sub

    Private Sub Form_Upgrade_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Centres the form on its screen; BoundsSpecified.Location applies only the X and Y
        ' values, so the size stays unchanged.
        Me.SetBounds((Screen.GetBounds(Me).Width / 2) - (Me.Width / 2), (Screen.GetBounds(Me).Height / 2) - (Me.Height / 2), Me.Width, Me.Height, BoundsSpecified.Location)
        'check com port
        For Each sp As String In System.IO.Ports.SerialPort.GetPortNames()
            cmbCOM.Items.Add(sp)
        Next sp
        ' Sorting is applied after the names are added, so index 0 selected below is the first
        ' port in sorted order.
        cmbCOM.Sorted = True
        If cmbCOM.Items.Count > 0 Then
            cmbCOM.SelectedIndex = 0 'Automatically picks the first COM port number. Eliminates error.
        End If
        'set baudrate to same as form1
        ComboBox_config_baudrate.SelectedIndex = Form1.ComboBox_baudrate.SelectedIndex

        ' CheckSumCal is the only place that turns this button back on.
        btnFwUpdate.Enabled = False
        ' Selecting index 0 fires ComboBox_ID_SelectedIndexChanged, which sets the device ID to 1.
        ComboBox_ID.SelectedIndex = 0
    End Sub
  
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Form1.FwUpgrade_SendA()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Form1.FwUpgrade_EnterDownload()
    End Sub
    ''' <summary>
    ''' Reads the bin file at TextBox_filepath, shows its version, and sums every 16-bit
    ''' little-endian word in bytes 0 to 47095 modulo 65536, then compares that sum with the
    ''' checksum the file stores.
    ''' </summary>
    Private Sub CheckSumCal()
        Dim S_byte() As Byte

        Dim fs As System.IO.FileStream = System.IO.File.OpenRead(TextBox_filepath.Text)
        ' ReDim gives indices 0 to 47103, which covers the version bytes at 47096 to 47101.
        ReDim S_byte(47103)
        fs.Read(S_byte, 0, 47103)
        ' Builds "XXXX/YYYY", each half taking the high byte first; for example bytes 47096=02 and
        ' 47097=01 give "0102" before the slash.
        TextBox_new_fw_version.Text = S_byte(47097).ToString("X2") + S_byte(47096).ToString("X2") + "/" + S_byte(47101).ToString("X2") + S_byte(47100).ToString("X2")
        fs.Close()
        'following fw bytes SUM as the fw checksum
        Dim istart As Integer

        Dim ihigh As Integer
        Dim isum As Integer
        Dim fwchecksum As Integer

        istart = 0
        isum = 0
        ihigh = 0

        ' The loop body always runs at least once and steps four bytes at a time, so it makes
        ' 47096 / 4 = 11774 passes, each adding two words.
        Do
            ' The upper byte pair becomes one word, for example bytes 34 and 12 at offsets 2 and 3
            ' give 0x1234 = 4660.
            ihigh = S_byte(istart + 3) : ihigh <<= 8 : ihigh += S_byte(istart + 2)
            isum += ihigh
            ' Each addition is at most 65535 + 65535, so reducing after every step keeps isum
            ' between 0 and 65535 without overflow.
            isum = isum Mod 65536

            ihigh = S_byte(istart + 1) : ihigh <<= 8 : ihigh += S_byte(istart)
            isum += ihigh
            isum = isum Mod 65536

            istart = istart + 4


        Loop Until istart >= 47096

        ' Characters 5 to 8 are the four hex digits after the slash, for example "0102/ABCD" gives
        ' 0xABCD = 43981.
        fwchecksum = Convert.ToInt32(TextBox_new_fw_version.Text.Substring(5, 4), 16) ' read fw checksum from bin file convert hex to decimal

        If isum = fwchecksum Then
            UpgradeFwLoad = 1
            btnFwUpdate.Enabled = True
        Else
            UpgradeFwLoad = 0
            btnFwUpdate.Enabled = False
            MsgBox("The checksum (" & isum & "not equal to" & fwchecksum & ") of bin file is invalid !!!")
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' Loads the first line of bin_path.txt into Form1.Previous_BinFile, falling back to "c:\" when
    ''' the file is missing or that line is not an existing folder; every branch leaves the file
    ''' holding that single value.
    ''' </summary>
    Sub Get_bin_path_from_file()
        'check bin_path.txt exists or not
        'if the path doesn't exist then store new path
        'else open the existing file read and store the last line of the file as the latest string
        If (System.IO.File.Exists(Application.StartupPath() & "\bin_path.txt")) Then

            Dim sr As System.IO.StreamReader
            Dim sw As System.IO.StreamWriter

            sr = My.Computer.FileSystem.OpenTextFileReader(Application.StartupPath & "\bin_path.txt")
            Form1.Previous_BinFile = sr.ReadLine
            'If the path is error in bin_path.txt file, then set c:\ as the initial directory
            If Not My.Computer.FileSystem.DirectoryExists(Form1.Previous_BinFile) Then
                sr.Close()
                Form1.Previous_BinFile = "c:\"
                sw = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\bin_path.txt", False)
                sw.WriteLine(Form1.Previous_BinFile)
                sw.Close()
            Else
                sr.Close()
            End If

            'if there have path stored in file usethem
            sw = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\bin_path.txt", False)
            sw.WriteLine(Form1.Previous_BinFile)
            sw.Close()
        Else
            Dim sw As System.IO.StreamWriter
            Form1.Previous_BinFile = "c:\"
            sw = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\bin_path.txt", False)
            sw.WriteLine(Form1.Previous_BinFile)
            sw.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only writes when bin_path.txt already exists and its first line differs from
    ''' Form1.Previous_BinFile by a case-sensitive comparison.
    ''' </summary>
    Sub Write_bin_path_to_file()
        'store initial directory for bin file every time the user changes directory
        If (System.IO.File.Exists(Application.StartupPath() & "\bin_path.txt")) Then

            Dim sr As System.IO.StreamReader
            Dim sw As System.IO.StreamWriter
            Dim result As String
            sr = My.Computer.FileSystem.OpenTextFileReader(Application.StartupPath & "\bin_path.txt")
            result = sr.ReadLine
            If String.Compare(result, Form1.Previous_BinFile) = 0 Then
                sr.Close()
                Exit Sub
            Else
                sr.Close()
                sw = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\bin_path.txt", False)
                sw.WriteLine(Form1.Previous_BinFile)
                sw.Close()
            End If
        End If
    End Sub
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
     
        ' Runs first so that bin_path.txt exists and Previous_BinFile is filled before the
        ' dialog's starting folder is chosen.
        Get_bin_path_from_file()
        If String.IsNullOrEmpty(Form1.Previous_BinFile) Then
            OpenFileDialog1.InitialDirectory = "c:\"
        Else
            OpenFileDialog1.InitialDirectory = Form1.Previous_BinFile
        End If
        OpenFileDialog1.Filter = "bin files (*.bin)|*.bin"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Mystream As System.IO.Stream
            TextBox_filepath.Text = OpenFileDialog1.FileName.ToString()
            ' CheckSumCal reads the file through TextBox_filepath, so the path has to be set on
            ' the line before.
            CheckSumCal()
            Mystream = OpenFileDialog1.OpenFile()
            ' Stores only the folder, which becomes the starting directory the next time a file is
            ' picked.
            Form1.Previous_BinFile = System.IO.Path.GetDirectoryName(TextBox_filepath.Text)
            Write_bin_path_to_file()

            If (Mystream IsNot Nothing) Then
                Mystream.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reopens the port with the chosen settings and requests the firmware version from the device
    ''' ID in NumericUpDown_DeviceID, expecting 8 bytes back.
    ''' </summary>
    Private Sub OpenCom_Click(sender As System.Object, e As System.EventArgs) Handles OpenCom.Click

        Dim temp As Integer
        Form1.CloseSerialPort()
        Form1.OpenSerialPort(cmbCOM.Text, ComboBox_config_baudrate.Text)
        TextBox_log.Text = "Open " + cmbCOM.Text + " " + ComboBox_config_baudrate.Text + vbNewLine
        Form1.SendCommandAndRecv(NumericUpDown_DeviceID.Value, Command.Get_FwVersion, 0, 8)
        'debug
        TextBox_log.Text += "Read F/W version" & vbNewLine
        ' A result of 0 leads to the single-byte probe for upgrade mode; any other result reads
        ' the version from Form1.ReplyMsg.
        If (Form1.CheckReplyDataCorrect(8) = 0) Then
            'below is different from wdf device
            Threading.Thread.Sleep(50)
            Form1.SerialPort1.ReadTimeout = 5000
            Try
                temp = Form1.SerialPort1.ReadByte()
            Catch ex As Exception
                MsgBox("read timeout! Please check the connection!")
            End Try
            TextBox_log.Text += "Reply:" & temp & vbNewLine   'add to log
            ' A reply byte of 67 is treated as the device being in upgrade mode.
            If (temp = 67) Then
                TextBox_cur_fw_version.Text = "in upgrade mode"
                'show message box
                MsgBox("The device is in upgrade mode, please load bin file and press fw upgrade button to start upgrade process")

            Else
                TextBox_cur_fw_version.Text = "can't find device!"

                'to test which settting of the device
                'this is for device test setting
                Form1.CloseSerialPort()
                Threading.Thread.Sleep(100)
                ' The retry always uses 115200 whatever baud rate is selected in the combo box.
                Form1.OpenSerialPort(cmbCOM.Text, 115200)
                TextBox_log.Text += "Open " & cmbCOM.Text & " " & 115200 & vbNewLine
                Threading.Thread.Sleep(100)
                Form1.SerialPort1.ReadTimeout = 5000
                Try
                    temp = Form1.SerialPort1.ReadByte()
                Catch ex As Exception
                    MsgBox("read timeout! Please check the connection!")
                End Try
                If (temp = 67) Then
                    TextBox_cur_fw_version.Text = "in upgrade mode"
                    'show message box
                    MsgBox("The device is in upgrade mode, please load bin file and press fw upgrade button to start upgrade process")
                Else
                    TextBox_cur_fw_version.Text = "can't find device!"
                    Exit Sub
                End If


            End If

        Else  'read device id and version

            ' Reply bytes 3 to 6 give "XXXX/YYYY", the same layout CheckSumCal shows, so the
            ' upgrade confirmation can set the first four digits of each side against each other.
            TextBox_cur_fw_version.Text = (Form1.ReplyMsg(3)).ToString("X2") + (Form1.ReplyMsg(4)).ToString("X2") + "/" + (Form1.ReplyMsg(5)).ToString("X2") + (Form1.ReplyMsg(6)).ToString("X2")

        End If



    End Sub

    Private Sub CloseCom_Click(sender As System.Object, e As System.EventArgs) Handles CloseCom.Click
        Form1.CloseSerialPort()
        ' After closing, the upgrade stays disabled until a bin file passes CheckSumCal again.
        btnFwUpdate.Enabled = False
    End Sub

    Private Sub ComboBox_ID_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox_ID.SelectedIndexChanged
        ' Maps combo index 0 to device ID 1, index 1 to ID 2, and so on.
        NumericUpDown_DeviceID.Value = ComboBox_ID.SelectedIndex + 1
    End Sub


End Class
