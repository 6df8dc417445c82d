''' <summary>
''' Runs the diagnostic session with the climate unit at address 29. Init_Fiche_17 opens the
''' exchange at 9600 baud, matches the keyword pair in the reply against three known values, names
''' the software variant in ComboBox_Soft and, for DF 83, calls Tree_Fiche_17_X56. Tree_Fiche_17_X56
''' lays out tree nodes and grid rows at fixed positions. Fill_Fiche_17_F_X56 reads three frames and
''' writes decoded values into exactly those positions, so the layout and the fill must change
''' together. The fill also derives Form2's L fields from the fault and status bits, and
''' OUTPUT_FICHE_17 turns clicks on the operations grid into frames written to the unit.
''' </summary>
Module Fiche_17_X56
    ''' <summary>
    ''' Opens the exchange and picks the variant. The Laguna entries retry until an identification
    ''' reply arrives, and the Safrane entries try once. In both cases the keyword text left in
    ''' keywords decides ComboBox_Soft and whether the X56 layout is built. Entries matching neither
    ''' name skip the exchange but still run the keyword checks and field updates below on the
    ''' current value of keywords.
    ''' </summary>
    Sub Init_Fiche_17()
        Dim i As Integer = 0
        ' Only the intervals of Timer4A and Timer5A are set here; they are started at the end
        ' along with Timer1 and Timer2.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay off until the exchange and the keyword checks have finished, and
        ' are restarted further down with new intervals.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' idcom is cleared so the Laguna loop starts from zero length and is only satisfied by a
        ' reply read in this call.
        idcom = ""
        If Form2.ComboBox_Entry.Text = "Laguna 1" Or Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then
            ' Retries until the identification read returns at least 30 characters, for at most
            ' 20 attempts.
            Do While Len(idcom) < 30
                ' word1 from init_a("29") is passed with the same address to dialog at 9600 baud;
                ' the address and rate match what TextBox_Ad and TextBox_Bd show at the end.
                word1 = init_a("29")
                dialog(9600, "29", word1)
                ' The pause shortens by 10 ms per attempt: 1000, 990, ..., 810 ms.
                Threading.Thread.Sleep(1000 - (10 * i))
                wait_00()
                Threading.Thread.Sleep(50)
                ' Reads one reply line up to the "> " marker; the keyword pair is looked for in it
                ' at two positions.
                keywords = read_line_obd2("> ")
                Threading.Thread.Sleep(50)
                ' Byte values in these lines are written as two hex digits followed by a space, so
                ' offsets 12 and 15 accept the 5-character pair DF 83 starting at either of two
                ' neighbouring byte slots.
                If Mid(keywords, 12, 5) = "DF 83" Or Mid(keywords, 15, 5) = "DF 83" Then
                    ' Only a DF 83 reply leads to the identification read; any other reply leaves
                    ' idcom unchanged, and the loop tries again while it is shorter than 30
                    ' characters.
                    idcom = read_trame_id_293251()
                End If
                i = i + 1
                ' On exit, keywords holds the last reply read, and the checks after both branches
                ' use that value, so a DF 83 seen only on an earlier attempt no longer counts
                ' there.
                If i = 20 Then Exit Do
            Loop
        End If
        ' Safrane entries make a single attempt with a fixed 1000 ms pause and no retry.
        If Form2.ComboBox_Entry.Text = "Safrane" Or Form2.ComboBox_Entry.Text = "Safrane ph2" Then
            word1 = init_a("29")
            dialog(9600, "29", word1)
            Threading.Thread.Sleep(1000)
            wait_00()
            Threading.Thread.Sleep(50)
            keywords = read_line_obd2("> ")
            Threading.Thread.Sleep(50)
            ' The 23 07 and 41 31 pairs both lead to the same read_trame_31 read; only the name
            ' set in ComboBox_Soft below tells them apart.
            If Mid(keywords, 12, 5) = "23 07" Or Mid(keywords, 15, 5) = "23 07" Then
                idcom = read_trame_31()
            End If
            If Mid(keywords, 12, 5) = "41 31" Or Mid(keywords, 15, 5) = "41 31" Then
                idcom = read_trame_31()
            End If
            ' Tree_Fiche_17_X54 is called for every Safrane attempt, whether or not a known
            ' keyword pair came back.
            Tree_Fiche_17_X54()
        End If
        ' All four timers restart before the variant is named. Timer1 and Timer2 get their new
        ' intervals of 2000 and 1000 ms only after being enabled.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.Timer1.Interval = 2000
        Form2.Timer2.Interval = 1000
        Form2.TextBox7.Text = "2.CL1"
        ' The raw keyword line is appended to the dialog log for every entry, matched or not.
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + ControlChars.NewLine + keywords
        ' The three pairs map to three software names: 41 31 to CLIM X54, 23 07 to CLIM X54 PH2
        ' and DF 83 to CLIM X56. Fill_Fiche_17_F_X56 decodes the 3250 frame only when the name is
        ' CLIM X56.
        If Mid(keywords, 12, 5) = "41 31" Or Mid(keywords, 15, 5) = "41 31" Then
            Form2.ComboBox_Soft.Text = "CLIM X54"
        End If
        If Mid(keywords, 12, 5) = "23 07" Or Mid(keywords, 15, 5) = "23 07" Then
            Form2.ComboBox_Soft.Text = "CLIM X54 PH2"
        End If
        If Mid(keywords, 12, 5) = "DF 83" Or Mid(keywords, 15, 5) = "DF 83" Then
            Form2.ComboBox_Soft.Text = "CLIM X56"
            ' This second identification read is made only to log its result; it does not change
            ' idcom.
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + ControlChars.NewLine + read_trame_id_293251()
            ' The X56 tree and grids are built only for DF 83, and the fill method's fixed indexes
            ' depend on this layout.
            Tree_Fiche_17_X56()
        End If
        ' These boxes repeat the address and the 9600 baud, no parity, 8 data bits, 1 stop bit
        ' setting used by the dialog calls above.
        Form2.TextBox_Ad.Text = "29"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "9600,N,8,1"
    End Sub
    ''' <summary>
    ''' Adds the X56 layout: six root nodes, of which roots 3, 4 and 5 hold the 3251, 3250 and 3152
    ''' frames, plus rows in five grids. Fill_Fiche_17_F_X56 addresses every node and row by
    ''' position. Its indexes are only right if TREE_OBD has no root nodes and these grids have no
    ''' rows before this call. Inserting anything here shifts them.
    ''' </summary>
    Sub Tree_Fiche_17_X56()
        Form2.TREE_OBD.Nodes.Add("Addres: 29")
        Form2.TREE_OBD.Nodes.Add("Keyword1: DF")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 83")
        Form2.TREE_OBD.Nodes.Add("Trame 3251:")
        ' Children of root 3 follow the order in which the fill method reads the 3251 fields:
        ' offsets 18, 21, 24, 27 and 30 go to children 0 to 4.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("CODE:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        ' These two sub-nodes are never written by the fill method; only the text of their
        ' DIRECTION/VERSION parent is updated.
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("DIRECTION:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("VERSION:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("SOFT:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("HARD:")

        ' Grid_OBD_ID rows 0 to 4 mirror the five children of root 3; the fill method overwrites
        ' the "-" in column 2.
        Form2.Grid_OBD_ID.Rows.Add("0", "CODE", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "REPONSE TRAME 51H", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "DIRECTION/VERSION", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "SOFT", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "HARD", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 3250:")
        ' Children 0 to 12 of root 4 are the header bytes and scalar fields. The first MODE node
        ' below becomes child 13 and the second child 14, followed by VITESSE GMV as 15 and
        ' TEMPERATURE EAU as 16.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("CODE REPONSE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("REPONSE TRAME 50H:")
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

        ' Grid_OBD_PL uses its own row order, not the tree's. Rows 0 to 2 are interior, exterior
        ' and evaporator temperature, tagged #01 to #03, the same key_c codes the fill method
        ' checks to copy those values into MaskedTextBox1.
        Form2.Grid_OBD_PL.Rows.Add("#01", "TEMPERATURE INTERIEUR", "-", "°C")
        Form2.Grid_OBD_PL.Rows.Add("#02", "TEMPERATURE EXTERIEUR", "-", "°C")
        Form2.Grid_OBD_PL.Rows.Add("#03", "TEMPERATURE EVAPORATEUR FILTREE", "-", "°C")
        Form2.Grid_OBD_PL.Rows.Add("#05", "CONSIGNE GMV", "-", "")
        Form2.Grid_OBD_PL.Rows.Add("", "POS VOLET DE MIXAGE", "-", "pos")
        Form2.Grid_OBD_PL.Rows.Add("", "TEMPERATURE EXTERIEUR CORRIGE", "-", "°C")
        Form2.Grid_OBD_PL.Rows.Add("", "TEMPERATURE INTERIEUR CORRIGE", "-", "°C")
        Form2.Grid_OBD_PL.Rows.Add("", "CONSIGNE TEMPERATURE", "-", "°C")
        Form2.Grid_OBD_PL.Rows.Add("", "TEMPERATURE ECART DE REGULATION", "-", "°C")
        Form2.Grid_OBD_PL.Rows.Add("", "POS DES VOLETS", "-", "pos")
        Form2.Grid_OBD_PL.Rows.Add("", "CONSIGNE CALCULE", "-", "")

        ' Eight sub-nodes, one per position 1 to 8 that binval reads from the first status byte.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("MODE:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")

        ' Grid_OBD_ET rows 0 to 7 take positions 1 to 8 of the first status byte.
        Form2.Grid_OBD_ET.Rows.Add("", "MODE AC", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "MODE STOP", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "SELECTION AUTO", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "PIEDS DEGI", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "PIEDS", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "VENTILATION", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "BILEVEL", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "DEGIVRAGE", "Inactive", "")

        ' The first two positions of the second status byte are shown only as "---:" in the tree
        ' and get no grid rows.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("MODE:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")

        ' Rows 8 to 13 start at position 3 of the second status byte, so position n lands in row n
        ' + 5; for example, position 3 goes to row 8.
        Form2.Grid_OBD_ET.Rows.Add("", "BLOCAGE A FROID", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "MOTOR DIESEL/ESSENC", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "RECYCLAGE", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "ETAT INJECTION", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "AC CYCLE", "Inactive", "")
        Form2.Grid_OBD_ET.Rows.Add("", "COMPRESSEUR", "Inactive", "")

        ' The fill method relabels these two children when it writes the fan speed and water
        ' temperature from the 3250 frame.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("VITESSE GMV:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE EAU:")

        ' Root 5 gets 15 children: 0 and 1 are header bytes, 2 to 7 are six flag bytes with eight
        ' sub-nodes each, and 8 to 14 are measurements.
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CODE REPONSE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP1:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        ' Grid_OBD_FP gets 48 rows, eight per flag byte, in the same order as tree children 2 to
        ' 7, so flag byte k (0 to 5) owns rows 8k to 8k + 7.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Surface Temperature Sonde", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Coolant Sensor Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Coolant Sensor Short Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Micro Fan", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Exterior Temperature Sonde Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Exterior Temperature Sonde Short Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Interior Temperature Sonde Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Interior Temperature Sonde Shortn Circuit", "-", "&B")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "-", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Fan Motor", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Distribution Valve", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Recyclage Valve", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Mixage Valve", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Compressor Coupling", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Evaporation Sonde Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Evaporation Sonde Short Circuit", "-", "&B")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "Relais Fan Motor", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "PBE Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "PBE Short Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "LARC Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "LARC Short Circuit", "-", "&B")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        ' The FLGPM rows repeat the FLGPP labels; the fill method feeds them from the fourth to
        ' sixth flag bytes, at offsets 33, 36 and 39.
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Surface Temperature Sonde", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Coolant Sensor Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Coolant Sensor Short Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Micro Fan", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Exterior Temperature Sonde Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Exterior Temperature Sonde Short Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Interior Temperature Sonde Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Interior Temperature Sonde Shortn Circuit", "-", "&B")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "-", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Fan Motor", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Distribution Valve", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Recyclage Valve", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Mixage Valve", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Compressor Coupling", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Evaporation Sonde Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Evaporation Sonde Short Circuit", "-", "&B")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "Relais Fan Motor", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "PBE Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "PBE Short Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "LARC Open Circuit", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "LARC Short Circuit", "-", "&B")

        ' Measurement children 8 to 14; the fill method writes all seven, including COMPENSATEUR
        ' DE SURFACE at 14.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VITESSE GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")

        ' The first column holds the command byte that OUTPUT_FICHE_17 sends when column 4 of the
        ' same row is clicked: row 0 sends 45 and row 1 sends 3F.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")

    End Sub


    ''' <summary>
    ''' Refreshes the display from three frames read in order: identification (3251), measurements
    ''' and status (3250), and faults (3152). Each frame is decoded only if its length passes a
    ''' threshold that covers the last characters sliced from it. A short or empty read leaves the
    ''' earlier values on screen.
    ''' </summary>
    Sub Fill_Fiche_17_F_X56()
        Dim index_d, index_p, index_q, index_r, index_s, index_t, index_u, index_n, index_i, index_e, index_o, index_x, index_v As String
        Dim index_x1, index_v1 As String
        Dim i As Integer

        ' Fields in TRAME_ID sit three characters apart, two hex digits each, from offset 18 to
        ' offset 30.
        TRAME_ID = read_trame_id_293251()

        If Len(TRAME_ID) > 36 Then
            ' The raw frame goes into the root label only for CLIM X56, but the five fields below
            ' are written for any variant.
            If Form2.ComboBox_Soft.Text = "CLIM X56" Then
                Form2.TREE_OBD.Nodes(3).Text = "Trame 3251: (identification) " + TRAME_ID
            End If
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "CODE:   " + Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "REPONSE TRAME 51H:   " + Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "DIRECTION/VERSION:   " + Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "SOFT:   " + Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "HARD:   " + Mid(TRAME_ID, 30, 2)

            ' key_c #94 selects the SOFT field, offset 27, for MaskedTextBox1.
            If Form2.key_c = "#94" Then
                Form2.MaskedTextBox1.Text = Mid(TRAME_ID, 27, 2)
            End If

            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 18, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 21, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 24, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 27, 2)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 30, 2)

        End If

        index_d = ""
        index_p = ""
        index_q = ""
        index_r = ""
        index_s = ""
        index_t = ""
        index_u = ""
        index_n = ""
        index_i = ""
        index_e = ""
        index_o = ""
        index_x = ""
        index_v = ""

        trame_293250 = read_trame_293250()
        ' More than 75 characters means at least 76, which covers the last slice at offsets 75 to
        ' 76.
        If Len(trame_293250) > 75 And Form2.ComboBox_Soft.Text = "CLIM X56" Then
            ' Each field is a hex byte string turned into a number through CDec("&h" + ...), then
            ' scaled and offset. For example, 64 gives 100 * 0.1 + 10 = 20, formatted with #00 as
            ' 20.
            index_d = Format(CDbl(CDec("&h" + Mid(trame_293250, 24, 2))) * 0.1 + 10, "#00")
            ' 50 hex is 80, and 80 * 0.1254 - 6 = 4.032, shown as 04; 00 gives -6, shown as -06.
            index_p = Format(CDbl(CDec("&h" + Mid(trame_293250, 27, 2))) * 0.1254 - 6, "#00")
            ' The exterior values step by 0.3912 from -50, so 80 hex (128) gives 0.0736, shown as
            ' 00.
            index_q = Format(CDbl(CDec("&h" + Mid(trame_293250, 30, 2))) * 0.3912 - 50, "#00")
            index_r = Format(CDbl(CDec("&h" + Mid(trame_293250, 33, 2))) * 0.3912 - 50, "#00")
            index_s = Format(CDbl(CDec("&h" + Mid(trame_293250, 36, 2))) * 0.113 + 10, "#00")
            ' Two adjacent bytes are joined before conversion, the first slice as the high byte:
            ' 12 and 34 give &h1234 = 4660, and times 0.001 that is 4.66, shown as 04.66.
            index_t = Format(CDbl(CDec("&h" + Mid(trame_293250, 39, 2) + Mid(trame_293250, 42, 2))) * 0.001, "#00.00")
            index_u = Format(CDbl(CDec("&h" + Mid(trame_293250, 45, 2) + Mid(trame_293250, 48, 2))) * 0.0001, "#00.00")
            ' With #000 the result has at least three digits: 90 hex (144) * 0.00694 = 0.99936,
            ' shown as 001.
            index_n = Format(CDbl(CDec("&h" + Mid(trame_293250, 51, 2))) * 0.00694, "#000")
            index_i = Format(CDbl(CDec("&h" + Mid(trame_293250, 54, 2))) * 0.0039215, "#000")
            index_e = Format(CDbl(CDec("&h" + Mid(trame_293250, 57, 2) + Mid(trame_293250, 60, 2))) * 0.005, "#00")
            index_o = Format(CDbl(CDec("&h" + Mid(trame_293250, 63, 2))) * 0.006944, "#00")
            ' Offsets 66 and 69 are skipped here because they hold the two status bytes. Fan speed
            ' 20 hex (32) * 30.075 = 962.4, shown as 0962.
            index_x = Format(CDbl(CDec("&h" + Mid(trame_293250, 72, 2))) * 30.075, "#0000")
            ' Same scale as the water temperature in the 3152 frame: 50 hex (80) * 0.549 - 20 =
            ' 23.92, shown as 24.
            index_v = Format(CDbl(CDec("&h" + Mid(trame_293250, 75, 2))) * 0.549 - 20, "#00")

            ' key_c picks which decoded value MaskedTextBox1 shows; #01 to #03 match the tags on
            ' Grid_OBD_PL rows 0 to 2.
            If Form2.key_c = "#01" Then
                Form2.MaskedTextBox1.Text = index_s
            End If
            If Form2.key_c = "#02" Then
                Form2.MaskedTextBox1.Text = index_q
            End If
            If Form2.key_c = "#03" Then
                Form2.MaskedTextBox1.Text = index_p
            End If
            If Form2.key_c = "#05" Then
                Form2.MaskedTextBox1.Text = index_x
            End If

            ' Tree children 2 to 12 are written in tree order, while the grid writes below follow
            ' the row order Tree_Fiche_17_X56 gave Grid_OBD_PL.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3250:  " + trame_293250
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "CODE:   " + Mid(trame_293250, 18, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "REPONSE TRAME 50H:   " + Mid(trame_293250, 21, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "CONSIGNE TEMPERATURE: (°C)   " + index_d

            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "TEMPERATURE EVAPORATEUR FILTREE: (°C)   " + index_p
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "TEMPERATURE EXTERIEUR: (°C)   " + index_q
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "TEMPERATURE EXTERIEUR CORRIGE: (°C)   " + index_r
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "TEMPERATURE INTERIEUR: (°C)   " + index_s
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "TEMPERATURE INTERIEUR CORRIGE: (°C)   " + index_t
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "TEMPERATURE ECART DE REGULATION: (°C)   " + index_u
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "POS DES VOLETS: (%)   " + index_n
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "CONSIGNE GMV: ()   " + index_i
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "CONSIGNE CALCULE: ()   " + index_e
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "POS VOLET DE MIXAGE: ()   " + index_o

            Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = index_s
            Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = index_q
            Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = index_p
            Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = index_i
            Form2.Grid_OBD_PL.Rows(4).Cells(2).Value = index_o
            Form2.Grid_OBD_PL.Rows(5).Cells(2).Value = index_r
            Form2.Grid_OBD_PL.Rows(6).Cells(2).Value = index_t
            Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = index_d
            Form2.Grid_OBD_PL.Rows(8).Cells(2).Value = index_u
            Form2.Grid_OBD_PL.Rows(9).Cells(2).Value = index_n
            Form2.Grid_OBD_PL.Rows(10).Cells(2).Value = index_e

            index_x1 = "00"
            ' The first status byte is kept as hex text; HexToBin gives its binary form for the
            ' label, and binval reads its positions 1 to 8.
            index_x1 = Mid(trame_293250, 66, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "MODE: (&H)   " + index_x1 + " HEX -> " + HexToBin(index_x1)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(0).Text = "MODE AC: (&B)   " + binval(index_x1, 1)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(1).Text = "MODE STOP: (&B)   " + binval(index_x1, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(2).Text = "SELECTION AUTO: (&B)   " + binval(index_x1, 3)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(3).Text = "PIEDS DEGI: (&B)   " + binval(index_x1, 4)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(4).Text = "PIEDS: (&B)   " + binval(index_x1, 5)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(5).Text = "VENTILATION: (&B)   " + binval(index_x1, 6)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(6).Text = "BILEVEL: (&B)   " + binval(index_x1, 7)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(7).Text = "DEGIVRAGE: (&B)   " + binval(index_x1, 8)

            index_v1 = "00"
            ' The second status byte, at offset 69, is handled the same way.
            index_v1 = Mid(trame_293250, 69, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "MODE: (&H)   " + index_v1 + " HEX -> " + HexToBin(index_v1)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(0).Text = "---: (&B)   " + binval(index_v1, 1)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(1).Text = "---: (&B)   " + binval(index_v1, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(2).Text = "BLOCAGE A FROID: (&B)   " + binval(index_v1, 3)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(3).Text = "MOTOR DIESEL/ESSENC: (&B)   " + binval(index_v1, 4)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(4).Text = "RECYCLAGE: (&B)   " + binval(index_v1, 5)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(5).Text = "ETAT INJECTION: (&B)   " + binval(index_v1, 6)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(6).Text = "AC CYCLE: (&B)   " + binval(index_v1, 7)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(7).Text = "COMPRESSEUR: (&B)   " + binval(index_v1, 8)

            ' These labels replace the VITESSE GMV and TEMPERATURE EAU texts set when the layout
            ' was built.
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "VITESSE: (RPM)   " + index_x
            Form2.TREE_OBD.Nodes(4).Nodes(16).Text = "TEMPERATURE: (°C)   " + index_v

            ' Rows 0 to 7 take positions 1 to 8 of the first status byte, and rows 8 to 13 take
            ' positions 3 to 8 of the second.
            Form2.Grid_OBD_ET.Rows(0).Cells(2).Value = binval(index_x1, 1)
            Form2.Grid_OBD_ET.Rows(1).Cells(2).Value = binval(index_x1, 2)
            Form2.Grid_OBD_ET.Rows(2).Cells(2).Value = binval(index_x1, 3)
            Form2.Grid_OBD_ET.Rows(3).Cells(2).Value = binval(index_x1, 4)
            Form2.Grid_OBD_ET.Rows(4).Cells(2).Value = binval(index_x1, 5)
            Form2.Grid_OBD_ET.Rows(5).Cells(2).Value = binval(index_x1, 6)
            Form2.Grid_OBD_ET.Rows(6).Cells(2).Value = binval(index_x1, 7)
            Form2.Grid_OBD_ET.Rows(7).Cells(2).Value = binval(index_x1, 8)

            Form2.Grid_OBD_ET.Rows(8).Cells(2).Value = binval(index_v1, 3)
            Form2.Grid_OBD_ET.Rows(9).Cells(2).Value = binval(index_v1, 4)
            Form2.Grid_OBD_ET.Rows(10).Cells(2).Value = binval(index_v1, 5)
            Form2.Grid_OBD_ET.Rows(11).Cells(2).Value = binval(index_v1, 6)
            Form2.Grid_OBD_ET.Rows(12).Cells(2).Value = binval(index_v1, 7)
            Form2.Grid_OBD_ET.Rows(13).Cells(2).Value = binval(index_v1, 8)

        End If

        ' Fault frame. Everything below, including Form2's L fields, is only updated when it is
        ' longer than 60 characters.
        trame_293152 = read_trame_293152()
        If Len(trame_293152) > 60 Then

            ' Six flag bytes follow the two header bytes, at offsets 24, 27, 30, 33, 36 and 39,
            ' and each is expanded into eight labelled positions.
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " + trame_293152
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "CODE:   " + Mid(trame_293152, 18, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "REPONSE TRAME 50H:   " + Mid(trame_293152, 21, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "FLGP1:   " + Mid(trame_293152, 24, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(0).Text = "PANNE SONDE DE SURFACE:" + binval((Mid(trame_293152, 24, 2)), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(1).Text = "SONDE EAU C.O.:" + binval((Mid(trame_293152, 24, 2)), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(2).Text = "SONDE EAU C.C.:" + binval((Mid(trame_293152, 24, 2)), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(3).Text = "PANNE MICRO TURBINE:" + binval((Mid(trame_293152, 24, 2)), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(4).Text = "SONDE EXTERIEURE C.O.:" + binval((Mid(trame_293152, 24, 2)), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(5).Text = "SONDE EXTERIEURE C.C.:" + binval((Mid(trame_293152, 24, 2)), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(6).Text = "SONDE INTERIEURE C.O.:" + binval((Mid(trame_293152, 24, 2)), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(7).Text = "SONDE INTERIEURE C.C.:" + binval((Mid(trame_293152, 24, 2)), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "FLGP2:   " + Mid(trame_293152, 27, 2)
            ' Position 1 of this flag byte gets no value in the tree, though the grid loop below
            ' still writes it to row 8.
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(0).Text = "---:"
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(1).Text = "PANNE MOTEUR DE GMV:" + binval((Mid(trame_293152, 27, 2)), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(2).Text = "PANNE MOTEUR DE DISTRIBUTION:" + binval((Mid(trame_293152, 27, 2)), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(3).Text = "PANNE MOTEUR DE RECYCLAGE:" + binval((Mid(trame_293152, 27, 2)), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(4).Text = "PANNE MOTEUR DE MIXAGE:" + binval((Mid(trame_293152, 27, 2)), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(5).Text = "PANNE EMBRAYAGE DE COMPRESSEUR:" + binval((Mid(trame_293152, 27, 2)), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(6).Text = "SONDE EVAPO C.O.:" + binval((Mid(trame_293152, 27, 2)), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(7).Text = "SONDE EVAPO C.C.:" + binval((Mid(trame_293152, 27, 2)), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "FLGP3:   " + Mid(trame_293152, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(0).Text = "PANNE RELAIS GMV:" + binval((Mid(trame_293152, 30, 2)), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(1).Text = "---:" + binval((Mid(trame_293152, 30, 2)), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(2).Text = "---:" + binval((Mid(trame_293152, 30, 2)), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(3).Text = "---:" + binval((Mid(trame_293152, 30, 2)), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(4).Text = "PBE C.O.:" + binval((Mid(trame_293152, 30, 2)), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(5).Text = "PBE C.C.:" + binval((Mid(trame_293152, 30, 2)), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(6).Text = "LARC C.O.:" + binval((Mid(trame_293152, 30, 2)), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(7).Text = "LARC C.C.:" + binval((Mid(trame_293152, 30, 2)), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "FLGM1:   " + Mid(trame_293152, 33, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(0).Text = "PANNE SONDE DE SURFACE:" + binval((Mid(trame_293152, 33, 2)), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(1).Text = "SONDE EAU C.O.:" + binval((Mid(trame_293152, 33, 2)), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(2).Text = "SONDE EAU C.C.:" + binval((Mid(trame_293152, 33, 2)), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(3).Text = "PANNE MICRO TURBINE:" + binval((Mid(trame_293152, 33, 2)), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(4).Text = "SONDE EXTERIEURE C.O.:" + binval((Mid(trame_293152, 33, 2)), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(5).Text = "SONDE EXTERIEURE C.C.:" + binval((Mid(trame_293152, 33, 2)), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(6).Text = "SONDE INTERIEURE C.O.:" + binval((Mid(trame_293152, 33, 2)), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes(7).Text = "SONDE INTERIEURE C.C.:" + binval((Mid(trame_293152, 33, 2)), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "FLGM2:   " + Mid(trame_293152, 36, 2)
            ' As with the second flag byte, position 1 gets no tree value here but is written to
            ' grid row 32 by the loop.
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(0).Text = "---:"
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(1).Text = "PANNE MOTEUR DE GMV:" + binval((Mid(trame_293152, 36, 2)), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(2).Text = "PANNE MOTEUR DE DISTRIBUTION:" + binval((Mid(trame_293152, 36, 2)), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(3).Text = "PANNE MOTEUR DE RECYCLAGE:" + binval((Mid(trame_293152, 36, 2)), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(4).Text = "PANNE MOTEUR DE MIXAGE:" + binval((Mid(trame_293152, 36, 2)), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(5).Text = "PANNE EMBRAYAGE DE COMPRESSEUR:" + binval((Mid(trame_293152, 36, 2)), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(6).Text = "SONDE EVAPO C.O.:" + binval((Mid(trame_293152, 36, 2)), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes(7).Text = "SONDE EVAPO C.C.:" + binval((Mid(trame_293152, 36, 2)), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "FLGM3:   " + Mid(trame_293152, 39, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(0).Text = "PANNE RELAIS GMV:" + binval((Mid(trame_293152, 39, 2)), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(1).Text = "---:" + binval((Mid(trame_293152, 39, 2)), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(2).Text = "---:" + binval((Mid(trame_293152, 39, 2)), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(3).Text = "---:" + binval((Mid(trame_293152, 39, 2)), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(4).Text = "PBE C.O.:" + binval((Mid(trame_293152, 39, 2)), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(5).Text = "PBE C.C.:" + binval((Mid(trame_293152, 39, 2)), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(6).Text = "LARC C.O.:" + binval((Mid(trame_293152, 39, 2)), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes(7).Text = "LARC C.C.:" + binval((Mid(trame_293152, 39, 2)), 8)

            ' The measurement bytes reuse the 3250 scales with a three-digit format, so 80 hex
            ' gives 128 * 0.3912 - 50 = 0.0736, shown here as 000.
            Form2.TREE_OBD.Nodes(5).Nodes(8).Text = "TEMPERATURE EXTERIEUR:   " + Format(CDbl(CDec("&h" + Mid(trame_293152, 42, 2))) * 0.3912 - 50, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(9).Text = "TEMPERATURE EVAPORATEUR:   " + Format(CDbl(CDec("&h" + Mid(trame_293152, 45, 2))) * 0.1254 - 6, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(10).Text = "TEMPERATURE EAU:   " + Format(CDbl(CDec("&h" + Mid(trame_293152, 48, 2))) * 0.549 - 20, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(11).Text = "TEMPERATURE INTERIEUR:   " + Format(CDbl(CDec("&h" + Mid(trame_293152, 51, 2))) * 0.113 + 10, "#000")
            ' 20 hex gives 32 * 30.075 = 962.4, shown with #000 as 962.
            Form2.TREE_OBD.Nodes(5).Nodes(12).Text = "VITESSE GMV:   " + Format(CDbl(CDec("&h" + Mid(trame_293152, 54, 2))) * 30.075, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(13).Text = "POS VOLET DE MIXAGE:   " + Format(CDbl(CDec("&h" + Mid(trame_293152, 57, 2))) * 0.006944, "#000")

            ' This value has no scale or offset: 1F becomes 31, shown as 031.
            Form2.TREE_OBD.Nodes(5).Nodes(14).Text = "COMPENSATEUR DE SURFACE:   " + Format(CDec("&h" + Mid(trame_293152, 60, 2)) * 1, "#000")

            i = 0
            ' Flag byte k (offset 24 + 3k) at position i + 1 goes to row i + 8k, which matches the
            ' 48-row layout of Grid_OBD_FP.
            For i = 0 To 7
                Form2.Grid_OBD_FP.Rows(i).Cells(2).Value = binval((Mid(trame_293152, 24, 2)), i + 1)
                Form2.Grid_OBD_FP.Rows(i + 8).Cells(2).Value = binval((Mid(trame_293152, 27, 2)), i + 1)
                Form2.Grid_OBD_FP.Rows(i + 16).Cells(2).Value = binval((Mid(trame_293152, 30, 2)), i + 1)
                Form2.Grid_OBD_FP.Rows(i + 24).Cells(2).Value = binval((Mid(trame_293152, 33, 2)), i + 1)
                Form2.Grid_OBD_FP.Rows(i + 32).Cells(2).Value = binval((Mid(trame_293152, 36, 2)), i + 1)
                Form2.Grid_OBD_FP.Rows(i + 40).Cells(2).Value = binval((Mid(trame_293152, 39, 2)), i + 1)
            Next

            ' The six flag bytes are kept as binary strings in names declared outside this method;
            ' the L fields below read single positions from them with Mid.
            flgp1 = HexToBin(Mid(trame_293152, 24, 2))
            flgp2 = HexToBin(Mid(trame_293152, 27, 2))
            flgp3 = HexToBin(Mid(trame_293152, 30, 2))
            flgp4 = HexToBin(Mid(trame_293152, 33, 2))
            flgp5 = HexToBin(Mid(trame_293152, 36, 2))
            flgp6 = HexToBin(Mid(trame_293152, 39, 2))
            ' stat1 and stat2 come from the 3250 frame read earlier in this call, so that read has
            ' to stay before this block.
            stat1 = HexToBin(Mid(trame_293250, 66, 2))
            stat2 = HexToBin(Mid(trame_293250, 69, 2))

            ' Each L field gets one character: a constant "0" or "1", one position of a flag or
            ' status string, or the result of the OR checks below.
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"
            ' L5G and L6G both read position 1 of the second flag byte, while their D partners
            ' read different positions of stat1.
            Form2.L5G = Mid(flgp2, 1, 1)
            Form2.L5D = Mid(stat1, 3, 1)
            Form2.L6G = Mid(flgp2, 1, 1)
            Form2.L6D = Mid(stat1, 1, 1)
            Form2.L7G = Mid(stat2, 8, 1)
            Form2.L7D = Mid(stat2, 5, 1)
            Form2.L8G = Mid(stat1, 8, 1)
            Form2.L8D = Mid(stat1, 2, 1)
            Form2.L9G = Mid(stat1, 6, 1)
            Form2.L9D = Mid(stat1, 5, 1)
            Form2.L10G = Mid(stat1, 7, 1)
            Form2.L10D = Mid(stat1, 8, 1)
            ' L11G, L11D, L12G, L12D and L16D each combine two flags with a logical OR.
            If Mid(flgp1, 7, 1) = "1" Or Mid(flgp1, 8, 1) = "1" Then
                Form2.L11G = "1"
            Else
                Form2.L11G = "0"
            End If

            If Mid(flgp1, 5, 1) = "1" Or Mid(flgp1, 6, 1) = "1" Then
                Form2.L11D = "1"
            Else
                Form2.L11D = "0"
            End If


            If Mid(flgp1, 2, 1) = "1" Or Mid(flgp1, 3, 1) = "1" Then
                Form2.L12G = "1"
            Else
                Form2.L12G = "0"
            End If

            If Mid(flgp5, 7, 1) = "1" Or Mid(flgp5, 8, 1) = "1" Then
                Form2.L12D = "1"
            Else
                Form2.L12D = "0"
            End If


            ' L13 to L15 are fixed at "0" except L13D, which reads position 4 of the second flag
            ' byte.
            Form2.L13G = "0"
            Form2.L13D = Mid(flgp2, 4, 1)
            Form2.L14G = "0"
            Form2.L14D = "0"
            Form2.L15G = "0"
            Form2.L15D = "0"

            If Mid(flgp3, 6, 1) = "1" Or Mid(flgp3, 7, 1) = "1" Then
                Form2.L16D = "1"
            Else
                Form2.L16D = "0"
            End If

            Form2.L16G = "0"

            ' L17 to L19 read positions of the first two flag bytes; L18G and L18D both take
            ' position 5 of the second.
            Form2.L17G = Mid(flgp2, 2, 1)
            Form2.L17D = Mid(flgp2, 3, 1)

            Form2.L18G = Mid(flgp2, 5, 1)
            Form2.L18D = Mid(flgp2, 5, 1)

            Form2.L19G = Mid(flgp2, 4, 1)
            Form2.L19D = Mid(flgp1, 4, 1)

            ' L20G reads position 6 of the second status byte, and L20D stays at "0".
            Form2.L20G = Mid(stat2, 6, 1)
            Form2.L20D = "0"

        End If


    End Sub


    ''' <summary>
    ''' Handles a cell event on the operations grid; only column 4 of rows 0 and 1 sends anything.
    ''' The row indexes line up with the two Grid_OBD_Op rows added by Tree_Fiche_17_X56. Each frame
    ''' is 02, the row's command byte, then a byte equal to their hex sum: 02 + 45 = 47 and 02 + 3F
    ''' = 41.
    ''' </summary>
    Sub OUTPUT_FICHE_17(e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41") ' Fin de la session 31
        End If

    End Sub
End Module
