''' <summary>
''' Runs one diagnostic profile over a serial link: it opens a session at address "29", lays out the
''' tree and grid rows that describe the unit's frames, and later fills them from four frames read
''' back. Init_Fiche_61 performs the handshake and a first identification read. Tree_Fiche_61 builds
''' TREE_OBD and the Form2 grids at fixed positions, and Fill_Fiche_61_F writes into those positions
''' by index, so Tree_Fiche_61 must have run on an empty tree first. Replies are handled as text of
''' two-digit hex bytes separated by spaces, so fields are cut out with Mid at offsets that step by
''' three characters. State is shared through Form2 controls and through variables such as keywords,
''' TRAME_ID and the TRAME_21Ax strings.
''' </summary>
Module Fiche_61


    ''' <summary>
    ''' Opens the session and reads the identification frame once. The intervals are set first so
    ''' they are in place when the timers are switched back on at the end. Intervals are in
    ''' milliseconds: 2 s for Timer4A and 4 s for Timer5A.
    ''' </summary>
    Sub Init_Fiche_61()
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay stopped from here until after the last frame read, so they are
        ' off while the handshake replies are read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' init_a builds a value from the address "29". dialog then uses it with the same address
        ' and 10400, the same rate later shown in TextBox_Bd.
        word1 = init_a("29")
        dialog(10400, "29", word1)
        ' Thread.Sleep blocks the running thread. On the plain path the pauses add up to 300 + 50
        ' = 350 ms, and on the keyword path to 350 + 50 + 100 + 50 = 550 ms, not counting waits
        ' inside the called routines.
        Threading.Thread.Sleep(300)
        wait_00()

        ' keywords keeps the raw reply text. It is tested below and later copied unchanged into
        ' TextBox_Kw.
        keywords = read_line_obd2("> ")

        Threading.Thread.Sleep(50)

        ' The pair is accepted at two positions three characters apart, one "XX " byte field, so a
        ' reply whose "D0 8F" begins at character 12 instead of 9 still matches. These are the
        ' same two values listed as Keyword1 and Keyword2 in the tree.
        If Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F" Then
            Threading.Thread.Sleep(50)
            txbyte = &H70
            ' Only on this path is the extra byte in txbyte written through the FTDI D2XX handle
            ' held in D2XX_Unit_NET.
            FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, txbyte, 1, 1)
            Threading.Thread.Sleep(100)
            ' The log line is appended after a CRLF to the existing dialog text, so earlier
            ' entries stay visible.
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf + " T KW2\ 0x70"
            ' The reply to the written byte is read and its value discarded before the soft name
            ' is set and the identification frame is requested.
            read_line_obd2("> ")
            Form2.ComboBox_Soft.Text = "AIRCON"
            Threading.Thread.Sleep(50)
            ' On this path the identification frame is requested here and again just below, and
            ' idcom keeps the result of the second call.
            idcom = read_trame_id_292180()
        End If
        ' Runs on both paths, so this is the value idcom holds when the timers restart.
        idcom = read_trame_id_292180()
        ' Timers come back on only after the identification read. Timer4A and Timer5A start with
        ' the 2000 and 4000 ms intervals set at the top.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True


        ' The address box shows "6E" rather than the "29" used in the handshake. The keyword box
        ' shows the whole reply text, not just the matched pair.
        Form2.TextBox_Ad.Text = "6E"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"


    End Sub
    ''' <summary>
    ''' Lays out the fixed skeleton that Fill_Fiche_61_F later writes into: seven root nodes in
    ''' TREE_OBD, with frame nodes at indexes 3 to 6, plus label rows in five grids. Everything is
    ''' located by position, so adding, removing or reordering a node here shifts the indexes that
    ''' the fill routine relies on. The routine expects an empty tree, because nodes left from an
    ''' earlier call would push these roots to higher indexes.
    ''' </summary>
    Sub Tree_Fiche_61()
        ' 10400,N,8,1
        Form2.TREE_OBD.Nodes.Add("Addres: 29")
        ' The keyword labels match the pair that Init_Fiche_61 looks for in the reply.
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")

        ' ****************** Trame 2180
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' This node is root index 3 because the address node and two keyword nodes were added
        ' first. Children 0 to 7 are single values, so Config systeme 1 becomes child 8, Config
        ' systeme 2 child 9 and Config systeme 3 child 10, which is why the sub-entries below use
        ' Nodes(8), Nodes(9) and Nodes(10).
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Code fournisseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Hard:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Soft:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version 1:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version 2:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Config systeme 1:")
        ' Each Config systeme entry gets eight sub-entries. The fill routine changes only the
        ' parent text, not these children.
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type de pulseur habitacle:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Autocalage du voletde recyclage:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type sonde de evaporateur:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type sonde de evaporateur:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type de calcul realise:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type de entree logiques:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type de moteur recyclage:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type de compresseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Config systeme 2:")

        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Activation de l'entree Reserve:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Activation de l'entree Tout froid:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Activation de l'entree Tout chaud:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Activation de l'entree PBE on:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Activation de l'entree LARC on:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Activation de l'entree RECY on:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Activation de l'entree AC on:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Activation de l'entree:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Config systeme 3:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("Liaison controle moteur:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("Ver temperature evoparateur:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("Ver temperature eau moteur:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("Liaison INFO PA:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("Capteur de pression freon:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("Commande de PBE:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("Commande LARC:")
        ' Version calculateur is child 11 and has no counterpart in Fill_Fiche_61_F, which stops
        ' at child 10.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version calculateur:")
        ' The first cell numbers each row with the same index as the matching child of the Trame
        ' 2180 node, from 0 for ECU to 11 for Version calculateur.
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Code fournisseur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "No Hard", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "No Soft", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "No Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version 1", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Version 2", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "No Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "Config systeme 1:", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("9", "Config systeme 2:", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("10", "Config systeme 3:", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("11", "Version calculateur", "-", "-")

        '*********************  Trame  21A0
        Form2.TREE_OBD.Nodes.Add("Trame 21A0:")

        ' FLGPP1 to FLGPP7 become children 0 to 6 of the Trame 21A0 node, and FLGPM1 to FLGPM7
        ' become children 7 to 13. The fill routine reads one two-character field per child
        ' starting at 36 + 3 × index; for example FLGPM1 starts at 36 + 3 × 7 = 57.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        ' Every group has eight sub-entries, with "-:" filling positions that carry no label, so
        ' labelled entries sit at fixed positions. For example, CO sonde fluide caloporteur is the
        ' fifth.
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("CO sonde fluide caloporteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("CC sonde fluide caloporteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("CO sonde evoporateur:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("CC sonde evoporateur:")
        ' Grid_OBD_FP gets rows only for the labelled flags of the FLGPP groups, and its first
        ' cell is left empty.
        Form2.Grid_OBD_FP.Rows.Add("", "CO sonde fluide caloporteur", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CC sonde fluide caloporteur", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CO sonde evoporateur", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CC sonde evoporateur", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("CO capteur de freon:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("CC 0v capteur de freon:")
        Form2.Grid_OBD_FP.Rows.Add("", "CO capteur de freon", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CC 0v capteur de freon", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("CO commande compresseur:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("CC commande compresseur:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("CO commande PBE:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("CC commande PBE:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("CO commande LARC:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("CC commande LARC:")
        Form2.Grid_OBD_FP.Rows.Add("", "CO commande compresseur", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CC commande compresseur", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CO commande PBE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CC commande PBE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CO commande LARC", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CC commande LARC", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("sur pression freon:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("sous pression freon:")
        Form2.Grid_OBD_FP.Rows.Add("", "sur pression freon", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "sous pression freon", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("panne moteur de recyclage:")
        Form2.Grid_OBD_FP.Rows.Add("", "panne moteur de recyclage", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("CO commande GMV2:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("CC commande GMV2:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("CO commande GMV1:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("CC commande GMV1")
        Form2.Grid_OBD_FP.Rows.Add("", "CO commande GMV2", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CC commande GMV2", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CO commande GMV1", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "CC commande GMV1", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Configuration EEPROM:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Calibration EEPROM:")
        Form2.Grid_OBD_FP.Rows.Add("", "Configuration EEPROM", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("", "Calibration EEPROM", "-", "-")

        ' The FLGPM groups repeat the FLGPP labels but only add tree nodes; they add no grid rows.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("CO sonde fluide caloporteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("CC sonde fluide caloporteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("CO sonde evoporateur:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("CC sonde evoporateur:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("CO capteur de freon:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("CC 0v capteur de freon:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("CO commande compresseur:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("CC commande compresseur:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("CO commande PBE:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("CC commande PBE:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("CO commande LARC:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("CC commande LARC:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("sur pression freon:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("sous pression freon:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("panne moteur de recyclage:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM6:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("CO commande GMV2:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("CC commande GMV2:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("CO commande GMV1:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("CC commande GMV1")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM7:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Configuration EEPROM:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Calibration EEPROM:")


        '*********************   Trame 21A1
        Form2.TREE_OBD.Nodes.Add("Trame 21A1:")
        ' Trame 21A1 is root index 5. Fill_Fiche_61_F updates only this node's own text, and
        ' writes neither these children nor the Grid_OBD_PL rows.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension alimentation:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temperature evoporateur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Pression Freon:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Regime moteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Information PA:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse moto ventilateur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temperature eau:")
        ' Rows are numbered 0 to 6 in the same order as the children above.
        Form2.Grid_OBD_PL.Rows.Add("0", "Tension alimentation", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("1", "Temperature evoporateur", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("2", "Pression Freon", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("3", "Regime moteur", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("4", "Information PA", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("5", "Vitesse moto ventilateur", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("6", "Temperature eau", "-", "-")


        '*******************  Trame 21A2
        Form2.TREE_OBD.Nodes.Add("Trame 21A2:")
        ' Trame 21A2 is root index 6. Its first nine children are single values, so Etat1 to Etat6
        ' become children 9 to 14, matching the Nodes(9) to Nodes(14) references below.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Your fabrication:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Mois fabrication:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Annee fabrication:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Your construction:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Mois construction:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Annee construction:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Your derniere intervention:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Mois derniere intervention:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Annee derniere intervention:")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("LANT presence + 12V:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("APC presence + 12V:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("ACC presence + 12V:")
        Form2.TREE_OBD.Nodes(6).Nodes(9).Nodes.Add("-:")
        ' Grid_OBD_ET, like Grid_OBD_FP, gets rows only for labelled sub-entries, with an empty
        ' first cell.
        Form2.Grid_OBD_ET.Rows.Add("", "LANT presence + 12V", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "APC presence + 12V", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "ACC presence + 12V", "-", "-")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Ralenti acceleré:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Recyclage:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Compresseur:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Grande vitesse GMV:")
        Form2.TREE_OBD.Nodes(6).Nodes(10).Nodes.Add("Petite vitesse GMV:")
        Form2.Grid_OBD_ET.Rows.Add("", "Ralenti acceleré", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Recyclage", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Compresseur", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Grande vitesse GMV", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Petite vitesse GMV", "-", "-")


        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(6).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(11).Nodes.Add("Etat mode AC:")
        Form2.TREE_OBD.Nodes(6).Nodes(11).Nodes.Add("Etat recyclage AUTO:")
        Form2.TREE_OBD.Nodes(6).Nodes(11).Nodes.Add("Etat moteur:")
        Form2.TREE_OBD.Nodes(6).Nodes(11).Nodes.Add("BVA interdiction AC:")
        Form2.TREE_OBD.Nodes(6).Nodes(11).Nodes.Add("Injection interdiction AC:")
        Form2.TREE_OBD.Nodes(6).Nodes(11).Nodes.Add("Etat pression freon:")
        Form2.TREE_OBD.Nodes(6).Nodes(11).Nodes.Add("Etat pression freon:")
        Form2.Grid_OBD_ET.Rows.Add("", "Etat mode AC", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Etat recyclage AUTO", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Etat moteur", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "BVA interdiction AC", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Injection interdiction AC", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Etat pression freon", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Etat pression freon", "-", "-")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat4:")
        Form2.TREE_OBD.Nodes(6).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(12).Nodes.Add("Commande PBE:")
        Form2.TREE_OBD.Nodes(6).Nodes(12).Nodes.Add("Commande LARC:")
        Form2.Grid_OBD_ET.Rows.Add("", "Commande PBE", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Commande LARC", "-", "-")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat5:")
        Form2.TREE_OBD.Nodes(6).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(13).Nodes.Add("Demande tout froid:")
        Form2.TREE_OBD.Nodes(6).Nodes(13).Nodes.Add("Demande tout chaud:")
        Form2.TREE_OBD.Nodes(6).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(13).Nodes.Add("Demande recyclage:")
        Form2.TREE_OBD.Nodes(6).Nodes(13).Nodes.Add("Demande AC:")
        Form2.Grid_OBD_ET.Rows.Add("", "Demande tout froid", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Demande tout chaud", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Demande recyclage", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Demande AC", "-", "-")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat6:")
        Form2.TREE_OBD.Nodes(6).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(14).Nodes.Add("Demande PBE:")
        Form2.TREE_OBD.Nodes(6).Nodes(14).Nodes.Add("Demande LARC:")
        Form2.Grid_OBD_ET.Rows.Add("", "Demande PBE", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("", "Demande LARC", "-", "-")


        '           Operation calibration
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        ' Grid_OBD_Op rows have three cells instead of four: a code string, a label and a
        ' placeholder.
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")

    End Sub
    ''' <summary>
    ''' Reads the four frames, writes them into the layout from Tree_Fiche_61, and then derives
    ''' pairs of "0"/"1" flags on Form2 from selected bytes. Each frame's tree text is updated only
    ''' when the read returns more than 10 characters, while the flag derivation below runs on
    ''' whatever was returned. Mid returns an empty string for a start past the end of a string, so
    ''' a short frame gives empty fields rather than an exception.
    ''' </summary>
    Sub Fill_Fiche_61_F()
        ' In VB.NET each name in a Dim list that ends with one As String is typed String, so all
        ' these variables are strings.
        Dim s1, s2, s3, s4, s5, s6, s7, mot As String
        Dim l11, l12, l13, l14, l15, l16, l17 As String
        Dim s8, s9, s10, s11, s12, s13, s14, s15, s16 As String


        s1 = "00"
        s2 = "00"
        s3 = "00"
        s4 = "00"
        s5 = "00"
        s6 = "00"
        s7 = "00"

        '        **************************************
        l11 = "00"
        l12 = "00"
        l13 = "00"
        l14 = "00"
        l15 = "00"
        l16 = "00"
        l17 = "00"

        mot = "00"

        ' The identification frame is read again here instead of reusing idcom from Init_Fiche_61,
        ' so the tree shows the current reply.
        TRAME_ID = read_trame_id_292180()
        ' More than 10 characters is the only check. A reply of 10 characters or fewer leaves the
        ' node texts from a previous fill or from Tree_Fiche_61 untouched.
        If Len(TRAME_ID) > 10 Then      '                    Trame ID
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification) " + TRAME_ID
            ' Each byte uses two digits plus a separator, so a length of 14 spans five bytes (5 ×
            ' 2 digits + 4 spaces) and a length of 8 spans three. ECU covers characters 36 to 49,
            ' and Code fournisseur starts at 54, one byte field after the next free position at
            ' 51.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:  " + Mid$(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Code fournisseur:  " + Mid$(TRAME_ID, 54, 8)
            ' These texts differ from the Tree_Fiche_61 labels ("No Hardware" instead of "No
            ' Hard", "No Software" instead of "No Soft"), so the label changes once a frame has
            ' been read.
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "No Hardware:  " + Mid$(TRAME_ID, 63, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "No Software:  " + Mid$(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "No Version:  " + Mid$(TRAME_ID, 84, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version 1:  " + Mid$(TRAME_ID, 90, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Version 2:  " + Mid$(TRAME_ID, 93, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "No Calibration:  " + Mid$(TRAME_ID, 96, 5)
            ' Config systeme 1 to 3 come from consecutive byte fields at 102, 105 and 108,
            ' directly after the five-character calibration field at 96 to 100.
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Config systeme 1:  " + Mid$(TRAME_ID, 102, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Config systeme 2:  " + Mid$(TRAME_ID, 105, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Config systeme 3:  " + Mid$(TRAME_ID, 108, 2)
        End If
        TRAME_21A0 = read_trame_2921A0()
        If Len(TRAME_21A0) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 21A0:" + TRAME_21A0
            ' Child i reads characters 36 + 3i and the character after it; FLGPM7, child 13, reads
            ' characters 75 and 76.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "FLGPP1:  " + Mid$(TRAME_21A0, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "FLGPP2:  " + Mid$(TRAME_21A0, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "FLGPP3:  " + Mid$(TRAME_21A0, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "FLGPP4:  " + Mid$(TRAME_21A0, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "FLGPP5:  " + Mid$(TRAME_21A0, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "FLGPP6:  " + Mid$(TRAME_21A0, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "FLGPP7:  " + Mid$(TRAME_21A0, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "FLGPM1:  " + Mid$(TRAME_21A0, 57, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "FLGPM2:  " + Mid$(TRAME_21A0, 60, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "FLGPM3:  " + Mid$(TRAME_21A0, 63, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "FLGPM4:  " + Mid$(TRAME_21A0, 66, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "FLGPM5:  " + Mid$(TRAME_21A0, 69, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "FLGPM6:  " + Mid$(TRAME_21A0, 72, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "FLGPM7:  " + Mid$(TRAME_21A0, 75, 2)
        End If
        ' For 21A1 and 21A2 only the root text is updated here. The 21A2 bytes are still used
        ' below for the flags.
        TRAME_21A1 = read_trame_2921A1()
        If Len(TRAME_21A1) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 21A1:" + TRAME_21A1
        End If
        TRAME_21A2 = read_trame_2921A2()
        If Len(TRAME_21A2) > 10 Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 21A2:" + TRAME_21A2
        End If

        ' Each selected two-digit field goes through HexToBin, and the flag logic below picks
        ' single characters of the result by position (2 to 8) and compares them with "0" or "1".
        ' s1 to s3 come from the identification frame at 36, 39 and 42, s4 to s10 from the FLGPP1
        ' to FLGPP7 fields of 21A0, and s11 to s16 from the first six fields of 21A2 starting at
        ' 36.
        s1 = HexToBin(Mid(TRAME_ID, 36, 2))
        s2 = HexToBin(Mid(TRAME_ID, 39, 2))
        s3 = HexToBin(Mid(TRAME_ID, 42, 2))
        s4 = HexToBin(Mid(TRAME_21A0, 36, 2))
        s5 = HexToBin(Mid(TRAME_21A0, 39, 2))
        s6 = HexToBin(Mid(TRAME_21A0, 42, 2))
        s7 = HexToBin(Mid(TRAME_21A0, 45, 2))
        s8 = HexToBin(Mid(TRAME_21A0, 48, 2))
        s9 = HexToBin(Mid(TRAME_21A0, 51, 2))
        s10 = HexToBin(Mid(TRAME_21A0, 54, 2))
        s11 = HexToBin(Mid(TRAME_21A2, 36, 2))
        s12 = HexToBin(Mid(TRAME_21A2, 39, 2))
        s13 = HexToBin(Mid(TRAME_21A2, 42, 2))
        s14 = HexToBin(Mid(TRAME_21A2, 45, 2))
        s15 = HexToBin(Mid(TRAME_21A2, 48, 2))
        s16 = HexToBin(Mid(TRAME_21A2, 51, 2))

        ' Each numbered flag has a G value and a D value on Form2. Some are fixed strings, some
        ' copy one character, and some combine two characters with Or or And.
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' L2D, L8D, L9D, L10G, L10D, L12G, L12D, L16G, L16D and L17D all copy character 5 of s4,
        ' the FLGPP1 field, so that one input drives all ten values.
        Form2.L2G = Mid(s11, 3, 1) : Form2.L2D = Mid(s4, 5, 1)
        Form2.L3G = "0" : Form2.L3D = "0"

        ' A value is "1" when either of two adjacent characters is "1". If s6 is "00100000",
        ' character 3 is "1", so L4G is "1", while characters 5 to 8 are "0", so L4D and L5G stay
        ' "0". Characters 3 and 4 of s6 line up with the third and fourth sub-entries of FLGPP3,
        ' CO and CC commande compresseur.
        If Mid(s6, 3, 1) = "1" Or Mid(s6, 4, 1) = "1" Then
            Form2.L4G = "1"
        Else
            Form2.L4G = "0"
        End If
        If Mid(s6, 5, 1) = "1" Or Mid(s6, 6, 1) = "1" Then
            Form2.L4D = "1"
        Else
            Form2.L4D = "0"
        End If
        If Mid(s6, 7, 1) = "1" Or Mid(s6, 8, 1) = "1" Then
            Form2.L5G = "1"
        Else
            Form2.L5G = "0"
        End If
        Form2.L5D = "0"
        ' s9 is the FLGPP6 field. Its characters 5–6 and 7–8 line up with the CO/CC commande GMV2
        ' and CO/CC commande GMV1 sub-entries.
        If Mid(s9, 5, 1) = "1" Or Mid(s9, 6, 1) = "1" Then
            Form2.L6G = "1"
        Else
            Form2.L6G = "0"
        End If
        If Mid(s9, 7, 1) = "1" Or Mid(s9, 8, 1) = "1" Then
            Form2.L6D = "1"
        Else
            Form2.L6D = "0"
        End If
        ' L7G and L7D copy characters 7 and 5 of s11, the first 21A2 field, in that order rather
        ' than ascending.
        Form2.L7G = Mid(s11, 7, 1) : Form2.L7D = Mid(s11, 5, 1)

        ' s15 is the fifth 21A2 field; its characters 2 and 7 feed L8G and L9G.
        Form2.L8G = Mid(s15, 2, 1) : Form2.L8D = Mid(s4, 5, 1)

        Form2.L9G = Mid(s15, 7, 1) : Form2.L9D = Mid(s4, 5, 1)

        Form2.L10G = Mid(s4, 5, 1) : Form2.L10D = Mid(s4, 5, 1)

        ' L11 copies characters 7 and 8 of s12. L13 below copies characters 6 and 5 of s13, again
        ' in reverse order.
        Form2.L11G = Mid(s12, 7, 1) : Form2.L11D = Mid(s12, 8, 1)

        Form2.L12G = Mid(s4, 5, 1) : Form2.L12D = Mid(s4, 5, 1)

        Form2.L13G = Mid(s13, 6, 1) : Form2.L13D = Mid(s13, 5, 1)

        ' s7 is the FLGPP4 field, and its characters 7 and 8 line up with the sur pression and
        ' sous pression freon sub-entries.
        Form2.L14G = Mid(s7, 7, 1) : Form2.L14D = Mid(s7, 8, 1)

        Form2.L15G = "0" : Form2.L15D = "0"
        Form2.L16G = Mid(s4, 5, 1) : Form2.L16D = Mid(s4, 5, 1)

        Form2.L17G = "0" : Form2.L17D = Mid(s4, 5, 1)

        ' L18G is "1" when character 5 or 6 of s4 is "1", and L18D when character 7 or 8 is. These
        ' four positions line up with the CO/CC sonde fluide caloporteur and CO/CC sonde
        ' evoporateur sub-entries of FLGPP1.
        If Mid(s4, 5, 1) = "1" Or Mid(s4, 6, 1) = "1" Then
            Form2.L18G = "1"
        Else
            Form2.L18G = "0"
        End If

        If Mid(s4, 7, 1) = "1" Or Mid(s4, 8, 1) = "1" Then
            Form2.L18D = "1"
        Else
            Form2.L18D = "0"
        End If

        ' Characters 3 and 4 of s1 act as a two-character selector decoded into four exclusive
        ' values: "11" sets L19G, "01" L19D, "10" L20G and "00" L20D. With s1 = "00100000" they
        ' read "10", so only L20G is "1". If either character is anything other than "0" or "1",
        ' for example when s1 is empty, all four end as "0".
        If Mid(s1, 3, 1) = "1" And Mid(s1, 4, 1) = "1" Then
            Form2.L19G = "1"
        Else
            Form2.L19G = "0"
        End If

        If Mid(s1, 3, 1) = "0" And Mid(s1, 4, 1) = "1" Then
            Form2.L19D = "1"
        Else
            Form2.L19D = "0"
        End If

        If Mid(s1, 3, 1) = "1" And Mid(s1, 4, 1) = "0" Then
            Form2.L20G = "1"
        Else
            Form2.L20G = "0"
        End If

        If Mid(s1, 3, 1) = "0" And Mid(s1, 4, 1) = "0" Then
            Form2.L20D = "1"
        Else
            Form2.L20D = "0"
        End If


        ' The frame box is cleared and then given only TRAME_ID and a CRLF, so the other three
        ' frames never appear in it and text from earlier fills does not pile up.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_ID + vbCrLf



    End Sub
End Module
