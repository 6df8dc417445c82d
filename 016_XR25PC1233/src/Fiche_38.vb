''' <summary>
''' Runs one diagnostic session with the unit at address B0 at the 10400 rate. Init_Fiche_38 stops
''' Form2's four timers, runs the init exchange, reads the keyword line and the 3150 identification,
''' then restarts the timers and fills the header boxes. Tree_Fiche_38 builds the TREE_OBD nodes and
''' Grid_OBD_ID rows, and Fill_Fiche_38_F later addresses them by index, so the tree must be built
''' first. Fill_Fiche_38_F reads the reply frames into shared globals, writes slices of their text
''' into the tree and grid, and sets Form2's L flags from binval results. key_fiche_38 sends a
''' two-frame command when Form2.key_c holds one of two codes.
''' </summary>
Module Fiche_38
    Public Sub Init_Fiche_38()
        '**********************'
        ' * INITIALISATIONS  * '
        '**********************'
        Form2.Timer4A.Interval = 2000
        ' Intervals are in milliseconds, so Timer4A gets 2000 ms and Timer5A 4000 ms. All four
        ' timers are then switched off and stay off until the identification has been read.
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        Form2.Timer4A.Enabled = False
        Form2.Timer5A.Enabled = False
        ' word1 comes from init_a for address B0 and goes straight to dialog with the 10400 rate.
        ' TextBox_Ad later shows the same address.
        word1 = init_a("B0")
        dialog(10400, "B0", word1)
        Threading.Thread.Sleep(300)   'this time is time for response ECU
        ' wait_00 runs after the 300 ms pause. The fixed 5000 ms sleep that follows comes before
        ' the keyword line is read, so this routine blocks its thread for more than five seconds
        ' in all.
        wait_00()
        Threading.Thread.Sleep(5000)
        ' Whatever read_line_obd2 returns for the "> " argument is kept in keywords and copied
        ' into TextBox_Kw at the end, with no check on its length.
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)
        ' idcom takes the 3150 identification reply here, before the timers restart.
        ' Fill_Fiche_38_F reads the identification again through its own call.
        idcom = read_trame_id_2F_3150()
        ' The timers are re-enabled only after every read above has returned, so their ticks start
        ' after the handshake sequence has finished.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' The header boxes are set last. They hold fixed text, apart from TextBox_Kw, which shows
        ' the keyword reply.
        Form2.TextBox7.Text = "1CLE"
        Form2.ComboBox_Soft.Text = "CLE ISO-8"
        Form2.TextBox_Ad.Text = "B0"
        Form2.TextBox_Kw.Text = keywords
    End Sub
    ''' <summary>
    ''' The order of each Add fixes the indexes that Fill_Fiche_38_F writes to. Top-level nodes 0 to
    ''' 9 are the address, two keyword lines, then the 3150, 3151, 3152, 3153, 3154, 3156 and 3172
    ''' groups. Calling this twice appends a second set of nodes and rows after the first, while
    ''' Fill keeps addressing the first set.
    ''' </summary>
    Public Sub Tree_Fiche_38()
        '*****************************
        '* OBD SCREEN INITIALSATIONS *
        '*****************************
        Form2.TREE_OBD.Nodes.Add("Addres: B0")
        ' These keyword node texts are fixed here and are not replaced by the keywords read in
        ' Init_Fiche_38 or by Fill_Fiche_38_F.
        Form2.TREE_OBD.Nodes.Add("Keyword1: C7")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version du logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version electronique:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Autres:")
        ' Grid rows 0 to 6 line up with child nodes 0 to 6 of the 3150 group. Fill_Fiche_38_F
        ' overwrites column 2, which starts at "-"; column 3 keeps its "-".
        Form2.Grid_OBD_ID.Rows.Add("0", "No Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Indice", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Version du logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Version electronique", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Autres", "-", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Your:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Mois:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Annee:")
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Config 1 and Config 2 each get eight placeholder children. Fill_Fiche_38_F rewrites them
        ' with fixed "-:" text and puts the raw two-character field only on the parent.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Config 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Config 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur de reset:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Compteur de reconaissance transpondeur avec retard:")
        Form2.TREE_OBD.Nodes.Add("Trame 3153:")
        ' Etat 1, 2 and 3 each get eight children in the order Fill_Fiche_38_F pairs with binval
        ' positions 1 to 8 of the matching field, so child index k shows position k+1.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat 1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Cle non vierge:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Cle avec telecommande:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Cle master:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Numero de cle:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Authentification:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Erreur BCC dans la response:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Code cle:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Cle:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat 2:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Code depannage:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Relecture ligne codee:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Ack:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Mode protege force:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Mode test EV force:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Signal code verlog:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Etat LED:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat 3:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Erreur EEPROM:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Ktr modifiable:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Boitier decodeur appris:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Apprentisage:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Mode apprentisage:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Antiscan mode manuel:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Antivol:")
  
        Form2.TREE_OBD.Nodes.Add("Trame 3154:")
        ' The eight Configuration children follow the same pairing with binval positions 1 to 8 of
        ' the 3154 field. Nombre de cles, added after them, is child 1 of node 7.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Etat boitier decodeur:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Programmation et authentification de cle:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Verrouillage:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Type du moteur:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Avec saisie du code secret APV:")

        Form2.TREE_OBD.Nodes(7).Nodes.Add("Nombre de cles:")

        ' Top-level node 8 groups the 3156 labels and node 9 groups the 3172 labels.
        Form2.TREE_OBD.Nodes.Add("Trame 3156:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Tempo mera en mode:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Tempo mera en mode:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Interrogation de cle:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Nombre de cles defaut:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Dailogue bague cle:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Time out:")

        Form2.TREE_OBD.Nodes.Add("Trame 3172:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Octet de la cle secrete:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Nombre cles apprises:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Serial number de la cle 1:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Serial number de la cle 2:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Serial number de la cle 3:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Serial number de la cle 4:")

    End Sub
    ''' <summary>
    ''' Reads all seven frames into the shared TRAME_ globals first. It then fills each group only
    ''' when that frame's text is longer than 10 characters. Len of Nothing is 0, so an absent reply
    ''' also leaves its group at the placeholder text. Tree_Fiche_38 must have run, because indexing
    ''' a node that does not exist throws.
    ''' </summary>
    Public Sub Fill_Fiche_38_F()
        ' The baud box shows the same 10400 rate used in Init_Fiche_38, with no parity, 8 data
        ' bits and 1 stop bit.
        Form2.TextBox_Bd.Text = "10400,N,8,1"
        TRAME_ID = read_trame_id_ae3150()
        TRAME_3151 = read_trame_ae3151()
        TRAME_3152 = read_trame_ae3152()
        TRAME_3153 = read_trame_ae3153()
        TRAME_3154 = read_trame_ae3154()
        TRAME_3156 = read_trame_ae3156()
        TRAME_3172 = read_trame_ae3172()
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            ' Mid is 1-based, so Mid(TRAME_ID, 36, 19) is characters 36 to 54 of the reply text.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "No Renault:  " & Mid(TRAME_ID, 36, 19)
            ' Slices overlap. Characters 36 to 54 shown as No Renault contain the 48 to 55 slice
            ' shown here, and the 57 to 75 hardware slice overlaps the 60 to 73 and 72 to 76
            ' slices below.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "No fournisseur:  " & Mid(TRAME_ID, 48, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "No hardware:  " & Mid(TRAME_ID, 57, 19)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "No logiciel:  " & Mid(TRAME_ID, 72, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Version:  " & Mid(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Calibration:  " & Mid(TRAME_ID, 84, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Autres:  " & Mid(TRAME_ID, 60, 14)
            ' The grid repeats the same slices in column 2. Row 6 takes 11 characters (60 to 70),
            ' where the tree node takes 14 (60 to 73).
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 36, 19)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 48, 8)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 57, 19)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 72, 5)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 78, 5)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 84, 5)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 60, 11)
        End If
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:  " & TRAME_3151
            ' Fields start at characters 24, 27 and 30, three apart, so each two-character field
            ' is followed by one separator character. A 20-character reply passes the length
            ' check, but Mid then returns an empty string for these starts.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Your:  " & Mid(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Mois:  " & Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Annee:  " & Mid(TRAME_3151, 30, 2)
        End If
        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " & TRAME_3152
            ' Only the raw fields at characters 24-25 and 27-28 are shown. Their eight children
            ' get fixed text rather than per-position values.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Config 1:  " & Mid(TRAME_3152, 24, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "-:  "

            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "-:  "

            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "-:  "

            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Config 2:  " & Mid(TRAME_3152, 27, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(0).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(1).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(2).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(3).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(4).Text = "-:"
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(5).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(6).Text = "-:  "
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(7).Text = "Nombre de cles:  "

            ' The two counters are the next fields, characters 30-31 and 33-34.
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "Compteur de reset:  " & Mid(TRAME_3152, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "Compteur de reconaissance transpondeur avec retard:  " & Mid(TRAME_3152, 33, 2)
        End If
        If Len(TRAME_3153) > 10 Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 3153:  " & TRAME_3153
            ' Each Etat field is shown raw on its parent. The same two characters then go to
            ' binval with positions 1 to 8, one call per child, so child index k receives position
            ' k+1.
            Form2.TREE_OBD.Nodes(6).Nodes(0).Text = "Etat1:  " & Mid(TRAME_3153, 24, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(0).Text = "Cle non vierge:  " & binval(Mid(TRAME_3153, 24, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(1).Text = "Cle avec telecommande:  " & binval(Mid(TRAME_3153, 24, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(2).Text = "Cle master:  " & binval(Mid(TRAME_3153, 24, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(3).Text = "Numero de cle:  " & binval(Mid(TRAME_3153, 24, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(4).Text = "Authentification:  " & binval(Mid(TRAME_3153, 24, 2), 5)

            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(5).Text = "Erreur BCC dans la response:  " & binval(Mid(TRAME_3153, 24, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(6).Text = "Code cle:  " & binval(Mid(TRAME_3153, 24, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(7).Text = "Cle:  " & binval(Mid(TRAME_3153, 24, 2), 8)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Text = "Etat2:  " & Mid(TRAME_3153, 27, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(0).Text = "Code depannage:  " & binval(Mid(TRAME_3153, 27, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(1).Text = "Relecture ligne codee:  " & binval(Mid(TRAME_3153, 27, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(2).Text = "Ack:  " & binval(Mid(TRAME_3153, 27, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(3).Text = "Mode protege force:  " & binval(Mid(TRAME_3153, 27, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(4).Text = "Mode test EV force:  " & binval(Mid(TRAME_3153, 27, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(5).Text = "Signal code verlog:  " & binval(Mid(TRAME_3153, 27, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(6).Text = "Etat LED:  " & binval(Mid(TRAME_3153, 27, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(7).Text = "+APC:  " & binval(Mid(TRAME_3153, 27, 2), 8)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Text = "Etat3:  " & Mid(TRAME_3153, 30, 2)

            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3153, 30, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(1).Text = "Erreur EEPROM:  " & binval(Mid(TRAME_3153, 30, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(2).Text = "Ktr modifiable:  " & binval(Mid(TRAME_3153, 30, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(3).Text = "Boitier decodeur appris:  " & binval(Mid(TRAME_3153, 30, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(4).Text = "Apprentisage:  " & binval(Mid(TRAME_3153, 30, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(5).Text = "Mode apprentisage:  " & binval(Mid(TRAME_3153, 30, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(6).Text = "Antiscan mode manuel:  " & binval(Mid(TRAME_3153, 30, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(7).Text = "Antivol:  " & binval(Mid(TRAME_3153, 30, 2), 8)
          
        End If
        If Len(TRAME_3154) > 10 Then
            Form2.TREE_OBD.Nodes(7).Text = "Trame 3154:  " & TRAME_3154
            ' Configuration uses the same raw-then-binval pattern as the Etat fields. Nombre de
            ' cles is the raw field at characters 27-28.
            Form2.TREE_OBD.Nodes(7).Nodes(0).Text = "Configuration:  " & Mid(TRAME_3154, 24, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3154, 24, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3154, 24, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3154, 24, 2), 3)

            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(3).Text = "Etat boitier decodeur:  " & binval(Mid(TRAME_3154, 24, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(4).Text = "Programmation et authentification de cle:  " & binval(Mid(TRAME_3154, 24, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(5).Text = "Verrouillage:  " & binval(Mid(TRAME_3154, 24, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(6).Text = "Type du moteur:  " & binval(Mid(TRAME_3154, 24, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(7).Text = "Avec saisie du code secret APV:  " & binval(Mid(TRAME_3154, 24, 2), 8)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Text = "Nombre de cles:  " & Mid(TRAME_3154, 27, 2)
        End If

        ' The L flags are set after the length checks, whether or not any frame passed them, so
        ' they read whatever text the TRAME_ globals hold. Flags not tied to a frame are fixed at
        ' "0" or "1".
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' L2G changes only when binval returns "0" for position 7 of the 3154 field; any other
        ' result leaves the value L2G already had.
        If binval(Mid(TRAME_3154, 24, 2), 7) = "0" Then Form2.L2G = "1"           'Start on cmd CLE ISO-8 SElect when boitier décodeur = use code secret APV
        ' L2D and L9D are assigned from identical binval calls on the 3154 field at position 7.
        Form2.L2D = binval(Mid(TRAME_3154, 24, 2), 7)          'Select 1781 keys relearn
        Form2.L3G = "0"
        Form2.L3D = binval(Mid(TRAME_3154, 24, 2), 8)            'Select Antiscan mode manuel
        Form2.L4G = "0"            'ID Key + transpondeur
        Form2.L4D = "0"
        ' L5G, L7D, L8G, L8D and L11D all read the Etat 2 field at characters 27-28, at positions
        ' 8, 7, 5, 4 and 2.
        Form2.L5G = binval(Mid(TRAME_3153, 27, 2), 8)            'en cours d'apprentisage pour la 2eme cle
        ' This call passes three characters starting at 24 of the 3152 frame, where every other
        ' call passes two.
        Form2.L5D = binval(Mid(TRAME_3152, 24, 3), 1)              'Lecture memoire 4 fois mauvais
        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = binval(Mid(TRAME_3153, 27, 2), 7)             'ETAT LED (oeilleton rouge)
        Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)             'ANTISCAN code inconnu
        Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)             'Select mode apprentissage
        Form2.L9G = "0"
        Form2.L9D = binval(Mid(TRAME_3154, 24, 2), 7)             'Select Antiscan mode manuel
        Form2.L10G = "0"
        ' L10D, L12D, L13D and L17D come from the Etat 1 field at characters 24-25, at positions
        ' 2, 8, 5 and 6.
        Form2.L10D = binval(Mid(TRAME_3153, 24, 2), 2)            'Im sending a wrong key and ask RTR
        Form2.L11G = "0"
        Form2.L11D = binval(Mid(TRAME_3153, 27, 2), 2)            'Boitier décodeur appris?
        Form2.L12G = "0"
        Form2.L12D = binval(Mid(TRAME_3153, 24, 2), 8)            'Select apprentissage en mode vierge 'impossible en mode non vierge'
        Form2.L13G = "0"
        Form2.L13D = binval(Mid(TRAME_3153, 24, 2), 5)
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = binval(Mid(TRAME_3153, 24, 2), 6)            ' Vehicle equipe d'apv
        ' L18G, L19G and L20D come from the Etat 3 field at characters 30-31, at positions 5, 6
        ' and 2.
        Form2.L18G = binval(Mid(TRAME_3153, 30, 2), 5)             ' Authentification
        Form2.L18D = "0"
        Form2.L19G = binval(Mid(TRAME_3153, 30, 2), 6)             ' Erreur clef
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = binval(Mid(TRAME_3153, 30, 2), 2)             ' Ktr modifiable
    End Sub
    ''' <summary>
    ''' Acts on Form2.key_c only for the two codes tested below; any other value is left as it is.
    ''' Each branch beeps and resets key_c to a space before writing, so a later call does not
    ''' resend for the same value. It then writes a fixed frame, waits 50 ms and writes a second
    ''' frame with the result of cs on that same text appended.
    ''' </summary>
    Public Sub key_fiche_38()
        If Form2.key_c = "G72*" Then
            Beep()
            Form2.key_c = " "
            write_trame("023133")
            System.Threading.Thread.Sleep(50)
            ' cs is computed over exactly the text it is appended to. This second frame differs
            ' from the one in the other branch only in its sixth character.
            write_trame("066101010101" & cs("066101010101"))
           
        End If
        ' key_c is reset inside the first branch, so a single call never runs both branches.
        If Form2.key_c = "G73*" Then
            Beep()
            Form2.key_c = " "
            write_trame("023133")
            System.Threading.Thread.Sleep(50)
            write_trame("066102010101" & cs("066102010101"))
           
        End If
    End Sub
End Module
