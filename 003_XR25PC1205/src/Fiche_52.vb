''' <summary>
''' Drives the unit at address "38" through Form2. Init_Fiche_52 sends the address, reads the
''' keyword reply up to the "&gt; " prompt, reads an identification frame and starts the four
''' timers. Tree_Fiche_52 builds a fixed TREE_OBD layout, and Fill_Fiche_52_F later writes frame
''' text into those nodes by position. The tree must therefore be built first and start empty,
''' because both routines address top-level nodes by index 3, 4 and 5.
''' </summary>
Module Fiche_52
    Sub Init_Fiche_52()

        ' Interval is in milliseconds, so these are 2 s and 4 s, set before the timers are enabled
        ' at the end of the routine.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000

        ' The same address string goes to init_a and dialog and is shown in TextBox_Ad at the end;
        ' the 300 ms pause and wait_00 run before the reply is read.
        word1 = init_a("38")
        dialog(10400, "38", word1)
        Threading.Thread.Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)
        read_trame_id()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.ComboBox_Soft.Text = "Ultrasonic Alarm"
        Form2.TextBox_Ad.Text = "38"
        Form2.TextBox_Kw.Text = keywords
    End Sub

    Sub Tree_Fiche_52()

        ' The order of the top-level nodes fixes the indices used elsewhere: 0 to 2 are fixed
        ' labels, 3 is frame 3150, 4 is frame 3151 and 5 is the state group.
        Form2.TREE_OBD.Nodes.Add("Addres: 38")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 2A")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 07")
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Selection mode diagnostique:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Selection salve 1:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero fournisseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version electronique et logiciele:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration du systeme:")
        Form2.TREE_OBD.Nodes.Add("Trame 3151: ")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Selection du mode diagnostique:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Selection de salve no 2:")

        ' The state group holds five subgroups of eight leaves each; Fill_Fiche_52_F writes
        ' nothing into them, so their labels stay as built here.
        Form2.TREE_OBD.Nodes.Add("Etats:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des entrées:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Nivo de tension d'alimentation abnormal:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Presence +APC:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Contact marche arriere:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Contact feullure de la porte conducteur:")


        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarm:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarm:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarm:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarm:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarm:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarm:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarm:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarm:")


        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Config:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 3:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Config:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 4:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Config:")



    End Sub

    Sub Fill_Fiche_52_F()
        ' Both frames are read on every call, but each one's nodes change only if its text is
        ' longer than 10 characters; otherwise the previous text stays.
        TRAME_ID = read_trame_id_293150()
        TRAME_3151 = read_trame_293151()

        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            ' Fields are cut at 1-based positions 18, 21, 24, 27 and 30, three characters apart
            ' and two characters long; Mid(TRAME_ID, 18, 2) takes characters 18 and 19. Mid
            ' returns a short or empty string past the end, so a 20-character frame passes the
            ' length check yet leaves the later fields blank.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Selection mode diagnostique:  " & Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Selection salve 1:  " & Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Numero fournisseur:  " & Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Version electronique et logiciele:  " & Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "No Renault:  " & Mid(TRAME_ID, 30, 2)
            ' The last two fields take eight characters each, 33 to 40 and 42 to 49, skipping
            ' character 41.
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Indice No Renault:  " & Mid(TRAME_ID, 33, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Configuration du systeme:  " & Mid(TRAME_ID, 42, 8)


            ' These two Form2 fields are set only when the identification frame passed the length
            ' check.
            Form2.L1G = "0"
            Form2.L1D = "1"
        End If

        If Len(TRAME_3151) > 10 Then
            ' Only the 3151 heading shows the frame; its two children keep their built labels.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: " & TRAME_3151
        End If

    End Sub


End Module
