''' <summary>
''' Drives one diagnostic screen on Form2: it opens a session with the unit at address "F1", lays
''' out the tree and grids that label each field of the frames 3150 to 3157, fills them from the
''' live frames, and sends command frames when a grid cell is clicked or a key code is set.
''' Init_Fiche_29 must run before any traffic. Tree_Fiche_29 must run before Fill_Fiche_29_F,
''' because the fill step writes into tree nodes by fixed index and assumes the exact layout built
''' there. Most of the shared state is on Form2: TREE_OBD, the grids, the timers, key_c and the L1G
''' to L20D indicator fields. The frame strings TRAME_ID and TRAME_3151 to TRAME_3157 are also
''' shared, and key_fiche_29 reads TRAME_ID again.
''' </summary>
Module Fiche_29

    ''' <summary>
    ''' Performs the start-up handshake and then puts the address and the returned keywords on the
    ''' form.
    ''' </summary>
    Public Sub Init_Fiche_29()
        ' The intervals are set before the timers are switched back on below, so each one starts
        ' with these values.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' While Enabled is False a WinForms timer raises no Tick, so Timer1 and Timer2 cannot run
        ' their handlers in the middle of the handshake that follows.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' The init word built for address "F1" is passed to dialog together with 10400, the same
        ' figure that appears in the "10400,N,8,1" string written to ComboBox_Soft at the end.
        word1 = init_a("F1")
        dialog(10400, "F1", word1)
        ' The pause and wait_00 come before read_line_obd2, giving the unit time to answer before
        ' the reply is read up to the "> " marker.
        System.Threading.Thread.Sleep(300)
        wait_00()
        ' keywords holds the raw reply text and is shown unchanged in TextBox_Kw below.
        keywords = read_line_obd2("> ")
        System.Threading.Thread.Sleep(50)
        ' All four timers restart only after the handshake and the keyword read have finished.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "F1"
        Form2.TextBox_Kw.Text = keywords
        Form2.ComboBox_Soft.Text = "1EP"
        Form2.ComboBox_Soft.Text = "10400,N,8,1"
    End Sub

    ''' <summary>
    ''' Builds the static labels: root nodes 0 to 9 of TREE_OBD, the four identification rows, 48
    ''' flag rows and the operation rows. Fill_Fiche_29_F, OUTPUT_FICHE_29 and key_fiche_29 all
    ''' address these by position, so adding, removing or reordering a line here shifts every index
    ''' they use.
    ''' </summary>
    Public Sub Tree_Fiche_29()
        ' Roots 0 to 2 are fixed text, so the first frame root is index 3.
        Form2.TREE_OBD.Nodes.Add("Addres: F1")
        Form2.TREE_OBD.Nodes.Add("Keyword1: C2")
        Form2.TREE_OBD.Nodes.Add("Keyword1: C2")

        ' Root 3 holds the identification frame. Its four children are relabelled by
        ' Fill_Fiche_29_F, which overwrites children 0 and 1 only.
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version du logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version electronique:")

        ' The grid rows are numbered 0 to 3 in their first column, in the same order as the
        ' children of root 3.
        Form2.Grid_OBD_ID.Rows.Add("0", "No Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Indice", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Version du logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Version electronique", "-", "-")

        ' Root 4 has eight children, and child 0 has eight grandchildren, one for each binval
        ' position 1 to 8 used on the first data field during filling.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Aircon activ:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Bonnet open:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Gear lever pull:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Gear lever push:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Door open:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")

        ' Root 5 has eight children, one for each of the eight one-byte fields that
        ' Fill_Fiche_29_F turns into decimal.
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Clutch position:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Clutch calculated:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Acceleration:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Throttle:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Throttle calculated:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")

        ' Root 6 has six groups of eight leaves, giving 48 in all. Groups 0 to 2 are the M flags
        ' and groups 3 to 5 are the P flags, matching the six fields the fill step reads from
        ' TRAME_3153 and the flgm/flgp strings used for the indicators.
        Form2.TREE_OBD.Nodes.Add("Trame 3153:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Gear lever:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Electrovalve:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Start release:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Clutch adjustment:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Clutch adjustment:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Pump relay:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Calculator:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Start release:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Clutch control system:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Clutch worn:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("RPM ext:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Pressure increase:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Calculator:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Clutch control system:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Clutch position:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Clutch control system:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Bonnet contact:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Clutch worn:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Minimum pressure:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Throttle signal:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Gear selected:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Gear lever:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Electrovalve:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Start release:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Clutch adjustment:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Clutch adjustment:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Pump relay:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Calculator:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Start release:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Clutch control system:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Clutch worn:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("RPM ext:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Pressure increase:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Calculator:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Clutch control system:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Clutch position:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Clutch control system:")
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Bonnet contact:")
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Clutch worn:")
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Minimum pressure:")
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Throttle signal:")
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Gear selected:")

        ' Only child 2 of root 7 gets eight grandchildren. Children 0 and 1 show raw fields, and
        ' children 3 to 7 are never written by the fill step.
        Form2.TREE_OBD.Nodes.Add("Trame 3154:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Gear not read:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Full gas/zero EV:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etain 3:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Buzzer:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Pump relay:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Start release:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")

        ' The eight children of root 8 stay "-:" because the fill step only changes the root text
        ' for frame 3155.
        Form2.TREE_OBD.Nodes.Add("Trame 3155:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")

        ' Root 9 has no children; only its own text is updated.
        Form2.TREE_OBD.Nodes.Add("Trame 3157:")

        ' Each loop copies the eight leaf labels of one TRAME 3153 group into Grid_OBD_FP, giving
        ' 6 × 8 = 48 rows. The text is copied once, at build time; Fill_Fiche_29_F later rewrites
        ' only the tree, so these rows keep the bare labels.
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM3", Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP3", Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(y).Text, "-", "&B")
        Next y

        ' Row positions here matter: OUTPUT_FICHE_29 acts on rows 0, 1 and 2 of this grid when
        ' column 4 is clicked.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")

        ' These first-column strings are the same literals that key_fiche_29 sends. For example,
        ' "056101110078" on the "Test buzzer" row is sent for G01, G20, G22 and G72.
        Form2.Grid_OBD_Op.Rows.Add("056101110078", "Test buzzer", "-")
        Form2.Grid_OBD_Op.Rows.Add("05610511FF7B", "Test pump", "-")
        Form2.Grid_OBD_Op.Rows.Add("05610311007A", "Start relay", "-")
        Form2.Grid_OBD_Op.Rows.Add("05610511FF7B", "Pressure release", "-")
        Form2.Grid_OBD_Op.Rows.Add("0561FF000065", "End control", "-")
        Form2.Grid_OBD_Op.Rows.Add("--", "Full gas reading", "-")
        Form2.Grid_OBD_Op.Rows.Add("--", "Gear reading", "-")

    End Sub

    ''' <summary>
    ''' Reads each frame in turn and writes its fields into the tree. It then turns selected fields
    ''' into bit strings and sets the Form2 indicator fields from them.
    ''' </summary>
    Public Sub Fill_Fiche_29_F()

        ' Each frame is handled the same way: it is read, its length is checked, and only then are
        ' its fields written.
        TRAME_ID = read_trame_id_ae3150()
        ' If the frame is 10 characters or shorter it is treated as missing, and the nodes keep
        ' their previous text.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            ' The fields sit three characters apart, two hex digits and a separator, starting at
            ' position 36. Taking 14 characters from position 36 covers five fields (36, 39, 42,
            ' 45 and 48) with their separators, while the next line takes only the second of those
            ' fields.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(TRAME_ID, 39, 2)
        End If

        ' Frame 3151 is stored in the shared TRAME_3151, which the indicator code further down
        ' reads again.
        TRAME_3151 = read_trame_ae3151()
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:  " & TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Etat1:" & Mid(TRAME_3151, 36, 2)
            ' The first field is passed to binval eight times with positions 1 to 8, one position
            ' per grandchild node.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(0).Text = "Aircon activ:" & binval(Mid(TRAME_3151, 36, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(1).Text = "Bonnet open:" & binval(Mid(TRAME_3151, 36, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(2).Text = "-:" & binval(Mid(TRAME_3151, 36, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(3).Text = "-:" & binval(Mid(TRAME_3151, 36, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(4).Text = "Gear lever pull:" & binval(Mid(TRAME_3151, 36, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(5).Text = "Gear lever push:" & binval(Mid(TRAME_3151, 36, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(6).Text = "Door open:" & binval(Mid(TRAME_3151, 36, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(7).Text = "-:" & binval(Mid(TRAME_3151, 36, 2), 8)
            ' The remaining seven fields, at positions 39 to 57 in steps of 3, are shown as raw
            ' hex.
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "-:" & Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "-:" & Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "-:" & Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "-:" & Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "-:" & Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "-:" & Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "-:" & Mid(TRAME_3151, 57, 2)
        End If

        TRAME_3152 = read_trame_ae3152()
        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " & TRAME_3152
            ' Prefixing "&h" lets CDec read the two digits as hexadecimal, and "#000" pads the
            ' result to three digits. For example, "1F" becomes 31 and is shown as "031".
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Clutch position:" & Format(CDec("&h" & (Mid(TRAME_3152, 36, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Clutch calculated:" & Format(CDec("&h" & (Mid(TRAME_3152, 39, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "-:" & Format(CDec("&h" & (Mid(TRAME_3152, 42, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "Acceleration:" & Format(CDec("&h" & (Mid(TRAME_3152, 45, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "Throttle:" & Format(CDec("&h" & (Mid(TRAME_3152, 48, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "Throttle calculated:" & Format(CDec("&h" & (Mid(TRAME_3152, 51, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "-:" & Format(CDec("&h" & (Mid(TRAME_3152, 54, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "-:" & Format(CDec("&h" & (Mid(TRAME_3152, 57, 2))), "#000")
        End If

        TRAME_3153 = read_trame_ae3153()
        If Len(TRAME_3153) > 10 Then
            ' The six fields at positions 36, 39, 42, 45, 48 and 51 feed FLGPM1 to 3 and FLGPP1 to
            ' 3 in turn. The same six positions are read again below to build flgm1 to flgm3 and
            ' flgp1 to flgp3.
            Form2.TREE_OBD.Nodes(6).Text = "Trame 3153:  " & TRAME_3153
            Form2.TREE_OBD.Nodes(6).Nodes(0).Text = "FLGPM1:" & Mid(TRAME_3153, 36, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(0).Text = "RPM:" & binval(Mid(TRAME_3153, 36, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(1).Text = "Gear lever:" & binval(Mid(TRAME_3153, 36, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(2).Text = "Electrovalve:" & binval(Mid(TRAME_3153, 36, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(3).Text = "Start release:" & binval(Mid(TRAME_3153, 36, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(4).Text = "Clutch adjustment:" & binval(Mid(TRAME_3153, 36, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(5).Text = "Clutch adjustment:" & binval(Mid(TRAME_3153, 36, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(6).Text = "Pump relay:" & binval(Mid(TRAME_3153, 36, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(7).Text = "Calculator:" & binval(Mid(TRAME_3153, 36, 2), 8)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Text = "FLGPM2:" & Mid(TRAME_3153, 39, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(0).Text = "Start release:" & binval(Mid(TRAME_3153, 39, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(1).Text = "Clutch control system:" & binval(Mid(TRAME_3153, 39, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(2).Text = "Clutch worn:" & binval(Mid(TRAME_3153, 39, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(3).Text = "RPM ext:" & binval(Mid(TRAME_3153, 39, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(4).Text = "Pressure increase:" & binval(Mid(TRAME_3153, 39, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(5).Text = "Calculator:" & binval(Mid(TRAME_3153, 39, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(6).Text = "Clutch control system:" & binval(Mid(TRAME_3153, 39, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(7).Text = "Clutch position:" & binval(Mid(TRAME_3153, 39, 2), 8)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Text = "FLGPM3:" & Mid(TRAME_3153, 42, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(0).Text = "-:" & binval(Mid(TRAME_3153, 42, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(1).Text = "Clutch control system:" & binval(Mid(TRAME_3153, 42, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(2).Text = "Bonnet contact:" & binval(Mid(TRAME_3153, 42, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(3).Text = "Clutch worn:" & binval(Mid(TRAME_3153, 42, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(4).Text = "-:" & binval(Mid(TRAME_3153, 42, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(5).Text = "Minimum pressure:" & binval(Mid(TRAME_3153, 42, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(6).Text = "Throttle signal:" & binval(Mid(TRAME_3153, 42, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(7).Text = "Gear selected:" & binval(Mid(TRAME_3153, 42, 2), 8)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Text = "FLGPP1:" & Mid(TRAME_3153, 45, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(0).Text = "RPM:" & binval(Mid(TRAME_3153, 45, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(1).Text = "Gear lever:" & binval(Mid(TRAME_3153, 45, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(2).Text = "Electrovalve:" & binval(Mid(TRAME_3153, 45, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(3).Text = "Start release:" & binval(Mid(TRAME_3153, 45, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(4).Text = "Clutch adjustment:" & binval(Mid(TRAME_3153, 45, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(5).Text = "Clutch adjustment:" & binval(Mid(TRAME_3153, 45, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(6).Text = "Pump relay:" & binval(Mid(TRAME_3153, 45, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(7).Text = "Calculator:" & binval(Mid(TRAME_3153, 45, 2), 8)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Text = "FLGPP2:" & Mid(TRAME_3153, 48, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(0).Text = "Start release:" & binval(Mid(TRAME_3153, 48, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(1).Text = "Clutch control system:" & binval(Mid(TRAME_3153, 48, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(2).Text = "Clutch worn:" & binval(Mid(TRAME_3153, 48, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(3).Text = "RPM ext:" & binval(Mid(TRAME_3153, 48, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(4).Text = "Pressure increase:" & binval(Mid(TRAME_3153, 48, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(5).Text = "Calculator:" & binval(Mid(TRAME_3153, 48, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(6).Text = "Clutch control system:" & binval(Mid(TRAME_3153, 48, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(7).Text = "Clutch position:" & binval(Mid(TRAME_3153, 48, 2), 8)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Text = "FLGPP3:" & Mid(TRAME_3153, 51, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(0).Text = "-:" & binval(Mid(TRAME_3153, 51, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(1).Text = "Clutch control system:" & binval(Mid(TRAME_3153, 51, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(2).Text = "Bonnet contact:" & binval(Mid(TRAME_3153, 51, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(3).Text = "Clutch worn:" & binval(Mid(TRAME_3153, 51, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(4).Text = "-:" & binval(Mid(TRAME_3153, 51, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(5).Text = "Minimum pressure:" & binval(Mid(TRAME_3153, 51, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(6).Text = "Throttle signal:" & binval(Mid(TRAME_3153, 51, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(7).Text = "Gear selected:" & binval(Mid(TRAME_3153, 51, 2), 8)
        End If

        TRAME_3154 = read_trame_ae3154()
        If Len(TRAME_3154) > 10 Then
            Form2.TREE_OBD.Nodes(7).Text = "Trame 3154:  " & TRAME_3154
            ' Fields 36 and 39 are shown raw; only field 42 is broken into eight positions.
            Form2.TREE_OBD.Nodes(7).Nodes(0).Text = "Gear not read:" & Mid(TRAME_3154, 36, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Text = "Full gas/zero EV:" & Mid(TRAME_3154, 39, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Text = "Etain 3:" & Mid(TRAME_3154, 42, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(0).Text = "-:" & binval(Mid(TRAME_3154, 42, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(1).Text = "-:" & binval(Mid(TRAME_3154, 42, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(2).Text = "-:" & binval(Mid(TRAME_3154, 42, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(3).Text = "-:" & binval(Mid(TRAME_3154, 42, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(4).Text = "-:" & binval(Mid(TRAME_3154, 42, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(5).Text = "Buzzer:" & binval(Mid(TRAME_3154, 42, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(6).Text = "Pump relay:" & binval(Mid(TRAME_3154, 42, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(7).Text = "Start release:" & binval(Mid(TRAME_3154, 42, 2), 8)
        End If

        ' Frames 3155 and 3157 only have their raw text shown on the root node.
        TRAME_3155 = read_trame_ae3155()
        If Len(TRAME_3155) > 10 Then
            Form2.TREE_OBD.Nodes(8).Text = "Trame 3155:  " & TRAME_3155
        End If

        TRAME_3157 = read_trame_ae3157()
        If Len(TRAME_3157) > 10 Then
            Form2.TREE_OBD.Nodes(9).Text = "Trame 3157:  " & TRAME_3157
        End If

        ' These reads are not inside the length checks above, so they run on whatever the shared
        ' frame strings hold at this point. The HexToBin results are read one character at a time
        ' with Mid and compared with "1".
        etain1 = HexToBin(Mid(TRAME_3151, 36, 2))
        flgm1 = HexToBin(Mid(TRAME_3153, 36, 2))
        flgm2 = HexToBin(Mid(TRAME_3153, 39, 2))
        flgm3 = HexToBin(Mid(TRAME_3153, 42, 2))
        flgp1 = HexToBin(Mid(TRAME_3153, 45, 2))
        flgp2 = HexToBin(Mid(TRAME_3153, 48, 2))
        flgp3 = HexToBin(Mid(TRAME_3153, 51, 2))
        etain3 = HexToBin(Mid(TRAME_3154, 42, 2))

        ' L1
        Form2.L1G = "0"
        ' L1 and L9 to L15 are fixed values and do not depend on any frame.
        Form2.L1D = "1"
        ' L2
        Form2.L2G = Mid(flgp1, 5, 1)
        ' Each indicator starts from a P flag character. If the matching M flag character is "1",
        ' it is overridden: the value becomes "0" while Timer2 is enabled and "1" while it is not.
        ' For example, with flgp1 position 5 = "0", flgm1 position 5 = "1" and Timer2 running, L2G
        ' is "0"; with Timer2 stopped it is "1". If the M flag is not "1", the P flag value
        ' stands.
        If Mid(flgm1, 5, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L2G = "0" Else If Mid(flgm1, 5, 1) = "1" Then Form2.L2G = "1"
        Form2.L2D = Mid(flgp1, 3, 1)
        If Mid(flgm1, 3, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L2D = "0" Else If Mid(flgm1, 3, 1) = "1" Then Form2.L2D = "1"
        ' L3
        Form2.L3G = Mid(flgp3, 2, 1)
        If Mid(flgm3, 2, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L3G = "0" Else If Mid(flgm3, 2, 1) = "1" Then Form2.L3G = "1"
        Form2.L3D = Mid(flgp3, 4, 1)
        If Mid(flgm3, 4, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L3D = "0" Else If Mid(flgm3, 4, 1) = "1" Then Form2.L3D = "1"
        ' L4
        Form2.L4G = Mid(flgp1, 7, 1)
        If Mid(flgm1, 4, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L4G = "0" Else If Mid(flgm1, 4, 1) = "1" Then Form2.L4G = "1"
        Form2.L4D = Mid(flgp1, 4, 1)
        If Mid(flgm1, 4, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L4D = "0" Else If Mid(flgm1, 4, 1) = "1" Then Form2.L4D = "1"
        ' L5
        Form2.L5G = Mid(flgp1, 2, 1)
        If Mid(flgm1, 2, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L5G = "0" Else If Mid(flgm1, 2, 1) = "1" Then Form2.L5G = "1"
        ' The right-hand L5 indicator reads position 8 of the FLGPM3/FLGPP3 pair instead of the
        ' FLGPM1 pair used on the left.
        Form2.L5D = Mid(flgp3, 8, 1)
        If Mid(flgm3, 8, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L5D = "0" Else If Mid(flgm3, 8, 1) = "1" Then Form2.L5D = "1"
        ' L6
        Form2.L6G = Mid(flgp3, 2, 1)
        If Mid(flgm3, 2, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L6G = "0" Else If Mid(flgm3, 2, 1) = "1" Then Form2.L6G = "1"
        Form2.L6D = Mid(flgp3, 7, 1)
        If Mid(flgm3, 7, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L6D = "0" Else If Mid(flgm3, 7, 1) = "1" Then Form2.L6D = "1"
        ' L7
        Form2.L7G = Mid(flgp1, 1, 1)
        If Mid(flgm1, 4, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L7G = "0" Else If Mid(flgm1, 4, 1) = "1" Then Form2.L7G = "1"
        Form2.L7D = Mid(flgp2, 4, 1)
        If Mid(flgm2, 4, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L7D = "0" Else If Mid(flgm2, 4, 1) = "1" Then Form2.L7D = "1"
        ' L8
        Form2.L8G = Mid(flgp2, 5, 1)
        If Mid(flgm2, 5, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L8G = "0" Else If Mid(flgm2, 5, 1) = "1" Then Form2.L8G = "1"
        Form2.L8D = Mid(flgp1, 4, 1)
        If Mid(flgm1, 4, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L8D = "0" Else If Mid(flgm1, 4, 1) = "1" Then Form2.L8D = "1"
        ' L9
        Form2.L9G = "0"
        Form2.L9D = "0"
        ' L10
        Form2.L10G = "0"
        Form2.L10D = "0"
        ' L11
        Form2.L11G = "0"
        Form2.L11D = "0"
        ' L12
        Form2.L12G = "0"
        Form2.L12D = "0"
        ' L13
        Form2.L13G = "0"
        Form2.L13D = "0"
        ' L14
        Form2.L14G = "0"
        Form2.L14D = "0"
        ' L15
        Form2.L15G = "0"
        Form2.L15D = "0"
        ' L16
        Form2.L16G = Mid(etain1, 1, 2)
        ' L16 to L19 copy two characters at a time from the etain1 and etain3 bit strings rather
        ' than a single flag.
        Form2.L16D = Mid(etain1, 7, 2)
        ' L17
        Form2.L17G = Mid(etain1, 6, 2)
        Form2.L17D = Mid(etain1, 5, 2)
        ' L18
        Form2.L18G = Mid(etain3, 8, 2)
        Form2.L18D = Mid(etain3, 7, 2)
        ' L19
        Form2.L19G = Mid(etain3, 6, 2)
        Form2.L19D = Mid(etain1, 2, 2)
        ' L20
        Form2.L20G = Mid(flgp3, 3, 1)
        ' L20G follows the same override rule as L2 to L8, using position 3 of the third flag
        ' pair. L20D is fixed at "0".
        If Mid(flgm3, 3, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L20G = "0" Else If Mid(flgm3, 3, 1) = "1" Then Form2.L20G = "1"
        Form2.L20D = "0"

    End Sub

    ''' <summary>
    ''' Handles a click in the operations grid. Only column 4 of rows 0, 1 and 2 sends anything;
    ''' every other cell is ignored.
    ''' </summary>
    Public Sub OUTPUT_FICHE_29(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' Rows 0 and 1 each send one fixed frame.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then write_trame("024547")
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then write_trame("023F41")
        ' Row 2 first sends "023133" and waits 50 ms, then sends a second frame whose last part is
        ' produced by cs from that same frame text. key_fiche_29 uses the same two-step order.
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("066100010105" + cs("066100010105"))

    End Sub

    ''' <summary>
    ''' Acts on the code waiting in Form2.key_c. Each G code beeps, clears key_c to " ", sends
    ''' "023133", waits 50 ms and then sends its command frame.
    ''' </summary>
    Public Sub key_fiche_29()

        ' key_c is reset before anything is sent, so none of the checks that follow in this call
        ' can match the same code again.
        If Form2.key_c = "G01*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("056101110078")
        ' G02 and G06 send the same frame, the one listed on both the "Test pump" and "Pressure
        ' release" rows.
        If Form2.key_c = "G02*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("05610511FF7B")
        If Form2.key_c = "G03*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("05610311007A")
        If Form2.key_c = "G06*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("05610511FF7B")
        ' G07 sends the frame listed on the "End control" row.
        If Form2.key_c = "G07*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("0561FF000065")
        If Form2.key_c = "G20*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("056101110078")
        If Form2.key_c = "G22*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("056101110078")
        If Form2.key_c = "G72*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("056101110078")
        ' G73 is the only key frame whose ending is computed by cs at run time instead of being
        ' written as a literal.
        If Form2.key_c = "G73*" Then Beep() : Form2.key_c = " " : write_trame("023133") : System.Threading.Thread.Sleep(50) : write_trame("066102010101" + cs("066102010101"))

        ' G70 sends nothing. It copies part of the identification frame into MaskedTextBox1.
        If Form2.key_c = "G70*" Then
            Beep()
            Form2.MaskedTextBox1.Text = ""
            ' i × 3 walks the fields at positions 36, 39, 42, 45 and 48. The loop joins their
            ' two-digit values with no separators, giving ten characters: the same five fields
            ' shown with spaces in the identification tree node.
            For i = 12 To 16 Step 1
                Form2.MaskedTextBox1.Text = Form2.MaskedTextBox1.Text + Mid(TRAME_ID, i * 3, 2)
            Next i
        End If

    End Sub

End Module
