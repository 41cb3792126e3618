''' <summary>
''' Scans the serial port for a device at eight baud rates, from 115200 down to 1200, logging each
''' try in the text box and remembering which rate answered. Loading the form starts a 500 ms timer,
''' and its second tick runs the scan once, after which the OK and stop buttons appear. The stop
''' button clears the log and restarts the timer, so the scan runs again. OK copies the found index
''' into Form1's baud-rate combo box and closes the form. StartScan passes the current rate's index
''' to broadcastScan through the shared SelectBR field.
''' </summary>
Public Class Form_BaudScan
    ''' <summary>
    ''' While a sweep runs this is 1, so StartScan does not start a second sweep.
    ''' </summary>
    Dim scanStop As Integer = 0
    Dim Node_ID As Integer
    Dim Scan_ID As Integer
    Dim BaudRate As Integer
    Dim reply As String
    Dim SelectBR As Integer
    Dim FoundBR As Integer
    ''' <summary>
    ''' Returns 1 when the model-128 search reply differs from "Not Found" and 0 otherwise. The port
    ''' is closed again either way.
    ''' </summary>
    Public Function broadcastScan(ByVal BR As Integer)

        Dim Found As Integer = 0

        Form1.CloseSerialPort()
        Form1.OpenSerialPort(Form1.TextBox_Serial.Text, BR)
        Threading.Thread.Sleep(100)

        'Broadcast scan byte
        RichTextBox_TXRX.SelectionColor = Color.Brown
        RichTextBox_TXRX.AppendText("Scan " + Form1.TextBox_Serial.Text + ", baud rate: " + CStr(BR) + "----->")
        reply = Form1.SearchDevicebyModelID(128) 'CJ040/080FF use 128

        If String.Compare(reply, "Not Found") = 0 Then
            RichTextBox_TXRX.SelectionColor = Color.Red
            RichTextBox_TXRX.AppendText("Not Found" + vbCr + vbLf)
            Found = 0
        Else
            RichTextBox_TXRX.SelectionColor = Color.Blue
            RichTextBox_TXRX.AppendText(reply + vbCr + vbLf)
            Found = 1
            ' Rates are tried from high to low, so when several rates answer, the lowest one is
            ' kept.
            FoundBR = SelectBR
        End If
        Form1.CloseSerialPort()
        Threading.Thread.Sleep(200)


        Return Found
    End Function

    Public Sub ListView1_AddNewItem(title As String, data1 As String, data2 As String, data3 As String)
        Dim itm As New ListViewItem()
        itm.Text = title
        itm.SubItems.Add(data1)
        itm.SubItems.Add(data2)
        itm.SubItems.Add(data3)
    End Sub
    Private Sub Form_BaudScan_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Button_ok.Visible = False
        Button_StopBaudScan.Visible = False
        Timer1.Interval = 500
        Timer1.Enabled = True
    End Sub
    Public Sub StartScan()

        If scanStop = 0 Then
            scanStop = 1
            ' 8 means nothing was found. Button_ok applies only values 0 to 7, which are combo
            ' indices for 1200 to 115200.
            FoundBR = 8
            SelectBR = 7 '115200 bps
            broadcastScan(115200)

            SelectBR = 6 '32, 57600 bps
            broadcastScan(57600)


            SelectBR = 5 '31, 38400bps
            broadcastScan(38400)


            SelectBR = 4 '30, 19200bps
            broadcastScan(19200)


            SelectBR = 3 '29, 9600bps
            broadcastScan(9600)


            SelectBR = 2 '28, 4800bps
            broadcastScan(4800)

            SelectBR = 1 '27, 2400bps
            broadcastScan(2400)

            SelectBR = 0 '26, 1200bps
            broadcastScan(1200)

            scanStop = 0
        End If
        Button_ok.Visible = True
        Button_StopBaudScan.Visible = True
        Button_ok.Focus()
    End Sub

    Private Sub Button_StopBaudScan_Click(sender As System.Object, e As System.EventArgs) Handles Button_StopBaudScan.Click
        RichTextBox_TXRX.Clear()
        Timer1.Interval = 500
        Timer1.Enabled = True
    End Sub

    Private Sub Button_ok_Click(sender As System.Object, e As System.EventArgs) Handles Button_ok.Click
        If FoundBR < 8 Then
            Form1.ComboBox_baudrate.SelectedIndex = FoundBR
        End If
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' This counter delays the scan until the second tick, about one second after the timer is
        ' enabled.
        Static cnt As Integer = 0
        If cnt >= 1 Then
            Timer1.Enabled = False
            StartScan()
            cnt = 0
        Else
            cnt += 1
        End If
    End Sub
End Class
