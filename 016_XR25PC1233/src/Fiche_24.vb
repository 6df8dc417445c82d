''' <summary>
''' Reads and shows diagnostic data from the unit at address 6E, and names the vehicle from one byte
''' of its identification frame. Init_Fiche_24 opens the exchange and reads the keywords with the
''' Form2 timers held off. Tree_Fiche_24 builds the tree and grid layout. Fill_Fiche_24_F reads
''' frames 3150 and 3151 and writes decoded values into that layout by fixed node index, so
''' Tree_Fiche_24 must run first on an empty tree. Fill_Fiche_24_F also sets Form2's paired L fields
''' from flag bytes and matches the reference byte against a table of vehicle, calculator, engine
''' and code texts.
''' </summary>
Module Fiche_24



    ''' <summary>
    ''' Stops Timer1 and Timer2 and sets the Timer4A and Timer5A intervals before the exchange
    ''' starts. It restarts all four timers only after the keyword line has been read, so no timer
    ''' tick runs during the handshake. The address and keyword text boxes are filled last, from the
    ''' same values used in the exchange.
    ''' </summary>
    Sub Init_Fiche_24()
        '#########################################################################################################
        ' /////////////////////////////////////   CALCULATOR IDENTIFICATION        ///////////////////////////////
        '#########################################################################################################
        ' Renault 18 		R1344/R1354 J8S-711 MJ3-201
        ' Renault 20		R1277/R1279 J6R-702/J7T701 MJ3-002/102/500
        ' Renault 18		R1343/R1353/R1363 J6R-711/713/715/781 MJ3-301/352
        ' Renault 18		R1342/R1352/R1362 A6M-726 MJ1-001/101
        ' Renault 18		R1343/R1353/R1363 J6R-713 MJ1-351/600/700
        ' Renault 18		R1341 A2M-796 MJ1-500
        ' Renault Super 5	C403 C2J-781/789 MB1-601/602 J8S-721*
        ' Renault Super 5	X408 F3N-717 MB3-001
        ' Renault 9/11 	L423-X373 C2J MB1-017
        ' Renault 9/11	L423-X373 C2J-718/767 MB1-501
        ' Renault 9/11   	L423-X373 C2J-797 MB1-504/504
        ' Renault 9/11	L426-X376 F2N-791 MB3-356*
        ' Renault 21    	X48A J7T-727 MJ3-760/761
        ' Renault 21     X483/489/48K J7R-750/J6R-759/J7T755 MJ3-801
        ' Renault 25   	B297/B29E J6R-707/J7T707-715 MJ3-012/112/122
        ' Renault TRAFIC   	A1M-708/J5R ML1-005/006/007/008
        '#########################################################################################################

        Form2.Timer4A.Interval = 2000
        ' Timer5A fires every 4000 ms, twice the 2000 ms of Timer4A. Both intervals are set while
        ' the timers are off and take effect when the timers are enabled after the keywords are
        ' read.
        Form2.Timer5A.Interval = 4000

        ' Timer1 and Timer2 stay off through the init, the sleeps and the keyword read below. They
        ' are switched back on only at the end of this routine.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        '    init
        word1 = init_a("6E")
        ' dialog gets 9600, the same "6E" address used for init_a, and the word that init_a
        ' returned. A fixed 300 ms pause follows before wait_00.
        dialog(9600, "6E", word1)
        ' These fixed pauses set the timing between the steps. Shortening them changes when
        ' wait_00 and the keyword read run relative to the dialog call.
        System.Threading.Thread.Sleep(300)
        '    read keywords
        wait_00()
        ' A 200 ms gap sits between wait_00 and the keyword read.
        System.Threading.Thread.Sleep(200)
        ' read_line_obd2 receives "> ". Its result is kept in keywords and shown in TextBox_Kw at
        ' the end of this routine.
        keywords = read_line_obd2("> ")
        ' Timer4A and Timer5A start only once the keywords are in hand, and they start before
        ' Timer1 and Timer2 are re-enabled.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True


        ' Timer1 and Timer2 come back on, which ends the quiet period that began when they were
        ' disabled at the top of this routine.
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' The shown address is a literal. It must match the "6E" passed to init_a and dialog if
        ' the address ever changes.
        Form2.TextBox_Ad.Text = "6E"
        ' Shows the raw keyword line exactly as read_line_obd2 returned it.
        Form2.TextBox_Kw.Text = keywords
    End Sub

    ''' <summary>
    ''' Builds the display skeleton that Fill_Fiche_24_F later fills by position. Root nodes 0–2
    ''' hold fixed info, root 3 holds frame 3150 and root 4 holds frame 3151. Under root 3, children
    ''' 0–5 are single values and children 6–10 are byte groups with eight flag children each. All
    ''' indices assume TREE_OBD is empty when this runs, because any earlier node would shift every
    ''' position that Fill uses.
    ''' </summary>
    Sub Tree_Fiche_24()
        ' These three root nodes are fixed texts. The keyword values shown here are not taken from
        ' the keywords read by Init_Fiche_24.
        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 57")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 85")
        ' This becomes root index 3. Fill_Fiche_24_F rewrites its text and every child under it
        ' through Nodes(3).
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")


        ' Children 0–5 of root 3 match the six single fields that Fill reads at character
        ' positions 24, 27, 30, 33, 36 and 39 of frame 3150.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Régime moteur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Throttle pos bruto:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Throttle pos trans:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Gear:")

        ' PL grid rows have four columns: code, label, a "-" value placeholder and a unit. These
        ' rows are not updated inside this module.
        Form2.Grid_OBD_PL.Rows.Add("-", "Régime moteur", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Throttle pos bruto", "-", "val")
        Form2.Grid_OBD_PL.Rows.Add("#12", "Throttle pos trans", "-", "val")
        Form2.Grid_OBD_PL.Rows.Add("#01", "Gear", "-", "-")


        ' Becomes child 6 of root 3. Its eight flag children are filled from the byte at position
        ' 42 of frame 3150, with binval index 1 through 8 in this child order.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Etat 1:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Engine not running:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Throttle PG 9L:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Throttle PG 10R:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Throttle PG 10L:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("EV2:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("EV1:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("AIRCON SUPPLY INTERRUPT:")

        ' Becomes child 7 and is bound to the byte at position 45. Its eight children share the
        ' same label set as child 10.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("EV2 CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("EV2 CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("EV1 CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("EV1 CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("AIRCON CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("AIRCON CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")

        ' Becomes child 8 and is bound to the byte at position 48. In the tree the groups run PM1
        ' (7), PM2 (8), PP2 (9), PP1 (10).
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("CALCULATOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("SELECTOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("INJECTION-BVA:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("THROTTLE-INJECTION:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("SPEED:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("SPEED:")

        ' Becomes child 9 and is bound to the byte at position 51. Its labels repeat those of
        ' child 8.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("CALCULATOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("SELECTOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("INJECTION-BVA:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("THROTTLE-INJECTION:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("SPEED:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("SPEED:")

        ' Becomes child 10 and is bound to the byte at position 54, the last field Fill reads from
        ' frame 3150.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("EV2 CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("EV2 CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("EV1 CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("EV1 CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("AIRCON CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("AIRCON CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("-:")


        ' FP grid labels are copied from the tree children, so these loops must come after the
        ' four groups are built. They add 32 rows in the order FLGPP1, FLGPM1, FLGPP2, FLGPM2,
        ' which differs from the tree order. For example, grid row 8 (0-based) is child 0 of node
        ' 7, "EV2 CO:".
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(y).Text, "-", "&B")
        Next
        ' Second block of eight FP rows, taken from node 7 (FLGPM1).
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(y).Text, "-", "&B")
        Next
        ' Third block of eight FP rows, taken from node 9 (FLGPP2).
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(y).Text, "-", "&B")
        Next
        ' Last block of eight FP rows, taken from node 8 (FLGPM2).
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(y).Text, "-", "&B")
        Next

        '#########################################################################################################
        '/////////////////////////////////////   IDENTIFICATION    ///////////////////////////////
        '#########################################################################################################

        Form2.Grid_OBD_ID.Rows.Add("#94", "Reference Renault", "-", "-")
        'STARTING 
        For y = 0 To 7
            ' The ET grid gets the eight Etat 1 flag labels from node 6, again copied from the
            ' tree, so node 6 must already have its children.
            Form2.Grid_OBD_ET.Rows.Add("Etat 1", Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(y).Text, "-", "&B")
        Next

        '    Op 45	Erase erom
        '    Op 3F	Disable communication



        '#########################################################################################################
        '/////////////////////////////////////   TRAME3151    ///////////////////////////////
        '#########################################################################################################
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        ' Root 4 gets seven placeholder children. Fill_Fiche_24_F writes only the first five of
        ' them.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")

        ' Op grid rows have three columns: operation code, label, and "-" or "&B".
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        ' In the 61xxyy codes, the middle pair 00, 01 or 02 goes with the labels Gear 1E, 2E or
        ' 3E. A last pair of 11 is labelled on and 00 off.
        Form2.Grid_OBD_Op.Rows.Add("610011", "Gear 1E", "&B")
        Form2.Grid_OBD_Op.Rows.Add("610000", "Gear 1E off", "&B")
        Form2.Grid_OBD_Op.Rows.Add("610111", "Gear 2E", "&B")
        Form2.Grid_OBD_Op.Rows.Add("610100", "Gear 2E off", "&B")
        Form2.Grid_OBD_Op.Rows.Add("610211", "Gear 3E", "&B")
        Form2.Grid_OBD_Op.Rows.Add("610200", "Gear 3E off", "&B")

        '#########################################################################################################
        '/////////////////////////////////////   TRAME3153    ///////////////////////////////
        '#########################################################################################################
        Form2.Grid_OBD_Op.Rows.Add("4001", "Date d'intervention YY MM AA", "-")
        ' This operation code has neither label nor format.
        Form2.Grid_OBD_Op.Rows.Add("61FF00", "-", "-")

    End Sub


    '#########################################################################################################
    '/////////////////////////////////////   FUNCTION IDENTIFICATION           ///////////////////////////////
    '#########################################################################################################

    Sub Fill_Fiche_24_F()
        ' direct receives the hex text of the reference byte only when frame 3150 decodes. The
        ' table at the end of this routine reads direct to fill the four value_ strings.
        Dim direct As String

        ' All four results start as "-" and change only when the reference code matches a table
        ' entry.
        Dim value_name As String = "-"
        Dim value_calculator As String = "-"
        Dim value_oe As String = "-"
        Dim value_lexia As String = "-"

        ' With the default "00", Format gives "000", which matches no entry. A short or failed
        ' frame 3150 therefore leaves all four results as "-".
        direct = "00"

        '    Read identification              TRAME_ID
        '        cde: 1A 81 1A 82 11    answer: 00 1A 81 1A 82 14 00 FF E9 1B 09 13 0F 3B 08 3B 08 27 36 00
        TRAME_ID = read_trame_id_293150()


        '    St 1
        If Len(TRAME_ID) > 20 Then
            ' Runs only when the reply is longer than 20 characters. Fields are read 3 characters
            ' apart, from position 24 to position 54, each as two hex digits.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " + TRAME_ID
            ' The byte is scaled by 32 and zero-padded to four digits. For example "1F" gives 31 ×
            ' 32 = 992, shown as "0992". The two throttle fields below use the same ×32 scaling
            ' with three-digit padding.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Régime moteur:  " + Format(CDec("&h" + Mid(TRAME_ID, 24, 2)) * 32, "#0000")
            ' This is the decimal value of the byte, padded to three digits, so "0E" is shown as
            ' "014". The same byte is copied into direct below, so this node shows the exact code
            ' that the identity table compares.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Reference Renault:  " + Format(CDec("&h" + Mid(TRAME_ID, 27, 2)), "#000")
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Throttle pos bruto:  " + Format(CDec("&h" + Mid(TRAME_ID, 30, 2)) * 32, "#000")
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Throttle pos trans:  " + Format(CDec("&h" + Mid(TRAME_ID, 33, 2)) * 32, "#000")
            ' This field and Gear are shown as raw hex text with no conversion.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "-:  " + Mid(TRAME_ID, 36, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Gear:  " + Mid(TRAME_ID, 39, 2)
            ' The group node shows the raw hex byte. Each child shows binval of the same two
            ' digits with index 1 to 8, in the child order set up by Tree_Fiche_24.
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Etat1:" + Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(0).Text = "Engine not running:  " & binval(Mid(TRAME_ID, 42, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(1).Text = "-:  " & binval(Mid(TRAME_ID, 42, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(2).Text = "Throttle PG 9L:  " & binval(Mid(TRAME_ID, 42, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(3).Text = "Throttle PG 10R:  " & binval(Mid(TRAME_ID, 42, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(4).Text = "Throttle PG 10L:  " & binval(Mid(TRAME_ID, 42, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(5).Text = "EV2:  " & binval(Mid(TRAME_ID, 42, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(6).Text = "EV1:  " & binval(Mid(TRAME_ID, 42, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(7).Text = "AIRCON SUPPLY INTERRUPT:  " & binval(Mid(TRAME_ID, 42, 2), 8)

            ' Same pattern as Etat 1, for the byte at position 45 shown under node 7.
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "FLGPM1:" + Mid(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(0).Text = "EV2 CO:  " & binval(Mid(TRAME_ID, 45, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(1).Text = "EV2 CC:  " & binval(Mid(TRAME_ID, 45, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(2).Text = "EV1 CO:  " & binval(Mid(TRAME_ID, 45, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(3).Text = "EV1 CC:  " & binval(Mid(TRAME_ID, 45, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(4).Text = "AIRCON CO:  " & binval(Mid(TRAME_ID, 45, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(5).Text = "AIRCON CC:  " & binval(Mid(TRAME_ID, 45, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(6).Text = "-:  " & binval(Mid(TRAME_ID, 45, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(7).Text = "-:  " & binval(Mid(TRAME_ID, 45, 2), 8)

            ' Same pattern for the byte at position 48, shown under node 8.
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "FLGPM2:" + Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(0).Text = "CALCULATOR:  " & binval(Mid(TRAME_ID, 48, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(1).Text = "-:  " & binval(Mid(TRAME_ID, 48, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(2).Text = "SELECTOR:  " & binval(Mid(TRAME_ID, 48, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(3).Text = "THROTTLE:  " & binval(Mid(TRAME_ID, 48, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(4).Text = "INJECTION-BVA:  " & binval(Mid(TRAME_ID, 48, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(5).Text = "THROTTLE-INJECTION:  " & binval(Mid(TRAME_ID, 48, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(6).Text = "SPEED:  " & binval(Mid(TRAME_ID, 48, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(7).Text = "SPEED:  " & binval(Mid(TRAME_ID, 48, 2), 8)

            ' Same pattern for the byte at position 51, shown under node 9.
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "FLGPP2:" + Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(0).Text = "CALCULATOR:  " & binval(Mid(TRAME_ID, 51, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(1).Text = "-:  " & binval(Mid(TRAME_ID, 51, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(2).Text = "SELECTOR:  " & binval(Mid(TRAME_ID, 51, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(3).Text = "THROTTLE:  " & binval(Mid(TRAME_ID, 51, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(4).Text = "INJECTION-BVA:  " & binval(Mid(TRAME_ID, 51, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(5).Text = "THROTTLE-INJECTION:  " & binval(Mid(TRAME_ID, 51, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(6).Text = "SPEED:  " & binval(Mid(TRAME_ID, 51, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(7).Text = "SPEED:  " & binval(Mid(TRAME_ID, 51, 2), 8)

            ' Same pattern for the byte at position 54, shown under node 10.
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "FLGPP1:" + Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(0).Text = "EV2 CO:  " & binval(Mid(TRAME_ID, 54, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(1).Text = "EV2 CC:  " & binval(Mid(TRAME_ID, 54, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(2).Text = "EV1 CO:  " & binval(Mid(TRAME_ID, 54, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(3).Text = "EV1 CC:  " & binval(Mid(TRAME_ID, 54, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(4).Text = "AIRCON CO:  " & binval(Mid(TRAME_ID, 54, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(5).Text = "AIRCON CC:  " & binval(Mid(TRAME_ID, 54, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(6).Text = "-:  " & binval(Mid(TRAME_ID, 54, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(7).Text = "-:  " & binval(Mid(TRAME_ID, 54, 2), 8)

            ' direct is updated only inside this length check, so the identity lookup uses "00"
            ' whenever frame 3150 was too short.
            direct = Mid(TRAME_ID, 27, 2)

        End If

        'Trame 3151
        TRAME_3151 = read_trame_293151()
        ' Frame 3151 is read even when frame 3150 failed. It uses its own threshold of more than
        ' 10 characters.
        If Len(TRAME_3151) > 10 Then
            ' The same 3-character stride starting at position 24 applies here. Only five fields
            ' are taken, ending at position 36.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3150: (identification) " + TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "-:  " + Mid(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "-:  " + Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "-:  " + Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "-:  " + Mid(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "-:  " + Mid(TRAME_3151, 36, 2)
        End If


        '#########################################################################################################
        etain1 = HexToBin(Mid(TRAME_ID, 42, 2))
        ' The four flag bytes, and Etat 1 on the line just above, are turned into strings with
        ' HexToBin. The L fields below pick single characters 1–8 from these strings, so each
        ' string is read as one character per flag. This block runs whether or not the frame 3150
        ' length check passed.
        flgpm1 = HexToBin(Mid(TRAME_ID, 45, 2))
        flgpm2 = HexToBin(Mid(TRAME_ID, 48, 2))
        flgpp2 = HexToBin(Mid(TRAME_ID, 51, 2))
        flgpp1 = HexToBin(Mid(TRAME_ID, 54, 2))

        Form2.L1G = Mid(flgpp2, 1, 1)
        Form2.L1D = "1"
        Form2.L2G = Mid(flgpp2, 3, 1)
        Form2.L2D = "0"
        Form2.L3G = Mid(flgpp2, 5, 1)
        Form2.L3D = "0"
        Form2.L4G = Mid(flgpp2, 6, 1)
        Form2.L4D = "0"
        ' L5G takes character 4 of flgpp2. L3G and L4G take characters 5 and 6, so the order on
        ' the form does not follow the character order.
        Form2.L5G = Mid(flgpp2, 4, 1)
        Form2.L5D = "0"
        Form2.L6G = Mid(flgpp2, 7, 1)
        Form2.L6D = "0"
        Form2.L7G = "0"
        ' L7D is "1" if either character 5 or 6 of flgpp1 is "1". For example, "00001000" has "1"
        ' at character 5, so L7D becomes "1".
        If (Mid(flgpp1, 5, 1) = "1") Or (Mid(flgpp1, 6, 1) = "1") Then
            Form2.L7D = "1"
        Else
            Form2.L7D = "0"
        End If
        ' L8G combines characters 3 and 4 of flgpp1 the same way. With L7D and L8D, the three ORs
        ' cover characters 1–6, and characters 7 and 8 of flgpp1 are not used.
        If (Mid(flgpp1, 3, 1) = "1") Or (Mid(flgpp1, 4, 1) = "1") Then
            Form2.L8G = "1"
        Else
            Form2.L8G = "0"
        End If
        If (Mid(flgpp1, 1, 1) = "1") Or (Mid(flgpp1, 2, 1) = "1") Then
            Form2.L8D = "1"
        Else
            Form2.L8D = "0"
        End If
        ' L9G through L17D take etain1 characters 3, 5, 4, 1, 8, 7 and 6. Apart from L9D, each of
        ' these characters is used once, and character 2 of etain1 is not read.
        Form2.L9G = Mid(etain1, 3, 1)
        Form2.L9D = Mid(etain2, 2, 1)
        Form2.L10G = Mid(etain1, 5, 1)
        Form2.L10D = Mid(etain1, 4, 1)
        ' L11, L14–L16 and L18–L20 are fixed at "0" on both sides, and L12G and L13G are fixed at
        ' "0" as well.
        Form2.L11G = "0"
        Form2.L11D = "0"
        Form2.L12G = "0"
        Form2.L12D = Mid(etain1, 1, 1)
        Form2.L13G = "0"
        Form2.L13D = Mid(etain1, 8, 1)
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"
        ' L17G and L17D take adjacent etain1 characters 7 and 6, in reverse order.
        Form2.L17G = Mid(etain1, 7, 1)
        Form2.L17D = Mid(etain1, 6, 1)
        Form2.L18G = "0"
        Form2.L18D = "0"
        Form2.L19G = "0"
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"

        '#########################################################################################################
        '    End
        '#########################################################################################################

        '    Diagnostic
        ' Renault 18 		R1344/R1354 J8S-711 MJ3-201
        '    xName001=Renault 18
        '    xCalculator001=R1344/R1354
        '    xOE001=J8S-711
        '    xLexia001=MJ3-201
        If Format(CDec("&H" & direct), "#000") = "014" Then
            ' Each block compares the three-digit decimal form of direct with one code. All codes
            ' in this table are distinct, so at most one block assigns the four values. For
            ' example, a reference byte "0E" becomes "014" and selects this entry.
            value_name = "Renault 18"
            value_calculator = "R1344/R1354"
            value_oe = "J8S-711"
            value_lexia = "MJ3-201"
        End If
        ' Renault 20		R1277/R1279 J6R-702/J7T701 MJ3-002/102/500
        '    xName002=Renault 20
        '    xCalculator002=R1277/R1279
        '    xOE002=J6R-702/J7T701
        '    xLexia002=MJ3-002/102/500
        If Format(CDec("&H" & direct), "#000") = "002" Then
            ' Hex "02" gives "002". Code 102, hex 66, below maps to the same four texts.
            value_name = "Renault 20"
            value_calculator = "R1277/R1279"
            value_oe = "J6R-702/J7T701"
            value_lexia = "MJ3-002/102/500"
        End If
        '    xName102=Renault 20
        '    xCalculator102=R1277/R1279
        '    xOE102=J6R-702/J7T701
        '    xLexia102=MJ3-002/102/500
        If Format(CDec("&H" & direct), "#000") = "102" Then
            ' Several vehicles appear under two or three codes with identical texts, such as
            ' 002/102, 003/103 and 010/110.
            value_name = "Renault 20"
            value_calculator = "R1277/R1279"
            value_oe = "J6R-702/J7T701"
            value_lexia = "MJ3-002/102/500"
        End If
        ' Renault 18		R1343/R1353/R1363 J6R-711/713/715/781 MJ3-301/352
        '    xName003=Renault 18
        '    xCalculator003=R1343/R1353/R1363
        '    xOE003=J6R-711/713/715/781
        '    xLexia003=MJ3-301/352
        If Format(CDec("&H" & direct), "#000") = "003" Then
            ' Hex "03" matches here, and hex 67 (103) gives the same result.
            value_name = "Renault 18"
            value_calculator = "R1343/R1353/R1363"
            value_oe = "J6R-711/713/715/781"
            value_lexia = "MJ3-301/352"
        End If
        '    xName103=Renault 18
        '    xCalculator103=R1343/R1353/R1363
        '    xOE103=J6R-711/713/715/781
        '    xLexia103=MJ3-301/352
        If Format(CDec("&H" & direct), "#000") = "103" Then
            ' Code 103 repeats entry 003.
            value_name = "Renault 18"
            value_calculator = "R1343/R1353/R1363"
            value_oe = "J6R-711/713/715/781"
            value_lexia = "MJ3-301/352"
        End If
        ' Renault 18		R1342/R1352/R1362 A6M-726 MJ1-001/101
        '    xName004=Renault 18
        '    xCalculator004=R1342/R1352/R1362
        '    xOE004=A6M-726
        '    xLexia004=MJ1-001/101
        If Format(CDec("&H" & direct), "#000") = "004" Then
            ' Hex "04" matches here. Code 104 (hex 68) repeats it.
            value_name = "Renault 18"
            value_calculator = "R1342/R1352/R1362"
            value_oe = "A6M-726"
            value_lexia = "MJ1-001/101"
        End If
        '    xName104=Renault 18
        '    xCalculator104=R1342/R1352/R1362
        '    xOE104=A6M-726
        '    xLexia104=MJ1-001/101
        If Format(CDec("&H" & direct), "#000") = "104" Then
            ' Code 104 repeats entry 004.
            value_name = "Renault 18"
            value_calculator = "R1342/R1352/R1362"
            value_oe = "A6M-726"
            value_lexia = "MJ1-001/101"
        End If
        ' Renault 18		R1343/R1353/R1363 J6R-713 MJ1-351/600/700
        '    xName107=Renault 18
        '    xCalculator107=R1343/R1353/R1363
        '    xOE107=J6R-713/J7T719
        '    xLexia107=MJ1-351/600/700
        If Format(CDec("&H" & direct), "#000") = "107" Then
            ' Code 107 (hex 6B) has no lower-code twin. Its OE text lists two engines.
            value_name = "Renault 18"
            value_calculator = "R1343/R1353/R1363"
            value_oe = "J6R-713/J7T719"
            value_lexia = "MJ1-351/600/700"
        End If
        ' Renault 18		R1341 A2M-796 MJ1-500
        '    xName010=Renault 18
        '    xCalculator010=R1341
        '    xOE010=A2M-796
        '    xLexia010=MJ1-500
        If Format(CDec("&H" & direct), "#000") = "010" Then
            ' Hex "0A" gives "010". Code 110 (hex 6E) repeats it.
            value_name = "Renault 18"
            value_calculator = "R1341"
            value_oe = "A2M-796"
            value_lexia = "MJ1-500"
        End If
        '    xName110=Renault 18
        '    xCalculator110=R1341
        '    xOE110=A2M-796
        '    xLexia110=MJ1-500
        If Format(CDec("&H" & direct), "#000") = "110" Then
            ' Code 110 repeats entry 010.
            value_name = "Renault 18"
            value_calculator = "R1341"
            value_oe = "A2M-796"
            value_lexia = "MJ1-500"
        End If
        ' Renault Super 5	C403 C2J-781/789 MB1-601/602 J8S-721*
        '    xName021=Renault Super 5
        '    xCalculator021=C403
        '    xOE021=C2J-781/789
        '    xLexia021=MB1-601/602
        If Format(CDec("&H" & direct), "#000") = "021" Then
            ' Hex "15" gives "021". This vehicle also appears under 221 and 135.
            value_name = "Renault Super 5"
            value_calculator = "C403"
            value_oe = "C2J-781/789"
            value_lexia = "MB1-601/602"
        End If
        '    xName221=Renault Super 5
        '    xCalculator221=C403
        '    xOE221=C2J-781/789
        '    xLexia221=MB1-601/602
        If Format(CDec("&H" & direct), "#000") = "221" Then
            ' Code 221 comes from hex DD.
            value_name = "Renault Super 5"
            value_calculator = "C403"
            value_oe = "C2J-781/789"
            value_lexia = "MB1-601/602"
        End If
        '    xName135=Renault Super 5
        '    xCalculator135=C403
        '    xOE135=C2J-781/789
        '    xLexia135=MB1-601/602
        If Format(CDec("&H" & direct), "#000") = "135" Then
            ' Code 135 comes from hex 87.
            value_name = "Renault Super 5"
            value_calculator = "C403"
            value_oe = "C2J-781/789"
            value_lexia = "MB1-601/602"
        End If
        ' Renault Super 5	X408 F3N-717 MB3-001
        '    xName134=Renault Super 5
        '    xCalculator134=X408
        '    xOE134=F3N-717
        '    xLexia134=MB3-001
        If Format(CDec("&H" & direct), "#000") = "134" Then
            ' Code 134 comes from hex 86. It uses the same vehicle name as 021/221/135 but a
            ' different calculator, OE and code.
            value_name = "Renault Super 5"
            value_calculator = "X408"
            value_oe = "F3N-717"
            value_lexia = "MB3-001"
        End If
        ' Renault 9/11 	L423-X373 C2J MB1-017
        '    xName005=Renault 9/11
        '    xCalculator005=L423-X373
        '    xOE005=C2J
        '    xLexia005=MB1-017
        If Format(CDec("&H" & direct), "#000") = "005" Then
            ' Codes 005, 024 and 224 share one set of texts. Hex "05" gives "005".
            value_name = "Renault 9/11"
            value_calculator = "L423-X373"
            value_oe = "C2J"
            value_lexia = "MB1-017"
        End If
        '    xName024=Renault 9/11
        '    xCalculator024=L423-X373
        '    xOE024=C2J
        '    xLexia024=MB1-017
        If Format(CDec("&H" & direct), "#000") = "024" Then
            ' Hex "18" gives "024".
            value_name = "Renault 9/11"
            value_calculator = "L423-X373"
            value_oe = "C2J"
            value_lexia = "MB1-017"
        End If
        '    xName224=Renault 9/11
        '    xCalculator224=L423-X373
        '    xOE224=C2J
        '    xLexia224=MB1-017
        If Format(CDec("&H" & direct), "#000") = "224" Then
            ' Code 224 comes from hex E0.
            value_name = "Renault 9/11"
            value_calculator = "L423-X373"
            value_oe = "C2J"
            value_lexia = "MB1-017"
        End If
        ' Renault 9/11	L423-X373 C2J-718/767 MB1-501
        '    xName025=Renault 9/11
        '    xCalculator025=L423-X373
        '    xOE025=C2J-718/767
        '    xLexia025=MB1-501
        If Format(CDec("&H" & direct), "#000") = "025" Then
            ' Codes 025, 011 and 125 share one set of texts. Hex "19" gives "025".
            value_name = "Renault 9/11"
            value_calculator = "L423-X373"
            value_oe = "C2J-718/767"
            value_lexia = "MB1-501"
        End If
        '    xName011=Renault 9/11
        '    xCalculator011=L423-X373
        '    xOE011=C2J-718/767
        '    xLexia011=MB1-501
        If Format(CDec("&H" & direct), "#000") = "011" Then
            ' Hex "0B" gives "011".
            value_name = "Renault 9/11"
            value_calculator = "L423-X373"
            value_oe = "C2J-718/767"
            value_lexia = "MB1-501"
        End If
        '    xName125=Renault 9/11
        '    xCalculator125=L423-X373
        '    xOE125=C2J-718/767
        '    xLexia125=MB1-501
        If Format(CDec("&H" & direct), "#000") = "125" Then
            ' Code 125 comes from hex 7D.
            value_name = "Renault 9/11"
            value_calculator = "L423-X373"
            value_oe = "C2J-718/767"
            value_lexia = "MB1-501"
        End If
        ' Renault 9/11   	L423-X373 C2J-797 MB1-504/504
        '    xName228=Renault 9/11
        '    xCalculator228=L423-X373
        '    xOE228=C2J-718
        '    xLexia228=MB1-007/021/025
        If Format(CDec("&H" & direct), "#000") = "228" Then
            ' Code 228 comes from hex E4, the largest code in this table. Its texts come from the
            ' comment block just above.
            value_name = "Renault 9/11"
            value_calculator = "L423-X373"
            value_oe = "C2J-718"
            value_lexia = "MB1-007/021/025"
        End If
        '    xName129=Renault 9/11
        '    xCalculator129=L423-X373
        '    xOE129=C2J-797
        '    xLexia129=MB1-504/504
        If Format(CDec("&H" & direct), "#000") = "129" Then
            ' Code 129 comes from hex 81.
            value_name = "Renault 9/11"
            value_calculator = "L423-X373"
            value_oe = "C2J-797"
            value_lexia = "MB1-504/504"
        End If
        ' Renault 9/11	L426-X376 F2N-791 MB3-356*
        '    xName132=Renault 9/11
        '    xCalculator132=L426-X376
        '    xOE132=F2N-791
        '    xLexia132=MB3-356
        If Format(CDec("&H" & direct), "#000") = "132" Then
            ' Codes 132 (hex 84) and 133 (hex 85) share one set of texts.
            value_name = "Renault 9/11"
            value_calculator = "L426-X376"
            value_oe = "F2N-791"
            value_lexia = "MB3-356"
        End If
        '    xName133=Renault 9/11
        '    xCalculator133=L426-X376
        '    xOE133=F2N-791
        '    xLexia133=MB3-356
        If Format(CDec("&H" & direct), "#000") = "133" Then
            ' Code 133 repeats entry 132.
            value_name = "Renault 9/11"
            value_calculator = "L426-X376"
            value_oe = "F2N-791"
            value_lexia = "MB3-356"
        End If
        ' Renault 21    	X48A J7T-727 MJ3-760/761
        '    xName126=Renault 21
        '    xCalculator126=X48A
        '    xOE126=J7T-727
        '    xLexia126=MJ3-760/761
        If Format(CDec("&H" & direct), "#000") = "126" Then
            ' Code 126 comes from hex 7E.
            value_name = "Renault 21"
            value_calculator = "X48A"
            value_oe = "J7T-727"
            value_lexia = "MJ3-760/761"
        End If
        ' Renault 21     X483/489/48K J7R-750/J6R-759/J7T755 MJ3-801
        '    xName130=Renault 21
        '    xCalculator130=X483/489/48K
        '    xOE130=J7R-750/J6R-759/J7T755
        '    xLexia130=MJ3-801
        If Format(CDec("&H" & direct), "#000") = "130" Then
            ' Code 130 comes from hex 82.
            value_name = "Renault 21"
            value_calculator = "X483/489/48K"
            value_oe = "J7R-750/J6R-759/J7T755"
            value_lexia = "MJ3-801"
        End If
        ' Renault 25   	B297/B29E J6R-707/J7T707-715 MJ3-012/112/122
        '    xName013=Renault 25
        '    xCalculator013=B297/B29E
        '    xOE013=J6R-707/J7T707-715
        '    xLexia013=MJ3-012/112/122
        If Format(CDec("&H" & direct), "#000") = "013" Then
            ' Hex "0D" gives "013". Code 113 (hex 71) repeats it.
            value_name = "Renault 25"
            value_calculator = "B297/B29E"
            value_oe = "J6R-707/J7T707-715"
            value_lexia = "MJ3-012/112/122"
        End If
        '    xName113=Renault 25
        '    xCalculator113=B297/B29E
        '    xOE113=J6R-707/J7T707-715
        '    xLexia113=MJ3-012/112/122
        If Format(CDec("&H" & direct), "#000") = "113" Then
            ' Code 113 repeats entry 013.
            value_name = "Renault 25"
            value_calculator = "B297/B29E"
            value_oe = "J6R-707/J7T707-715"
            value_lexia = "MJ3-012/112/122"
        End If
        ' Renault TRAFIC   	A1M-708/J5R ML1-005/006/007/008
        '    xName120=Renault TRAFIC
        '    xCalculator120=-
        '    xOE120=A1M-708/J5R
        '    xLexia120=ML1-005/006/007/008
        If Format(CDec("&H" & direct), "#000") = "120" Then
            ' Code 120 comes from hex 78. Its calculator text is "-", the same as the unmatched
            ' default, so only the other three values show that this entry matched.
            value_name = "Renault TRAFIC"
            value_calculator = "-"
            value_oe = "A1M-708/J5R"
            value_lexia = "ML1-005/006/007/008"
        End If
        ' Renault 19
        '    xName137=Renault 19
        '    xCalculator137=X53B
        '    xOE137=F3N-741
        '    xLexia137=MB3-003/005
        If Format(CDec("&H" & direct), "#000") = "137" Then
            ' Codes 137 and 138 are matched here but do not appear in the identification list at
            ' the top of Init_Fiche_24. Code 137 comes from hex 89.
            value_name = "Renault 19"
            value_calculator = "X53B"
            value_oe = "F3N-741"
            value_lexia = "MB3-003/005"
        End If
        '    xName138=Renault 19
        '    xCalculator138=X537
        '    xOE138=E6J-701
        '    xLexia138=MB1-023/300/031
        If Format(CDec("&H" & direct), "#000") = "138" Then
            ' Code 138 comes from hex 8A. With no match anywhere in the table, all four results
            ' keep their starting "-".
            value_name = "Renault 19"
            value_calculator = "X537"
            value_oe = "E6J-701"
            value_lexia = "MB1-023/300/031"
        End If
    End Sub


End Module
