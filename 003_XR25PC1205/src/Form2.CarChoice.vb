Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Choosing a model fills the chassis prefix and the identification number (Entry.Car_Select).
    ''' </summary>
    Private Sub ComboBox_Entry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Entry.SelectedIndexChanged
        Car_Select()
    End Sub

End Class
