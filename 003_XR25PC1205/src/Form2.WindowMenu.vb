Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Window > OBD Connection opens the K-line/OBD diagnostic window for the unit chosen in
    ''' ComboBox1; its Load builds that unit's tree and starts the reading.
    ''' </summary>
    Private Sub OBDConnectionToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBDConnectionToolStripMenuItem.Click, OBDConnectionToolStripMenuItem1.Click, OBDConnectionToolStripMenuItem2.Click
        Form4.Show()
    End Sub

    ''' <summary>Window > Dials opens the charts of the values that the sheets read (txt_key_NN).</summary>
    Private Sub DialsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DialsToolStripMenuItem.Click, ECUGaugesToolStripMenuItem.Click
        Form5.Show()
    End Sub

End Class
