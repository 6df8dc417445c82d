' TEMPORARY scaffold so the build compiles while the real code is written; deleted when it exists.
Partial Class Form2
    Sub mainroutine()
    End Sub
    Sub graphics()
    End Sub
End Class
