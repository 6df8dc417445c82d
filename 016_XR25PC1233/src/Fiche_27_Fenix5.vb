''' <summary>
''' Drives a Form2 display of frames 3150, 3151 and 3152. Tree_Fiche_27_Fenix5 first lays out the
''' TREE_OBD roots, Grid_OBD_ID, Grid_OBD_FP and Grid_OBD_Op. The two Fill methods then overwrite
''' texts and cells in that layout purely by index. Fill_Fiche_27A_F turns frame 3152 into scaled
''' live values and keeps five of its bytes as binary text in etain1 to etain5. Fill_Fiche_27A_S
''' decodes the identification frame and the 18 flag bytes of frame 3151 into tree bits and
''' flgp/flgm text, then derives the Form2 L fields from flgp1 to flgp3 and etain1. The methods
''' share state through the controls and through variables such as TRAME_3152, etain1 and flgp1, so
''' the layout must exist before either Fill runs, and Fill_Fiche_27A_F should run before
''' Fill_Fiche_27A_S when the L fields have to match the latest 3152 frame.
''' </summary>
Module Fiche_27_Fenix5
    ''' <summary>
    ''' Builds the fixed layout that the Fill methods later address by position: TREE_OBD roots 3, 4
    ''' and 5 for frames 3150, 3151 and 3152, plus the rows of Grid_OBD_ID, Grid_OBD_FP and
    ''' Grid_OBD_Op. It must run once, on an empty tree and empty grids. A second call appends a
    ''' second copy after the first, and every Nodes(n) and Rows(n) index in the Fill methods would
    ''' still point at the first copy.
    ''' </summary>
    Public Sub Tree_Fiche_27_Fenix5()


        'TRAME 3150 trame ID
        Form2.TREE_OBD.Nodes.Add("Addres: 7A")
        ' Roots 0, 1 and 2 are fixed captions: neither Fill method writes to them, so their text
        ' stays exactly as added here for the life of the tree.
        Form2.TREE_OBD.Nodes.Add("Keyword1: 0B")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 85")
        ' This root gets index 3 because the three nodes above come first. Adding or removing a
        ' root before it shifts every Nodes(3), Nodes(4) and Nodes(5) used in this module.
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' Children 0 to 5 of root 3 are placeholders. Once a 3150 frame longer than 20 characters
        ' is decoded, Fill_Fiche_27A_S replaces each text with its own caption plus a value, so
        ' renaming a caption here also means renaming it there, or the first decode brings back
        ' the old wording.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        ' These seven sub-nodes hang under child 5 and are never rewritten. Fill_Fiche_27A_S only
        ' changes child 5's own text, to the raw hex at position 51 of frame 3150, so they stay as
        ' static captions.
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("Number Cylindres:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("Sonde O2:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("Motor:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("Type gearbox:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("Type injection:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("Semi-full group:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("BV:")
        ' This is child 6 of the 3150 root, after the six identification fields, and
        ' Fill_Fiche_27A_S writes to it by that index.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP9:")
        ' The eight sub-nodes of child 6 are not written by the fill code either; only child 6's
        ' own text changes, to the byte at 54. Nothing in this module looks them up by text, so
        ' repeated captions among them do not affect which node receives a value.
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Checksum program:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("EEPROM verlog:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Capteur inversee:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Absense PMH:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("---:")


        ' Rows 0 to 6 of Grid_OBD_ID. Fill_Fiche_27A_S writes each value into column 2 by these
        ' row numbers.
        Form2.Grid_OBD_ID.Rows.Add("0", "Supplier", "-", "-")
        ' Each Rows.Add passes four values, filling columns 0 to 3 in order. Column 0 is the row
        ' number as text and column 1 the caption, and column 3 keeps its "-" because nothing in
        ' this module writes to it.
        Form2.Grid_OBD_ID.Rows.Add("1", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "No Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Configuration", "-", "-")
        ' Row 6 and child 6 of root 3 are both fed from the byte at 54 of frame 3150 in the same
        ' block, so after a decode they show the same two hex characters.
        Form2.Grid_OBD_ID.Rows.Add("6", "FLGPP9", "-", "-")

        'TRAME 3151 trame Flags failed/present

        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        'Flag P1
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        ' Each flag node gets exactly eight children, one per binval position. Fill_Fiche_27A_S
        ' writes them by index, so this label order has to match the order of those writes.
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("CLIQ:")
        ' The eighth child starts as "---:", but the first decoded 3151 frame replaces it with
        ' "-:" and the value for binval position 8. The same happens to every "---:" flag child
        ' added below.
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("---:")
        'Grid OBD FP "Sensors"
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        ' Grid_OBD_FP rows are only created here, and no method in this module writes to them
        ' afterwards, so "Not Defect" in column 2 and "-" in column 3 stay as set. FLGPP1 fills
        ' rows 0 to 7 in the same order as its tree children above.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Throttle Position Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Lambda Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Engine Coolant Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Intake Air Temperature Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Vehicle Speed Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Detonation Sensor", "Not Defect", "-")
        ' The eighth FLGPP1 row is a placeholder that keeps the group at eight rows, so the next
        ' group starts at row 8.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "-", "-", "-")
        'Flag M1
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        ' FLGPM1 is child 1 of root 4 and reuses the eight captions of FLGPP1, but
        ' Fill_Fiche_27A_S feeds it from the byte at 27 instead of 24.
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")
        'Grid OBD FP "Sensors"
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Throttle Position Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Lambda Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Engine Coolant Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Intake Air Temperature Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Vehicle Speed Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Detonation Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "-", "-", "-")

        'Flag P2
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        ' FLGPP2 is child 2, fed from the byte at 30. Children 0 and 2 both carry "PMH:", so only
        ' their index separates them: child 0 shows binval position 1 and child 2 shows position
        ' 3.
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        ' On decode this child is rewritten as "-:" followed directly by the bit, with no spaces,
        ' unlike the other "-:" children of the tree.
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("MEM:")
        ' Grid_OBD_FP has eight rows per flag byte, P before M, so FLGPP2 starts at row 16 after
        ' FLGPP1 (0 to 7) and FLGPM1 (8 to 15).
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Injection Gearbox Connection", "Not Defect", "-")
        ' Rows 16 and 18 share the caption "Crankshaft Sensor", matching the two "PMH:" tree
        ' children, and only their row index separates them.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "No teeth detection", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Gasoline Pump", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Memory", "Not Defect", "-")

        'Flag M2
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        ' FLGPM2 is child 3, fed from the byte at 33. It keeps the FLGPP2 caption order, so a
        ' given binval position lands on the same caption in both.
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("MEM:")
        ' FLGPM2 occupies rows 24 to 31 of Grid_OBD_FP.
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Injection Gearbox Connection", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "No teeth detection", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Gasoline Pump", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Memory", "Not Defect", "-")

        'Flag P3
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        ' FLGPP3 is child 4, fed from the byte at 36. Only its first child has a caption; the
        ' other seven start as "---:" and become "-:" plus their bit once a 3151 frame is decoded.
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("ARBRE A CAMES:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("---:")
        ' FLGPP3 takes rows 32 to 39. Only row 32 starts as "Not Defect", and the seven
        ' placeholder rows keep "-" in column 2.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "Camshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")

        'Flag M3
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        ' FLGPM3 is child 5, fed from the byte at 39, laid out like FLGPP3.
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("ARBRE A CAMES:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        ' FLGPM3 takes rows 40 to 47.
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "Camshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")

        'Flag P4
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        ' FLGPP4 is child 6, fed from the byte at 42. binval positions 1 to 4 go to the four
        ' captioned children and positions 5 to 8 to the placeholders.
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        'Grid OBD FP "Bobine"
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")

        'Flag M4
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        ' FLGPM4 is child 7, fed from the byte at 45.
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        'Grid OBD FP "Bobine"
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")

        'Flag P5
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP5:")
        ' FLGPP5 is child 8, fed from the byte at 48. All eight of its children are captioned, two
        ' per injector number, so every binval position carries a named signal.
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CO CC-:")
        'Grid OBD FP "Injector"
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        'Flag M5
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM5:")
        ' FLGPM5 is child 9, fed from the byte at 51.
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CO CC-:")
        'Grid OBD FP "Injector"
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        'Flag P6
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP6:")
        ' FLGPP6, FLGPM6, FLGPP7 and FLGPM7 add tree nodes only, with no Grid_OBD_FP rows. The FP
        ' rows for FLGPP8 therefore start at 80, not at 8 × its tree child index 14 = 112. From
        ' here on, an FP grid row cannot be found from the tree index.
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        ' FLGPP6 is child 10, fed from the byte at 54. Its bits can be seen in the tree text and
        ' kept in flgp6, but they have no place in Grid_OBD_FP.
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("RR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("RR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("CANISTER CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("CANISTER CO CC-:")

        'Flag M6
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM6:")
        ' FLGPM6 is child 11, fed from the byte at 57, with the same captions as FLGPP6.
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("RR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("RR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("CANISTER CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("CANISTER CO CC-:")

        'Flag P7
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP7:")
        ' FLGPP7 is child 12, fed from the byte at 60. Like FLGPP6, it has no Grid_OBD_FP rows.
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("EGR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("EGR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Bimode CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Bimode CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Power latch CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("GMV CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("GMV CO CC-:")

        'Flag M7
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM7:")
        ' FLGPM7 is child 13, fed from the byte at 63.
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("EGR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("EGR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Bimode CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Bimode CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Power latch CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("GMV CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("GMV CO CC-:")

        'Flag P8
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP8:")
        ' FLGPP8 is child 14, fed from the byte at 66. It is the first flag after the tree-only
        ' groups to get Grid_OBD_FP rows again.
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("VOYANT CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("CLIMATISATION CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("POMPE A AIR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("POMPE A AIR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---:")
        ' This last child starts as "---" without a colon. Fill_Fiche_27A_S replaces its text with
        ' "-:" and the bit on the first decoded 3151 frame, so the difference only shows before
        ' any decode.
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---")
        'Grid OBD FP "Clim & Voyant Control"
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        ' The FLGPP8 rows run from 80 to 87. Unlike the placeholder rows of the earlier groups,
        ' placeholder rows 83, 86 and 87 start with "Not Defect" in column 2.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")

        'Flag M8
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM8:")
        ' FLGPM8 is child 15, fed from the byte at 69.
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("VOYANT CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("CLIMATISATION CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---:")
        'Grid OBD FP "Clim & Voyant Control"
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        ' FLGPM8 takes rows 88 to 95, laid out like FLGPP8.
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")

        'Flag P9
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP9:")
        ' FLGPP9 is child 16 of root 4, fed from the byte at 72 of frame 3151. Only binval
        ' positions 5 and 6 have captions.
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("ABS PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("INV PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")
        ' FLGPP9 takes rows 96 to 103. Captions appear only on rows 100 and 101, in step with tree
        ' children 4 and 5.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "Crankshaft Signal not Available", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "Crankshaft Signal inverse", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")

        'Flag M9
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM9:")
        ' FLGPM9 is child 17, the last flag child, fed from the byte at 75.
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("ABS PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("INV PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("---:")
        ' FLGPM9 takes rows 104 to 111, so Grid_OBD_FP ends with 112 rows: 14 groups of eight, for
        ' the 18 flags minus the four tree-only ones.
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "Crankshaft Signal not Available", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "Crankshaft Signal inverse", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")

        'TRAME 3152 trame data
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Only the text of children 0 to 4 of root 5 is rewritten by Fill_Fiche_27A_F. The
        ' sub-labels added beneath them here stay as they are.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("DEF:")
        ' These sub-nodes under DEF repeat the captions used under Configuration in root 3, and
        ' like them they are never rewritten.
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Number Cylindres:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Sonde O2:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Motor:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Type gearbox:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Type injection:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Semi-full group:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("BV:")

        ' ETALOG is child 1. Fill_Fiche_27A_F overwrites only its own text, with the raw byte at
        ' 27, and leaves its eight sub-captions fixed.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETALOG:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("RICHESSE:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("APPR:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("ANTIVOL:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("PANNES MEM:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("AC-ON:")

        ' ETAIN1 is child 2 and later shows the byte at 30 as raw hex.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("POS PL:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("POS PG:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("P/N:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("ESTOMPAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("CLIM DEMANDE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("PARE BRISE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("---:")

        ' ETAIN2 is child 3 and later shows the byte at 33 as raw hex.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN2:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PRESS STEERING:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PRES. SIGN DENT:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")

        ' ETAOUT is child 4, the last child whose text holds raw hex. From child 5 on, the fill
        ' code writes decoded or decimal values.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAOUT:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PURGE CANISTER:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EGR:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("CLIM:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("POMPE AIR:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("POWER LATCH:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("ADMISSION BIMODE:")

        ' Children 5 to 29 of root 5 are written by index in Fill_Fiche_27A_F, with RPM at 5 and
        ' GAIN RR at 29. A new entry has to go at the end, or the fill code must be renumbered.
        ' The two "RCO RR:" entries are separate children, 21 and 25, fed from different bytes.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RPM:")
        ' INJ is child 6 and later shows key_50, the two-byte value from 45 and 48 scaled by
        ' 0.004.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("INJ:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("AVANCE:")
        ' MAP is child 8. After a decode its caption gains "(mB)" and key_01, so the text here is
        ' only what shows before the first decoded 3152 frame.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VITESSE:")
        ' CLIQ and CORR CLIQ are children 15 and 16. RICHESSE, RICHESSE OFFSET and RICHESSE GAIN
        ' follow at 17 to 19 and are later filled straight from the bytes at 81, 84 and 87.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CORR CLIQ:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RICHESSE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RICHESSE OFFSET:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RICHESSE GAIN:")


        ' RR is child 20 and later shows key_12, the unscaled two-byte value from 90 and 93.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RCO RR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("APR RR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CORR RR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RCO RR:")
        ' CONS is child 27. Together with AAP at 23, it is one of the two children from RR onward
        ' that show a scaled value rather than raw decimal.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RCO PURGE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CONS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("OFFSET RR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("GAIN RR:")


        'Function List

        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        ' This code has four hex characters, while the three codes above have two, so column 0 is
        ' not a fixed width.
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")
    End Sub

    ''' <summary>
    ''' Reads frame 3152 and decodes its live values into root node 5 of the tree and column 2 of
    ''' Grid_OBD_PL. Each field is two hex characters, and fields start three characters apart (24,
    ''' 27, 30, ...). It also refreshes etain1 to etain5, which Fill_Fiche_27A_S reads when it
    ''' builds signal states.
    ''' </summary>
    Public Sub Fill_Fiche_27A_F()
        ' The text is kept in the shared TRAME_3152 even when it turns out too short to decode. A
        ' Nothing result has a Len of 0, so it also skips the decode below.
        TRAME_3152 = read_trame_7A_3152()
        ' Every read is appended with a line break, including reads too short to decode, so the
        ' box builds up a log of raw frames across calls.
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3152 & vbNewLine

        ' Frames of 123 characters or fewer, too short for the last field at 123, are not
        ' decoded. The tree, Grid_OBD_PL and etain1 to
        ' etain5 then keep the values from the last frame that was decoded.
        If Len(TRAME_3152) > 123 Then
            ' Raw byte × 3.7 + 103. For example 0x64 = 100 gives 473, which "#0000" pads to
            ' "0473".
            key_01 = Format(Convert.ToDouble(CType("&h" & Mid(TRAME_3152, 54, 2), Decimal)) * 3.7 + 103, "#0000") 'Word/DWord [mB]
            ' Raw byte × 0.625 − 40, so 0x00 gives −40 and 0xFF gives 119.375, shown as "119".
            ' 0x80 = 128 gives 40, shown as "040".
            key_02 = Format(Convert.ToDouble(CType("&h" & Mid(TRAME_3152, 63, 2), Decimal)) * 0.625 - 40, "#000") 'Word [°C]
            ' Same scale as the line above, applied to the byte at 66.
            key_03 = Format(Convert.ToDouble(CType("&h" & Mid(TRAME_3152, 66, 2), Decimal)) * 0.625 - 40, "#000") 'Word [°C]
            ' Raw byte × 0.0312 + 8, range 8.0 to about 16.0. 0x80 = 128 gives 11.9936, shown as
            ' "12.0".
            key_04 = Format(Convert.ToDouble(CType("&h" & Mid(TRAME_3152, 69, 2), Decimal)) * 0.0312 + 8, "#00.0") 'Word/DWord [V]
            ' Raw byte × 8, range 0 to 2040. 0x64 = 100 gives "0800".
            key_05 = Format(CType("&h" & Mid(TRAME_3152, 60, 2), Decimal) * 8, "#0000") 'Word/DWord [mV]
            ' Two bytes, high byte first: the hex text at 39 and at 42 is joined before parsing.
            ' "0B" and "B8" give 0x0BB8 = 3000, shown as "3000".
            key_06 = Format(CType("&h" & Mid(TRAME_3152, 39, 2) & Mid(TRAME_3152, 42, 2), Decimal), "#0000") 'DWord [min-1]
            ' Two bytes, high byte first, from 90 and 93, shown without scaling.
            key_12 = Format(CType("&h" & Mid(TRAME_3152, 90, 2) & Mid(TRAME_3152, 93, 2), Decimal), "#0000") 'Word/DWord []
            ' All key_ values are computed before any control is written, so a non-hex field among
            ' them makes the "&h" conversion throw before the display changes. The bytes converted
            ' later, from child 17 on, would instead fail partway through the tree updates. key_13
            ' and key_15 are plain decimal padded to three digits: 0x07 gives "007" and 0xFF gives
            ' "255".
            key_13 = Format(CType("&h" & Mid(TRAME_3152, 75, 2), Decimal), "#000") 'Byte []
            key_15 = Format(CType("&h" & Mid(TRAME_3152, 78, 2), Decimal), "#000") 'Byte []
            ' Raw byte × −3.7 + 1043, so the result falls as the byte rises. 0x00 gives 1043, and
            ' 0x64 = 100 gives 673, shown as "0673".
            key_16 = Format(Convert.ToDouble(CType("&h" & Mid(TRAME_3152, 102, 2), Decimal)) * -3.7 + 1043, "#0000") 'Word/DWord [mB]
            ' key_17, the byte at 57, and key_18, the byte at 72, are both padded to three digits
            ' with no scaling. For example, 0x3C gives "060".
            key_17 = Format(CType("&h" & Mid(TRAME_3152, 57, 2), Decimal), "#000") 'Byte [step]
            key_18 = Format(CType("&h" & Mid(TRAME_3152, 72, 2), Decimal), "#000") 'Byte [km/h]
            ' Two bytes, high byte first, × 0.004. 0x0FA0 = 4000 gives 16, shown as "016.00".
            key_50 = Format(Convert.ToDouble(CType("&h" & Mid(TRAME_3152, 45, 2) & Mid(TRAME_3152, 48, 2), Decimal)) * 0.004, "#000.00") 'Word [ms]
            ' A single byte at 51, shown without scaling.
            key_51 = Format(CType("&h" & Mid(TRAME_3152, 51, 2), Decimal), "#000") 'DWord [°BTDC]

            ' The root text carries the whole raw frame after the label.
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:" & TRAME_3152
            ' Children 0 to 4 show their byte as raw hex, not decoded. Their own sub-nodes keep
            ' the labels set in Tree_Fiche_27_Fenix5.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "DEF:   " & Mid(TRAME_3152, 24, 2)
            ' Children 1 to 4 follow the DEF pattern, each showing two hex characters, three
            ' positions further on each time: 27, 30, 33 and 36.
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "ETALOG:   " & Mid(TRAME_3152, 27, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "ETAIN1:   " & Mid(TRAME_3152, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "ETAIN2:   " & Mid(TRAME_3152, 33, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "ETAOUT:   " & Mid(TRAME_3152, 36, 2)
            ' RPM shows key_06 with no unit in its caption. The largest two-byte value, 0xFFFF,
            ' gives 65535, which "#0000" prints in full because the pattern only sets a minimum
            ' width.
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "RPM:   " & key_06
            ' key_50 tops out at 0xFFFF × 0.004 = 262.14, shown as "262.14".
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "INJ:   " & key_50
            ' AVANCE shows key_51 unscaled, so 0x0A gives "010".
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "AVANCE:   " & key_51
            ' Under key_01's formula, MAP runs from 103 at 0x00 to 1046.5 at 0xFF. The caption
            ' written here adds a unit that the initial label lacks.
            Form2.TREE_OBD.Nodes(5).Nodes(8).Text = "MAP: (mB)   " & key_01
            Form2.TREE_OBD.Nodes(5).Nodes(9).Text = "POS: (step)   " & key_17
            ' LAMBDA shows key_05, the byte at 60 × 8, so 0xFF gives "2040".
            Form2.TREE_OBD.Nodes(5).Nodes(10).Text = "LAMBDA: (mV)   " & key_05
            ' ECT is negative for any byte below 0x40, since 0x40 = 64 gives exactly 0. For
            ' example, 0x00 gives −40, printed as "-040" because the sign goes before the padded
            ' digits.
            Form2.TREE_OBD.Nodes(5).Nodes(11).Text = "ECT: (°C)   " & key_02
            Form2.TREE_OBD.Nodes(5).Nodes(12).Text = "IAT: (°C)   " & key_03
            ' VBAT shows key_04. 0x00 gives 8, printed as "08.0" by the "#00.0" pattern, and 0xFF
            ' gives 15.956, printed as "16.0".
            Form2.TREE_OBD.Nodes(5).Nodes(13).Text = "VBAT: (V)   " & key_04
            Form2.TREE_OBD.Nodes(5).Nodes(14).Text = "VITESSE: (km/h)   " & key_18
            Form2.TREE_OBD.Nodes(5).Nodes(15).Text = "CLIQ: (val)   " & key_13
            Form2.TREE_OBD.Nodes(5).Nodes(16).Text = "CORR CLIQ: (val)   " & key_15
            ' The bytes at 81, 84 and 87 are shown as plain decimal, with no scale applied.
            Form2.TREE_OBD.Nodes(5).Nodes(17).Text = "RICHESSE: (val)   " & Format(CType("&h" & Mid(TRAME_3152, 81, 2), Decimal), "#000")
            ' RICHESSE OFFSET and RICHESSE GAIN follow the same raw pattern as RICHESSE, reading
            ' the bytes at 84 and 87.
            Form2.TREE_OBD.Nodes(5).Nodes(18).Text = "RICHESSE OFFSET: (val)   " & Format(CType("&h" & Mid(TRAME_3152, 84, 2), Decimal), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(19).Text = "RICHESSE GAIN: (val)   " & Format(CType("&h" & Mid(TRAME_3152, 87, 2), Decimal), "#000")


            ' RR shows key_12 without a unit. With "01" and "F4" at 90 and 93, the joined text is
            ' 0x01F4 = 500, shown as "0500".
            Form2.TREE_OBD.Nodes(5).Nodes(20).Text = "RR:   " & key_12
            ' RCO RR and APR RR are plain bytes at 96 and 99, so 0xFF shows as "255".
            Form2.TREE_OBD.Nodes(5).Nodes(21).Text = "RCO RR: (val)   " & Format(CType("&h" & Mid(TRAME_3152, 96, 2), Decimal), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(22).Text = "APR RR: (val)   " & Format(CType("&h" & Mid(TRAME_3152, 99, 2), Decimal), "#000")
            ' AAP uses key_16, which also goes to Grid_OBD_PL row 11, so the tree and the grid
            ' show the same text for it. Its range runs from 1043 at 0x00 down to 99.5 at 0xFF.
            Form2.TREE_OBD.Nodes(5).Nodes(23).Text = "AAP: (mB)   " & key_16
            ' CORR RR, the second RCO RR and RCO PURGE read single bytes at 105, 108 and 111, with
            ' no scaling.
            Form2.TREE_OBD.Nodes(5).Nodes(24).Text = "CORR RR: (val)   " & Format(CType("&h" & Mid(TRAME_3152, 105, 2), Decimal), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(25).Text = "RCO RR: (val)   " & Format(CType("&h" & Mid(TRAME_3152, 108, 2), Decimal), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(26).Text = "RCO PURGE: (val)   " & Format(CType("&h" & Mid(TRAME_3152, 111, 2), Decimal), "#000")
            ' Two bytes, high byte first, from 114 and 117, × 0.1. 0x0064 = 100 gives 10, shown as
            ' "010.00".
            Form2.TREE_OBD.Nodes(5).Nodes(27).Text = "CONS: (l/h)  " & Format(Convert.ToDouble(CType("&h" & Mid(TRAME_3152, 114, 2) & Mid(TRAME_3152, 117, 2), Decimal)) * 0.1, "#000.00")
            ' OFFSET RR reads the byte at 120, unscaled.
            Form2.TREE_OBD.Nodes(5).Nodes(28).Text = "OFFSET RR:   " & Format(CType("&h" & Mid(TRAME_3152, 120, 2), Decimal), "#000")
            ' GAIN RR reads characters 123 and 124, the last two this method needs, and the length
            ' test above is what keeps them inside the frame.
            Form2.TREE_OBD.Nodes(5).Nodes(29).Text = "GAIN RR:   " & Format(CType("&h" & Mid(TRAME_3152, 123, 2), Decimal), "#000")

            ' etain1 to etain5 take, in order, the same five bytes shown above as DEF, ETALOG,
            ' ETAIN1, ETAIN2 and ETAOUT. So etain1 holds the byte at 24, shown as DEF, and etain3
            ' holds the byte shown as ETAIN1.
            etain1 = HexToBin(Mid(TRAME_3152, 24, 2))
            ' The five etain texts are assigned only here, so when a frame is too short they keep
            ' the bits of the last decoded frame, and Fill_Fiche_27A_S goes on using those.
            etain2 = HexToBin(Mid(TRAME_3152, 27, 2))
            etain3 = HexToBin(Mid(TRAME_3152, 30, 2))
            etain4 = HexToBin(Mid(TRAME_3152, 33, 2))
            etain5 = HexToBin(Mid(TRAME_3152, 36, 2))

            ' Rows 0 to 13 of Grid_OBD_PL must already exist, because only column 2 is written
            ' here. The row order differs from the tree: MAP, ECT, IAT, VBAT, LAMBDA, RPM, then
            ' "-", RR, CLIQ, two "-", AAP, POS and VITESSE.
            Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = key_01
            ' Rows 1 to 5 take key_02 to key_06 in order, the same strings the tree shows, so the
            ' grid and the tree agree on each decoded value they share.
            Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = key_02
            Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = key_03
            Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = key_04
            Form2.Grid_OBD_PL.Rows(4).Cells(2).Value = key_05
            Form2.Grid_OBD_PL.Rows(5).Cells(2).Value = key_06
            ' Rows 6, 9 and 10 are reset to "-" on every decode, replacing whatever they held.
            Form2.Grid_OBD_PL.Rows(6).Cells(2).Value = "-"
            ' Row 7 gets key_12, the value the tree shows as RR.
            Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = key_12
            Form2.Grid_OBD_PL.Rows(8).Cells(2).Value = key_13
            Form2.Grid_OBD_PL.Rows(9).Cells(2).Value = "-"
            Form2.Grid_OBD_PL.Rows(10).Cells(2).Value = "-"
            ' Row 11 gets key_16, and rows 12 and 13 get key_17 and key_18, the same strings as
            ' tree children 23, 9 and 14.
            Form2.Grid_OBD_PL.Rows(11).Cells(2).Value = key_16
            Form2.Grid_OBD_PL.Rows(12).Cells(2).Value = key_17
            Form2.Grid_OBD_PL.Rows(13).Cells(2).Value = key_18

        End If
    End Sub


    ''' <summary>
    ''' Reads the ID frame 3150 and the flag frame 3151, fills tree roots 3 and 4 and Grid_OBD_ID,
    ''' then sets the Form2 L fields for the variant chosen in ComboBox1. Each frame is decoded only
    ''' if it is longer than 20 characters, independently of the other. The signal-state part runs
    ''' in every case.
    ''' </summary>
    Public Sub Fill_Fiche_27A_S()
        ' These locals start empty on every call. When the frame is too short for the five
        ' identification bytes, child 4 and row 4 then show an empty value instead of text from an
        ' earlier call.
        Dim no_Renault As String = ""
        Dim sup As String = ""
        Dim prog As String = ""
        Dim vers As String = ""
        Dim cal As String = ""
        Dim conf As String = ""
        ' Both frames are requested on every call, before either length check, and they are stored
        ' in the shared TRAME_3150 and TRAME_3151.
        TRAME_3150 = read_trame_id_7A3150()
        TRAME_3151 = read_trame_7A_3151()


        'Remplissage grid "Information"
        If Len(TRAME_3150) > 20 Then
            ' The length test only requires more than 20 characters, while this block reads up to
            ' position 55. Mid returns an empty or shortened string past the end instead of
            ' throwing, so a short frame leaves blank values in the tree and grid rather than
            ' raising an error.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150:" & TRAME_3150
            ' Supplier, Program, Version and Calibration show the raw hex at 24 to 33. No Renault
            ' is built from the next five bytes, at 36 to 48.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Supplier:" & Mid(TRAME_3150, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Program:" & Mid(TRAME_3150, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Version:" & Mid(TRAME_3150, 30, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Calibration:" & Mid(TRAME_3150, 33, 2)
            ' Each byte is parsed as hex and stored in a String, so it becomes decimal text
            ' without leading zeros: "07" becomes "7" and "A0" becomes "160".
            If Len(TRAME_3150) >= 49 Then
                ' The stricter test, at least 49 characters, matters here. An empty Mid result
                ' would leave just "&h" to convert, and that throws, whereas the plain Mid
                ' displays above need no such guard.
                sup = CType("&h" & Mid(TRAME_3150, 36, 2), Decimal)
                prog = CType("&h" & Mid(TRAME_3150, 39, 2), Decimal)
                vers = CType("&h" & Mid(TRAME_3150, 42, 2), Decimal)
                cal = CType("&h" & Mid(TRAME_3150, 45, 2), Decimal)
                conf = CType("&h" & Mid(TRAME_3150, 48, 2), Decimal)
                ' The five decimal texts are joined with no separator and no padding, so the field
                ' widths cannot be recovered from the result. Bytes 01 23 45 67 89 give "1", "35",
                ' "69", "103" and "137", which join to "13569103137".
                no_Renault = sup & prog & vers & cal & conf
            End If
            ' Child 4 is rewritten whether or not the inner block ran, so a frame of 21 to 48
            ' characters shows just the caption with nothing after it.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "No Renault:" & no_Renault
            ' Configuration shows the raw byte at 51, while its sub-captions stay as laid out.
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Configuration:" & Mid(TRAME_3150, 51, 2)
            ' The ID frame's byte at 54 goes to child 6 of the 3150 root. The FLGPP9 node under
            ' the 3151 root is filled separately, from the flag frame.
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "FLGPP9:" & Mid(TRAME_3150, 54, 2)

            ' Column 2 of rows 0 to 3 gets the same raw hex as tree children 0 to 3.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_3150, 24, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_3150, 27, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_3150, 30, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_3150, 33, 2)
            ' Row 4 gets the decimal No Renault text, while the other rows get raw hex.
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = no_Renault
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_3150, 51, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_3150, 54, 2)
        End If

        ' The flag frame is checked on its own, so a good 3150 frame with a short 3151 frame still
        ' updates the identification part, and the reverse also holds.
        If Len(TRAME_3151) > 20 Then
            ' As with 3150, the guard is far below what is read: the last flag byte sits at 75 and
            ' 76. A frame of 21 to 74 characters therefore passes empty strings to binval and
            ' HexToBin for the bytes beyond its end.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:" & TRAME_3151
            ' The 18 flag bytes sit at positions 24 to 75, three characters apart, alternating P
            ' and M: FLGPP1 at 24, FLGPM1 at 27, FLGPP2 at 30, and so on up to FLGPM9 at 75. Tree
            ' child n of root 4 takes the byte at 24 + 3n.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "FLGPP1:" & Mid(TRAME_3151, 24, 2)
            ' binval position k+1 of the byte goes to child k, so positions 1 to 8 fill children 0
            ' to 7.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(0).Text = "MAP:  " & binval(Mid(TRAME_3151, 24, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(1).Text = "POS:  " & binval(Mid(TRAME_3151, 24, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(2).Text = "LAMBDA:  " & binval(Mid(TRAME_3151, 24, 2), 3)
            ' ECT gets no spaces between its caption and the bit, unlike its neighbours, so its
            ' decoded text lines up differently from the other seven.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(3).Text = "ECT:" & binval(Mid(TRAME_3151, 24, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(4).Text = "IAT:  " & binval(Mid(TRAME_3151, 24, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(5).Text = "VITESSE:  " & binval(Mid(TRAME_3151, 24, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(6).Text = "CLIQ:  " & binval(Mid(TRAME_3151, 24, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 24, 2), 8)

            ' FLGPM1, child 1, repeats the FLGPP1 pattern on the byte at 27 = 24 + 3 × 1.
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "FLGPM1:" & Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(0).Text = "MAP:  " & binval(Mid(TRAME_3151, 27, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(1).Text = "POS:  " & binval(Mid(TRAME_3151, 27, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(2).Text = "LAMBDA:  " & binval(Mid(TRAME_3151, 27, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(3).Text = "ECT:" & binval(Mid(TRAME_3151, 27, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(4).Text = "IAT:  " & binval(Mid(TRAME_3151, 27, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(5).Text = "VITESSE:  " & binval(Mid(TRAME_3151, 27, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(6).Text = "CLIQ:  " & binval(Mid(TRAME_3151, 27, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 27, 2), 8)

            ' FLGPP2, child 2, reads 30 = 24 + 3 × 2. The same byte, kept as flgp2, also feeds L2D
            ' and L4D below.
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "FLGPP2:" & Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(0).Text = "PMH:  " & binval(Mid(TRAME_3151, 30, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(1).Text = "INJ-BVA:  " & binval(Mid(TRAME_3151, 30, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(2).Text = "PMH:  " & binval(Mid(TRAME_3151, 30, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(3).Text = "-:" & binval(Mid(TRAME_3151, 30, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(4).Text = "ABS DENT:  " & binval(Mid(TRAME_3151, 30, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(5).Text = "POMPE ESSENCE:  " & binval(Mid(TRAME_3151, 30, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 30, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(7).Text = "MEM:  " & binval(Mid(TRAME_3151, 30, 2), 8)

            ' FLGPM2, child 3, reads the byte at 33.
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "FLGPM2:" & Mid(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(0).Text = "PMH:  " & binval(Mid(TRAME_3151, 33, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(1).Text = "INJ-BVA:  " & binval(Mid(TRAME_3151, 33, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(2).Text = "PMH:  " & binval(Mid(TRAME_3151, 33, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(3).Text = "-:" & binval(Mid(TRAME_3151, 33, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(4).Text = "ABS DENT:  " & binval(Mid(TRAME_3151, 33, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(5).Text = "POMPE ESSENCE:  " & binval(Mid(TRAME_3151, 33, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 33, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(7).Text = "MEM:  " & binval(Mid(TRAME_3151, 33, 2), 8)

            ' FLGPP3, child 4, reads the byte at 36. Kept as flgp3, it also feeds L3D and L15D
            ' below.
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "FLGPP3:" & Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(0).Text = "ARBRE A CAMES:  " & binval(Mid(TRAME_3151, 36, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 36, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 36, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 36, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 36, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 36, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 36, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 36, 2), 8)

            ' FLGPM3, child 5, reads the byte at 39.
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "FLGPM3:" & Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(0).Text = "ARBRE A CAMES:  " & binval(Mid(TRAME_3151, 39, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 39, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 39, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 39, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 39, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 39, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 39, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 39, 2), 8)

            ' FLGPP4, child 6, reads the byte at 42.
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "FLGPP4:" & Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(0).Text = "BOBINE 1+4 CC:  " & binval(Mid(TRAME_3151, 42, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(1).Text = "BOBINE 1+4 CO:  " & binval(Mid(TRAME_3151, 42, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(2).Text = "BOBINE 2+3 CC:  " & binval(Mid(TRAME_3151, 42, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(3).Text = "BOBINE 2+3 CO:  " & binval(Mid(TRAME_3151, 42, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 42, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 42, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 42, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 42, 2), 8)

            ' FLGPM4, child 7, reads the byte at 45.
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "FLGPM4:" & Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(0).Text = "BOBINE 1+4 CC:  " & binval(Mid(TRAME_3151, 45, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(1).Text = "BOBINE 1+4 CO:  " & binval(Mid(TRAME_3151, 45, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(2).Text = "BOBINE 2+3 CC:  " & binval(Mid(TRAME_3151, 45, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(3).Text = "BOBINE 2+3 CO:  " & binval(Mid(TRAME_3151, 45, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 45, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 45, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 45, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 45, 2), 8)

            ' FLGPP5, child 8, reads the byte at 48.
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "FLGPP5:" & Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(0).Text = "INJ 1 CC+:  " & binval(Mid(TRAME_3151, 48, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(1).Text = "INJ 1 CO CC-:  " & binval(Mid(TRAME_3151, 48, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(2).Text = "INJ 2 CC+:  " & binval(Mid(TRAME_3151, 48, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(3).Text = "INJ 2 CO CC-:  " & binval(Mid(TRAME_3151, 48, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(4).Text = "INJ 3 CC+:  " & binval(Mid(TRAME_3151, 48, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(5).Text = "INJ 3 CO CC-:  " & binval(Mid(TRAME_3151, 48, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(6).Text = "INJ 4 CC+:  " & binval(Mid(TRAME_3151, 48, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(7).Text = "INJ 4 CO CC-:  " & binval(Mid(TRAME_3151, 48, 2), 8)

            ' FLGPM5, child 9, reads the byte at 51.
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "FLGPM5:" & Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(0).Text = "INJ 1 CC+:  " & binval(Mid(TRAME_3151, 51, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(1).Text = "INJ 1 CO CC-:  " & binval(Mid(TRAME_3151, 51, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(2).Text = "INJ 2 CC+:  " & binval(Mid(TRAME_3151, 51, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(3).Text = "INJ 2 CO CC-:  " & binval(Mid(TRAME_3151, 51, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(4).Text = "INJ 3 CC+:  " & binval(Mid(TRAME_3151, 51, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(5).Text = "INJ 3 CO CC-:  " & binval(Mid(TRAME_3151, 51, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(6).Text = "INJ 4 CC+:  " & binval(Mid(TRAME_3151, 51, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(7).Text = "INJ 4 CO CC-:  " & binval(Mid(TRAME_3151, 51, 2), 8)

            ' FLGPP6, child 10, reads 54 = 24 + 3 × 10.
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "FLGPP6:" & Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(0).Text = "RELAIS POMPE ESSENCE CC+:  " & binval(Mid(TRAME_3151, 54, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(1).Text = "RELAIS POMPE ESSENCE CO CC-:  " & binval(Mid(TRAME_3151, 54, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(2).Text = "RR CC+:  " & binval(Mid(TRAME_3151, 54, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(3).Text = "RR CO CC-:  " & binval(Mid(TRAME_3151, 54, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 54, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 54, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(6).Text = "CANISTER CC+:  " & binval(Mid(TRAME_3151, 54, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(7).Text = "CANISTER CO CC-:  " & binval(Mid(TRAME_3151, 54, 2), 8)

            ' FLGPM6, child 11, reads the byte at 57.
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "FLGPM6:" & Mid(TRAME_3151, 57, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(0).Text = "RELAIS POMPE ESSENCE CC+:  " & binval(Mid(TRAME_3151, 57, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(1).Text = "RELAIS POMPE ESSENCE CO CC-:  " & binval(Mid(TRAME_3151, 57, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(2).Text = "RR CC+:  " & binval(Mid(TRAME_3151, 57, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(3).Text = "RR CO CC-:  " & binval(Mid(TRAME_3151, 57, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 57, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 57, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(6).Text = "CANISTER CC+:  " & binval(Mid(TRAME_3151, 57, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(7).Text = "CANISTER CO CC-:  " & binval(Mid(TRAME_3151, 57, 2), 8)

            ' FLGPP7, child 12, reads the byte at 60.
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "FLGPP7:" & Mid(TRAME_3151, 60, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(0).Text = "EGR CC+:  " & binval(Mid(TRAME_3151, 60, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(1).Text = "EGR CO CC-:  " & binval(Mid(TRAME_3151, 60, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(2).Text = "Bimode CC+:  " & binval(Mid(TRAME_3151, 60, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(3).Text = "Bimode CO CC-:  " & binval(Mid(TRAME_3151, 60, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(4).Text = "Power latch CC+:  " & binval(Mid(TRAME_3151, 60, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 60, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(6).Text = "GMV CC+:  " & binval(Mid(TRAME_3151, 60, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(7).Text = "GMV CO CC-:  " & binval(Mid(TRAME_3151, 60, 2), 8)

            ' FLGPM7, child 13, reads the byte at 63.
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "FLGPM7:" & Mid(TRAME_3151, 63, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(0).Text = "EGR CC+:  " & binval(Mid(TRAME_3151, 63, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(1).Text = "EGR CO CC-:  " & binval(Mid(TRAME_3151, 63, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(2).Text = "Bimode CC+:  " & binval(Mid(TRAME_3151, 63, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(3).Text = "Bimode CO CC-:  " & binval(Mid(TRAME_3151, 63, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(4).Text = "Power latch CC+:  " & binval(Mid(TRAME_3151, 63, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 63, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(6).Text = "GMV CC+:  " & binval(Mid(TRAME_3151, 63, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(7).Text = "GMV CO CC-:  " & binval(Mid(TRAME_3151, 63, 2), 8)

            ' FLGPP8, child 14, reads the byte at 66.
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "FLGPP8:" & Mid(TRAME_3151, 66, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(0).Text = "VOYANT CC+:  " & binval(Mid(TRAME_3151, 66, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(1).Text = "VOYANT CO CC-:  " & binval(Mid(TRAME_3151, 66, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(2).Text = "CLIMATISATION CC+:  " & binval(Mid(TRAME_3151, 66, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 66, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(4).Text = "POMPE A AIR CC+:  " & binval(Mid(TRAME_3151, 66, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(5).Text = "POMPE A AIR CO CC-:  " & binval(Mid(TRAME_3151, 66, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 66, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 66, 2), 8)

            ' FLGPM8, child 15, reads the byte at 69.
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "FLGPM8:" & Mid(TRAME_3151, 69, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(0).Text = "VOYANT CC+:  " & binval(Mid(TRAME_3151, 69, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(1).Text = "VOYANT CO CC-:  " & binval(Mid(TRAME_3151, 69, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(2).Text = "CLIMATISATION CC+:  " & binval(Mid(TRAME_3151, 69, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 69, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(4).Text = "POMPE A AIR CC+:  " & binval(Mid(TRAME_3151, 69, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(5).Text = "POMPE A AIR CO CC-:  " & binval(Mid(TRAME_3151, 69, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 69, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 69, 2), 8)

            ' FLGPP9, child 16, reads 72 = 24 + 3 × 16.
            Form2.TREE_OBD.Nodes(4).Nodes(16).Text = "FLGPP9:" & Mid(TRAME_3151, 72, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(4).Text = "ABS PMH:  " & binval(Mid(TRAME_3151, 72, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(5).Text = "INV PMH:  " & binval(Mid(TRAME_3151, 72, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 8)

            ' FLGPM9, child 17, reads the byte at 75, the last one this block uses.
            Form2.TREE_OBD.Nodes(4).Nodes(17).Text = "FLGPM9:" & Mid(TRAME_3151, 75, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(4).Text = "ABS PMH:  " & binval(Mid(TRAME_3151, 75, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(5).Text = "INV PMH:  " & binval(Mid(TRAME_3151, 75, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 8)

            ' The same 18 bytes, in the same order as the tree, are kept as HexToBin text in
            ' flgp1/flgm1 through flgp9/flgm9.
            flgp1 = HexToBin(Mid(TRAME_3151, 24, 2))
            ' Within this module, only flgp1, flgp2 and flgp3 are read, by the signal logic below.
            ' All eighteen are refreshed together, so after a decode they all come from the same
            ' frame.
            flgm1 = HexToBin(Mid(TRAME_3151, 27, 2))
            flgp2 = HexToBin(Mid(TRAME_3151, 30, 2))
            flgm2 = HexToBin(Mid(TRAME_3151, 33, 2))
            flgp3 = HexToBin(Mid(TRAME_3151, 36, 2))
            flgm3 = HexToBin(Mid(TRAME_3151, 39, 2))
            flgp4 = HexToBin(Mid(TRAME_3151, 42, 2))
            flgm4 = HexToBin(Mid(TRAME_3151, 45, 2))
            flgp5 = HexToBin(Mid(TRAME_3151, 48, 2))
            flgm5 = HexToBin(Mid(TRAME_3151, 51, 2))
            flgp6 = HexToBin(Mid(TRAME_3151, 54, 2))
            flgm6 = HexToBin(Mid(TRAME_3151, 57, 2))
            flgp7 = HexToBin(Mid(TRAME_3151, 60, 2))
            flgm7 = HexToBin(Mid(TRAME_3151, 63, 2))
            flgp8 = HexToBin(Mid(TRAME_3151, 66, 2))
            flgm8 = HexToBin(Mid(TRAME_3151, 69, 2))
            flgp9 = HexToBin(Mid(TRAME_3151, 72, 2))
            ' These texts are assigned only inside this block, so a short 3151 frame leaves the
            ' flag text from the last decoded frame for the logic below.
            flgm9 = HexToBin(Mid(TRAME_3151, 75, 2))

        End If

        '---Build Signal State Logic---'

        If Form2.ComboBox1.Text = "27-1" Then

            ' Each L field gets a one-character string. It is either a fixed "0" or "1", or Mid(x,
            ' n, 1), the n-th character (counting from 1) of a HexToBin text. etain1 here is
            ' whatever the last Fill_Fiche_27A_F run left, not anything read in this method, so
            ' that call has to come first for the state to match the current frame.
            Form2.L1G = "0"
            ' L1G is fixed at "0" and L1D at "1", whatever the frames hold.
            Form2.L1D = "1"
            ' L2G takes character 3 of etain1, which is the DEF byte of frame 3152 in HexToBin
            ' form.
            Form2.L2G = Mid(etain1, 3, 1)
            ' L2D reads character 5 of flgp2, the byte at 30 of frame 3151. Mid past the end of a
            ' text returns an empty string, so a HexToBin result shorter than the index asked for
            ' leaves the field empty rather than failing.
            Form2.L2D = Mid(flgp2, 5, 1)
            ' L3G and L6G both read character 6 of flgp1, so the two always hold the same value.
            Form2.L3G = Mid(flgp1, 6, 1)
            ' L3D and L15D read characters 1 and 3 of flgp3.
            Form2.L3D = Mid(flgp3, 1, 1)
            ' L4G, L5G, L6D, L7G and L11D read characters 5, 3, 4, 8 and 7 of flgp1. Together with
            ' L3G and L6G, this uses six of its eight characters, all but 1 and 2.
            Form2.L4G = Mid(flgp1, 5, 1)
            ' L4D reads character 1 of flgp2, while L2D reads character 5.
            Form2.L4D = Mid(flgp2, 1, 1)
            Form2.L5G = Mid(flgp1, 3, 1)
            ' L5D is a constant, like every L field here set to "0". Of L8 to L20, only L11D, L15D
            ' and L20D depend on frame data.
            Form2.L5D = "0"
            Form2.L6G = Mid(flgp1, 6, 1)
            Form2.L6D = Mid(flgp1, 4, 1)
            Form2.L7G = Mid(flgp1, 8, 1)
            Form2.L7D = "0"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = Mid(flgp1, 7, 1)
            Form2.L12G = "0"
            Form2.L12D = "0"
            Form2.L13G = "0"
            Form2.L13D = "0"
            Form2.L14G = "0"
            Form2.L14D = "0"
            Form2.L15G = "0"
            Form2.L15D = Mid(flgp3, 3, 1)
            Form2.L16G = "0"
            Form2.L16D = "0"
            Form2.L17G = "0"
            Form2.L17D = "0"
            Form2.L18G = "0"
            Form2.L18D = "0"
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            ' L20D reads character 2 of etain1, next to character 3, which L2G uses.
            Form2.L20D = Mid(etain1, 2, 1)

        End If

        ' This block gives every L field the same value as the 27-1 block, so a change meant for
        ' both variants has to be made in both. Any other ComboBox1 text leaves all L fields as
        ' they were.
        If Form2.ComboBox1.Text = "27-2" Then

            ' This block matches the 27-1 block line for line. The two tests cannot both be true,
            ' so at most one block runs per call.
            Form2.L1G = "0"
            Form2.L1D = "1"
            ' etain1 again comes from the last Fill_Fiche_27A_F decode, as in the 27-1 block.
            Form2.L2G = Mid(etain1, 3, 1)
            Form2.L2D = Mid(flgp2, 5, 1)
            Form2.L3G = Mid(flgp1, 6, 1)
            Form2.L3D = Mid(flgp3, 1, 1)
            Form2.L4G = Mid(flgp1, 5, 1)
            Form2.L4D = Mid(flgp2, 1, 1)
            Form2.L5G = Mid(flgp1, 3, 1)
            Form2.L5D = "0"
            Form2.L6G = Mid(flgp1, 6, 1)
            Form2.L6D = Mid(flgp1, 4, 1)
            Form2.L7G = Mid(flgp1, 8, 1)
            Form2.L7D = "0"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = Mid(flgp1, 7, 1)
            Form2.L12G = "0"
            Form2.L12D = "0"
            Form2.L13G = "0"
            Form2.L13D = "0"
            Form2.L14G = "0"
            Form2.L14D = "0"
            Form2.L15G = "0"
            Form2.L15D = Mid(flgp3, 3, 1)
            Form2.L16G = "0"
            Form2.L16D = "0"
            Form2.L17G = "0"
            Form2.L17D = "0"
            Form2.L18G = "0"
            Form2.L18D = "0"
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            ' L20D, like the rest of this block, ends with the same value it would get for 27-1.
            Form2.L20D = Mid(etain1, 2, 1)

        End If

    End Sub
End Module
