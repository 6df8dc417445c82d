' TEMPORARY scaffold so the build compiles while the real code is written; deleted when it exists.
Partial Class Form4
    Private Sub InitializeComponent()
    End Sub
End Class
