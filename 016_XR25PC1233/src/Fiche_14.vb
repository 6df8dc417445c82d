''' <summary>
''' Runs one diagnostic session with the unit at address 6E and shows what it reports on Form2.
''' Init_Fiche_14 opens the link at 9600 baud and reads the keyword reply, pausing the form timers
''' while it does. Tree_Fiche_14 builds the tree nodes and grid rows. Fill_Fiche_14_F reads two
''' frames and rewrites those nodes by fixed index, then sets the L indicator fields. Tree_Fiche_14
''' must therefore run on an empty tree before Fill_Fiche_14_F. State passes through Form2 controls
''' and module-wide variables such as word1, keywords, TRAME_ID, TRAME_3151, etain2 and etain4.
''' </summary>
Module Fiche_14
    Sub Init_Fiche_14()

        ' Both intervals are set while the timers are still off, so the first ticks after they are
        ' enabled further down already use 2000 ms and 4000 ms.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000

        ' Timer1 and Timer2 stay off through the handshake and are enabled again only after the
        ' keyword line has been read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' The value init_a builds for address 6E goes to dialog together with the 9600 baud rate.
        ' The same address and rate are shown in the text boxes at the end.
        word1 = init_a("6E")
        dialog(9600, "6E", word1)
        ' The calling thread blocks for a fixed 300 ms, then in wait_00, then another 200 ms. Only
        ' then is the reply read up to the "> " prompt, so this step takes at least half a second.
        System.Threading.Thread.Sleep(300)
        wait_00()
        System.Threading.Thread.Sleep(200)
        ' Whatever text read_line_obd2 returns is kept in keywords and shown as is in TextBox_Kw.
        ' Nothing here checks it before the timers restart.
        keywords = read_line_obd2("> ")

        ' All four timers restart only after the reply is stored, so their handlers see the
        ' keywords of this session.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' These boxes show constants, not values read back from the link, so changing the address
        ' or rate above means editing them here too.
        Form2.TextBox_Ad.Text = "6E"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "9600,N,8,1"

    End Sub

    Sub Tree_Fiche_14()

        ' Root nodes take indices 0 to 4 in the order they are added. Index 3 is the 3150 frame
        ' and index 4 is the 3151 frame. Fill_Fiche_14_F addresses them by those numbers, so a
        ' root node inserted earlier, or a tree that is not empty on entry, shifts every later
        ' write.
        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 57")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 85")
        Form2.TREE_OBD.Nodes.Add("Trame 3150 (identification) :")
        ' Child nodes 0 to 13 are created here, but Fill_Fiche_14_F rewrites only children 0 to 5.
        ' The later labels, including the repeated "Configuration:" entries, keep the text set
        ' here.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero fournisseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero programme:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero version soft:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Shift lever position:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Position pedale:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("-:")

        ' The first column numbers rows 0 to 7, and the value and unit cells start as "-".
        ' Fill_Fiche_14_F writes nothing to this grid.
        Form2.Grid_OBD_ID.Rows.Add("0", "Reference Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Numero fournisseur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Numero programme", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Numero version soft", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Numero calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "FLGPP9", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Configuration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Shift lever position", "-", "-")

        ' Exactly eighteen plain children (indices 0 to 17) come before the first group node. That
        ' is what lets Nodes(18) through Nodes(31) below reach the group nodes, and those indices
        ' match the ones Fill_Fiche_14_F writes.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Voltage:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime moteur:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime turbine:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime boite:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Engine load:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Turbo control:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Load control:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Temperature d'huile:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Couple moteur:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Couple effectiv:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Position pedale:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Selector guide:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Pressure d'huile:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        ' Every group node from FLGPP1 to Etat14 gets eight children, and none of them is updated
        ' by Fill_Fiche_14_F. Only the group's own text changes.
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("OIL TEMP:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("OIL PRESS:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OIL TEMP:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OIL PRESS:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("+ACC ELEMENTS:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("PG/PL:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("+ACC ELEMENTS:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("PG/PL:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EV1-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EV1-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EV2-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EV2-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EV3-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EV3-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EV4-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EV4-CC:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EV1-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EV1-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EV2-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EV2-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EV3-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EV3-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EV4-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EV4-CC:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EVM-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EVM-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EVM-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EVM-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat9:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EV1:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EV2:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EV3:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EV4:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat10:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("SPEED:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("SELECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("PRESS:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat11:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat12:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat13:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("PARK:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("LOW GEAR:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat14:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")

        ' mode 1 parameter
        Form2.Grid_OBD_PL.Rows.Add("#01", "Vitesse", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Load", "-", "%")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Pressure d'huile", "-", "Bar")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Temperature d'huile", "-", "C")
        Form2.Grid_OBD_PL.Rows.Add("#05", "Régime boite", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#06", "Régime moteur", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#07", "Régime turbine", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#08", "Voltage", "-", "V")

        'mode 2 operation
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")

    End Sub

    Sub Fill_Fiche_14_F()

        ' reading Trame #1 : inventory

        TRAME_ID = read_trame_id_293150()
        If Len(TRAME_ID) > 10 Then
            ' The start offsets 48, 51, 54 and 57 step by three, which matches two-character
            ' fields with one separator between them. The reference and supplier fields take 14
            ' and 5 characters starting at 24 and 39.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Reference Renault:" + Mid(TRAME_ID, 24, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Numero fournisseur:" + Mid(TRAME_ID, 39, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Numero programme:" + Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Numero version soft:" + Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Numero calibration:" + Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "FLGPP9:" + Mid(TRAME_ID, 57, 2)
        End If

        'reading Trame on demand

        TRAME_3151 = read_trame_293151() ' reading : perform trame

        ' interpret trame #2

        If Len(TRAME_3151) > 75 Then
            ' Requiring more than 75 characters ensures each CDec conversion, the last starting at
            ' 75, gets two full characters. The flag fields from 78 on use plain Mid and may come
            ' out empty on a frame of 76 to 117 characters. The full raw frame is appended to the
            ' group label.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: " + TRAME_3151
            ' The byte is read as hexadecimal, scaled by 0.312 and offset by 8. For example "1E"
            ' is 30, giving 9.36 + 8 = 17.36, shown as "17.4". A zero byte gives "08.0" because
            ' the format keeps two integer digits. Non-hex characters make CDec raise.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Voltage:" + Format(CDec("&h" + Mid(TRAME_3151, 24, 2)) * 0.312 + 8, "#00.0")
            ' Unlike voltage, the remaining numeric fields show the raw byte in decimal with no
            ' scaling, padded to three digits: "0A" becomes "010".
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Vitesse:" + Format(CDec("&h" + Mid(TRAME_3151, 27, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Régime moteur:" + Format(CDec("&h" + Mid(TRAME_3151, 30, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Régime turbine:" + Format(CDec("&h" + Mid(TRAME_3151, 33, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Régime boite:" + Format(CDec("&h" + Mid(TRAME_3151, 36, 2)), "#000")
            ' Child 5 is reset to its bare label, and the two characters at offset 39 are never
            ' read.
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "-:"
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Engine load:" + Format(CDec("&h" + Mid(TRAME_3151, 42, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "Turbo control:" + Format(CDec("&h" + Mid(TRAME_3151, 45, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "Load control:" + Format(CDec("&h" + Mid(TRAME_3151, 48, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "Temperature d'huile:" + Format(CDec("&h" + Mid(TRAME_3151, 51, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "Couple moteur:" + Format(CDec("&h" + Mid(TRAME_3151, 54, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "Couple effectiv:" + Format(CDec("&h" + Mid(TRAME_3151, 57, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "-:" + Format(CDec("&h" + Mid(TRAME_3151, 60, 2)), "#000")
            ' These four fields stay as the raw two hex characters and are not converted. Fields
            ' 15 and 16 keep their placeholder labels.
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "Position pedale:" + Mid(TRAME_3151, 63, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "Selector guide:" + Mid(TRAME_3151, 66, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "-:" + Mid(TRAME_3151, 69, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Text = "-:" + Mid(TRAME_3151, 72, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Text = "Pressure d'huile:" + Format(CDec("&h" + Mid(TRAME_3151, 75, 2)), "#000")
            ' The flag and state bytes from here on are shown as raw hex on the group node only.
            ' The eight children created in Tree_Fiche_14 keep their labels. The Etat group labels
            ' are replaced with upper-case ETAT text.
            Form2.TREE_OBD.Nodes(4).Nodes(18).Text = "FLGPP1:" + Mid(TRAME_3151, 78, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Text = "FLGPM1:" + Mid(TRAME_3151, 81, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Text = "FLGPP2:" + Mid(TRAME_3151, 84, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Text = "FLGPM2:" + Mid(TRAME_3151, 87, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Text = "FLGPP3:" + Mid(TRAME_3151, 90, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Text = "FLGPM3:" + Mid(TRAME_3151, 93, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Text = "FLGPP4:" + Mid(TRAME_3151, 96, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Text = "FLGPM4:" + Mid(TRAME_3151, 99, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Text = "ETAT9:" + Mid(TRAME_3151, 102, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Text = "ETAT10:" + Mid(TRAME_3151, 105, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Text = "ETAT11:" + Mid(TRAME_3151, 108, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(29).Text = "ETAT12:" + Mid(TRAME_3151, 111, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(30).Text = "ETAT13:" + Mid(TRAME_3151, 114, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(31).Text = "ETAT14:" + Mid(TRAME_3151, 117, 2)
        End If

        ' The indicator fields are set whether or not either frame was long enough to parse. Most
        ' are the constant "0", and L1D is fixed at "1".
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = "0"
        Form2.L2D = "0"
        Form2.L3G = "0"
        Form2.L3D = "0"
        Form2.L4G = "0"
        Form2.L4D = "0"

        Form2.L5G = "0"
        Form2.L5D = "0"
        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = "0"
        Form2.L8G = "0"
        ' Single characters of etain2 and etain4 feed these fields. Character 4 of etain2 goes to
        ' L8D, L9D, L10D and L14D, character 3 to L14G, and character 5 to both L15G and L15D.
        ' Neither variable is set in this module, and a value shorter than the position gives an
        ' empty string.
        Form2.L8D = Mid(etain2, 4, 1)

        Form2.L9G = "0"
        Form2.L9D = Mid(etain2, 4, 1)
        Form2.L10G = "0"
        Form2.L10D = Mid(etain2, 4, 1)
        Form2.L11G = "0"
        Form2.L11D = "0"
        Form2.L12G = "0"
        Form2.L12D = "0"
        Form2.L13G = "0"
        Form2.L13D = "0"
        Form2.L14G = Mid(etain2, 3, 1)
        Form2.L14D = Mid(etain2, 4, 1)
        Form2.L15G = Mid(etain2, 5, 1)
        Form2.L15D = Mid(etain2, 5, 1)
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = "0"
        Form2.L18G = "0"
        Form2.L18D = "0"
        ' Only character 5 of etain4 is used, and only for L19G. The remaining fields down to L20D
        ' are the constant "0".
        Form2.L19G = Mid(etain4, 5, 1)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"

    End Sub

End Module
