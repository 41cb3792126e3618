''' <summary>
''' Loads the on and off hour, minute and second values from Form1's spinners into this dialog,
''' keeps it above other windows, and on Button1 calls Form1.SaveTimer_LEDONOFF before closing.
''' </summary>
Public Class Form_Timer

    Private Sub Form_Timer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Form1 is VB's default form instance, so values come from that shared instance.
        NumericUpDown_ON_HH.Value = Form1.NumericUpDown_On_H.Value
        NumericUpDown_ON_MM.Value = Form1.NumericUpDown_ON_M.Value
        NumericUpDown_ON_SS.Value = Form1.NumericUpDown_ON_S.Value

        NumericUpDown_OFF_HH.Value = Form1.NumericUpDown_OFF_H.Value
        NumericUpDown_OFF_MM.Value = Form1.NumericUpDown_OFF_M.Value
        NumericUpDown_OFF_SS.Value = Form1.NumericUpDown_OFF_S.Value

        Me.TopMost = True
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Form1.SaveTimer_LEDONOFF()
        Me.Close()
    End Sub
End Class
