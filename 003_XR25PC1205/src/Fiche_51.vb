''' <summary>
''' Opens a session with the unit at address "7A", reads its identification with read_trame_id_0151,
''' then starts Form2's four timers and shows the address and keywords; the tree and fill routines
''' here do nothing.
''' </summary>
Module Fiche_51
    Sub Init_Fiche_51()

        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000

        Form2.Timer1.Enabled = False 'timer delais 4A
        Form2.Timer2.Enabled = False

        word1 = init_a("7A")
        dialog(10400, "7A", word1)
        Threading.Thread.Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)
        read_trame_id_0151()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.ComboBox_Soft.Text = "Bosch 5.0"
        Form2.TextBox_Ad.Text = "7A"
        Form2.TextBox_Kw.Text = keywords
    End Sub

    Sub Tree_Fiche_51()
    End Sub

    Sub Fill_Fiche_51_F()

    End Sub


End Module
