''' <summary>
''' Serial setup, tree layout, frame decoding and write commands for the panel at address 26. All
''' fields reach TREE_OBD and the grids by fixed index, so Tree_Fiche_55 and Fill_Fiche_55_F must be
''' kept in step.
''' </summary>
Module Fiche_55
    ''' <summary>
    ''' Opens the link at 10400 baud to address 26, acknowledges the keywords, reads the 2180 frame
    ''' once, and only then restarts the timers and fills the header boxes.
    ''' </summary>
    Public Sub Init_Fiche_55()
        ' Timer4A gets 4000 ms and Timer5A gets 2000 ms. Once both are enabled, Timer5A ticks
        ' about twice for every Timer4A tick. Keep that 2 to 1 ratio in mind if either value
        ' changes.
        Form2.Timer4A.Interval = 4000
        ' Only the Interval of Timer4A and Timer5A is set here. Their Enabled state is not touched
        ' until the end of this sub, so this sub does not turn them off for the handshake the way
        ' it turns off Timer1 and Timer2.
        Form2.Timer5A.Interval = 2000
        ' Timer1 and Timer2 stay off for the whole handshake. They are turned back on only after
        ' the identification read below.
        Form2.Timer1.Enabled = False
        ' Both timers are switched off before init_a is called, so neither is running while the
        ' first bytes go out on the line.
        Form2.Timer2.Enabled = False
        ' word1 is not declared in this sub, so its value stays available after this call. Here it
        ' carries what init_a returns for the address text "26" to the dialog call on the next
        ' line.
        word1 = init_a("26")
        ' dialog gets the rate as the number 10400 and the address again as the text "26". This
        ' "26" must match the one given to init_a, the one shown in TextBox_Ad and the root label
        ' added by Tree_Fiche_55.
        dialog(10400, "26", word1)
        ' The 300 ms pause and wait_00 come before the keyword read, so the reply is read only
        ' after the line has settled.
        Threading.Thread.Sleep(300)
        ' wait_00 runs only after the fixed 300 ms sleep has ended, and the keyword read on the
        ' next line starts only once wait_00 returns. The three steps run one after another on the
        ' calling thread.
        wait_00()
        ' The keyword text read here is shown as-is in TextBox_Kw. The byte sent back below does
        ' not depend on it.
        keywords = read_line_obd2("> ")
        ' A 50 ms gap separates the keyword read from the single byte written below, so the byte
        ' is sent only after the reply has been read and a short pause has passed.
        Threading.Thread.Sleep(50)
        ' 0x70 is the bitwise complement of the 8F keyword listed in the tree (0x8F Xor 0xFF =
        ' 0x70). It is fixed here, so a panel sending other keywords still gets 0x70.
        txbyte = &H70
        ' txbyte and FT_Handle are not declared here. The write uses whatever handle FT_Handle
        ' holds at this point, and txbyte still holds 0x70 after this sub returns. The sub does
        ' not check the handle before writing.
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
        ' This gives the panel 100 ms to answer before the reply is read.
        Threading.Thread.Sleep(100)
        ' The dialog log is added to, not replaced. Earlier text in TextBox_Dialog is kept, and
        ' this line goes after a vbNewLine, so each call to Init_Fiche_55 adds one more entry.
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbNewLine & " T KW2\ 0x70"
        ' The reply to the 0x70 byte is read only to clear it from the line. Its text is not kept.
        read_line_obd2("> ")
        ' The result is discarded here. Fill_Fiche_55_F reads the 2180 frame again and decodes it.
        read_trame_id_262180()
        ' Timer4A runs at 4000 ms and Timer5A at 2000 ms, as set at the top. Both are started only
        ' once the handshake has finished.
        Form2.Timer4A.Enabled = True
        ' Timer5A is enabled straight after Timer4A. Because its period is 2000 ms against 4000
        ' ms, its first tick comes before Timer4A's first tick.
        Form2.Timer5A.Enabled = True
        ' Timer1 and Timer2 are enabled last of the four. By then the keyword read, the reply read
        ' and the 2180 read have all returned.
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' ComboBox_Soft gets a fixed label. Nothing read from the panel goes into it.
        Form2.ComboBox_Soft.Text = "Instr. Panel Espace"
        ' The address box shows a literal "26", not a value taken back from dialog or init_a. A
        ' new address has to be changed here as well as in the two calls above.
        Form2.TextBox_Ad.Text = "26"
        ' keywords holds the text returned by the first read_line_obd2 call, before 0x70 was sent.
        ' It is shown with no trimming or parsing.
        Form2.TextBox_Kw.Text = keywords
        ' This only displays the line settings. The baud rate actually used is the 10400 passed to
        ' dialog above.
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub
    ''' <summary>
    ''' Builds the empty tree and grid rows. Fill_Fiche_55_F writes to them by position, so every
    ''' index used there holds only if TREE_OBD and the grids are empty before this runs. Adding,
    ''' removing or reordering any node here shifts every later index in both subs.
    ''' </summary>
    Sub Tree_Fiche_55()
        ' Root order is fixed: 0 address, 1 and 2 keywords, 3 = 2180, 4 = 21A3, 5 = 21A4, 6 =
        ' 21C0, 7 = 21C1, 8 = 21C2, 9 = 21C3.
        Form2.TREE_OBD.Nodes.Add("Addres: 26")
        ' The two keyword nodes keep the fixed labels D0 and 8F. Fill_Fiche_55_F never writes the
        ' keywords read in Init_Fiche_55 into them.
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")
        ' Nodes.Add appends at the end, so this node is root 3 only because exactly three roots
        ' were added before it. Fill_Fiche_55_F later replaces its whole text with a label
        ' followed by the full 2180 reply.
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' These eight children become Nodes(3).Nodes(0) to (7), in the same order as the eight Mid
        ' fields in Fill_Fiche_55_F.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        ' Fill_Fiche_55_F sets the whole Text of each child, not an appended suffix. For example
        ' "Diag:" becomes "Diag:  " plus two hex characters, and calling it again does not make
        ' the label grow.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        ' Program is child 4, the fifth of the eight. It is read from frame position 72, straight
        ' after the 14-character Hardware field.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Model:")
        ' Calibration is child 7, the last of the eight, read with Mid at position 81 for 2
        ' characters. The 2180 reply needs at least 82 characters before this field is filled.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        ' Grid rows are written by row index, not by the text in column 0.
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU", "-", "-")
        ' Each row has four cells: the row number as text, the name, the value (column 2) and a
        ' fourth cell. Fill_Fiche_55_F writes only column 2. The last column keeps the "-" given
        ' here.
        Form2.Grid_OBD_ID.Rows.Add("1", "Diag", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Model", "-", "-")
        ' Grid rows 0 to 7 pair one to one with children 0 to 7 of root 3. Both views are filled
        ' from the same eight Mid positions.
        Form2.Grid_OBD_ID.Rows.Add("7", "Calibration", "-", "-")

        ' Fill_Fiche_55_F never writes to the 21A3 or 21A4 nodes. They exist only to keep 21C0 at
        ' root index 6.
        Form2.TREE_OBD.Nodes.Add("Trame 21A3:")

        ' Root 5 has no children, like 21A3. Both keep their bare labels, because no code here
        ' reads a 21A3 or 21A4 frame.
        Form2.TREE_OBD.Nodes.Add("Trame 21A4:")

        ' Children of 21C0: 0 Config1, 1 Config2, 2 to 6 the five timing bytes, 7 Config3, 8
        ' Config4, 9 Config5, 10 Config6.
        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        ' Nodes(6) points at "Trame 21C0:" only because it was just added as the seventh root. On
        ' a tree that was not empty, this index and every later one would land on another branch.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config1:")
        ' Each bit-field parent gets eight children. Fill_Fiche_55_F writes binval position n into
        ' child n-1, so child 0 holds position 1 and child 7 holds position 8.
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("0V TRF:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Plafonier Temporisé:")
        ' This "-" child is index 3 and takes binval position 4. Unnamed children are still
        ' written on every fill, so they keep their place in the count.
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Type carburant:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Type verlog:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Source antidémarrage:")
        ' This child is index 7 of Config1 and takes the last binval position, 8, from frame
        ' position 36.
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Présence antidemarrage:")

        ' Config2 becomes child 1 of 21C0. Fill_Fiche_55_F reads it from frame position 39, three
        ' characters after Config1.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config2:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        ' Only indices 5 and 7 of Config2 have names. The six "-" entries are kept because
        ' Fill_Fiche_55_F writes all eight by index.
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Apprentisage systeme:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Apprentisage clés:")

        ' These five nodes have no children. They show raw hex bytes, not bits.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Durée déprotection APC:")
        ' This is child 3 of 21C0, read from frame position 45. The next three timing nodes follow
        ' at 48, 51 and 54.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Durée déprotection APC mode dégradé:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Temporasation anti-scan proc manuelle:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Time-out apprentisage clés:")
        ' The last timing node is child 6, read from position 54. The bytes at 42 to 54 fill
        ' children 2 to 6 in order.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Temps max recoinaissance clé transpondeur:")

        ' Config3 is child 7 because the five timing nodes above take indices 2 to 6.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config3:")
        ' Config3's children come from frame position 57, the first field after the five timing
        ' bytes.
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("LV impulsionnel conducteur:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Alarme sonore oublié clé:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Asservissement EV-AR sur EV-AV:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Commande EV-AV impulsionelle:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Asservissement EV-AR a la vitesse vehicule:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Pilotage des warnings par alarme:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Commande du LV conducteur hors APC:")
        ' This is child 7 of Config3, taking binval position 8 of the byte at 57.
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Alarme porte ouverte véhicule roulant:")

        ' Config4 is child 8 of 21C0, read from position 60. Its kept bit string, config4, feeds
        ' L19D and L20D.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config4:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("ADAC:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Affichage temperature eau init:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type motorisation:")
        ' Four children share the label "Type motorisation:". They differ only by index, 2 to 5,
        ' so they show binval positions 3 to 6 of the byte at 60.
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type motorisation:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type motorisation:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type motorisation:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Affichage OFF radio:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type de conduite:")

        ' Config5 is child 9, read from position 63. Its kept bit string, config5, feeds L16G,
        ' L16D, L17D, L18G and L18D.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config5:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("Module hayon:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("MIL:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("Pot catalique:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("BVA:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("COA:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("INJ ou VP20:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("ABS:")
        ' Airbag is child 7 and shows binval position 8. L16G separately takes character 8 of the
        ' config5 string built by HexToBin.
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("Airbag:")

        ' Config6 is child 10, read from position 66. Its bit string config6 is stored in
        ' Fill_Fiche_55_F, but none of the L flags set there read it.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config6:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Type de lunette AR:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Type airbag:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Version de BII:")
        ' "Version de BII:" appears at indices 3 and 4, and "Version de combiné:" at 5 and 6. The
        ' index alone tells each pair apart.
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Version de BII:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Version de combiné:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Version de combiné:")
        ' This is the eighth and last child of Config6, taking binval position 8 of the byte at
        ' 66.
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Combiné de parametre:")

        ' Children of 21C1: 0 to 5 ETAT1 to ETAT6, 6 to 8 the three level bytes, 9 to 13 ETAT7 to
        ' ETAT11.
        Form2.TREE_OBD.Nodes.Add("Trame 21C1:")

        ' ETAT1 is child 0 of root 7, read from frame position 36. Its bit string etain1 feeds L7G
        ' and L7D.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT1:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("HAYON:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("ACC:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("ARR:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("AVG:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("AVD:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("COMVER:")
        ' COMDEF is child 7 of ETAT1 and takes binval position 8 of the byte at 36.
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("COMDEF:")

        ' ETAT2 is child 1, read from position 39. Its bit string etain2 is stored but not read by
        ' any L flag.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT2:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("RESYNCHRO:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("APPRENTISAGE TELECOMMANDE:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("SOURCE COMMAND:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("LAST COMMAND:")
        ' "FIRST KEY:" here is child 4 of ETAT2. The same label appears again as child 0 of ETAT3,
        ' which comes from another byte.
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("FIRST KEY:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("TYPE IR:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("CODE OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("FRAME OK:")

        ' ETAT3 is child 2, read from position 42.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT3:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("FIRST KEY:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("EN COURSE APPRENTISAGE:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("ANTIVOL:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("MODE PROTEGE FORCE:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("APPRENTISAGE TR:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CODE CLÉ VALIDE:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CODE CLÉ RECU:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CLÉ ABSENTE:")

        ' ETAT4 is child 3, read from position 45.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT4:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("LED VERLOG:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("0V APRES TIR:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("RELEVAGE LVE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("AUTORISATION LVE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("MOTEUR FERMETURE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("MOTEUR OUVERTURE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("LOGIQUE FERMETURE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("LOGIQUE OUVERTURE:")

        ' ETAT5 is child 4, read from position 48.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT5:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("ANTISCAN:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("INTERROGATION CLÉ:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("RELECTURE ACK OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("RELECTURE VERLOG OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("RESERVE VERDEM:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("ENTREE LIGNE DIAG L:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("TENSION BATTERY OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("LINE VERLOG:")

        ' ETAT6 is child 5, read from position 51. Its bit string etain6 feeds L2D, L5D and L14G.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT6:")
        Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("-:")
        ' This child is index 1 and takes binval position 2 of the byte at 51.
        Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("MINI NIVEAU HUILE:")
        Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("MINI NIVEAU CARBUREANT:")
        Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("ALERTE TEMPERATURE EAU:")
        Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("ALERTE CEINTURE DE SECURITE:")
        Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("FLAG REGIME:")
        Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("ENTREE LATERNERS:")
        Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("ENTREE INTERUPTEUR SURVITESSE:")

        ' These three nodes show raw bytes without bit children. That is why ETAT7 below is child
        ' 9, not 6.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Niveau carburant:")
        ' The oil level is child 7, read from position 57. The fuel level before it reads 54, and
        ' the water temperature after it reads 60.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Niveau huile:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Temperature eau:")

        ' ETAT7 is child 9, read from position 63.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT7:")
        Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes.Add("Commande cliq droit:")
        Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes.Add("Arret fixe av:")
        Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes.Add("Commande EV AR:")
        Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes.Add("Commande LV AR:")
        Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes.Add("Commande LV AV:")
        Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes.Add("-:")

        ' ETAT8 is child 10, read from position 66. Its bit string etain8 feeds L11D.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT8:")
        Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes.Add("Niveau code:")
        ' Defaut BVA is child 1 and takes binval position 2. L11D takes character 2 of etain8,
        ' which is built from the same byte at 66.
        Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes.Add("Defaut BVA:")
        Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes.Add("Usure plaquettes:")
        Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes.Add("Feux de-:")
        ' "Feux de-:" fills indices 3, 4 and 5, so these three children show binval positions 4, 5
        ' and 6.
        Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes.Add("Feux de-:")
        Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes.Add("Feux de-:")
        Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes.Add("Commande warning:")
        Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes.Add("Commande cliq gauche:")

        ' ETAT9 is child 11, read from position 69.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT9:")
        Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes.Add("Defaut charge batterie:")
        Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes.Add("Defaut inj:")
        Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes.Add("Defaut coa:")
        Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes.Add("Defaut abs:")
        Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes.Add("Detection descente:")
        Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes.Add("Detection montee:")
        Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes.Add("Siege chauffant:")
        Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes.Add("Phase prechauffage:")

        ' ETAT10 is child 12, read from position 72.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT10:")
        Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes.Add("GMV:")
        Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes.Add("Info br AR:")
        Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes.Add("Info br AV:")
        Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes.Add("Bouton ADAC enfonce:")
        Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes.Add("Info impulsionelle:")
        Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes.Add("Surchauffage pot catalique:")
        Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes.Add("Flag traffic:")
        ' "Flag traffic:" sits at indices 6 and 7, which take binval positions 7 and 8 of the byte
        ' at 72.
        Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes.Add("Flag traffic:")

        ' ETAT11 is child 13, the last child of 21C1, read from position 75. Its bit string
        ' etain11 feeds L15D.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT11:")
        Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes.Add("Panne memorise:")
        Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes.Add("Panne presente:")
        Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes.Add("Marche arriere:")
        ' Pression huile is child 5 and takes binval position 6. L15D takes character 6 of
        ' etain11, which is built from the same byte.
        Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes.Add("Pression huile:")
        Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes.Add("Mode GPL:")
        Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes.Add("Defaut arbag pretensioneur:")

        ' Children of 21C2: 0 FLGPP1, 1 FLGPM1, 2 and 3 counters, 4 to 6 FLGPP2 to FLGPP4, 7 to 9
        ' FLGPM2 to FLGPM4, 10 FLGP, 11 and 12 counters, 13 Etat 8, 14 and 15 counters, 16 Etat 9,
        ' 17 Etat 10.
        Form2.TREE_OBD.Nodes.Add("Trame 21C2:")

        ' FLGPP1 is child 0 of root 8, read from frame position 36 of the 21C2 reply.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("1 ligne DATA pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("0 ligne DATA pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("CC ligne clock PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Retour ACK PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("CC au ligne codée PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("C0 ou CC au ligne codée PP-:")

        ' FLGPM1 is child 1, read from position 39.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("1 ligne DATA pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("0 ligne DATA pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CC ligne clock pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("Retour ack pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CC au + ligne codée pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CO ou CC au 0 ligne codée pm:")

        ' These two counters have no children, so FLGPP2 lands at child index 4.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Nombre de resets au chaud:")
        ' The second counter is child 3, read from position 45. The first counter, child 2, reads
        ' 42.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Nombre de reco tr avec 1ére lect echoué:")

        ' FLGPP2 is child 4, read from position 48.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Usure plaquettes PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut niveau code PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut COA pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut ABS pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut CO jauge GPL pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut charge batterie pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut prechauffage pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Surchauffage pot catalique pp:")

        ' FLGPP3 is child 5, read from position 51. Its bit string flgpp3 feeds L3G.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP3:")
        ' This node is child 0, so it shows binval position 1. L3G takes character 1 of flgpp3,
        ' which comes from the same byte at 51.
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Mini niveau huile pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Mini pression huile pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Defaut airbag ou pretensioneur pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Defaut inj pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Temperature eau ou gmv pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Defaut BVA pp:")


        ' FLGPP4 is child 6, read from position 54, the last of the pp bytes.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut regime moteur pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Blocage jauge carburant pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CO sonde niveau d'huile pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CC sonde niveau d'huile pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CC temperature ext pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CC temperature eau pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CO jauge carburant pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut debimetre pp:")

        ' FLGPM2 is child 7, read from position 57. The pm bytes 2 to 4 sit after all the pp bytes
        ' 2 to 4 in the frame.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Usure plaquettes pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut niveau code pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut COA pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut ABS pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut CO jauge GPL pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut charge batterie pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut prechauffage pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Surchauffage pot catalique pm:")

        ' FLGPM3 is child 8, read from position 60.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Mini niveau huile pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Mini pression huile pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Defaut airbag ou pretensioneur pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Defaut inj pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Temperature eau ou gmv pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Defaut BVA pm:")


        ' FLGPM4 is child 9, read from position 63.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut regime moteur pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Blocage jauge carburant pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CO sonde niveau d'huile pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CC sonde niveau d'huile pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CC temperature ext pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CC temperature eau pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CO jauge carburant pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut debimetre pm:")

        ' FLGP is child 10, read from position 66. Unlike the FLGPP and FLGPM bytes, its value is
        ' not stored in any variable.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGP:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Retour ack manquant pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Ligne hayon cc+ pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Ligne hayon cc0 pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Retour ack manquant pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Ligne hayon cc+ pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Ligne hayon cc0 pp:")

        ' The two counters before Etat 8 take indices 11 and 12, so Etat 8 is child 13.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Compteur erreur TX CAN:")
        ' The first RX counter is child 12, read from position 72. The TX counter before it is
        ' child 11, read from 69.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Compteur erreur RX CAN:")
        ' Etat 8 is child 13, read from position 75. All eight of its children are labelled "-",
        ' but Fill_Fiche_55_F still writes each one.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat 8:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")

        ' This second pair of counters takes indices 14 and 15. Their text comes from frame
        ' positions 78 and 81, not from the pair above.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Compteur erreur TX CAN:")
        ' The second RX counter is child 15, read from position 81.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Compteur erreur RX CAN:")
        ' Etat 9 is child 16, read from position 84, just after the second counter pair.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat 9:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")

        ' Etat 10 follows Etat 9 directly with no counters between, so it is child 17.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat 10:")
        ' Etat 10's eight children all show binval results for the byte at 87, the last field read
        ' from 21C2.
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")

        ' Fill_Fiche_55_F does not write to the 21C3 nodes. They keep the labels set here.
        Form2.TREE_OBD.Nodes.Add("Trame 21C3:")
        ' The three date children, 0 to 2 under root 9, keep these labels for as long as the tree
        ' lives.
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Année:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Mois:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Jour:")

        'FORM operation Form2
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        ' Row order is the command map in OUTPUT_FICHE_55: row 0 is the 45 command, row 1 is 37,
        ' row 2 is 4001. The date is read from column 2 of row 2.
        Form2.Grid_OBD_Op.Rows.Add("37", "Fin de program", "-")
        ' Column 2 of this row starts as "-". OUTPUT_FICHE_55 reads the date from this cell, so
        ' that "-" is what it picks up unless the user types over it.
        Form2.Grid_OBD_Op.Rows.Add("4001", "Date d'intervention YY MM AA", "-")
    End Sub

    ''' <summary>
    ''' Reads the 2180, 21C0, 21C1 and 21C2 frames in that order and decodes each into its tree
    ''' branch. Then it sets the L flags from the bit strings kept from those frames.
    ''' </summary>
    Sub Fill_Fiche_55_F()
        ' Each frame is handled alone. A failed read skips only its own block, and the nodes keep
        ' the text from the last good read.
        TRAME_ID = read_trame_id_262180()
        ' A reply of 10 characters or fewer is ignored as a whole frame. Mid returns a short or
        ' empty string past the end, so a longer but truncated reply shows blank fields instead of
        ' failing.
        If Len(TRAME_ID) > 10 Then
            ' The label and the whole reply are built again on each call, so reading more than
            ' once does not stack text on this node.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification) " & TRAME_ID
            ' Fields are hex text with one separator between bytes, so one-byte fields step by 3
            ' characters: 42, 45, 48.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(TRAME_ID, 42, 2)
            ' Diag is the byte after ECU. Position 45 is 42 + 3, which skips the two hex
            ' characters of ECU and one separator.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(TRAME_ID, 45, 2)
            ' Supplier is 8 characters, three bytes as "XX XX XX". The next field starts at 48 + 9
            ' = 57.
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(TRAME_ID, 48, 8)
            ' Hardware is 14 characters, five bytes. The next field starts at 57 + 15 = 72.
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Hardware:  " & Mid(TRAME_ID, 57, 14)
            ' Program, Version, Model and Calibration are one byte each, at 72, 75, 78 and 81. The
            ' 3-character step starts again after Hardware ends at 70.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Program:  " & Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version:  " & Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Model:  " & Mid(TRAME_ID, 78, 2)
            ' Calibration ends at character 82. A reply of 80 characters passes the length check,
            ' but it leaves this field and Model blank, and cuts Version down to its first
            ' character.
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration:  " & Mid(TRAME_ID, 81, 2)

            ' These grid writes must use the same Mid positions as the tree lines above, or the
            ' two views disagree.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 42, 2)
            ' Each grid row's index matches the tree child index above it. Row 1 and child 1 both
            ' take position 45.
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 45, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 48, 8)
            ' Row 3 takes the 14-character Hardware slice, the same five bytes with their
            ' separators that the tree shows.
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 57, 14)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 72, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 75, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 78, 2)
            ' Only column 2 changes. Columns 0 and 1 keep the labels from Tree_Fiche_55, and
            ' column 3 stays "-".
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 81, 2)

        End If

        ' Config bytes sit at 36 and 39, then the five timing bytes at 42 to 54, then Config3 to
        ' Config6 at 57 to 66, each 3 characters apart.
        TRAME_21C0 = read_trame_2621C0()
        ' A reply of 11 to 66 characters passes this check but fills only part of the branch. For
        ' example, with 40 characters, Config1 (36–37) and Config2 (39–40) are filled, and every
        ' field from 42 on gets an empty Mid result.
        If Len(TRAME_21C0) > 10 Then
            ' The Config1 title shows the two raw hex characters. Its eight children show binval
            ' positions 1 to 8 of the same two characters, so the parent and its children come
            ' from one slice.
            Form2.TREE_OBD.Nodes(6).Nodes(0).Text = "Config1:" & Mid(TRAME_21C0, 36, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C0, 36, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(1).Text = "0V TRF:" & binval(Mid(TRAME_21C0, 36, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(2).Text = "Plafonier Temporisé:" & binval(Mid(TRAME_21C0, 36, 2), 3)
            ' The unnamed child at index 3 is still rewritten each pass with binval position 4 of
            ' the byte at 36.
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(3).Text = "-:" & binval(Mid(TRAME_21C0, 36, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(4).Text = "Type carburant:" & binval(Mid(TRAME_21C0, 36, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(5).Text = "Type verlog:" & binval(Mid(TRAME_21C0, 36, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(6).Text = "Source antidémarrage:" & binval(Mid(TRAME_21C0, 36, 2), 7)
            ' Position 8 is the last position passed to binval for this byte. The title and all
            ' eight children read Mid(TRAME_21C0, 36, 2), so they cannot come from different
            ' frames within one pass.
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(7).Text = "Présence antidemarrage:" & binval(Mid(TRAME_21C0, 36, 2), 8)

            ' Config2 takes the next byte, at 39. Its title and children are filled the same way
            ' as Config1.
            Form2.TREE_OBD.Nodes(6).Nodes(1).Text = "Config2:" & Mid(TRAME_21C0, 39, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C0, 39, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(1).Text = "-:" & binval(Mid(TRAME_21C0, 39, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(2).Text = "-:" & binval(Mid(TRAME_21C0, 39, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(3).Text = "-:" & binval(Mid(TRAME_21C0, 39, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(4).Text = "-:" & binval(Mid(TRAME_21C0, 39, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(5).Text = "Apprentisage systeme:" & binval(Mid(TRAME_21C0, 39, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(6).Text = "-:" & binval(Mid(TRAME_21C0, 39, 2), 7)
            ' Apprentisage clés is child 7 and takes binval position 8 of the byte at 39.
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(7).Text = "Apprentisage clés:" & binval(Mid(TRAME_21C0, 39, 2), 8)

            ' The five timing values are shown as raw hex. No scaling or unit is applied.
            Form2.TREE_OBD.Nodes(6).Nodes(2).Text = "Durée déprotection APC:" & Mid(TRAME_21C0, 42, 2)
            ' This timing byte is child 3, read from position 45. The raw two hex characters are
            ' added straight after the label with no space.
            Form2.TREE_OBD.Nodes(6).Nodes(3).Text = "Durée déprotection APC mode dégradé:" & Mid(TRAME_21C0, 45, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Text = "Temporasation anti-scan proc manuelle:" & Mid(TRAME_21C0, 48, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Text = "Time-out apprentisage clés:" & Mid(TRAME_21C0, 51, 2)
            ' The last timing byte, at 54, goes to child 6. The next field, Config3, starts 3
            ' characters later, at 57.
            Form2.TREE_OBD.Nodes(6).Nodes(6).Text = "Temps max recoinaissance clé transpondeur:" & Mid(TRAME_21C0, 54, 2)

            ' Config3 is child 7. Its title and children all read the byte at 57.
            Form2.TREE_OBD.Nodes(6).Nodes(7).Text = "Config3:" & Mid(TRAME_21C0, 57, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(0).Text = "LV impulsionnel conducteur:" & binval(Mid(TRAME_21C0, 57, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(1).Text = "Alarme sonore oublié clé:" & binval(Mid(TRAME_21C0, 57, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(2).Text = "Asservissement EV-AR sur EV-AV:" & binval(Mid(TRAME_21C0, 57, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(3).Text = "Commande EV-AV impulsionelle:" & binval(Mid(TRAME_21C0, 57, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(4).Text = "Asservissement EV-AR a la vitesse vehicule:" & binval(Mid(TRAME_21C0, 57, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(5).Text = "Pilotage des warnings par alarme:" & binval(Mid(TRAME_21C0, 57, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(6).Text = "Commande du LV conducteur hors APC:" & binval(Mid(TRAME_21C0, 57, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(7).Text = "Alarme porte ouverte véhicule roulant:" & binval(Mid(TRAME_21C0, 57, 2), 8)

            ' Config4 is child 8, built from the byte at 60. Its bits are also kept in config4
            ' below.
            Form2.TREE_OBD.Nodes(6).Nodes(8).Text = "Config4:" & Mid(TRAME_21C0, 60, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(0).Text = "ADAC:" & binval(Mid(TRAME_21C0, 60, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(1).Text = "Affichage temperature eau init:" & binval(Mid(TRAME_21C0, 60, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(2).Text = "Type motorisation:" & binval(Mid(TRAME_21C0, 60, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(3).Text = "Type motorisation:" & binval(Mid(TRAME_21C0, 60, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(4).Text = "Type motorisation:" & binval(Mid(TRAME_21C0, 60, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(5).Text = "Type motorisation:" & binval(Mid(TRAME_21C0, 60, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(6).Text = "Affichage OFF radio:" & binval(Mid(TRAME_21C0, 60, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(7).Text = "Type de conduite:" & binval(Mid(TRAME_21C0, 60, 2), 8)

            ' Config5 is child 9, built from the byte at 63. The same slice goes to config5
            ' further down.
            Form2.TREE_OBD.Nodes(6).Nodes(9).Text = "Config5:" & Mid(TRAME_21C0, 63, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes(0).Text = "Module hayon:" & binval(Mid(TRAME_21C0, 63, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes(1).Text = "MIL:" & binval(Mid(TRAME_21C0, 63, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes(2).Text = "Pot catalique:" & binval(Mid(TRAME_21C0, 63, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes(3).Text = "BVA:" & binval(Mid(TRAME_21C0, 63, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes(4).Text = "COA:" & binval(Mid(TRAME_21C0, 63, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes(5).Text = "INJ ou VP20:" & binval(Mid(TRAME_21C0, 63, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes(6).Text = "ABS:" & binval(Mid(TRAME_21C0, 63, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes(7).Text = "Airbag:" & binval(Mid(TRAME_21C0, 63, 2), 8)

            ' Config6 is the last field of 21C0, at 66–67. A reply shorter than 67 characters
            ' leaves it blank or cut short.
            Form2.TREE_OBD.Nodes(6).Nodes(10).Text = "Config6:" & Mid(TRAME_21C0, 66, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes(0).Text = "Type de lunette AR:" & binval(Mid(TRAME_21C0, 66, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes(1).Text = "Type airbag:" & binval(Mid(TRAME_21C0, 66, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes(2).Text = "-:" & binval(Mid(TRAME_21C0, 66, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes(3).Text = "Version de BII:" & binval(Mid(TRAME_21C0, 66, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes(4).Text = "Version de BII:" & binval(Mid(TRAME_21C0, 66, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes(5).Text = "Version de combiné:" & binval(Mid(TRAME_21C0, 66, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes(6).Text = "Version de combiné:" & binval(Mid(TRAME_21C0, 66, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes(7).Text = "Combiné de parametre:" & binval(Mid(TRAME_21C0, 66, 2), 8)

            ' config1 to config6 are kept as bit strings for the L flags at the end. They change
            ' only when a 21C0 reply passes the length check.
            config1 = HexToBin(Mid(TRAME_21C0, 36, 2))
            ' config2 is refreshed on each good 21C0 read but is not used by the L flags below.
            config2 = HexToBin(Mid(TRAME_21C0, 39, 2))
            ' config3 comes from position 57. None of the L flags below read it.
            config3 = HexToBin(Mid(TRAME_21C0, 57, 2))
            ' config4 comes from position 60. L19D reads its character 7 and L20D its character 2.
            config4 = HexToBin(Mid(TRAME_21C0, 60, 2))
            ' config5 comes from position 63 and feeds five L flags: characters 8, 7, 4, 3 and 6.
            config5 = HexToBin(Mid(TRAME_21C0, 63, 2))
            ' config6 comes from position 66. It is stored here, but no L flag in this sub reads
            ' it.
            config6 = HexToBin(Mid(TRAME_21C0, 66, 2))
        End If

        ' The 21C1 layout is ETAT1 to ETAT6 at 36 to 51, the three level bytes at 54 to 60, then
        ' ETAT7 to ETAT11 at 63 to 75.
        TRAME_21C1 = read_trame_2621C1()
        ' The same length rule as the other frames applies here: 11 characters or more passes,
        ' even if the reply ends before 76 and the later ETAT fields come out blank.
        If Len(TRAME_21C1) > 10 Then
            ' The whole raw frame is appended to the branch title, so the decoded bits can be
            ' checked against it.
            Form2.TREE_OBD.Nodes(7).Text = "Trame 21C1:" & TRAME_21C1
            ' ETAT1's title shows the raw byte at 36, and its children take binval positions 1 to
            ' 8 of that same byte.
            Form2.TREE_OBD.Nodes(7).Nodes(0).Text = "ETAT1:" & Mid(TRAME_21C1, 36, 2)
            ' HAYON is child 0 and takes binval position 1 of the byte at 36.
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(0).Text = "HAYON:" & binval(Mid(TRAME_21C1, 36, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(1).Text = "ACC:" & binval(Mid(TRAME_21C1, 36, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(2).Text = "APC:" & binval(Mid(TRAME_21C1, 36, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(3).Text = "ARR:" & binval(Mid(TRAME_21C1, 36, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(4).Text = "AVG:" & binval(Mid(TRAME_21C1, 36, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(5).Text = "AVD:" & binval(Mid(TRAME_21C1, 36, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(6).Text = "COMVER:" & binval(Mid(TRAME_21C1, 36, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(7).Text = "COMDEF:" & binval(Mid(TRAME_21C1, 36, 2), 8)

            ' ETAT2 is the byte at 39, filled in the same title-then-eight-children pattern.
            Form2.TREE_OBD.Nodes(7).Nodes(1).Text = "ETAT2:" & Mid(TRAME_21C1, 39, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(0).Text = "RESYNCHRO:" & binval(Mid(TRAME_21C1, 39, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(1).Text = "APPRENTISAGE TELECOMMANDE:" & binval(Mid(TRAME_21C1, 39, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(2).Text = "SOURCE COMMAND:" & binval(Mid(TRAME_21C1, 39, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(3).Text = "LAST COMMAND:" & binval(Mid(TRAME_21C1, 39, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(4).Text = "FIRST KEY:" & binval(Mid(TRAME_21C1, 39, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(5).Text = "TYPE IR:" & binval(Mid(TRAME_21C1, 39, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(6).Text = "CODE OK:" & binval(Mid(TRAME_21C1, 39, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(7).Text = "FRAME OK:" & binval(Mid(TRAME_21C1, 39, 2), 8)

            ' ETAT3 is the byte at 42.
            Form2.TREE_OBD.Nodes(7).Nodes(2).Text = "ETAT3:" & Mid(TRAME_21C1, 42, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(0).Text = "FIRST KEY:" & binval(Mid(TRAME_21C1, 42, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(1).Text = "EN COURSE APPRENTISAGE:" & binval(Mid(TRAME_21C1, 42, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(2).Text = "ANTIVOL:" & binval(Mid(TRAME_21C1, 42, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(3).Text = "MODE PROTEGE FORCE:" & binval(Mid(TRAME_21C1, 42, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(4).Text = "APPRENTISAGE TR:" & binval(Mid(TRAME_21C1, 42, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(5).Text = "CODE CLÉ VALIDE:" & binval(Mid(TRAME_21C1, 42, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(6).Text = "CODE CLÉ RECU:" & binval(Mid(TRAME_21C1, 42, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(7).Text = "CLÉ ABSENTE:" & binval(Mid(TRAME_21C1, 42, 2), 8)

            ' ETAT4 is the byte at 45.
            Form2.TREE_OBD.Nodes(7).Nodes(3).Text = "ETAT4:" & Mid(TRAME_21C1, 45, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(0).Text = "LED VERLOG:" & binval(Mid(TRAME_21C1, 45, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(1).Text = "0V APRES TIR:" & binval(Mid(TRAME_21C1, 45, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(2).Text = "RELEVAGE LVE:" & binval(Mid(TRAME_21C1, 45, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(3).Text = "AUTORISATION LVE:" & binval(Mid(TRAME_21C1, 45, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(4).Text = "MOTEUR FERMETURE:" & binval(Mid(TRAME_21C1, 45, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(5).Text = "MOTEUR OUVERTURE:" & binval(Mid(TRAME_21C1, 45, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(6).Text = "LOGIQUE FERMETURE:" & binval(Mid(TRAME_21C1, 45, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(7).Text = "LOGIQUE OUVERTURE:" & binval(Mid(TRAME_21C1, 45, 2), 8)

            ' ETAT5 is the byte at 48.
            Form2.TREE_OBD.Nodes(7).Nodes(4).Text = "ETAT5:" & Mid(TRAME_21C1, 48, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(0).Text = "ANTISCAN:" & binval(Mid(TRAME_21C1, 48, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(1).Text = "INTERROGATION CLÉ:" & binval(Mid(TRAME_21C1, 48, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(2).Text = "RELECTURE ACK OK:" & binval(Mid(TRAME_21C1, 48, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(3).Text = "RELECTURE VERLOG OK:" & binval(Mid(TRAME_21C1, 48, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(4).Text = "RESERVE VERDEM:" & binval(Mid(TRAME_21C1, 48, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(5).Text = "ENTREE LIGNE DIAG L:" & binval(Mid(TRAME_21C1, 48, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(6).Text = "TENSION BATTERY OK:" & binval(Mid(TRAME_21C1, 48, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(7).Text = "LINE VERLOG:" & binval(Mid(TRAME_21C1, 48, 2), 8)

            ' ETAT6 is the byte at 51, the last bit-field byte before the three level bytes.
            Form2.TREE_OBD.Nodes(7).Nodes(5).Text = "ETAT6:" & Mid(TRAME_21C1, 51, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C1, 51, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(1).Text = "MINI NIVEAU HUILE:" & binval(Mid(TRAME_21C1, 51, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(2).Text = "MINI NIVEAU CARBUREANT:" & binval(Mid(TRAME_21C1, 51, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(3).Text = "ALERTE TEMPERATURE EAU:" & binval(Mid(TRAME_21C1, 51, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(4).Text = "ALERTE CEINTURE DE SECURITE:" & binval(Mid(TRAME_21C1, 51, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(5).Text = "FLAG REGIME:" & binval(Mid(TRAME_21C1, 51, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(6).Text = "ENTREE LATERNERS:" & binval(Mid(TRAME_21C1, 51, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(7).Text = "ENTREE INTERUPTEUR SURVITESSE:" & binval(Mid(TRAME_21C1, 51, 2), 8)

            ' The three levels are shown as the raw hex byte, with no conversion.
            Form2.TREE_OBD.Nodes(7).Nodes(6).Text = "Niveau carburant:" & Mid(TRAME_21C1, 54, 2)
            ' The oil level is the byte at 57, shown as two hex characters.
            Form2.TREE_OBD.Nodes(7).Nodes(7).Text = "Niveau huile:" & Mid(TRAME_21C1, 57, 2)
            ' The water temperature is the byte at 60. The next field, ETAT7, starts at 63.
            Form2.TREE_OBD.Nodes(7).Nodes(8).Text = "Temperature eau:" & Mid(TRAME_21C1, 60, 2)

            ' ETAT7 goes to child 9, because children 6 to 8 hold the level bytes.
            Form2.TREE_OBD.Nodes(7).Nodes(9).Text = "ETAT7:" & Mid(TRAME_21C1, 63, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes(0).Text = "Commande cliq droit:" & binval(Mid(TRAME_21C1, 63, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes(1).Text = "Arret fixe av:" & binval(Mid(TRAME_21C1, 63, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes(2).Text = "Commande EV AR:" & binval(Mid(TRAME_21C1, 63, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes(3).Text = "Commande LV AR:" & binval(Mid(TRAME_21C1, 63, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes(4).Text = "Commande LV AV:" & binval(Mid(TRAME_21C1, 63, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes(5).Text = "-:" & binval(Mid(TRAME_21C1, 63, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes(6).Text = "-:" & binval(Mid(TRAME_21C1, 63, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(9).Nodes(7).Text = "-:" & binval(Mid(TRAME_21C1, 63, 2), 8)

            ' ETAT8 is the byte at 66 and goes to child 10.
            Form2.TREE_OBD.Nodes(7).Nodes(10).Text = "ETAT8:" & Mid(TRAME_21C1, 66, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes(0).Text = "Niveau code:" & binval(Mid(TRAME_21C1, 66, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes(1).Text = "Defaut BVA:" & binval(Mid(TRAME_21C1, 66, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes(2).Text = "Usure plaquettes:" & binval(Mid(TRAME_21C1, 66, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes(3).Text = "Feux de-:" & binval(Mid(TRAME_21C1, 66, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes(4).Text = "Feux de-:" & binval(Mid(TRAME_21C1, 66, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes(5).Text = "Feux de-:" & binval(Mid(TRAME_21C1, 66, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes(6).Text = "Commande warning:" & binval(Mid(TRAME_21C1, 66, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(10).Nodes(7).Text = "Commande cliq gauche:" & binval(Mid(TRAME_21C1, 66, 2), 8)

            ' ETAT9 is the byte at 69 and goes to child 11.
            Form2.TREE_OBD.Nodes(7).Nodes(11).Text = "ETAT9:" & Mid(TRAME_21C1, 69, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes(0).Text = "Defaut charge batterie:" & binval(Mid(TRAME_21C1, 69, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes(1).Text = "Defaut inj:" & binval(Mid(TRAME_21C1, 69, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes(2).Text = "Defaut coa:" & binval(Mid(TRAME_21C1, 69, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes(3).Text = "Defaut abs:" & binval(Mid(TRAME_21C1, 69, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes(4).Text = "Detection descente:" & binval(Mid(TRAME_21C1, 69, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes(5).Text = "Detection montee:" & binval(Mid(TRAME_21C1, 69, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes(6).Text = "Siege chauffant:" & binval(Mid(TRAME_21C1, 69, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(11).Nodes(7).Text = "Phase prechauffage:" & binval(Mid(TRAME_21C1, 69, 2), 8)

            ' ETAT10 is the byte at 72 and goes to child 12.
            Form2.TREE_OBD.Nodes(7).Nodes(12).Text = "ETAT10:" & Mid(TRAME_21C1, 72, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes(0).Text = "GMV:" & binval(Mid(TRAME_21C1, 72, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes(1).Text = "Info br AR:" & binval(Mid(TRAME_21C1, 72, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes(2).Text = "Info br AV:" & binval(Mid(TRAME_21C1, 72, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes(3).Text = "Bouton ADAC enfonce:" & binval(Mid(TRAME_21C1, 72, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes(4).Text = "Info impulsionelle:" & binval(Mid(TRAME_21C1, 72, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes(5).Text = "Surchauffage pot catalique:" & binval(Mid(TRAME_21C1, 72, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes(6).Text = "Flag traffic:" & binval(Mid(TRAME_21C1, 72, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(12).Nodes(7).Text = "Flag traffic:" & binval(Mid(TRAME_21C1, 72, 2), 8)

            ' ETAT11 is the byte at 75 and goes to child 13, the last field of 21C1, ending at
            ' character 76.
            Form2.TREE_OBD.Nodes(7).Nodes(13).Text = "ETAT11:" & Mid(TRAME_21C1, 75, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes(0).Text = "Panne memorise:" & binval(Mid(TRAME_21C1, 75, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes(1).Text = "Panne presente:" & binval(Mid(TRAME_21C1, 75, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes(2).Text = "-:" & binval(Mid(TRAME_21C1, 75, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes(3).Text = "-:" & binval(Mid(TRAME_21C1, 75, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes(4).Text = "Marche arriere:" & binval(Mid(TRAME_21C1, 75, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes(5).Text = "Pression huile:" & binval(Mid(TRAME_21C1, 75, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes(6).Text = "Mode GPL:" & binval(Mid(TRAME_21C1, 75, 2), 7)
            ' This is the last child of ETAT11, at binval position 8 of the byte at 75.
            Form2.TREE_OBD.Nodes(7).Nodes(13).Nodes(7).Text = "Defaut arbag pretensioneur:" & binval(Mid(TRAME_21C1, 75, 2), 8)

            ' etain1 to etain11 follow the ETAT numbering, not the frame positions. The level
            ' bytes at 54 to 60 are skipped, so etain7 comes from position 63.
            etain1 = HexToBin(Mid(TRAME_21C1, 36, 2))
            ' etain2 comes from position 39 and, like etain3, etain4, etain5, etain7, etain9 and
            ' etain10, it is not read by any L flag here.
            etain2 = HexToBin(Mid(TRAME_21C1, 39, 2))
            etain3 = HexToBin(Mid(TRAME_21C1, 42, 2))
            etain4 = HexToBin(Mid(TRAME_21C1, 45, 2))
            etain5 = HexToBin(Mid(TRAME_21C1, 48, 2))
            ' etain6 comes from position 51. L2D, L5D and L14G take its characters 4, 3 and 6.
            etain6 = HexToBin(Mid(TRAME_21C1, 51, 2))
            etain7 = HexToBin(Mid(TRAME_21C1, 63, 2))
            ' etain8 comes from position 66. L11D takes its character 2.
            etain8 = HexToBin(Mid(TRAME_21C1, 66, 2))
            etain9 = HexToBin(Mid(TRAME_21C1, 69, 2))
            etain10 = HexToBin(Mid(TRAME_21C1, 72, 2))
            ' etain11 comes from position 75, the last 21C1 field. L15D takes its character 6.
            etain11 = HexToBin(Mid(TRAME_21C1, 75, 2))

        End If

        ' The 21C2 layout keeps the same 3-character step, from 36 up to Etat 10 at 87. A reply
        ' must reach at least 88 characters for every field to be filled.
        TRAME_21C2 = read_trame_2621C2()
        ' The same check again: any 21C2 reply longer than 10 characters is decoded, however much
        ' of the 88-character layout it covers.
        If Len(TRAME_21C2) > 10 Then
            ' As with 21C1, the full reply is added to this branch title. The 21C0 root title is
            ' never updated here.
            Form2.TREE_OBD.Nodes(8).Text = "Trame 21C2:" & TRAME_21C2
            ' FLGPP1 is the byte at 36. Its eight children take binval positions 1 to 8 of it.
            Form2.TREE_OBD.Nodes(8).Nodes(0).Text = "FLGPP1:" & Mid(TRAME_21C2, 36, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C2, 36, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(1).Text = "1 ligne DATA pp:" & binval(Mid(TRAME_21C2, 36, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(2).Text = "0 ligne DATA pp:" & binval(Mid(TRAME_21C2, 36, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(3).Text = "-:" & binval(Mid(TRAME_21C2, 36, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(4).Text = "CC ligne clock PP:" & binval(Mid(TRAME_21C2, 36, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(5).Text = "Retour ACK PP:" & binval(Mid(TRAME_21C2, 36, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(6).Text = "CC au ligne codée PP:" & binval(Mid(TRAME_21C2, 36, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(7).Text = "C0 ou CC au ligne codée PP-:" & binval(Mid(TRAME_21C2, 36, 2), 8)

            ' FLGPM1 is the byte at 39.
            Form2.TREE_OBD.Nodes(8).Nodes(1).Text = "FLGPM1:" & Mid(TRAME_21C2, 39, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C2, 39, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes(1).Text = "1 ligne DATA pm:" & binval(Mid(TRAME_21C2, 39, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes(2).Text = "0 ligne DATA pm:" & binval(Mid(TRAME_21C2, 39, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes(3).Text = "-:" & binval(Mid(TRAME_21C2, 39, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes(4).Text = "CC ligne clock pm:" & binval(Mid(TRAME_21C2, 39, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes(5).Text = "Retour ack pm:" & binval(Mid(TRAME_21C2, 39, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes(6).Text = "CC au + ligne codée pm:" & binval(Mid(TRAME_21C2, 39, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes(7).Text = "CO ou CC au 0 ligne codée pm:" & binval(Mid(TRAME_21C2, 39, 2), 8)

            ' The two counters at 42 and 45 are shown as raw hex bytes.
            Form2.TREE_OBD.Nodes(8).Nodes(2).Text = "Nombre de resets au chaud:" & Mid(TRAME_21C2, 42, 2)

            ' The second counter is the byte at 45. It goes to child 3 and has no bit breakdown.
            Form2.TREE_OBD.Nodes(8).Nodes(3).Text = "Nombre de reco tr avec 1ére lect echoué:" & Mid(TRAME_21C2, 45, 2)

            ' FLGPP2 is the byte at 48. It goes to child 4, just after the two counters.
            Form2.TREE_OBD.Nodes(8).Nodes(4).Text = "FLGPP2:" & Mid(TRAME_21C2, 48, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes(0).Text = "Usure plaquettes PP:" & binval(Mid(TRAME_21C2, 48, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes(1).Text = "Defaut niveau code PP:" & binval(Mid(TRAME_21C2, 48, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes(2).Text = "Defaut COA pp:" & binval(Mid(TRAME_21C2, 48, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes(3).Text = "Defaut ABS pp:" & binval(Mid(TRAME_21C2, 48, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes(4).Text = "Defaut CO jauge GPL pp:" & binval(Mid(TRAME_21C2, 48, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes(5).Text = "Defaut charge batterie pp:" & binval(Mid(TRAME_21C2, 48, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes(6).Text = "Defaut prechauffage pp:" & binval(Mid(TRAME_21C2, 48, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes(7).Text = "Surchauffage pot catalique pp:" & binval(Mid(TRAME_21C2, 48, 2), 8)

            ' FLGPP3 is the byte at 51. flgpp3 takes the same slice below and feeds L3G.
            Form2.TREE_OBD.Nodes(8).Nodes(5).Text = "FLGPP3:" & Mid(TRAME_21C2, 51, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes(0).Text = "Mini niveau huile pp:" & binval(Mid(TRAME_21C2, 51, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes(1).Text = "-:" & binval(Mid(TRAME_21C2, 51, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes(2).Text = "Mini pression huile pp:" & binval(Mid(TRAME_21C2, 51, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes(3).Text = "Defaut airbag ou pretensioneur pp:" & binval(Mid(TRAME_21C2, 51, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes(4).Text = "Defaut inj pp:" & binval(Mid(TRAME_21C2, 51, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes(5).Text = "Temperature eau ou gmv pp:" & binval(Mid(TRAME_21C2, 51, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes(6).Text = "-:" & binval(Mid(TRAME_21C2, 51, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes(7).Text = "Defaut BVA pp:" & binval(Mid(TRAME_21C2, 51, 2), 8)

            ' FLGPP4 is the byte at 54, the last of the pp bytes.
            Form2.TREE_OBD.Nodes(8).Nodes(6).Text = "FLGPP4:" & Mid(TRAME_21C2, 54, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes(0).Text = "Defaut regime moteur pp:" & binval(Mid(TRAME_21C2, 54, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes(1).Text = "Blocage jauge carburant pp:" & binval(Mid(TRAME_21C2, 54, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes(2).Text = "Defaut CO sonde niveau d'huile pp:" & binval(Mid(TRAME_21C2, 54, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes(3).Text = "Defaut CC sonde niveau d'huile pp:" & binval(Mid(TRAME_21C2, 54, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes(4).Text = "Defaut CC temperature ext pp:" & binval(Mid(TRAME_21C2, 54, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes(5).Text = "Defaut CC temperature eau pp:" & binval(Mid(TRAME_21C2, 54, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes(6).Text = "Defaut CO jauge carburant pp:" & binval(Mid(TRAME_21C2, 54, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes(7).Text = "Defaut debimetre pp:" & binval(Mid(TRAME_21C2, 54, 2), 8)

            ' FLGPM2 is the byte at 57, the first pm byte after FLGPM1.
            Form2.TREE_OBD.Nodes(8).Nodes(7).Text = "FLGPM2:" & Mid(TRAME_21C2, 57, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes(0).Text = "Usure plaquettes pm:" & binval(Mid(TRAME_21C2, 57, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes(1).Text = "Defaut niveau code pm:" & binval(Mid(TRAME_21C2, 57, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes(2).Text = "Defaut COA pm:" & binval(Mid(TRAME_21C2, 57, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes(3).Text = "Defaut ABS pm:" & binval(Mid(TRAME_21C2, 57, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes(4).Text = "Defaut CO jauge GPL pm:" & binval(Mid(TRAME_21C2, 57, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes(5).Text = "Defaut charge batterie pm:" & binval(Mid(TRAME_21C2, 57, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes(6).Text = "Defaut prechauffage pm:" & binval(Mid(TRAME_21C2, 57, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes(7).Text = "Surchauffage pot catalique pm:" & binval(Mid(TRAME_21C2, 57, 2), 8)

            ' FLGPM3 is the byte at 60.
            Form2.TREE_OBD.Nodes(8).Nodes(8).Text = "FLGPM3:" & Mid(TRAME_21C2, 60, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes(0).Text = "Mini niveau huile pm:" & binval(Mid(TRAME_21C2, 60, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes(1).Text = "-:" & binval(Mid(TRAME_21C2, 60, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes(2).Text = "Mini pression huile pm:" & binval(Mid(TRAME_21C2, 60, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes(3).Text = "Defaut airbag ou pretensioneur pm:" & binval(Mid(TRAME_21C2, 60, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes(4).Text = "Defaut inj pm:" & binval(Mid(TRAME_21C2, 60, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes(5).Text = "Temperature eau ou gmv pm:" & binval(Mid(TRAME_21C2, 60, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes(6).Text = "-:" & binval(Mid(TRAME_21C2, 60, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes(7).Text = "Defaut BVA pm:" & binval(Mid(TRAME_21C2, 60, 2), 8)

            ' FLGPM4 is the byte at 63.
            Form2.TREE_OBD.Nodes(8).Nodes(9).Text = "FLGPM4:" & Mid(TRAME_21C2, 63, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes(0).Text = "Defaut regime moteur pm:" & binval(Mid(TRAME_21C2, 63, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes(1).Text = "Blocage jauge carburant pm:" & binval(Mid(TRAME_21C2, 63, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes(2).Text = "Defaut CO sonde niveau d'huile pm:" & binval(Mid(TRAME_21C2, 63, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes(3).Text = "Defaut CC sonde niveau d'huile pm:" & binval(Mid(TRAME_21C2, 63, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes(4).Text = "Defaut CC temperature ext pm:" & binval(Mid(TRAME_21C2, 63, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes(5).Text = "Defaut CC temperature eau pm:" & binval(Mid(TRAME_21C2, 63, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes(6).Text = "Defaut CO jauge carburant pm:" & binval(Mid(TRAME_21C2, 63, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes(7).Text = "Defaut debimetre pm:" & binval(Mid(TRAME_21C2, 63, 2), 8)

            ' FLGP is the byte at 66. It is shown as bits but not stored in any variable.
            Form2.TREE_OBD.Nodes(8).Nodes(10).Text = "FLGP:" & Mid(TRAME_21C2, 66, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C2, 66, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes(1).Text = "-:" & binval(Mid(TRAME_21C2, 66, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes(2).Text = "Retour ack manquant pm:" & binval(Mid(TRAME_21C2, 66, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes(3).Text = "Ligne hayon cc+ pm:" & binval(Mid(TRAME_21C2, 66, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes(4).Text = "Ligne hayon cc0 pm:" & binval(Mid(TRAME_21C2, 66, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes(5).Text = "Retour ack manquant pp:" & binval(Mid(TRAME_21C2, 66, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes(6).Text = "Ligne hayon cc+ pp:" & binval(Mid(TRAME_21C2, 66, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes(7).Text = "Ligne hayon cc0 pp:" & binval(Mid(TRAME_21C2, 66, 2), 8)

            ' The CAN error counters are raw hex bytes, shown without conversion.
            Form2.TREE_OBD.Nodes(8).Nodes(11).Text = "Compteur erreur TX CAN:" & Mid(TRAME_21C2, 69, 2)
            ' The RX counter at 72 goes to child 12. The TX counter at 69 goes to child 11.
            Form2.TREE_OBD.Nodes(8).Nodes(12).Text = "Compteur erreur RX CAN:" & Mid(TRAME_21C2, 72, 2)

            ' Etat 8 is the byte at 75 and goes to child 13.
            Form2.TREE_OBD.Nodes(8).Nodes(13).Text = "Etat 8:" & Mid(TRAME_21C2, 75, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C2, 75, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes(1).Text = "-:" & binval(Mid(TRAME_21C2, 75, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes(2).Text = "-:" & binval(Mid(TRAME_21C2, 75, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes(3).Text = "-:" & binval(Mid(TRAME_21C2, 75, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes(4).Text = "-:" & binval(Mid(TRAME_21C2, 75, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes(5).Text = "-:" & binval(Mid(TRAME_21C2, 75, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes(6).Text = "-:" & binval(Mid(TRAME_21C2, 75, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes(7).Text = "-:" & binval(Mid(TRAME_21C2, 75, 2), 8)

            ' The second TX counter, at 78, goes to child 14, not child 11.
            Form2.TREE_OBD.Nodes(8).Nodes(14).Text = "Compteur erreur TX CAN:" & Mid(TRAME_21C2, 78, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(15).Text = "Compteur erreur RX CAN:" & Mid(TRAME_21C2, 81, 2)

            ' Etat 9 is the byte at 84 and goes to child 16.
            Form2.TREE_OBD.Nodes(8).Nodes(16).Text = "Etat 9:" & Mid(TRAME_21C2, 84, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C2, 84, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes(1).Text = "-:" & binval(Mid(TRAME_21C2, 84, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes(2).Text = "-:" & binval(Mid(TRAME_21C2, 84, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes(3).Text = "-:" & binval(Mid(TRAME_21C2, 84, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes(4).Text = "-:" & binval(Mid(TRAME_21C2, 84, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes(5).Text = "-:" & binval(Mid(TRAME_21C2, 84, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes(6).Text = "-:" & binval(Mid(TRAME_21C2, 84, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes(7).Text = "-:" & binval(Mid(TRAME_21C2, 84, 2), 8)

            ' Etat 10 is the byte at 87, ending at character 88. That is why a reply needs at
            ' least 88 characters to fill every 21C2 field.
            Form2.TREE_OBD.Nodes(8).Nodes(17).Text = "Etat 10:" & Mid(TRAME_21C2, 87, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes(0).Text = "-:" & binval(Mid(TRAME_21C2, 87, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes(1).Text = "-:" & binval(Mid(TRAME_21C2, 87, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes(2).Text = "-:" & binval(Mid(TRAME_21C2, 87, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes(3).Text = "-:" & binval(Mid(TRAME_21C2, 87, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes(4).Text = "-:" & binval(Mid(TRAME_21C2, 87, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes(5).Text = "-:" & binval(Mid(TRAME_21C2, 87, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes(6).Text = "-:" & binval(Mid(TRAME_21C2, 87, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes(7).Text = "-:" & binval(Mid(TRAME_21C2, 87, 2), 8)


            ' The pp flags are taken from 36, 48, 51 and 54, and the pm flags from 39, 57, 60 and
            ' 63. The assignment order here does not follow the frame order.
            flgpp1 = HexToBin(Mid(TRAME_21C2, 36, 2))
            ' flgpm1 comes from position 39. None of the L flags below read it.
            flgpm1 = HexToBin(Mid(TRAME_21C2, 39, 2))
            ' flgpp2 comes from position 48, the first pp byte after the two counters.
            flgpp2 = HexToBin(Mid(TRAME_21C2, 48, 2))
            flgpm2 = HexToBin(Mid(TRAME_21C2, 57, 2))
            ' flgpp3 comes from position 51. Only its character 1 is used, by L3G.
            flgpp3 = HexToBin(Mid(TRAME_21C2, 51, 2))
            flgpm3 = HexToBin(Mid(TRAME_21C2, 60, 2))
            flgpp4 = HexToBin(Mid(TRAME_21C2, 54, 2))
            ' flgpm4 comes from position 63. As with flgpm1 to flgpm3, no L flag here reads it.
            flgpm4 = HexToBin(Mid(TRAME_21C2, 63, 2))

        End If

        ' The L flags mix fixed "0" or "1" text with slices of the kept bit strings. The fixed
        ' ones never change with the panel's reply.
        Form2.L1G = "0"
        ' L1D and L2G are set to "1" on every pass, whatever the panel sent.
        Form2.L1D = "1"
        ' L2G is the second fixed "1". Every other fixed L flag is "0".
        Form2.L2G = "1"
        ' The etain, flgpp and config strings are read as they stand after the blocks above. If a
        ' frame failed this pass, the values from an earlier pass are used, or whatever those
        ' variables held before any read.
        Form2.L2D = Mid(etain6, 4, 1)
        ' L3G takes character 1 of flgpp3. If flgpp3 is shorter than 1 character, Mid returns an
        ' empty string and L3G gets that.
        Form2.L3G = Mid(flgpp3, 1, 1)
        ' The fixed "0" flags between here and L20G are written on every pass and overwrite
        ' whatever the L flags held before.
        Form2.L3D = "0"
        Form2.L4G = "0"
        Form2.L4D = "0"
        Form2.L5G = "0"
        ' L5D takes character 3 of etain6, the string built from 21C1 position 51.
        Form2.L5D = Mid(etain6, 3, 1)
        Form2.L6G = "0"
        Form2.L6D = "0"
        ' L7G and L7D take characters 3 and 2 of etain1, both built from the byte at 21C1 position
        ' 36.
        Form2.L7G = Mid(etain1, 3, 1)
        Form2.L7D = Mid(etain1, 2, 1)
        Form2.L8G = "0"
        Form2.L8D = "0"
        Form2.L9G = "0"
        Form2.L9D = "0"
        Form2.L10G = "0"
        Form2.L10D = "0"
        Form2.L11G = "0"
        ' L11D takes character 2 of etain8, built from the byte at 21C1 position 66.
        Form2.L11D = Mid(etain8, 2, 1)
        Form2.L12G = "0"
        Form2.L12D = "0"
        Form2.L13G = "0"
        Form2.L13D = "0"
        ' L14G takes character 6 of etain6, the third L flag drawn from that one byte.
        Form2.L14G = Mid(etain6, 6, 1)
        Form2.L14D = "0"
        Form2.L15G = "0"
        ' L15D takes character 6 of etain11, built from the byte at 21C1 position 75.
        Form2.L15D = Mid(etain11, 6, 1)
        ' L16G takes character 8 of config5. Mid returns an empty string if config5 has fewer than
        ' 8 characters, so a short bit string gives an empty flag rather than an error.
        Form2.L16G = Mid(config5, 8, 1)
        ' L16D takes character 7 of config5, one place before L16G's.
        Form2.L16D = Mid(config5, 7, 1)
        Form2.L17G = "0"
        ' L17D takes character 4 of config5. L18G and L18D next take characters 3 and 6.
        Form2.L17D = Mid(config5, 4, 1)
        Form2.L18G = Mid(config5, 3, 1)
        Form2.L18D = Mid(config5, 6, 1)
        Form2.L19G = "0"
        ' L19D takes character 7 of config4, built from 21C0 position 60.
        Form2.L19D = Mid(config4, 7, 1)
        Form2.L20G = "0"
        ' L20D takes character 2 of config4 and is the last flag set. No flag beyond L20 is
        ' written here.
        Form2.L20D = Mid(config4, 2, 1)

    End Sub


    ''' <summary>
    ''' Sends one of three write frames when column 4 of the operations grid is clicked. The row
    ''' index picks the frame, so it must match the row order built in Tree_Fiche_55. Clicks in
    ''' other columns do nothing.
    ''' </summary>
    Sub OUTPUT_FICHE_55(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' date_val is used only in the row 2 branch. The other two frames are fixed strings.
        Dim date_val As String
        ' The three If blocks are separate, not ElseIf. Because RowIndex can match only one of 0,
        ' 1 or 2, at most one frame is sent per click. And evaluates both comparisons here, which
        ' has no side effect.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            ' The last byte is the sum of the bytes before it: 0x02 + 0x45 = 0x47.
            write_trame("024547")
        End If
        ' Row 1 sends the frame listed as 37 in the operations grid.
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            ' The same rule gives the last byte here: 0x02 + 0x37 = 0x39.
            write_trame("023739")
        End If
        ' Row 2 is the only command that adds user text to the frame.
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            ' date_val is set to empty and then takes the cell's Value, which is an Object,
            ' through implicit conversion to String. The cell holds "-" from Tree_Fiche_55 until
            ' the user edits it.
            date_val = ""

            ' The date text is taken exactly as typed in column 2 and is inserted into the frame
            ' unchanged. An empty cell gives just the header and the trailing byte.
            date_val = Form2.Grid_OBD_Op.Rows(2).Cells(2).Value
            ' The trailing part is cs of the exact text sent before it, so the header and date_val must
            ' be the same in both places.
            write_trame("044001" & date_val & cs("044001" & date_val))

        End If



    End Sub
End Module
