''' <summary>
''' Dialog for choosing how a clock is set: keep the date and time shown on Form1, sync to the PC's
''' current time, or enter it manually with the date picker and hour, minute and second spinners.
''' Each radio button's handler switches which controls are visible and, for keep and sync, fills
''' the date and time text boxes and moves them to fixed positions. Saving closes at once in keep
''' mode; otherwise it copies the picker's date into TextBox_Date and calls Form1 to save and reread
''' the clock.
''' </summary>
Public Class Form_RTC
    Private Sub Form_RTC_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Checking keep here fires RadioButton_keep_CheckedChanged, so the text boxes are filled
        ' from Form1 before the form appears.
        RadioButton_keep.Checked = True
        Me.TopMost = True
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim tempDate As DateTime = DateTimePicker1.Value()
        ' "hh" is the 12-hour format with no AM/PM marker, so 13:05 is shown as 01:05:00.
        MsgBox("Select date:" & tempDate.Date.ToString("yyyy/MM/dd") & ", Time:" & tempDate.ToString("hh:mm:ss"))
    End Sub

    ''' <summary>
    ''' Only the time labels and spinners are shown; Label1, DateTimePicker1 and TextBox_Date keep
    ''' their current visibility.
    ''' </summary>
    Public Sub ShowDateTime_On()
        Label2.Visible = True
        Label42.Visible = True
        Label43.Visible = True
        NumericUpDown_HH.Visible = True
        NumericUpDown_MM.Visible = True
        NumericUpDown_SS.Visible = True
    End Sub

    Public Sub ShowDateTime_Off()
        Label1.Visible = False
        Label2.Visible = False
        Label42.Visible = False
        Label43.Visible = False
        DateTimePicker1.Visible = False
        NumericUpDown_HH.Visible = False
        NumericUpDown_MM.Visible = False
        NumericUpDown_SS.Visible = False
        TextBox_Date.Visible = False
    End Sub

    Private Sub RadioButton_sync_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton_sync.CheckedChanged
        ' Now is read once, so the text boxes and spinners all reflect the same instant.
        Dim dt As DateTime = Now
        Dim pt As Point
        If RadioButton_sync.Checked = True Then
            DateTimePicker1.Visible = False
            ShowDateTime_On()
            TextBox_Date.Text = dt.Date.ToString("d")
            TextBox_Date.Text = dt.ToString("yyyy/MM/dd")
            TextBox_Time.Text = dt.ToString("HH:mm:ss")
            ' Two-digit strings such as "09" are converted implicitly to the spinner's Decimal
            ' value.
            NumericUpDown_HH.Value = dt.ToString("HH")
            NumericUpDown_MM.Value = dt.ToString("mm")
            NumericUpDown_SS.Value = dt.ToString("ss")
            ' Everything is hidden after filling, then only Label2 and TextBox_Time are shown
            ' again.
            ShowDateTime_Off()
            Label2.Visible = True
            TextBox_Time.Visible = True
            pt = New Point(89, 115)
            TextBox_Date.Location = pt
            pt = New Point(89, 158)
            TextBox_Time.Location = pt
        End If
    End Sub

    Private Sub RadioButton_manual_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton_manual.CheckedChanged
        If RadioButton_manual.Checked = True Then
            ShowDateTime_On()
            TextBox_Date.Visible = False
            TextBox_Time.Visible = False
        End If
    End Sub

    Private Sub RadioButton_keep_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton_keep.CheckedChanged
        If RadioButton_keep.Checked = True Then
            Dim pt As Point
            TextBox_Date.Text = Form1.TextBox_ClockDate.Text
            TextBox_Time.Text = Form1.TextBox_ClockTime.Text
            ShowDateTime_Off()
            Label2.Visible = True
            TextBox_Time.Visible = True
            pt = New Point(89, 115)
            TextBox_Date.Location = pt
            pt = New Point(89, 158)
            TextBox_Time.Location = pt
        End If
    End Sub

    Private Sub Button_Save_Click(sender As System.Object, e As System.EventArgs) Handles Button_Save.Click
        ' Keep mode means no change, so the form closes without calling Form1.
        If RadioButton_keep.Checked = True Then
            Me.Close()
            Exit Sub
        End If
        Dim dt_config As DateTime
        dt_config = DateTimePicker1.Value()
        ' Only the picker's date part is copied; the spinners are not read here.
        TextBox_Date.Text = dt_config.Date.ToString("yyyy/MM/dd")
        Form1.SaveClockDateTime()

        ' Reloads Form1's clock date and time after saving.
        Form1.Get_SystemClockDate()
        Form1.Get_SystemClockTime()

        Form1.Get_SystemClockDate()
        Form1.Get_SystemClockTime()

        Me.Close()

    End Sub
End Class
