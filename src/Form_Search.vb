Public Class Form_Search

    Private Sub TextBox_StartAddr_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_StartAddr.TextChanged
        ' Non-numeric or empty text is ignored, so StartScanAddress keeps its last value.
        If Not IsNumeric(TextBox_StartAddr.Text) Then Exit Sub
        ' The string is compared numerically here. Above 127 or below 0 only the error is shown,
        ' and the stored address is left unchanged.
        If TextBox_StartAddr.Text.ToString > 127 Or TextBox_StartAddr.Text < 0 Then
            Dim title As String = "Error"
            Dim message As String = "Please input a decimal number between 0 and 127!"
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim result As DialogResult = MessageBox.Show(message, title, buttons, MessageBoxIcon.Error)
        Else
            Form1.StartScanAddress = CInt(TextBox_StartAddr.Text)
        End If
    End Sub

    Private Sub Button_StartSearch_Click(sender As System.Object, e As System.EventArgs) Handles Button_StartSearch.Click
        Form1.ClearTreeViewList()   ' always clear TreeView
        Form_ScanDevice.Show()
        ' to locate the Form near the center of the screen
        Dim horizPos As Integer = (Screen.PrimaryScreen.Bounds.Width - Form_ScanDevice.Size.Width) / 2
        Dim vertiPos As Integer = (Screen.PrimaryScreen.Bounds.Height - Form_ScanDevice.Size.Height) / 2
        Form_ScanDevice.Location = New Point(horizPos, vertiPos)

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    
        
    Private Sub Form_Search_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DataGridView_defaultID.Font = New Font("Calibri", 8, FontStyle.Regular)
        ' Keep this row order and the five-row blocks in step with the click mapping below. A
        ' header click would sort the rows out of that order, so no column sorts.
        For Each column As DataGridViewColumn In DataGridView_defaultID.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridView_defaultID.Rows.Add("IR 850", "LMXXI8-1040", "1", " ", "IR 850", "LAXXI8-1040", "31")
        DataGridView_defaultID.Rows.Add("", "LMXXI8-2040", "2", " ", "Motorized", "LAXXI8-2040", "32")
        DataGridView_defaultID.Rows.Add("", "LMXXI8-4080", "3", " ", "", "LAXXI8-4080", "33")
        DataGridView_defaultID.Rows.Add("", "LMXXI8-90120", "4", " ", "", "LAXXI8-90120", "34")
        DataGridView_defaultID.Rows.Add("", "LMXXI8-180", "5", " ")
        DataGridView_defaultID.Rows.Add("IR 940", "LMXXI9-1040", "11", " ", "IR 940", "LAXXI9-1040", "41")
        DataGridView_defaultID.Rows.Add("", "LMXXI9-2040", "12", " ", "Motorized", "LAXXI9-2040", "42")
        DataGridView_defaultID.Rows.Add("", "LMXXI9-4080", "13", " ", "", "LAXXI9-4080", "43")
        DataGridView_defaultID.Rows.Add("", "LMXXI9-90120", "14", " ", "", "LAXXI9-90120", "44")
        DataGridView_defaultID.Rows.Add("", "LMXXI9-180", "15", " ")
        DataGridView_defaultID.Rows.Add("W5", "LMXXW5-1040", "21", " ", "W5", "LAXXW5-1040", "51")
        DataGridView_defaultID.Rows.Add("", "LMXXW5-2040", "22", " ", "Motorized", "LAXXW5-2040", "52")
        DataGridView_defaultID.Rows.Add("", "LMXXW5-4080", "23", " ", "", "LAXXW5-4080", "53")
        DataGridView_defaultID.Rows.Add("", "LMXXW5-90120", "24", " ", "", "LAXXW5-90120", "54")
        DataGridView_defaultID.Rows.Add("", "LMXXW5-180", "25", " ")
        Me.TopMost = True
        Button_StartSearch.Focus()

    End Sub

    Private Sub DataGridView_defaultID_CellMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView_defaultID.CellMouseClick
        Dim Clicked_Column As Integer = e.ColumnIndex
        Dim Clicked_Row As Integer = e.RowIndex
        ' A click on the column headers is no model and leaves the address as it is.
        If Clicked_Row < 0 Then Exit Sub


        ' The address comes from the clicked row's index, not the cell text. Columns 0-2 give
        ' row+1 plus 0, 10 or 20 per block of five rows, and columns 4-6 add 30 more, except in the
        ' fifth row of a block, which is empty there; column 3 is the spacer and is ignored. For
        ' example, row 6 gives 12 on the left and 42 on the right.
        If Clicked_Row <= 4 And Clicked_Column <= 2 Then
            ' Setting Text raises TextChanged, which is what stores the value in
            ' Form1.StartScanAddress.
            TextBox_StartAddr.Text = Clicked_Row + 1
        ElseIf Clicked_Row >= 5 And Clicked_Row <= 9 And Clicked_Column <= 2 Then
            TextBox_StartAddr.Text = Clicked_Row + 1 - 5 + 10
        ElseIf Clicked_Row >= 10 And Clicked_Row <= 14 And Clicked_Column <= 2 Then
            TextBox_StartAddr.Text = Clicked_Row + 1 - 10 + 20
        ElseIf Clicked_Row < 4 And Clicked_Column >= 4 And Clicked_Column <= 6 Then
            TextBox_StartAddr.Text = Clicked_Row + 1 + 30
        ElseIf Clicked_Row >= 5 And Clicked_Row < 9 And Clicked_Column >= 4 And Clicked_Column <= 6 Then
            TextBox_StartAddr.Text = Clicked_Row + 1 - 5 + 40
        ElseIf Clicked_Row >= 10 And Clicked_Row < 14 And Clicked_Column >= 4 And Clicked_Column <= 6 Then
            TextBox_StartAddr.Text = Clicked_Row + 1 - 10 + 50
        End If

        
    End Sub
End Class
