''' <summary>
''' Connects to the engine unit at address 7A, works out its software from the keyword reply, and
''' then builds and fills Form2's tree view and grids from three frames the unit sends.
''' Init_Fiche_23 runs first: it sets ComboBox_Soft, and only then does Tree_Fiche_23 create the
''' nodes and grid rows. Fill_Fiche_23_F later overwrites those nodes and rows by fixed index, so
''' their order in both methods must match. Fill_Fiche_23_F reads frames 3150, 3151 and 3152 as
''' fixed three-character hex fields and skips any frame whose text is 20 characters or shorter.
''' OUTPUT_FICHE_23 turns a click in column 4 into one fixed command string, chosen by row index to
''' match the Grid_OBD_Op rows built in Tree_Fiche_23.
''' </summary>
Module Fiche_23_MM

    Public Sub Init_Fiche_23()
        ' The intervals are set while the timers are stopped, and all four timers are enabled
        ' together at the end. Timer1 and Timer2 are switched off so that they do not tick while
        ' the connection is being set up.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' init_a builds word1 from the address, and dialog sends it along with the value 9600. The
        ' one-second sleep and wait_00 come before the keyword line is read, which gives the unit
        ' time to answer.
        word1 = init_a("7A")              'init moteur ok
        Call dialog(9600, "7A", word1)
        System.Threading.Thread.Sleep(1000)
        Call wait_00()                    'wait time
        System.Threading.Thread.Sleep(50)
        ' keywords holds the text read up to the "> " prompt. It is compared below and shown
        ' unchanged in TextBox_Kw.
        keywords = read_line_obd2("> ")   'read keyword
        System.Threading.Thread.Sleep(50)
        ' The result of this first 3150 read is thrown away. Fill_Fiche_23_F reads the frame again
        ' when it fills the tree.
        Call read_trame_id_7A3150()       'read trame 3150 id calib prog version 02,04
        ' The timers are enabled only after the handshake and keyword read are done, and before
        ' the software checks and tree building below.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox7.Text = "5.INJ"
        ' Mid counts from 1, and each byte takes three characters such as "C1 ", so positions 12
        ' and 15 are two neighbouring byte slots; the pair is accepted in either slot. For
        ' example, keyword text with "C1 85" starting at position 15 selects MM 06R just as one
        ' starting at 12 does. If none of the three pairs matches, no tree nodes or grid rows are
        ' created here, and ComboBox_Soft keeps its previous text.
        If Mid(keywords, 12, 5) = "C1 85" Or Mid(keywords, 15, 5) = "C1 85" Then
            ' ComboBox_Soft is set before Tree_Fiche_23 is called because that method reads it to
            ' decide whether to add the extra actuator rows. Swapping these two lines would leave
            ' those rows out for MM 08R.
            Form2.ComboBox_Soft.Text = "MM 06R"
            Call Tree_Fiche_23()
            Call datagrid()
            Form2.TextBox_Bd.Text = "9600,N,8,1"
        End If
        ' The three checks are separate If blocks, not ElseIf, so text that matched two patterns
        ' would run both branches and build the tree twice. C2 85 gives the same layout as C1 85
        ' apart from the extra Grid_OBD_Op rows.
        If Mid(keywords, 12, 5) = "C2 85" Or Mid(keywords, 15, 5) = "C2 85" Then
            Form2.ComboBox_Soft.Text = "MM 08R"
            Call Tree_Fiche_23()
            Call datagrid()
            Form2.TextBox_Bd.Text = "9600,N,8,1"
        End If
        ' The Safir branch builds its tree with Tree_Safir instead and leaves TextBox_Bd
        ' unchanged.
        If Mid(keywords, 12, 5) = "1C 86" Or Mid(keywords, 15, 5) = "1C 86" Then
            Form2.ComboBox_Soft.Text = "Safir"
            Call Tree_Safir()
            Call datagrid()
        End If
        ' The address and keyword text are shown whichever software matched, including when none
        ' did.
        Form2.TextBox_Ad.Text = "7A"
        Form2.TextBox_Kw.Text = keywords
    End Sub

    'création de la grille et affichage des protocoles

    Public Sub Tree_Fiche_23()
        ' The top-level nodes must be added in this order, because Fill_Fiche_23_F addresses them
        ' as Nodes(3), Nodes(4) and Nodes(5); inserting a node before them shifts every later
        ' index. The two keyword nodes get fixed texts and are never updated from the actual
        ' reply.
        Form2.TREE_OBD.Nodes.Add("Addres: 7A")                          ' (index 0 node)
        Form2.TREE_OBD.Nodes.Add("Keyword1: C1")                        ' (index 1 node)
        Form2.TREE_OBD.Nodes.Add("Keyword1: 85")                        ' (index 2 node)

        '3150 identification

        Form2.TREE_OBD.Nodes.Add("Trame 3150:")                         ' (index 3 node)
        ' These eight children are in the same order as the eight Grid_OBD_ID rows below.
        ' Fill_Fiche_23_F writes child n and row n from the same field of frame 3150.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Software:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Day:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Year:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Month:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Renault No.:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")

        'grid_info

        Form2.Grid_OBD_ID.Rows.Add({"0", "Software", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"1", "Day", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"2", "Year", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"3", "Month", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"4", "Renault No", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"5", "Program", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"6", "Version", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"7", "Calibration", "-", "-"})


        '3151 state actuator

        Form2.TREE_OBD.Nodes.Add("Trame 3151:")                         ' (index 4 node)
        ' Each flag-byte node under Trame 3151 gets exactly eight children, one per bit. The
        ' Grid_OBD_FP loops further down read children 0 to 7 of every flag node, so a group with
        ' fewer than eight would throw when the grid is built. Children labelled "---:" keep the
        ' count at eight where a bit has no name.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("---:")


        ' Each FLGPP byte is followed by an FLGPM byte with the same eight labels. Fill_Fiche_23_F
        ' reads each pair from neighbouring three-character fields of frame 3151, for example
        ' FLGPP1 at position 24 and FLGPM1 at position 27.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("MEM:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("MEM:")


        ' FLGPP3 and FLGPM3 have a single named bit followed by seven placeholders, but the count
        ' of eight still has to hold.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("ARBRE A CAMES:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("ARBRE A CAMES:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")


        ' The labels come in CC+ and CO CC- pairs for each of four injectors, which fills all
        ' eight bits.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CO CC-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CO CC-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("RR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("RR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("CANISTER CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("CANISTER CO CC-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM6:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("RR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("RR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("CANISTER CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("CANISTER CO CC-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("EGR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("EGR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Bimode CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Bimode CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Power latch CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("GMV CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("GMV CO CC-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM7:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("EGR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("EGR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Bimode CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Bimode CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Power latch CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("GMV CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("GMV CO CC-:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP8:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("VOYANT CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("CLIMATISATION CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("POMPE A AIR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("POMPE A AIR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---:")
        ' This label has no colon, unlike its FLGPM8 twin. The text is copied as it stands into
        ' Grid_OBD_FP.
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM8:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("VOYANT CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("CLIMATISATION CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")


        ' FLGPP9 and FLGPM9 are the last pair, at child indices 16 and 17, read from positions 72
        ' and 75 of frame 3151.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("ABS PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("INV PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM9:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("ABS PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("INV PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")

        '3152 etat electrique

        Form2.TREE_OBD.Nodes.Add("Trame 3152:")                         ' (index 5 node)
        ' Under Trame 3152, the first four children are bytes with eight placeholder bits each.
        ' The children after them, at indices 4 to 24, are single values whose text
        ' Fill_Fiche_23_F replaces entirely.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETALOG:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAOUT:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")

        ' From RPM onward the order must match the Nodes(5).Nodes(4) to Nodes(24) assignments in
        ' Fill_Fiche_23_F, with RPM at 4 and RICHESSE at 24. ETAT appears four times, at 15, 16,
        ' 18 and 23, and those nodes only ever receive the fixed text "ETAT:  ".
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("INJ:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("AVC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CORR CLIQ:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ADAPTION RICH FONC (val)   :")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ADAPTION RICH RAL. (val)   :")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RICHESSE:")

        'grid_OBDop actuator

        Form2.Grid_OBD_Op.Rows.Add({"45", "Effacement EEPROM", "-"})
        Form2.Grid_OBD_Op.Rows.Add({"3F", "Fin de program", "-"})
        ' The MM 08R rows become rows 2 to 7, after the two fixed rows. OUTPUT_FICHE_23 acts on
        ' rows 0 to 7 by index, and for any other software only rows 0 and 1 exist.
        If Form2.ComboBox_Soft.Text = "MM 08R" Then
            ' These six rows become row indices 2 to 7, matching the third to eighth command
            ' strings in OUTPUT_FICHE_23.
            Form2.Grid_OBD_Op.Rows.Add({"61000A", "Fuel pump", "-"})
            Form2.Grid_OBD_Op.Rows.Add({"61030A", "Regulation ralenti", "-"})
            Form2.Grid_OBD_Op.Rows.Add({"61060A", "Vapour system", "-"})
            Form2.Grid_OBD_Op.Rows.Add({"610B0A", "Mil light", "-"})
            Form2.Grid_OBD_Op.Rows.Add({"400210", "Increment regime", "-"})
            Form2.Grid_OBD_Op.Rows.Add({"400220", "Decrement regime", "-"})
        End If

        ' Grid_OBD_FP gets 18 groups of eight rows, 144 in all, and takes its labels from the tree
        ' children built above, so these loops must run after the tree is built. Row 8k+y
        ' corresponds to bit child y of flag node k; for example, row 8 is FLGPM1 bit 0.
        ' Fill_Fiche_23_F leaves this grid untouched.
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP1", Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(y).Text, "-", "binary"})
        Next
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM1", Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(y).Text, "-", "binary"})
        Next

        ' FLGPP2 and FLGPM2 fill rows 16 to 31. The repeated "PMH:" label appears twice in each
        ' group.
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP2", Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(y).Text, "-", "binary"})
        Next
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM2", Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(y).Text, "-", "binary"})
        Next

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP3", Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(y).Text, "-", "binary"})
        Next
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM3", Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(y).Text, "-", "binary"})
        Next

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP4", Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(y).Text, "-", "binary"})
        Next
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM4", Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(y).Text, "-", "binary"})
        Next

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP5", Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(y).Text, "-", "binary"})
        Next
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM5", Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(y).Text, "-", "binary"})
        Next

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP6", Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(y).Text, "-", "binary"})
        Next
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM6", Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(y).Text, "-", "binary"})
        Next

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP7", Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(y).Text, "-", "binary"})
        Next
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM7", Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(y).Text, "-", "binary"})
        Next

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP8", Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(y).Text, "-", "binary"})
        Next
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM8", Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(y).Text, "-", "binary"})
        Next

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPP9", Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(y).Text, "-", "binary"})
        Next
        ' FLGPM9 fills rows 136 to 143, the last rows of the grid.
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add({"FLGPM9", Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(y).Text, "-", "binary"})
        Next
    End Sub

    ''' <summary>
    ''' Reads the three frames, shows them as raw text, and rewrites the tree nodes and grid cells
    ''' that must already exist from Tree_Fiche_23 and datagrid. A frame of 20 characters or fewer
    ''' is skipped, so its nodes and cells keep what they showed before. The indicator fields at the
    ''' end are set on every call.
    ''' </summary>
    Public Sub Fill_Fiche_23_F()



        ' The three reads run one after another, in this order.
        TRAME_3150 = read_trame_id_7A3150()
        TRAME_3151 = read_trame_7A_3151()
        TRAME_3152 = read_trame_7A_3152()


        ' The box is cleared and then rebuilt with one frame per line in 3150, 3151, 3152 order,
        ' even when a frame came back empty.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3150 + vbNewLine
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3151 + vbNewLine
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3152 + vbNewLine

        ' Fields are read with Mid at positions 24, 27, 30 and so on, three characters apart,
        ' which fits two hex digits plus one separator per byte. The CDec conversions below need
        ' each field they read to be present, so a frame that passes this length check must still
        ' reach position 49.
        If Len(TRAME_3150) > 20 Then 'clio3                                                'si retour clavier ok


            ' Day, Year and Month are shown as the raw two hex digits, without conversion to
            ' decimal.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_3150
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Software:   " & Mid(TRAME_3150, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Day:   " & Mid(TRAME_3150, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Year:   " & Mid(TRAME_3150, 30, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Month:   " & Mid(TRAME_3150, 33, 2)
            ' Each of the five bytes is converted from hex to a decimal number, and the five
            ' numbers are joined as text without padding. For example, bytes 07 0A 00 1F 64 give
            ' 7, 10, 0, 31 and 100, which join to "710031100".
            renaultno1 = CDec("&h" + Mid(TRAME_3150, 36, 2))
            renaultno2 = CDec("&h" + Mid(TRAME_3150, 39, 2))
            renaultno3 = CDec("&h" + Mid(TRAME_3150, 42, 2))
            renaultno4 = CDec("&h" + Mid(TRAME_3150, 45, 2))
            renaultno5 = CDec("&h" + Mid(TRAME_3150, 48, 2))
            renaultno = renaultno1 & renaultno2 & renaultno3 & renaultno4 & renaultno5
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Renault No:   " & renaultno

            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Program:   " & Mid(TRAME_3150, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Version:   " & Mid(TRAME_3150, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration:   " & Mid(TRAME_3150, 57, 2)

            'grid
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_3150, 24, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_3150, 27, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_3150, 30, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_3150, 33, 2)


            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = renaultno
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_3150, 51, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_3150, 54, 2)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_3150, 57, 2)

        End If
        ' Only the raw hex pair of each flag byte is shown here. The tree's bit children and
        ' Grid_OBD_FP are not updated.
        If Len(TRAME_3151) > 20 Then 'clio3                                                'si retour clavier ok

            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:  " & TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "FLGPP1:" & Mid(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "FLGPM1:" & Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "FLGPP2:" & Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "FLGPM2:" & Mid(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "FLGPP3:" & Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "FLGPM3:" & Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "FLGPP4:" & Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "FLGPM4:" & Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "FLGPP5:" & Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "FLGPM5:" & Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "FLGPP6:" & Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "FLGPM6:" & Mid(TRAME_3151, 57, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "FLGPP7:" & Mid(TRAME_3151, 60, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "FLGPM7:" & Mid(TRAME_3151, 63, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "FLGPP8:" & Mid(TRAME_3151, 66, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "FLGPM8:" & Mid(TRAME_3151, 69, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Text = "FLGPP9:" & Mid(TRAME_3151, 72, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Text = "FLGPM9:" & Mid(TRAME_3151, 75, 2)
            'grid actuator

            flgp1 = HexToBin(Mid(TRAME_3151, 24, 2))
            flgp2 = HexToBin(Mid(TRAME_3151, 27, 2))

        End If


        ' Each key_ value is one or two bytes read as hex, then scaled and formatted. For example,
        ' key_01 from byte 64 (100) is 100*3.7+103 = 473, which "#0000" formats as "0473".
        If Len(TRAME_3152) > 20 Then 'clio3                                                'si retour clavier ok
            key_01 = Format$(CDec("&h" + Mid(TRAME_3152, 51, 2)) * 3.7 + 103, "#0000")
            ' Temperatures are the byte minus 40. Byte 5A (90) gives 50, shown as "050", and byte
            ' 00 gives -40, shown as "-040".
            key_02 = Format$((CDec("&h" + Mid(TRAME_3152, 60, 2)) * 1 - 40), "#000")
            key_03 = Format$((CDec("&h" + Mid(TRAME_3152, 63, 2)) * 1 - 40), "#000")
            ' Byte C8 (200) gives 200*0.0312+8 = 14.24, shown as "14.2".
            key_04 = Format$(CDec("&h" + Mid(TRAME_3152, 66, 2)) * 0.0312 + 8, "#00.0")
            ' Byte 50 (80) gives 80*9.7 = 776, shown as "0776".
            key_05 = Format$(CDec("&h" + Mid(TRAME_3152, 93, 2)) * 9.7, "#0000")
            ' The two hex pairs are joined before conversion, so the first pair is the high byte.
            ' For example, 0C and 1C give &h0C1C = 3100.
            key_06 = Format$(CDec("&h" + Mid(TRAME_3152, 36, 2) + Mid(TRAME_3152, 39, 2)), "#0000")
            ' key_12, key_13, key_15, key_17, key_18, key_51, key_30, key_31 and key_35 are single
            ' bytes shown in decimal without scaling; for example, 1E gives "030".
            key_12 = Format$(CDec("&h" + Mid(TRAME_3152, 57, 2)), "#000")
            key_13 = Format$(CDec("&h" + Mid(TRAME_3152, 69, 2)), "#000")
            key_15 = Format$(CDec("&h" + Mid(TRAME_3152, 72, 2)), "#000")
            ' key_16 uses the same 3.7 and 103 scale as key_01, applied to the byte at position
            ' 96.
            key_16 = Format$(CDec("&h" + Mid(TRAME_3152, 96, 2)) * 3.7 + 103, "#0000")
            key_17 = Format$(CDec("&h" + Mid(TRAME_3152, 54, 2)), "#000")
            key_18 = Format$(CDec("&h" + Mid(TRAME_3152, 81, 2)), "#000")
            ' The same high-byte-first join as RPM. For example, 0F A0 gives 4000*0.004 = 16,
            ' shown as "016.00".
            key_50 = Format$(CDec("&h" + Mid(TRAME_3152, 42, 2) + Mid(TRAME_3152, 45, 2)) * 0.004, "#000.00") 'inj
            key_51 = Format$(CDec("&h" + Mid(TRAME_3152, 48, 2)), "#000")
            key_30 = Format$(CDec("&h" + Mid(TRAME_3152, 87, 2)), "#000")
            key_31 = Format$(CDec("&h" + Mid(TRAME_3152, 90, 2)), "#000")
            key_35 = Format$(CDec("&h" + Mid(TRAME_3152, 102, 2)), "#000")
            '----state electrique----------
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " & TRAME_3152
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "ETAIN1:" & Mid(TRAME_3152, 24, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "ETAIN2:" & Mid(TRAME_3152, 27, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "ETALOG:" & Mid(TRAME_3152, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "ETAOUT:" & Mid(TRAME_3152, 33, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "RPM:   " & key_06
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "INJ:   " & key_50
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "AVC:   " & key_51
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "MAP: (mB)   " & key_01            ' 026d
            Form2.TREE_OBD.Nodes(5).Nodes(8).Text = "THROTTLE: (Pos)   " & key_17
            Form2.TREE_OBD.Nodes(5).Nodes(9).Text = "RR:   " & key_12
            Form2.TREE_OBD.Nodes(5).Nodes(10).Text = "ECT: (°C)   " & key_02
            Form2.TREE_OBD.Nodes(5).Nodes(11).Text = "IAT: (°C)   " & key_03
            Form2.TREE_OBD.Nodes(5).Nodes(12).Text = "VBAT: (V)   " & key_04
            Form2.TREE_OBD.Nodes(5).Nodes(13).Text = "CLIQ: (val)   " & key_13
            Form2.TREE_OBD.Nodes(5).Nodes(14).Text = "CORR CLIQ: (val)   " & key_15
            Form2.TREE_OBD.Nodes(5).Nodes(15).Text = "ETAT:  "
            Form2.TREE_OBD.Nodes(5).Nodes(16).Text = "ETAT:  "
            Form2.TREE_OBD.Nodes(5).Nodes(17).Text = "VS: (km/h)   " & key_18
            Form2.TREE_OBD.Nodes(5).Nodes(18).Text = "ETAT:  "
            Form2.TREE_OBD.Nodes(5).Nodes(19).Text = "ADAPTION RICH FONC (val)   " & key_30
            Form2.TREE_OBD.Nodes(5).Nodes(20).Text = "ADAPTION RICH RAL. (val)   " & key_31
            Form2.TREE_OBD.Nodes(5).Nodes(21).Text = "LAMBDA:   " & key_05
            Form2.TREE_OBD.Nodes(5).Nodes(22).Text = "AAP: (mB)   " & key_16
            Form2.TREE_OBD.Nodes(5).Nodes(23).Text = "ETAT:  "
            Form2.TREE_OBD.Nodes(5).Nodes(24).Text = "RICHESSE: (val)   " & key_35
            'grid
            Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = key_01
            Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = key_02
            Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = key_03
            Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = key_04
            Form2.Grid_OBD_PL.Rows(4).Cells(2).Value = key_05
            Form2.Grid_OBD_PL.Rows(5).Cells(2).Value = key_06
            Form2.Grid_OBD_PL.Rows(6).Cells(2).Value = "-"
            Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = key_12
            Form2.Grid_OBD_PL.Rows(8).Cells(2).Value = key_13
            Form2.Grid_OBD_PL.Rows(9).Cells(2).Value = "-"
            Form2.Grid_OBD_PL.Rows(10).Cells(2).Value = "-"
            Form2.Grid_OBD_PL.Rows(11).Cells(2).Value = key_16
            Form2.Grid_OBD_PL.Rows(12).Cells(2).Value = key_17
            Form2.Grid_OBD_PL.Rows(13).Cells(2).Value = "-"
            Form2.Grid_OBD_PL.Rows(14).Cells(2).Value = "-"
            Form2.Grid_OBD_PL.Rows(15).Cells(2).Value = key_30
            Form2.Grid_OBD_PL.Rows(16).Cells(2).Value = key_31
            Form2.Grid_OBD_PL.Rows(17).Cells(2).Value = key_35
            Form2.Grid_OBD_PL.Rows(18).Cells(2).Value = key_50
            Form2.Grid_OBD_PL.Rows(19).Cells(2).Value = key_51
            '=========================== etat 3152
            etain1 = HexToBin(Mid(TRAME_3152, 24, 2))           'h18 etat
            etain2 = HexToBin(Mid(TRAME_3152, 27, 2))           'h21 etat
            etain3 = HexToBin(Mid(TRAME_3152, 30, 2))           'h24 etat
            etain4 = HexToBin(Mid(TRAME_3152, 33, 2))           'h27 etat
        End If

        '---------------affichage etas-----------

        Form2.L1G = "0"        'ethanol
        Form2.L1D = "1"           'ethanol
        Form2.L2G = "0"  'short circuit demar
        Form2.L2D = "0"   'prog securite
        Form2.L3G = "0" 'pompe double roue
        Form2.L3D = "0"
        Form2.L4G = "0"   'AU etain2
        Form2.L4D = "0"        'AU flgpp1
        ' L5G and L14G both read the first character of flgp2, so they always show the same value.
        Form2.L5G = Mid(flgp2, 1, 1) 'inj pmh
        ' Positions 1 to 7 of flgp1 go to L8D, L10G, L8G, L6D, L5D, L9D and L10D. Position 8 is
        ' not shown anywhere.
        Form2.L5D = Mid(flgp1, 5, 1) 'regu ralenti
        Form2.L6G = "0"   'VE etain2
        Form2.L6D = Mid(flgp1, 4, 1)  'debit air
        Form2.L7G = "0"   'cir defaut rel susp inj
        Form2.L7D = "0"   'cir defaut R inj
        Form2.L8G = Mid(flgp1, 3, 1) 'valide injecteur
        Form2.L8D = Mid(flgp1, 1, 1) 'FPE
        Form2.L9G = "0"
        Form2.L9D = Mid(flgp1, 6, 1) 'boucle lambda
        Form2.L10G = Mid(flgp1, 2, 1) 'enrichissement
        Form2.L10D = Mid(flgp1, 7, 1) 'demar
        ' L11G, L11D, L17G and L18G take characters 1, 2, 4 and 5 of etain1. L16G takes character
        ' 1 of etain3.
        Form2.L11G = Mid(etain1, 1, 1) 'reserve
        Form2.L11D = Mid(etain1, 2, 1) 'pa/pmh1
        Form2.L12G = "0"  'ligne PE
        Form2.L12D = "0" 'ligne PMH
        Form2.L13G = "0"  'ligne PEH
        Form2.L13D = "0"  'ligne vanne canister
        Form2.L14G = Mid(flgp2, 1, 1) 'deman vit
        Form2.L14D = "0"  'rel struct
        Form2.L15G = "0" 'tdr stepper
        Form2.L15D = "0"  'end exc
        Form2.L16G = Mid(etain3, 1, 1) 'reserve
        Form2.L16D = "0"  'deman regie pilotee
        Form2.L17G = Mid(etain1, 4, 1) 'limit pertes
        Form2.L17D = "0"  'pam (valve power)
        Form2.L18G = Mid(etain1, 5, 1) 'electrovanne
        Form2.L18D = "0"  'ralenti
        Form2.L19G = "0"  'k haut,bas,bas
        Form2.L19D = "0"  'k haut,haut,haut
        Form2.L20G = "0"  'k bas,bas,bas
        Form2.L20D = "0"  'k bas,haut,haut

    End Sub
    ''' <summary>
    ''' Sends one fixed command when a cell in column 4 is clicked, choosing the command by row
    ''' index. Header clicks have RowIndex -1 and match nothing. Rows 2 to 7 exist only for MM 08R.
    ''' </summary>
    Public Sub OUTPUT_FICHE_23(e As DataGridViewCellEventArgs)
        'actuator
        'effacement eeprom
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            ' Every command string here follows the same layout. The first byte counts the bytes
            ' after it, then come the bytes from column 0 of the matching Grid_OBD_Op row, and the
            ' last byte is the low byte of the sum of all the bytes before it. For example, 02+45
            ' = 47 gives "024547". A new row needs a string built the same way and a row index
            ' matching its grid position.
            Call write_trame("024547") 'effacement eeprom
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            ' 02+3F = 41. The payload 3F is the column 0 value of row 1.
            Call write_trame("023F41") 'fin prog
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            ' 04+61+00+0A = 6F. The payload 61000A is the column 0 value of row 2.
            Call write_trame("0461000A6F") 'pompe carburant
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 3 Then
            Call write_trame("0461030A72") 'regu ralenti
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 4 Then
            ' 04+61+06+0A = 75. Rows 2 to 5 differ only in the third byte (00, 03, 06, 0B) and in
            ' the sum byte that follows from it.
            Call write_trame("0461060A75") 'debit canister
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 5 Then
            Call write_trame("04610B0A7A") 'type afficheur
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 6 Then
            ' 04+40+02+10 = 56. The increment and decrement commands differ only in 10 versus 20,
            ' which gives the sum bytes 56 and 66.
            Call write_trame("0440021056") 'increment ralenti
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 7 Then
            Call write_trame("0440022066") 'decrement ralenti
        End If

    End Sub
End Module
