''' <summary>
''' Opens a diagnostic session with the unit at address 26 at 10400 baud, builds a fixed tree and
''' grid for its frames, and fills them from the identification frame and from shared frame strings.
''' Init_Fiche_67 stops the periodic timers and runs the init exchange: init word, wake-up dialog,
''' sync wait, keyword read and the 0x70 reply. It then reads the identification frame and restarts
''' the timers. Tree_Fiche_67 must run once on an empty TREE_OBD and Grid_OBD_ID, because
''' Fill_Fiche_67_F writes into nodes and rows purely by index. Fill_Fiche_67_F re-reads the
''' identification frame over the open session and sets the L1G..L20D fields from bits of
''' TRAME_3152, TRAME_3153 and TRAME_3154. That identification read is why Init must come first.
''' </summary>
Module fiche_67
    Sub Init_Fiche_67()
        ' These intervals only take effect when Timer4A and Timer5A are enabled again at the end
        ' of this method, after the handshake.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay disabled until the identification frame has been read, so their
        ' tick handlers cannot run in the middle of the init exchange.
        Form2.Timer1.Enabled = False 'ECU
        Form2.Timer2.Enabled = False 'ECU
        '2. configuration bus diag et init protocol ISO
        'REM -------------------------------------------------------------------
        'REM ------   ALLUMER PODER  12V POUR LA CONFIG -----------------------
        'REM  -------------------------------------------------------------------
        'DLINIT
        word1 = init_a("26")                 'INITVITH 0x26 avec W1 = 0x9090 W2 = 0xF6 (initialisation adresse forcée) statut ici init =1

        ' The init word from init_a for address "26" goes out with the 10400 baud rate. The same
        ' address and rate are shown in the text boxes at the end, so a change here should be
        ' mirrored there.
        dialog(10400, "26", word1)
        ' Each fixed pause here sets the handshake timing. Shortening or removing one changes when
        ' the next read or write happens relative to the unit.
        Threading.Thread.Sleep(300)

        '5. attendre octet sync HEX 55 ( octet cléf )
        wait_00()

        ' The keywords are read as text and shown only in TextBox_Kw. The "Keyword1: D0" and
        ' "Keyword2: 8F" tree labels are fixed strings and do not come from this value.
        keywords = read_line_obd2("> ")   'vérifier si on a bien deux mots keywords = D0 + 8F  ( peut varier )
        'REM pause
        Threading.Thread.Sleep(50)
        'REM 7. envoi complément mot cléf positif par le hard interface
        txbyte = &H70
        ' Sends the single byte in txbyte. 0x70 is the bitwise complement of 0x8F, the keyword 2
        ' value in the tree labels. The byte is a constant here and is not computed from the
        ' keywords just read.
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
        'REM pause
        Threading.Thread.Sleep(100)
        ' Logs the sent byte in the dialog box by appending, so earlier exchange lines stay
        ' visible.
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf + " T KW2\ 0x70"
        ' The answer to the 0x70 byte is read but not stored. The identification request that
        ' follows starts only after this read returns.
        read_line_obd2("> ")  'deviner réponse 'send byte check->' K2'
        'REM pause
        'REM 8. envoi complément mot cléf positif par le hard interface
        idcom = read_trame_id_262180()
        ' The four timers are restarted only here, once the session is set up, using the intervals
        ' set at the top for Timer4A and Timer5A.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True  'ECU
        Form2.Timer2.Enabled = True  'ECU
        'REM configuration bus diag et init protocole adresse 
        Form2.TextBox_Ad.Text = "26"
        Form2.TextBox_Kw.Text = keywords
        ' The string follows the usual serial notation: 10400 baud, no parity, 8 data bits, 1 stop
        ' bit.
        Form2.TextBox_Bd.Text = "10400,N,8,1"

    End Sub

    ''' <summary>
    ''' Every call appends nodes and rows, and nothing is cleared. The index-based lookups assume
    ''' the tree started empty. Top-level order is 0 Addres, 1 Keyword1, 2 Keyword2, 3 Trame 2180, 4
    ''' Trame 21A3, 5 Trame 21A4, 6 Trame 21C0, 7 Trame 21C1, 8 Trame 21C2 and 9 Trame 21C3. If one
    ''' node already existed, Nodes(3) would point at "Addres: 26" instead.
    ''' </summary>
    Sub Tree_Fiche_67()
        Form2.TREE_OBD.Nodes.Add("Addres: 26")
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' Nodes(3) is the "Trame 2180:" node just added. Its eight children, in order 0 to 7, are
        ' the slots Fill_Fiche_67_F relabels by index.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Model:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")

        ' Rows 0 to 7 mirror the same eight identification fields in the same order.
        ' Fill_Fiche_67_F writes each value into column 2, so the grid needs at least four
        ' columns.
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Diag", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Model", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Calibration", "-", "-")

        ' The 21A3 and 21A4 nodes get no children, and Fill_Fiche_67_F does not change them.
        Form2.TREE_OBD.Nodes.Add("Trame 21A3:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A4:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        ' Under Nodes(6), the children are Config1 at 0 and Config2 at 1, each with eight entries.
        ' Five plain leaves follow at 2 to 6, then the ":" group at 7, Config5 at 8, Config6 at 9
        ' and Config7 at 10.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("0V TRF:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Plafonier Temporisé:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Type carburant:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Type verlog:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Source antidémarrage:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Présence antidemarrage:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config2:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Apprentisage systeme:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Apprentisage clés:")
        ' These five leaves have no children and take indexes 2 to 6. That is why the next group
        ' with children is addressed as Nodes(7).
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Durée déprotection APC:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Durée déprotection APC mode dégradé:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Temporasation anti-scan proc manuelle:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Time-out apprentisage clés:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Temps max recoinaissance clé transpondeur:")
        ' This node has the bare label ":" and is child 7 of Trame 21C0. The eight entries below
        ' attach to it.
        Form2.TREE_OBD.Nodes(6).Nodes.Add(":")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("LV impulsionnel conducteur:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Alarme sonore oublié clé:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Asservissement EV-AR sur EV-AV:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Commande EV-AV impulsionelle:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Asservissement EV-AR a la vitesse vehicule:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Pilotage des warnings par alarme:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Commande du LV conducteur hors APC:")
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("Alarme porte ouverte véhicule roulant:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config5:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("ADAC:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Affichage temperature eau init:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type motorisation:")
        ' Children are positional, so repeated labels such as the four "Type motorisation:"
        ' entries are still separate slots. Removing one shifts every later index in the group.
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type motorisation:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type motorisation:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type motorisation:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Affichage OFF radio:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Type de conduite:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config6:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("Module hayon:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("MIL:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("Pot catalique:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("BVA:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("COA:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("INJ ou VP20:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("ABS:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("Airbag:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Config7:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Type de lunette AR:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Type airbag:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Version de BII:")
        ' Both Config7 labels here repeat in pairs, like the motorisation entries, and each still
        ' takes its own position.
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Version de BII:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Version de combiné:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Version de combiné:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Combiné de parametre:")

        ' Nodes(7) is Trame 21C1. ETAT1 to ETAT5 sit at indexes 0 to 4, each with eight children.
        Form2.TREE_OBD.Nodes.Add("Trame 21C1:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT1:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("HAYON:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("ACC:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("ARR:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("AVG:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("AVD:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("COMVER:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("COMDEF:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT2:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("RESYNCHRO:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("APPRENTISAGE TELECOMMANDE:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("SOURCE COMMAND:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("LAST COMMAND:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("FIRST KEY:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("TYPE IR:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("CODE OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("FRAME OK:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT3:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("FIRST KEY:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("EN COURSE APPRENTISAGE:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("ANTIVOL:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("MODE PROTEGE FORCE:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("APPRENTISAGE TR:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CODE CLÉ VALIDE:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CODE CLÉ RECU:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CLÉ ABSENTE:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT4:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("LED VERLOG:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("0V APRES TIR:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("RELEVAGE LVE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("AUTORISATION LVE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("MOTEUR FERMETURE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("MOTEUR OUVERTURE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("LOGIQUE FERMETURE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("LOGIQUE OUVERTURE:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("ETAT5:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("ANTISCAN:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("INTERROGATION CLÉ:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("RELECTURE ACK OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("RELECTURE VERLOG OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("RESERVE VERDEM:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("ENTREE LIGNE DIAG L:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("TENSION BATTERY OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("LINE VERLOG:")

        ' Nodes(8) is Trame 21C2. FLGPP1 is 0, FLGPM1 is 1, two counters are 2 and 3, FLGPP2 to
        ' FLGPP4 are 4 to 6, FLGPM2 to FLGPM4 are 7 to 9 and FLGP is 10. Two CAN counters at 11
        ' and 12 put Etat 8 at 13.
        Form2.TREE_OBD.Nodes.Add("Trame 21C2:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("1 ligne DATA pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("0 ligne DATA pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("CC ligne clock PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Retour ACK PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("CC au ligne codée PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("C0 ou CC au ligne codée PP-:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("1 ligne DATA pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("0 ligne DATA pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CC ligne clock pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("Retour ack pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CC au + ligne codée pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CO ou CC au 0 ligne codée pm:")

        ' These two counters have no children and fill indexes 2 and 3. That is why FLGPP2 is
        ' reached as Nodes(4).
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Nombre de resets au chaud:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Nombre de reco tr avec 1ére lect echoué:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Usure plaquettes PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut niveau code PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut COA pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut ABS pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut CO jauge GPL pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut charge batterie pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Defaut prechauffage pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(4).Nodes.Add("Surchauffage pot catalique pp:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Mini niveau huile pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Mini pression huile pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Defaut airbag ou pretensioneur pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Defaut inj pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Temperature eau ou gmv pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(5).Nodes.Add("Defaut BVA pp:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut regime moteur pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Blocage jauge carburant pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CO sonde niveau d'huile pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CC sonde niveau d'huile pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CC temperature ext pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CC temperature eau pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut CO jauge carburant pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(6).Nodes.Add("Defaut debimetre pp:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Usure plaquettes pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut niveau code pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut COA pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut ABS pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut CO jauge GPL pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut charge batterie pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Defaut prechauffage pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(7).Nodes.Add("Surchauffage pot catalique pm:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Mini niveau huile pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Mini pression huile pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Defaut airbag ou pretensioneur pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Defaut inj pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Temperature eau ou gmv pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(8).Nodes.Add("Defaut BVA pm:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut regime moteur pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Blocage jauge carburant pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CO sonde niveau d'huile pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CC sonde niveau d'huile pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CC temperature ext pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CC temperature eau pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut CO jauge carburant pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(9).Nodes.Add("Defaut debimetre pm:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGP:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Retour ack manquant pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Ligne hayon cc+ pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Ligne hayon cc0 pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Retour ack manquant pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Ligne hayon cc+ pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(10).Nodes.Add("Ligne hayon cc0 pp:")

        ' The leaf counters at 11 and 12 push Etat 8 to index 13.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Compteur erreur TX CAN:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Compteur erreur RX CAN:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat 8:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(13).Nodes.Add("-:")
        ' A second TX/RX counter pair with the same labels takes 14 and 15. That puts Etat 9 at 16
        ' and Etat 10 right after it at 17.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Compteur erreur TX CAN:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Compteur erreur RX CAN:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat 9:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat 10:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(17).Nodes.Add("-:")

        ' Nodes(9) is Trame 21C3, with three date-part children that Fill_Fiche_67_F does not set.
        Form2.TREE_OBD.Nodes.Add("Trame 21C3:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Année:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Mois:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Jour:")
    End Sub

    ''' <summary>
    ''' The identification frame is requested again here, which relies on the session from
    ''' Init_Fiche_67. All writes go to indexes created by Tree_Fiche_67.
    ''' </summary>
    Sub Fill_Fiche_67_F()

        ' TRAME_ID is shared and kept after this method. It is also written to TextBox_Frame at
        ' the end.
        TRAME_ID = read_trame_id_262180()
        ' Len > 10 only decides whether the labels are updated. Mid never throws past the end of
        ' the string, so a frame shorter than 91 characters leaves the later fields short or empty
        ' rather than failing.
        If Len(TRAME_ID) > 10 Then
            ' Mid is 1-based, and each field starts one character after the previous one ends. ECU
            ' covers 24 to 37, and 24 + 14 = 38 is skipped, so Diag covers 39 to 40. Supplier then
            ' covers 42 to 49, Hardware 51 to 64, Program 66 to 70, Version 72 to 76, Model 78 to
            ' 82 and Calibration 84 to 91.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification) " & TRAME_ID
            ' The widths 14, 2, 8 and 5 fit 3n−1 characters. If the frame is two-character groups
            ' with one separator, 14 characters would be five groups.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(TRAME_ID, 24, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(TRAME_ID, 39, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(TRAME_ID, 42, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Hardware:  " & Mid(TRAME_ID, 51, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Program:  " & Mid(TRAME_ID, 66, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version:  " & Mid(TRAME_ID, 72, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Model:  " & Mid(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration:  " & Mid(TRAME_ID, 84, 8)

            ' Column 2 of rows 0 to 7 gets the same substrings as the tree children above. An
            ' offset changed in one block must be changed in the other.
            Form2.Grid_OBD_ID.Rows.Item(0).Cells(2).Value = Mid(TRAME_ID, 24, 14)
            Form2.Grid_OBD_ID.Rows.Item(1).Cells(2).Value = Mid(TRAME_ID, 39, 2)
            Form2.Grid_OBD_ID.Rows.Item(2).Cells(2).Value = Mid(TRAME_ID, 42, 8)
            Form2.Grid_OBD_ID.Rows.Item(3).Cells(2).Value = Mid(TRAME_ID, 51, 14)
            Form2.Grid_OBD_ID.Rows.Item(4).Cells(2).Value = Mid(TRAME_ID, 66, 5)
            Form2.Grid_OBD_ID.Rows.Item(5).Cells(2).Value = Mid(TRAME_ID, 72, 5)
            Form2.Grid_OBD_ID.Rows.Item(6).Cells(2).Value = Mid(TRAME_ID, 78, 5)
            Form2.Grid_OBD_ID.Rows.Item(7).Cells(2).Value = Mid(TRAME_ID, 84, 8)
        End If

        ' The L fields come in G/D pairs holding "0"/"1" strings. Each is either a constant or the
        ' binval result for one bit position in a slice of a shared frame string.
        Form2.L1G = ("0")
        Form2.L1D = ("1")

        ' L2G is set to "1" when the bit value is "0". Otherwise it is set to "0" on this
        ' call.
        If binval(Mid(TRAME_3154, 24, 2), 7) = ("0") Then Form2.L2G = ("1") Else Form2.L2G = ("0")
        ' L2D takes the raw binval result that L2G was derived from, with binval called a second
        ' time on the same slice and position.
        Form2.L2D = (binval(Mid(TRAME_3154, 24, 2), 7))

        Form2.L3G = ("0")
        ' L3D reads the same TRAME_3154 slice at 24 as L2, at position 8 instead of 7.
        Form2.L3D = (binval(Mid(TRAME_3154, 24, 2), 8))

        ' L4, L6, L14, L15 and L16 are constant on both sides, so no frame content affects them.
        Form2.L4G = ("0")
        Form2.L4D = ("0")

        ' L5 combines two frames: L5G uses the TRAME_3153 slice at 27, and L5D uses a
        ' three-character TRAME_3152 slice at 24. That is the only three-character slice in this
        ' method.
        Form2.L5G = (binval(Mid(TRAME_3153, 27, 2), 8))
        ' TRAME_3152, TRAME_3153 and TRAME_3154 are not requested here. These lines use whatever
        ' those strings hold at call time, so they should be loaded before this method runs.
        Form2.L5D = (binval(Mid(TRAME_3152, 24, 3), 1))

        Form2.L6G = ("0")
        Form2.L6D = ("0")

        Form2.L7G = ("0")
        Form2.L7D = (binval(Mid(TRAME_3153, 27, 2), 7))

        ' Both halves of L8 come from the same TRAME_3153 slice at 27, at positions 5 and 4.
        Form2.L8G = (binval(Mid(TRAME_3153, 27, 2), 5))
        Form2.L8D = (binval(Mid(TRAME_3153, 27, 2), 4))

        Form2.L9G = ("0")
        ' L9D reads exactly the same slice and position as L2D (TRAME_3154 at 24, position 7).
        Form2.L9D = (binval(Mid(TRAME_3154, 24, 2), 7))

        Form2.L10G = ("0")
        ' TRAME_3153 is sliced at 24, 27 and 30, three characters apart. Slice 24 feeds L10D,
        ' L12D, L13D and L17D. Slice 27 feeds L5G, L7D, L8 and L11D. Slice 30 feeds L18G, L19G and
        ' L20D.
        Form2.L10D = (binval(Mid(TRAME_3153, 24, 2), 2))

        Form2.L11G = ("0")
        Form2.L11D = (binval(Mid(TRAME_3153, 27, 2), 2))

        Form2.L12G = ("0")
        Form2.L12D = (binval(Mid(TRAME_3153, 24, 2), 8))

        Form2.L13G = ("0")
        Form2.L13D = (binval(Mid(TRAME_3153, 24, 2), 5))

        Form2.L14G = ("0")
        Form2.L14D = ("0")

        Form2.L15G = ("0")
        Form2.L15D = ("0")

        Form2.L16G = ("0")
        Form2.L16D = ("0")

        Form2.L17G = ("0")
        Form2.L17D = (binval(Mid(TRAME_3153, 24, 2), 6))
        ' From L18 onward, the G side reads the frame and the D side is fixed at "0", the reverse
        ' of most pairs above.
        Form2.L18G = (binval(Mid(TRAME_3153, 30, 2), 5))
        Form2.L18D = ("0")
        Form2.L19G = (binval(Mid(TRAME_3153, 30, 2), 6))
        Form2.L19D = ("0")
        Form2.L20G = ("0")
        Form2.L20D = (binval(Mid(TRAME_3153, 30, 2), 2))

        ' Clearing first means the box holds only the current identification frame and a line
        ' break after each call, instead of collecting every frame.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_ID & vbCrLf

    End Sub
End Module
