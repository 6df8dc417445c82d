Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An OBD or K-line connector, chosen by hand or set by a sheet's branch before its Init runs,
    ''' stops the 12 PIN polling of Form1 and opens the FTDI interface (Obd_5baud_init), so the
    ''' Init's 5-baud wake-up and frames reach the unit.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.Text = "OBD" Or ComboBox2.Text = "12 PIN K-line" Then
            Form1.Timer1.Enabled = False
            Obd_5baud_init()
        End If
    End Sub

    'Log panel: ComboBoxLOG picks the grid whose rows are logged, one line each TimerLOG tick.
    Function LogGrid() As DataGridView
        If ComboBoxLOG.Text = "States" Then Return Grid_OBD_ET
        If ComboBoxLOG.Text = "Faults" Then Return Grid_OBD_FP
        Return Grid_OBD_PL
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim line As String = "Time"
        For Each row As DataGridViewRow In LogGrid().Rows
            If Not row.IsNewRow Then line = line & ";" & row.Cells(1).Value
        Next
        TextBoxLOG.AppendText(Now & " " & ComboBox_Entry.Text & " " & ComboBox1.Text & vbCrLf & line & vbCrLf)
        TimerLOG.Enabled = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TimerLOG.Enabled = False
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        IO.File.WriteAllText("c:\website\clip\Resources\log.txt", TextBoxLOG.Text)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBoxLOG.Clear()
    End Sub

    Private Sub TimerLOG_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLOG.Tick
        Dim line As String = TimeOfDay.ToString("HH:mm:ss")
        For Each row As DataGridViewRow In LogGrid().Rows
            If Not row.IsNewRow Then line = line & ";" & row.Cells(2).Value
        Next
        TextBoxLOG.AppendText(line & vbCrLf)
    End Sub

End Class
