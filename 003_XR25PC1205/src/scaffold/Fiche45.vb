' TEMPORARY scaffold so the build compiles while the real code is written; deleted when it exists.
Module Fiche_45
    Sub Init_Fiche_45()
    End Sub
    Sub Tree_Fiche_45()
    End Sub
    Sub Fill_Fiche_45_S()
    End Sub
    Sub Fill_Fiche_45_F()
    End Sub
    Sub OUTPUT_FICHE_45(e As DataGridViewCellEventArgs)
    End Sub
End Module
