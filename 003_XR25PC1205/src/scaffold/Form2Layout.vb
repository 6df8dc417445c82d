' TEMPORARY scaffold so the build compiles while the real code is written; deleted when it exists.
Partial Class Form2
    Private Sub InitializeComponent()
    End Sub
End Class
