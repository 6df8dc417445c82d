''' <summary>
''' Drives one diagnostic session with the unit at address "29". Init_Fiche_30 runs the opening
''' exchange at 10400 baud and fills the connection text boxes. Tree_Fiche_30 lays out empty
''' labelled nodes in Form2.TREE_OBD and rows in the grids. Fill_Fiche_30_F reads three frames and
''' rewrites those labels with hex fields and per-bit values cut from fixed character positions. All
''' state lives on Form2 and in module-level variables such as TRAME_ID, TRAME_3151 and
''' trame_293152. Fill_Fiche_30_F reaches nodes only by index, so Tree_Fiche_30 must first have
''' built them on an empty TREE_OBD.
''' </summary>
Module Fiche_30
    Public Sub Init_Fiche_30()
        ' Timer4A and Timer5A get their intervals here (2 s and 4 s) but are only started after
        ' the exchange, together with Timer1 and Timer2.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 are stopped so their Tick handlers cannot run during the opening
        ' exchange below, since a disabled WinForms timer raises no Tick.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' The result of init_a for address "29" is handed to dialog with the rate 10400, the same
        ' rate later shown in TextBox_Bd as "10400,N,8,1".
        word1 = init_a("29")
        dialog(10400, "29", word1)

        ' These sleeps block the calling thread for 300 ms and 200 ms around wait_00, so the
        ' routine takes at least half a second and freezes the form if it runs on the UI thread.
        System.Threading.Thread.Sleep(300)
        wait_00()
        System.Threading.Thread.Sleep(200)

        ' read_line_obd2 gets "> " as its argument, and whatever it returns is stored in keywords
        ' and copied unchanged to TextBox_Kw below, with no check for an empty result.
        keywords = read_line_obd2("> ")

        ' All four timers restart only after keywords has been read, so their handlers first run
        ' once the exchange is over.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' The return value of read_trame_id_292180 is not kept here.
        read_trame_id_292180()

        ' These fields only display the session settings: the address, the keywords read above,
        ' the label "CLIM" and the serial format.
        Form2.TextBox_Ad.Text = "29"
        Form2.TextBox_Kw.Text = keywords
        Form2.ComboBox_Soft.Text = "CLIM"
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub

    Public Sub Tree_Fiche_30()

        ' The three roots added first take indices 0 to 2, which is why the frame nodes are later
        ' reached as Nodes(3), Nodes(4) and Nodes(5). If the tree already had roots, those indices
        ' would point at other nodes.
        Form2.TREE_OBD.Nodes.Add("Addres: 29")
        ' These keyword labels are fixed text, while the keywords actually read in Init_Fiche_30
        ' go to TextBox_Kw.
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")

        'IDENTIFICATION
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        ' The eight children of Nodes(3) are placeholders. Fill_Fiche_30_F replaces the text of
        ' children 0 to 6 with its own labels, and child 7 keeps the text set here.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Code ITG:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")

        ' Grid_OBD_ID gets one row per identification field, numbered 0 to 7, with "-" in both
        ' value columns; nothing in this module writes to these rows afterwards.
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"0", "Reference Renault", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"1", "Code ITG", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"2", "No Hardware", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"3", "No Logiciel", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"4", "No Version", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"5", "No Calibration", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"6", "Configuration", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"7", "Version", "-", "-"})


        'Trame 3151 INTEL
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        ' Nodes(4) gets two header children and eleven measurement labels. Fill_Fiche_30_F only
        ' rewrites the text of Nodes(4) itself, so these children keep their text.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("CODE REPONSE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("REPONSE TRAME 51H:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("CONSIGNE TEMPERATURE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE EVAPORATEUR FILTREE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR CORRIGE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR CORRIGE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE ECART DE REGULATION:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("POS DES VOLETS:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("CONSIGNE GMV:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("CONSIGNE CALCULE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("POS VOLET DE MIXAGE:")


        'Trame 3152 INTEL (PANNES)
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Under Nodes(5), children 0 and 1 are headers and children 2 to 7 are the six flag bytes,
        ' and Fill_Fiche_30_F reaches them by exactly these positions.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CODE REPONSE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")

        ' Each flag node gets eight children, one per bit, in the order Fill_Fiche_30_F passes bit
        ' numbers 1 to 8 to binval. The "---:" entries hold a bit's slot so the later children
        ' stay aligned.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")
        ' Grid_OBD_Op lists two operations by their hex code in the first column; this module only
        ' adds the rows.
        Form2.Grid_OBD_Op.Rows.Add(New Object() {"45", "Effacement EEPROM", "-"})
        Form2.Grid_OBD_Op.Rows.Add(New Object() {"3F", "Fin de program", "-"})

    End Sub

    Public Sub Fill_Fiche_30_F()

        '3150 FUNCTION EVOLUTED
        TRAME_ID = read_trame_id_293150()
        ' A response of 10 characters or fewer leaves the node labels as they were. Fields are cut
        ' with Mid, which is 1-based; each byte is two characters and the next starts three later
        ' (18, 21, 24 ...), so one separator character between bytes is skipped.
        If Len(TRAME_ID) > 10 Then
            'TREE 3150
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " + TRAME_ID
            ' Example: Mid(TRAME_ID, 18, 2) returns characters 18 and 19. If the string is shorter
            ' than 18 characters, Mid returns an empty string instead of failing, so a short
            ' accepted response shows labels with no value.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " + Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " + Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Identification SAV:  " + Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Your fabrication:  " + Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Mois fabrication:  " + Mid(TRAME_ID, 30, 2)
            ' The last two fields take 8 characters each, starting at positions 33 and 42, instead
            ' of a single two-character byte.
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Anneé fabrication:  " + Mid(TRAME_ID, 33, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Your sav:  " + Mid(TRAME_ID, 42, 8)
        End If

        '3151
        TRAME_3151 = read_trame_3151()
        If Len(TRAME_3151) > 10 Then
            ' Only the parent label is updated, with the raw frame appended; its children are not
            ' decoded here.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: " + TRAME_3151

        End If

        '3152
        trame_293152 = read_trame_3152()
        If Len(trame_293152) > 10 Then

            ' The six flag bytes start at positions 24, 27, 30, 33, 36 and 39, three characters
            ' apart, matching children 2 to 7 of Nodes(5).
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " + trame_293152
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "CODE:   " + Mid(trame_293152, 18, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "REPONSE TRAME 50H:   " + Mid(trame_293152, 21, 2)

            'FLGP1
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "FLGP1:   " + Mid(trame_293152, 24, 2)
            ' Each bit child shows binval applied to the same two-character byte with a bit number
            ' from 1 to 8, where bit n goes to child n-1. For example, child 3 of FLGP1 reads bit
            ' 4 of the byte at position 24.
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(0).Text = "PANNE SONDE DE SURFACE:" + binval(Mid(trame_293152, 24, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(1).Text = "SONDE EAU C.O.:" + binval(Mid(trame_293152, 24, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(2).Text = "SONDE EAU C.C.:" + binval(Mid(trame_293152, 24, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(3).Text = "PANNE MICRO TURBINE:" + binval(Mid(trame_293152, 24, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(4).Text = "SONDE EXTERIEURE C.O.:" + binval(Mid(trame_293152, 24, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(5).Text = "SONDE EXTERIEURE C.C.:" + binval(Mid(trame_293152, 24, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(6).Text = "SONDE INTERIEURE C.O.:" + binval(Mid(trame_293152, 24, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(7).Text = "SONDE INTERIEURE C.C.:" + binval(Mid(trame_293152, 24, 2), 8)

            'FLGP2
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "FLGP2:   " + Mid(trame_293152, 27, 2)
            ' In this byte bit 1 is never read: child 0 is reset to a bare "---:", and decoding
            ' starts at bit 2 for child 1.
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(0).Text = "---:"
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(1).Text = "PANNE MOTEUR DE GMV:" + binval(Mid(trame_293152, 27, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(2).Text = "PANNE MOTEUR DE DISTRIBUTION:" + binval(Mid(trame_293152, 27, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(3).Text = "PANNE MOTEUR DE RECYCLAGE:" + binval(Mid(trame_293152, 27, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(4).Text = "PANNE MOTEUR DE MIXAGE:" + binval(Mid(trame_293152, 27, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(5).Text = "PANNE EMBRAYAGE DE COMPRESSEUR:" + binval(Mid(trame_293152, 27, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(6).Text = "SONDE EVAPO C.O.:" + binval(Mid(trame_293152, 27, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(7).Text = "SONDE EVAPO C.C.:" + binval(Mid(trame_293152, 27, 2), 8)

            'FLGP3
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "FLGP3:   " + Mid(trame_293152, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(0).Text = "PANNE RELAIS GMV:" + binval(Mid(trame_293152, 30, 2), 1)
            ' In FLGP3 the "---:" slots still show bits 2 to 4, unlike FLGP2, where the spare slot
            ' gets no value.
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(1).Text = "---:" + binval(Mid(trame_293152, 30, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(2).Text = "---:" + binval(Mid(trame_293152, 30, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(3).Text = "---:" + binval(Mid(trame_293152, 30, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(4).Text = "PBE C.O.:" + binval(Mid(trame_293152, 30, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(5).Text = "PBE C.C.:" + binval(Mid(trame_293152, 30, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(6).Text = "LARC C.O.:" + binval(Mid(trame_293152, 30, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(7).Text = "LARC C.C.:" + binval(Mid(trame_293152, 30, 2), 8)

            'FLGM1
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "FLGM1:   " + Mid(trame_293152, 33, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(0).Text = "PANNE SONDE DE SURFACE:" + binval(Mid(trame_293152, 33, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(1).Text = "SONDE EAU C.O.:" + binval(Mid(trame_293152, 33, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(2).Text = "SONDE EAU C.C.:" + binval(Mid(trame_293152, 33, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(3).Text = "PANNE MICRO TURBINE:" + binval(Mid(trame_293152, 33, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(4).Text = "SONDE EXTERIEURE C.O.:" + binval(Mid(trame_293152, 33, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(5).Text = "SONDE EXTERIEURE C.C.:" + binval(Mid(trame_293152, 33, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(6).Text = "SONDE INTERIEURE C.O.:" + binval(Mid(trame_293152, 33, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(7).Text = "SONDE INTERIEURE C.C.:" + binval(Mid(trame_293152, 33, 2), 8)

            'FLGM2
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "FLGM2:   " + Mid(trame_293152, 36, 2)
            ' FLGM2 uses the FLGP2 layout: bit 1 is skipped and child 0 is cleared.
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(0).Text = "---:"
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(1).Text = "PANNE MOTEUR DE GMV:" + binval(Mid(trame_293152, 36, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(2).Text = "PANNE MOTEUR DE DISTRIBUTION:" + binval(Mid(trame_293152, 36, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(3).Text = "PANNE MOTEUR DE RECYCLAGE:" + binval(Mid(trame_293152, 36, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(4).Text = "PANNE MOTEUR DE MIXAGE:" + binval(Mid(trame_293152, 36, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(5).Text = "PANNE EMBRAYAGE DE COMPRESSEUR:" + binval(Mid(trame_293152, 36, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(6).Text = "SONDE EVAPO C.O.:" + binval(Mid(trame_293152, 36, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(7).Text = "SONDE EVAPO C.C.:" + binval(Mid(trame_293152, 36, 2), 8)

            'FLGM3
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "FLGM3:   " + Mid(trame_293152, 39, 2)
            ' FLGM3 mirrors FLGP3 and decodes all eight bits of the byte at position 39.
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(0).Text = "PANNE RELAIS GMV:" + binval(Mid(trame_293152, 39, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(1).Text = "---:" + binval(Mid(trame_293152, 39, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(2).Text = "---:" + binval(Mid(trame_293152, 39, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(3).Text = "---:" + binval(Mid(trame_293152, 39, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(4).Text = "PBE C.O.:" + binval(Mid(trame_293152, 39, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(5).Text = "PBE C.C.:" + binval(Mid(trame_293152, 39, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(6).Text = "LARC C.O.:" + binval(Mid(trame_293152, 39, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(7).Text = "LARC C.C.:" + binval(Mid(trame_293152, 39, 2), 8)

        End If


        'INIT_LOCAL_VAR
        etain1 = HexToBin(Mid(TRAME_3151, 24, 2))
        ' Like etain1, these values come from TRAME_3151 whether or not it passed the length check
        ' above. On a short frame Mid yields an empty string before HexToBin is applied.
        flgp1 = HexToBin(Mid(TRAME_3151, 27, 2))
        flgp2 = HexToBin(Mid(TRAME_3151, 30, 2))
        ' etain2 is a plain copy of etain1. So every L field below that reads Mid(etain2, 1, 2)
        ' shows the first two characters of HexToBin's result for the byte at position 24 of the
        ' 3151 frame.
        etain2 = etain1

        ' Every L value is either the constant "0" or "1", or the first two characters of
        ' etain2.
        Form2.L1G = "0" 'T1
        ' The T1, T2 and T3 tags group the numbered G and D fields into three sets. The constant
        ' values do not depend on any frame.
        Form2.L1D = "1" 'T1
        Form2.L2G = Mid(etain2, 1, 2) 'T1
        Form2.L2D = "0" 'T1
        Form2.L3G = Mid(etain2, 1, 2) 'T2
        Form2.L3D = "0" 'T2
        Form2.L4G = Mid(etain2, 1, 2) 'T2
        Form2.L4D = "0" 'T2
        Form2.L5G = Mid(etain2, 1, 2) 'T2
        Form2.L5D = "0" 'T2
        Form2.L6G = Mid(etain2, 1, 2) 'T2
        Form2.L6D = "0" 'T2
        Form2.L7G = "0" 'T2
        Form2.L7D = Mid(etain2, 1, 2) 'T2
        Form2.L8G = Mid(etain2, 1, 2) 'T2
        Form2.L8D = Mid(etain2, 1, 2) 'T2
        Form2.L9G = Mid(etain2, 1, 2) 'T2
        Form2.L9D = Mid(etain2, 1, 2) 'T2
        Form2.L10G = Mid(etain2, 1, 2) 'T2
        Form2.L10D = Mid(etain2, 1, 2) 'T2
        ' From L11 to L20 most fields are fixed at "0". Only L11D, L12D, L13D and both L17 fields
        ' still follow etain2.
        Form2.L11G = "0" 'T3
        Form2.L11D = Mid(etain2, 1, 2) 'T3
        Form2.L12G = "0" 'T3
        Form2.L12D = Mid(etain2, 1, 2) 'T3
        Form2.L13G = "0" 'T3
        Form2.L13D = Mid(etain2, 1, 2) 'T3
        Form2.L14G = "0" 'T3
        Form2.L14D = "0" 'T3
        Form2.L15G = "0" 'T3
        Form2.L15D = "0" 'T3
        Form2.L16G = "0" 'T3
        Form2.L16D = "0" 'T3
        Form2.L17G = Mid(etain2, 1, 2) 'T3
        Form2.L17D = Mid(etain2, 1, 2) 'T3
        Form2.L18G = "0" 'T3
        Form2.L18D = "0" 'T3
        Form2.L19G = "0" 'T3
        Form2.L19D = "0" 'T3
        Form2.L20G = "0" 'T3
        Form2.L20D = "0" 'T3

    End Sub
End Module
