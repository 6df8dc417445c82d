''' <summary>
''' Sets up and fills the diagnostic view for the unit at address 7A, working entirely through
''' controls on the default Form2 instance and through variables declared outside these subs.
''' Init_Fiche_34 runs the dialog exchange at 10400 baud and then writes its settings into Form2's
''' text boxes. Tree_Fiche_34 builds the TREE_OBD hierarchy and the Grid_OBD_ID and Grid_OBD_FP
''' rows. Fill_Fiche_34_F reads three frames and writes them into that layout. Fill_Fiche_34_F finds
''' tree nodes by fixed position, so Tree_Fiche_34 must first have run on an empty tree.
''' </summary>
Module Fiche_34

    ''' <summary>
    ''' Runs synchronously from top to bottom and catches nothing. If dialog, wait_00 or
    ''' read_Line_OBD2 throws, the sub ends with Timer1 and Timer2 still disabled and the text boxes
    ''' still holding their earlier values.
    ''' </summary>
    Sub Init_Fiche_34()
        ' Intervals are in milliseconds. Once Timer4A and Timer5A are enabled further down, their
        ' first ticks come about 2 and 4 seconds later, so Timer5A ticks once for every two
        ' Timer4A ticks.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 are switched off before the exchange and switched back on only after
        ' read_Line_OBD2 returns. They are turned on again whatever state they had when this sub
        ' started.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' word1 is computed from the address string by init_a and passed straight to dialog. The
        ' literal "7A" also appears in the dialog call, in TextBox_Ad and in the first tree label,
        ' so changing the address means changing every one of them.
        word1 = init_a("7A")
        ' The 10400 passed here is the rate shown later as "10400,N,8,1" in TextBox_Bd. That text
        ' is a separate literal and does not follow this argument.
        dialog(10400, "7A", word1)

        ' The two pauses around wait_00 block the calling thread for 500 ms in total. If this is
        ' the UI thread, Form2 does not repaint or respond to input during them.
        System.Threading.Thread.Sleep(300)
        wait_00()
        System.Threading.Thread.Sleep(200)

        ' read_Line_OBD2 receives "> " as its argument, and its result becomes keywords, which
        ' TextBox_Kw displays below. The timers are re-enabled only after this call returns.
        keywords = read_Line_OBD2("> ")
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' The fields are written only after keywords is known, so TextBox_Kw shows this call's
        ' reply even when that reply is empty.
        Form2.TextBox_Ad.Text = "7A"
        Form2.TextBox_Kw.Text = keywords
        Form2.ComboBox_Soft.Text = "SAGEM TPP X56"
        ' This reads as 10400 baud, no parity, 8 data bits and 1 stop bit, in the usual
        ' serial-line notation.
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub

    ''' <summary>
    ''' Every node is reached by its position in the collection it was added to, so the order of the
    ''' Add calls is the layout. Top-level positions 0 to 2 hold the address and keyword labels, 3
    ''' to 5 the three frames, and 6 to 8 the three entries added last. These positions are only
    ''' right if TREE_OBD has no top-level nodes when this sub starts, and Fill_Fiche_34_F relies on
    ''' them.
    ''' </summary>
    Sub Tree_Fiche_34()

        Form2.TREE_OBD.Nodes.Add("Addres: 7A")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 1C")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' The children of Trame 3150 take positions 0 to 7 in the order they are added, starting
        ' with ECU at 0. That is why the next block writes into Nodes(0).
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        ' These seven leaves sit under ECU at position 0. The same seven labels are repeated under
        ' DEF in the Trame 3152 branch.
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("Number Cylindres:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("Sonde O2:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("Motor:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("Type gearbox:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("Type injection:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("Semi-full group:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("BV:")

        ' Added after the eight fixed children, so it takes position 8 and is reached as Nodes(8)
        ' below. Inserting another child before it would shift it and break those references.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Checksum program:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("EEPROM verlog:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Capteur inversee:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Absense PMH:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("---:")

        ' Grid_OBD_ID gets six rows numbered 0 to 5 in the first column, in the same order as
        ' Supplier through Configuration in the tree. The last two columns start as "-".
        Form2.Grid_OBD_ID.Rows.Add("0", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "No Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Configuration", "-", "-")

        '########################################################################
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")

        ' Trame 3151 became top-level position 4 just above. Its flag groups are added in pairs,
        ' FLGPP n then FLGPM n, so FLGPP n sits at position 2(n-1) and FLGPM n at 2(n-1)+1. For
        ' example, FLGPP5 is at 8 and FLGPM9 at 17. Each group gets eight leaves, with spare
        ' places padded.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("ECT CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("ECT CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("IAT CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("IAT CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("POS CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("POS CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("PMH CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("PMH CC:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("VIT CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("VIT CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("AAP CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("AAP CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("MEM:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("ARBRE A CAMES:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")

        ' Grid_OBD_FP gets eight rows per flag group, in the same order as that group's tree
        ' leaves, with the group name in the first column. Rows are added only for groups 3, 4, 5,
        ' 8 and 9. On an empty grid, FLGPP3 fills rows 0 to 7, FLGPM3 rows 8 to 15, FLGPP4 rows 16
        ' to 23, and FLGPM9 ends at row 79, 80 rows in all.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("ARBRE A CAMES:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")

        ' The FLGPM3 rows repeat the FLGPP3 rows under the other group name, taking rows 8 to 15
        ' on an empty grid.
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")

        ' The coil descriptions follow the tree leaves one for one: a CC leaf becomes Short
        ' Circuit and a CO leaf becomes Open Circuit.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CO CC-:")

        ' For injectors the wording changes: a CC+ leaf becomes Short Circuit to 12V and a CO CC-
        ' leaf becomes Short Circuit to 0V or Open Circuit. The FLGPP8 and FLGPM8 rows use the
        ' same wording.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CO CC-:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        ' FLGPP6 through FLGPM7 get tree leaves only. Because no Grid_OBD_FP rows are added for
        ' them, the FLGPP8 grid block comes directly after FLGPM5's, starting at row 48 on an
        ' empty grid.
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
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM8:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("VOYANT CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("CLIMATISATION CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")

        ' In group 9 only leaves 4 and 5 have labels, and the grid matches. Rows 4 and 5 of each
        ' group-9 block get a description and "Not Defect", and the rest stay "-".
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("ABS PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("INV PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "Crankshaft Signal not Available", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "Crankshaft Signal inverse", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM9:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("ABS PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("INV PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "Crankshaft Signal not Available", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "Crankshaft Signal inverse", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")

        '##################################################################
        '##################################################################
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Trame 3152 is top-level position 5. Its first five children take positions 0 to 4: DEF
        ' gets seven leaves, and ETALOG, ETAIN1, ETAIN2 and ETAOUT get eight each.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("DEF:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Number Cylindres:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Sonde O2:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Motor:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Type gearbox:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Type injection:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Semi-full group:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("BV:")


        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETALOG:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("RICHESSE:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("APPR:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("ANTIVOL:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("PANNES MEM:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("AC-ON:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("POS PL:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("POS PG:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("P/N:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("ESTOMPAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("CLIM DEMANDE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("PARE BRISE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN2:")

        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PRESS STEERING:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PRES. SIGN DENT:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAOUT:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PURGE CANISTER:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EGR:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("CLIM:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("POMPE AIR:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("POWER LATCH:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("ADMISSION BIMODE:")


        ' The remaining sixteen entries are childless leaves directly under Trame 3152, from
        ' position 5 (Temperature d'eau) to position 20 (Etat).
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temperature d'eau:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temperature d'air:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temperature carburant:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Debit d'air frais:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Debit carburant:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Pression atmospherique:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse vehicule:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension batterie mesuree:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Cle de calibration 1:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Cle de calibration 2:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Regime moteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Regime de consigne pour la regulation ralenti:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension d'alimentation du capteur pedale:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension du potentiometre pedale:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Entrees digitales:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat:")

        ' These become top-level positions 6, 7 and 8. Each label ends with a two-digit hex value
        ' after the colon, and none of them gets children.
        Form2.TREE_OBD.Nodes.Add("FIN DE DIAG: 3F")
        Form2.TREE_OBD.Nodes.Add("EFFACEMENT EEPROM: 45")
        Form2.TREE_OBD.Nodes.Add("CONFIGURATION: 40")


    End Sub

    ''' <summary>
    ''' Reads the three frames on every call and shows each one in its tree header only when the
    ''' returned string is longer than 10 characters. A shorter, empty or Nothing reply (Len gives 0
    ''' for Nothing) leaves the header text from the previous call or from Tree_Fiche_34.
    ''' </summary>
    Sub Fill_Fiche_34_F()

        ' TRAME_ID, TRAME_3151 and TRAME_3152 are assigned before any test, so they hold this
        ' call's replies even when the headers are not updated.
        TRAME_ID = read_trame_id_7A3150()
        TRAME_3151 = read_trame_7A_3151()
        TRAME_3152 = read_trame_7A_3152()
        ' Nodes(3) to Nodes(5) are the frame headers created by Tree_Fiche_34. If a reply passes
        ' the length test before the tree is built, the indexer throws
        ' ArgumentOutOfRangeException. The header text is replaced rather than appended to, so
        ' repeated calls do not make it grow.
        If Len(TRAME_ID) > 10 Then Form2.TREE_OBD.Nodes(3).Text = "Trame 3150 (identification):" + TRAME_ID
        If Len(TRAME_3151) > 10 Then Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:" + TRAME_3151
        If Len(TRAME_3152) > 10 Then Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:" + TRAME_3152
        ' Mid is 1-based: the three two-character slices start at characters 24, 27 and 30, three
        ' apart, so characters 26 and 29 are skipped. If TRAME_3151 has fewer than 24 characters,
        ' Mid returns an empty string instead of failing, and HexToBin receives that. These slices
        ' are taken even when the header test above failed.
        etain1 = HexToBin(Mid(TRAME_3151, 24, 2))
        flgp1 = HexToBin(Mid(TRAME_3151, 27, 2))
        flgp2 = HexToBin(Mid(TRAME_3151, 30, 2))

        '1G  1er  0 = 1er mort 
        '1D  2eme 1 = 2eme mort 
        Form2.L1G = "0"
        ' Twenty numbered G/D pairs are set around here, each to a constant "0" or "1" or to
        ' Mid(etain2, 1, 2). etain2 is read but never assigned in this module, so those fields
        ' show whatever etain2 last held.
        Form2.L1D = "1"

        '2G  1er  1 = 1er Codé degivrant AR OU 2er Codé degivrant AV 
        '2D  2eme 0 = 2eme Codé essui AV OU 1er Codé essui AR 
        Form2.L2G = Mid(etain2, 1, 2)
        ' L2D is the constant in this pair. L2G takes up to two characters, for example "10" when
        ' etain2 is "10110011", while the constant fields hold one character.
        Form2.L2D = "0"

        '3G  1er
        '3D  2eme 1 = 1er ou 2eme Codé Anti fog GMV 
        Form2.L3G = Mid(etain2, 1, 2)
        ' L3G through L6G take exactly the same slice as L2G, so they all show identical text on
        ' every call, and their right-hand partners stay at "0".
        Form2.L3D = "0"

        '4G  1er 
        '4D  2eme 1 = 1er ou 2eme Codé Feu anti-brouillard 
        Form2.L4G = Mid(etain2, 1, 2)
        Form2.L4D = "0"

        '5G  1er 
        '5D  2eme 1 = 1er ou 2eme Codé feu de route 
        Form2.L5G = Mid(etain2, 1, 2)
        Form2.L5D = "0"

        '6G  1er =1 Moteur rotatif arrière demandé (variante LHD) = 0 Moteur rotatif arrière demandé (variante RHD) 
        '6D  2eme 
        Form2.L6G = Mid(etain2, 1, 2)
        Form2.L6D = "0"

        '7G  1er 
        '7D  2eme
        Form2.L7G = "0"
        ' Pair 7 reverses the pattern: the left member is fixed at "0" and the right member takes
        ' the slice.
        Form2.L7D = Mid(etain2, 1, 2)

        '8G  1er 
        '8D  2eme 1 = 1er ou 2eme = Code feu arrêt
        Form2.L8G = Mid(etain2, 1, 2)
        ' Pairs 8, 9 and 10 set both members from the same slice, so the two sides always match.
        Form2.L8D = Mid(etain2, 1, 2)

        '9G  1er 
        '9D  2eme 1 = Codé 1er ou 2eme retroviseur ajustable 
        Form2.L9G = Mid(etain2, 1, 2)
        Form2.L9D = Mid(etain2, 1, 2)

        '10G 1er = Taux de sortie recharge AIR 0% (patin) 
        '10D 2eme 
        Form2.L10G = Mid(etain2, 1, 2)
        Form2.L10D = Mid(etain2, 1, 2)

        '11G 1er 
        '11D 2eme = Demande selection GMV navette 1 
        Form2.L11G = "0"
        ' Pairs 11, 12 and 13 keep the left member at "0" and fill only the right member from
        ' etain2.
        Form2.L11D = Mid(etain2, 1, 2)

        '12G 1er = Demande selection GMV navette 2 
        '12D 2eme = Btn porte AR en position haut 
        Form2.L12G = "0"
        Form2.L12D = Mid(etain2, 1, 2)

        '13G 1er = GMV en position 1 
        '13D 2eme = Btn porte AV en position haut 
        Form2.L13G = "0"
        Form2.L13D = Mid(etain2, 1, 2)

        '14G 1er = Codé Mode recyclage
        '14D 2eme = Code Mode aspiration
        Form2.L14G = "0"
        ' Pairs 14, 15, 16 and 18 to 20 are "0" on both sides, whatever the frames contain.
        Form2.L14D = "0"

        '15G 1er = GMV en position 2 
        '15D 2eme = Voyant pompe a air non allume 
        Form2.L15G = "0"
        Form2.L15D = "0"

        '16G 1er = Calorstat active 
        '16D 2eme = Mesure vitesse dynamique 
        Form2.L16G = "0"
        Form2.L16D = "0"

        '17G 1er 
        '17D 2eme 
        Form2.L17G = Mid(etain2, 1, 2)
        ' Both members of pair 17 take the slice, and this is the last place the sub reads etain2.
        Form2.L17D = Mid(etain2, 1, 2)

        '18G 1er 
        '18D 2eme 
        Form2.L18G = "0"
        Form2.L18D = "0"

        '19G 1er 
        '19D 2eme 
        Form2.L19G = "0"
        Form2.L19D = "0"

        '20G 1er 
        '20D 2eme 
        Form2.L20G = "0"
        ' This sub changes only the three frame headers, the L fields and the variables it
        ' assigns. It leaves the TREE_OBD leaves and all grid rows as Tree_Fiche_34 created them.
        Form2.L20D = "0"

    End Sub

End Module
