Public Class Form_ScanDevice

    ''' <summary>
    ''' Asks every address from Form1.StartScanAddress up to 127 for its model; each device that
    ''' answers is added to the tree by Form1.SearchDevice. The form closes when the scan is done.
    ''' </summary>
    Private Sub Form_ScanDevice_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Dim id As Integer

        ProgressBar_Scan.Minimum = Form1.StartScanAddress
        For id = Form1.StartScanAddress To 127
            Label_Scan.Text = "Searching ID " & id & " (0x" & id.ToString("X2") & ")"
            ProgressBar_Scan.Value = id
            Application.DoEvents()
            Form1.SearchDevice(id)
        Next
        Me.Close()
    End Sub
End Class
