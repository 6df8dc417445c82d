''' <summary>
''' Lays out and fills Form2's display of three data frames, numbered 3150, 3151 and 3152.
''' Tree_Fiche_27_Fenix5 builds a fixed tree of labelled nodes plus rows in Grid_OBD_ID and
''' Grid_OBD_FP. Fill_Fiche_27A_S and Fill_Fiche_27A_F then read frames through reader functions and
''' overwrite those nodes and grid cells by fixed index. A frame is a string of two-character hex
''' bytes spaced three characters apart. Fields are cut out with Mid at fixed positions and are
''' either shown as raw hex or converted with CDec("&amp;h"...) and scaled. The layout routine must
''' run before either fill routine, because the fill routines only rewrite text in nodes and rows
''' that already exist at the expected positions.
''' </summary>
Module Fiche_27_Fenix5
    ''' <summary>
    ''' Builds the display skeleton. Root nodes are added in a fixed order: Trame 3150, 3151 and
    ''' 3152 at indexes 0–2, then four command labels at indexes 3–6. The fill routines address
    ''' every node by these positions, so inserting, removing or reordering an Add here shifts the
    ''' target of every later write. Nothing is cleared first, so each call appends another full set
    ''' of nodes and grid rows after any existing ones.
    ''' </summary>
    Sub Tree_Fiche_27_Fenix5()
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '  FICHE 27 Fenix 5
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' Children of Trame 3150 are Supplier, Program, Version, Calibration, No Renault and
        ' Configuration at indexes 0–5, with FLGPP9 added as index 6 below. Fill_Fiche_27A_S
        ' replaces the text of exactly these seven nodes, so their order must match the order in
        ' which it writes them.
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Configuration:")
        ' These seven sub-labels are static. No routine in this module gives them a value.
        Form2.TREE_OBD.Nodes(0).Nodes(0).Nodes.Add("Number Cylindres:")
        Form2.TREE_OBD.Nodes(0).Nodes(0).Nodes.Add("Sonde O2:")
        Form2.TREE_OBD.Nodes(0).Nodes(0).Nodes.Add("Motor:")
        Form2.TREE_OBD.Nodes(0).Nodes(0).Nodes.Add("Type gearbox:")
        Form2.TREE_OBD.Nodes(0).Nodes(0).Nodes.Add("Type injection:")
        Form2.TREE_OBD.Nodes(0).Nodes(0).Nodes.Add("Semi-full group:")
        Form2.TREE_OBD.Nodes(0).Nodes(0).Nodes.Add("BV:")
        ' FLGPP9 becomes child index 6 of Trame 3150. Fill_Fiche_27A_S replaces its text with
        ' "FLGPP9:" followed by the raw hex byte at character position 54 of frame 3150.
        Form2.TREE_OBD.Nodes(0).Nodes.Add("FLGPP9:")
        ' Sub-labels under a group node stay as written here. The fill code only replaces the text
        ' of the group node itself, not these children.
        Form2.TREE_OBD.Nodes(0).Nodes(1).Nodes.Add("Checksum program:")
        Form2.TREE_OBD.Nodes(0).Nodes(1).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(0).Nodes(1).Nodes.Add("EEPROM verlog:")
        Form2.TREE_OBD.Nodes(0).Nodes(1).Nodes.Add("Capteur inversee:")
        Form2.TREE_OBD.Nodes(0).Nodes(1).Nodes.Add("Absense PMH:")
        Form2.TREE_OBD.Nodes(0).Nodes(1).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(0).Nodes(1).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(0).Nodes(1).Nodes.Add("---:")

        ' Grid_OBD_ID gets one row per Trame 3150 field, in the same order as the tree children,
        ' giving rows 0–6. The columns are index, name, value and a spare, and both data columns
        ' start as "-". Fill_Fiche_27A_S overwrites only column 2, addressing rows by position, so
        ' these rows must exist before it runs.
        Form2.Grid_OBD_ID.Rows.Add("0", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "No Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Configuration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "FLGPP9", "-", "-")

        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '  FICHE 27 Fenix 5
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        Form2.TREE_OBD.Nodes.Add("Trame 3151:")

        ' Trame 3151 has eighteen group nodes that alternate P and M: FLGPP1, FLGPM1, FLGPP2 and
        ' so on up to FLGPM9, at indexes 0–17. Fill_Fiche_27A_S gives node k the raw byte at
        ' character 24 + 3k. For example, FLGPM5 is index 9 and reads position 24 + 27 = 51.
        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP1:")
        ' Each group node carries eight fixed sub-labels, with "---:" filling unnamed slots. The
        ' same eight names repeat for the matching P and M group.
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(1).Nodes(0).Nodes.Add("---:")

        ' Grid_OBD_FP rows hold the group name, a description, a status that starts as "Not
        ' Defect", and "-". Each group's block of eight rows follows the order of that group's
        ' eight tree labels. No routine in this module changes these rows after they are added.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Throttle Position Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Lambda Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Engine Coolant Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Intake Air Temperature Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Vehicle Speed Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Detonation Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "-", "-", "-")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(1).Nodes(1).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Throttle Position Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Lambda Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Engine Coolant Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Intake Air Temperature Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Vehicle Speed Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Detonation Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "-", "-", "-")

        ' FLGPP2 becomes child index 2 of Trame 3151, and its text is later filled from position
        ' 30.
        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(2).Nodes.Add("MEM:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Injection Gearbox Connection", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "No teeth detection", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Gasoline Pump", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", "Memory", "Not Defect", "-")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(3).Nodes.Add("MEM:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Injection Gearbox Connection", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "No teeth detection", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Gasoline Pump", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", "Memory", "Not Defect", "-")

        ' FLGPP3 and FLGPM3 name only their first slot and leave the other seven as "---:".
        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("ARBRE A CAMES:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(4).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("ARBRE A CAMES:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(5).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "Crankshaft Sensor", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")

        ' The four named coil labels fill slots 0–3 of FLGPP4 and FLGPM4, and slots 4–7 are
        ' placeholders. The grid block below keeps this split, with four descriptive rows followed
        ' by four "-" rows.
        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("BOBINE 1+4 CC:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("BOBINE 1+4 CO:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("BOBINE 2+3 CC:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("BOBINE 2+3 CO:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(6).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 2+3 Open Circuit", "Not Defect", "-")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(1).Nodes(7).Nodes.Add("BOBINE 1+4 CC:")
        Form2.TREE_OBD.Nodes(1).Nodes(7).Nodes.Add("BOBINE 1+4 CO:")
        Form2.TREE_OBD.Nodes(1).Nodes(7).Nodes.Add("BOBINE 2+3 CC:")
        Form2.TREE_OBD.Nodes(1).Nodes(7).Nodes.Add("BOBINE 2+3 CO:")
        Form2.TREE_OBD.Nodes(1).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(7).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 2+3 Open Circuit", "Not Defect", "-")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")

        ' FLGPP5 and FLGPM5 use all eight slots, one pair per injector 1–4. The first label of
        ' each pair ends in CC+ and the second in CO CC-, and the grid descriptions below spell
        ' these out in the same order.
        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes(1).Nodes(8).Nodes.Add("INJ 1 CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(8).Nodes.Add("INJ 1 CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(8).Nodes.Add("INJ 2 CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(8).Nodes.Add("INJ 2 CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(8).Nodes.Add("INJ 3 CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(8).Nodes.Add("INJ 3 CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(8).Nodes.Add("INJ 4 CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(8).Nodes.Add("INJ 4 CO CC-:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes(1).Nodes(9).Nodes.Add("INJ 1 CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(9).Nodes.Add("INJ 1 CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(9).Nodes.Add("INJ 2 CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(9).Nodes.Add("INJ 2 CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(9).Nodes.Add("INJ 3 CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(9).Nodes.Add("INJ 3 CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(9).Nodes.Add("INJ 4 CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(9).Nodes.Add("INJ 4 CO CC-:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        ' Groups 6 and 7 (FLGPP6, FLGPM6, FLGPP7 and FLGPM7) get tree nodes at indexes 10–13 but
        ' no Grid_OBD_FP rows. In the grid, the FLGPM5 block is therefore followed directly by the
        ' FLGPP8 block.
        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes(1).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(10).Nodes.Add("RR CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(10).Nodes.Add("RR CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(10).Nodes.Add("CANISTER CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(10).Nodes.Add("CANISTER CO CC-:")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM6:")
        Form2.TREE_OBD.Nodes(1).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(11).Nodes.Add("RR CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(11).Nodes.Add("RR CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(11).Nodes.Add("CANISTER CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(11).Nodes.Add("CANISTER CO CC-:")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes(1).Nodes(12).Nodes.Add("EGR CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(12).Nodes.Add("EGR CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(12).Nodes.Add("Bimode CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(12).Nodes.Add("Bimode CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(12).Nodes.Add("Power latch CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(12).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(12).Nodes.Add("GMV CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(12).Nodes.Add("GMV CO CC-:")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM7:")
        Form2.TREE_OBD.Nodes(1).Nodes(13).Nodes.Add("EGR CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(13).Nodes.Add("EGR CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(13).Nodes.Add("Bimode CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(13).Nodes.Add("Bimode CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(13).Nodes.Add("Power latch CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(13).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(13).Nodes.Add("GMV CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(13).Nodes.Add("GMV CO CC-:")

        ' FLGPP8 is tree index 14 and FLGPM8 is index 15, filled from positions 66 and 69.
        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP8:")
        Form2.TREE_OBD.Nodes(1).Nodes(14).Nodes.Add("VOYANT CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(14).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(14).Nodes.Add("CLIMATISATION CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(14).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(14).Nodes.Add("POMPE A AIR CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(14).Nodes.Add("POMPE A AIR CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(14).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(14).Nodes.Add("---")

        ' In the FLGPP8 and FLGPM8 blocks, the rows with a "-" description still carry "Not
        ' Defect" in the status column.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM8:")
        Form2.TREE_OBD.Nodes(1).Nodes(15).Nodes.Add("VOYANT CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(15).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(15).Nodes.Add("CLIMATISATION CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(15).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(15).Nodes.Add("POMPE A AIR CC+:")
        Form2.TREE_OBD.Nodes(1).Nodes(15).Nodes.Add("POMPE A AIR CO CC-:")
        Form2.TREE_OBD.Nodes(1).Nodes(15).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(15).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")

        ' FLGPP9 is index 16 and FLGPM9 is index 17 of Trame 3151, read from positions 72 and 75.
        ' Only slots 4 and 5 are named.
        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes(1).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(16).Nodes.Add("ABS PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(16).Nodes.Add("INV PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(16).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(16).Nodes.Add("---:")

        ' Only the fifth and sixth rows of this block carry text, matching the ABS PMH and INV PMH
        ' tree slots.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "Crankshaft Signal not Available", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "Crankshaft Signal inverse", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", "-", "-", "-")

        Form2.TREE_OBD.Nodes(1).Nodes.Add("FLGPM9:")
        Form2.TREE_OBD.Nodes(1).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(17).Nodes.Add("ABS PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(17).Nodes.Add("INV PMH:")
        Form2.TREE_OBD.Nodes(1).Nodes(17).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(1).Nodes(17).Nodes.Add("---:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "Crankshaft Signal not Available", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "Crankshaft Signal inverse", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", "-", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Trame 3152 children are DEF, ETALOG, ETAIN1, ETAIN2 and ETAOUT at indexes 0–4, each with
        ' eight static sub-labels, followed by the value nodes. Fill_Fiche_27A_F writes indexes
        ' 0–29 by position, so the insertion order here is part of its contract.
        Form2.TREE_OBD.Nodes(2).Nodes.Add("DEF:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("Number Cylindres:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("Sonde O2:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("Motor:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("Type gearbox:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("Type injection:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("Semi-full group:")
        Form2.TREE_OBD.Nodes(2).Nodes(0).Nodes.Add("BV:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("ETALOG:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("RICHESSE:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("APPR:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("ANTIVOL:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("PANNES MEM:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(2).Nodes(1).Nodes.Add("AC-ON:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("POS PL:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("POS PG:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("P/N:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("ESTOMPAGE:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("CLIM DEMANDE:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("PARE BRISE:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(2).Nodes(2).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(2).Nodes.Add("ETAIN2:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("PRESS STEERING:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("PRES. SIGN DENT:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(2).Nodes(3).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(2).Nodes.Add("ETAOUT:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("PURGE CANISTER:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("EGR:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("CLIM:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("GMV:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("POMPE AIR:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("POWER LATCH:")
        Form2.TREE_OBD.Nodes(2).Nodes(4).Nodes.Add("ADMISSION BIMODE:")

        ' Value nodes occupy indexes 5–29: RPM is 5, INJ 6, AVANCE 7, MAP 8 and so on through GAIN
        ' RR at 29. "RCO RR:" is added twice, at indexes 21 and 25, and the fill code tells them
        ' apart only by index.
        Form2.TREE_OBD.Nodes(2).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("INJ:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("AVANCE:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("CORR CLIQ:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("RICHESSE:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("RICHESSE OFFSET:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("RICHESSE GAIN:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("RCO RR:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("APR RR:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("CORR RR:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("RCO RR:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("RCO PURGE:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("CONS:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("OFFSET RR:")
        Form2.TREE_OBD.Nodes(2).Nodes.Add("GAIN RR:")
        ' Root nodes 3, 4 and 5 are text-only labels that carry a hex code in their caption. No
        ' routine in this module reads or rewrites them.
        Form2.TREE_OBD.Nodes.Add("FIN DE DIAG: 3F")
        Form2.TREE_OBD.Nodes.Add("EFFACEMENT EEPROM: 45")
        Form2.TREE_OBD.Nodes.Add("CONFIGURATION: 40")
        ' The CONFIGURATION children are fixed captions, each with a six-digit hex code. Nothing
        ' here fills them.
        Form2.TREE_OBD.Nodes(5).Nodes.Add(":             400200")
        Form2.TREE_OBD.Nodes(5).Nodes.Add(":             400201")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("INCR REGIME:  400210")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("INCR REGIME:  400220")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("BVM CONFIG:   400300")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("BVA CONFIG:   400301")

        ' OUTPUT is root index 6. Its four children are static captions with codes, like the
        ' CONFIGURATION entries.
        Form2.TREE_OBD.Nodes.Add("OUTPUT: 61")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("ESSENCE PUMP: 610006")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("POWER LATCH:  61010A")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("CLIM:         610205")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("RALENTI:      61030A")
    End Sub

    ''' <summary>
    ''' Reads frame 3152 and shows its decoded values, but only when ComboBox1 is "27-1" or "27-2"
    ''' and ComboBox_Soft is "Fenix 5". For any other selection it returns without reading a frame
    ''' or touching the display. It writes into Trame 3152 child indexes 0–29 and Grid_OBD_PL rows
    ''' 0–13, so those nodes and rows must already exist.
    ''' </summary>
    Sub Fill_Fiche_27A_F()
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '  FICHE 7A spéciale (Fenix 5)
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And Form2.ComboBox_Soft.Text = "Fenix 5" Then

            ' The link settings text is set before the frame is read. In the usual serial notation
            ' it means 10400 baud, no parity, 8 data bits and 1 stop bit.
            Form2.TextBox_Bd.Text = "10400,N,8,1"

            '                 =========================
            TRAME_3152 = read_trame_7A_3152()
            '                 =========================

            Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3152 & vbCrLf

            ' The frame is appended to TextBox_Frame before this check, so even a short or empty
            ' reply is logged. Only frames longer than 20 characters are decoded. Otherwise the
            ' tree and grid keep their previous text.
            If Len(TRAME_3152) > 20 Then

                ' MAP takes one byte at position 54 and computes value × 3.7 + 103, padded to at
                ' least four digits. For example, hex 64 = 100 gives 370 + 103 = 473, shown as
                ' "0473".
                key_01 = Format((CDec("&h" & Mid(TRAME_3152, 54, 2)) * 3.7 + 103), "#0000") 'MAP
                ' ECT takes one byte at position 63 and computes value × 0.625 − 40, rounded to a
                ' whole number with at least three digits. For example, hex 51 = 81 gives 50.625 −
                ' 40 = 10.625, shown as "011", and hex 00 gives "-040".
                key_02 = Format((CDec("&h" & Mid(TRAME_3152, 63, 2)) * 0.625 - 40), "#000")  'ECT
                ' IAT uses the same scale as ECT, applied to the byte at position 66.
                key_03 = Format((CDec("&h" & Mid(TRAME_3152, 66, 2)) * 0.625 - 40), "#000")          'IAT
                ' key_04 is shown as VBAT in volts. It computes byte × 0.0312 + 8 with one
                ' decimal. For example, hex 80 = 128 gives 3.9936 + 8 = 11.9936, shown as "12.0",
                ' and hex 00 gives "08.0".
                key_04 = Format((CDec("&h" & Mid(TRAME_3152, 69, 2)) * 0.0312 + 8), "#00.0")
                ' key_05 is shown as LAMBDA in mV. It is the byte at position 60 times 8. For
                ' example, hex 64 = 100 gives "0800".
                key_05 = Format(CDec("&h" & Mid(TRAME_3152, 60, 2)) * 8, "#0000")
                ' RPM joins the two bytes at positions 39 and 42, high byte first, into four hex
                ' digits before converting. For example, "03" and "20" give hex 0320 = 800, shown
                ' as "0800".
                key_06 = Format(CDec("&h" & Mid(TRAME_3152, 39, 2) & Mid(TRAME_3152, 42, 2)), "#0000")        'RPM
                ' key_12 is shown as RR. It is a 16-bit value built the same way as RPM, from the
                ' bytes at positions 90 and 93, and is displayed without scaling.
                key_12 = Format(CDec("&h" & Mid(TRAME_3152, 90, 2) & Mid(TRAME_3152, 93, 2)), "#0000")
                ' CLIQ and CORR CLIQ (key_15) are the raw bytes at positions 75 and 78, converted
                ' to decimal and unscaled.
                key_13 = Format(CDec("&h" & Mid(TRAME_3152, 75, 2)), "#000")
                key_15 = Format(CDec("&h" & Mid(TRAME_3152, 78, 2)), "#000")
                ' key_16 is shown as AAP in mB and uses a falling scale: 1043 − 3.7 × byte. For
                ' example, hex 32 = 50 gives 1043 − 185 = 858, shown as "0858", and hex 00 gives
                ' "1043".
                key_16 = Format((CDec("&h" & Mid(TRAME_3152, 102, 2)) * (-3.7) + 1043), "#0000")
                ' POS (key_17) and VITESSE (key_18) are single unscaled bytes at positions 57 and
                ' 72.
                key_17 = Format(CDec("&h" & Mid(TRAME_3152, 57, 2)), "#000")
                key_18 = Format(CDec("&h" & Mid(TRAME_3152, 72, 2)), "#000")
                ' Injection is a 16-bit value from positions 45 and 48, times 0.004, with two
                ' decimals. For example, hex 03E8 = 1000 gives 4, shown as "004.00".
                key_50 = Format((CDec("&h" & Mid(TRAME_3152, 45, 2) & Mid(TRAME_3152, 48, 2)) * 0.004), "#000.00")            'Injection
                ' key_51 is shown as AVANCE. It is the unscaled byte at position 51.
                key_51 = Format(CDec("&h" & Mid(TRAME_3152, 51, 2)), "#000")


                ' The whole raw frame goes into the root caption, so the label grows with the
                ' frame length.
                Form2.TREE_OBD.Nodes(2).Text = "Trame 3152:" & TRAME_3152
                ' The five status bytes for DEF, ETALOG, ETAIN1, ETAIN2 and ETAOUT, at positions
                ' 24–36, are shown as raw hex and not converted. Their eight sub-labels are not
                ' updated.
                Form2.TREE_OBD.Nodes(2).Nodes(0).Text = "DEF:   " & Mid(TRAME_3152, 24, 2)
                Form2.TREE_OBD.Nodes(2).Nodes(1).Text = "ETALOG:   " & Mid(TRAME_3152, 27, 2)
                Form2.TREE_OBD.Nodes(2).Nodes(2).Text = "ETAIN1:   " & Mid(TRAME_3152, 30, 2)
                Form2.TREE_OBD.Nodes(2).Nodes(3).Text = "ETAIN2:   " & Mid(TRAME_3152, 33, 2)
                Form2.TREE_OBD.Nodes(2).Nodes(4).Text = "ETAOUT:   " & Mid(TRAME_3152, 36, 2)
                ' From here on, the captions are rewritten with units added in brackets. Each
                ' write targets a fixed child index that must match the order used in
                ' Tree_Fiche_27_Fenix5.
                Form2.TREE_OBD.Nodes(2).Nodes(5).Text = "RPM:   " & key_06
                Form2.TREE_OBD.Nodes(2).Nodes(6).Text = "INJ:   " & key_50
                Form2.TREE_OBD.Nodes(2).Nodes(7).Text = "AVANCE:   " & key_51
                Form2.TREE_OBD.Nodes(2).Nodes(8).Text = "MAP: (mB)   " & key_01
                Form2.TREE_OBD.Nodes(2).Nodes(9).Text = "POS: (step)   " & key_17
                Form2.TREE_OBD.Nodes(2).Nodes(10).Text = "LAMBDA: (mV)   " & key_05
                Form2.TREE_OBD.Nodes(2).Nodes(11).Text = "ECT: (°C)   " & key_02
                Form2.TREE_OBD.Nodes(2).Nodes(12).Text = "IAT: (°C)   " & key_03
                Form2.TREE_OBD.Nodes(2).Nodes(13).Text = "VBAT: (V)   " & key_04
                Form2.TREE_OBD.Nodes(2).Nodes(14).Text = "VITESSE: (km/h)   " & key_18
                Form2.TREE_OBD.Nodes(2).Nodes(15).Text = "CLIQ: (val)   " & key_13
                Form2.TREE_OBD.Nodes(2).Nodes(16).Text = "CORR CLIQ: (val)   " & key_15
                ' RICHESSE, RICHESSE OFFSET and RICHESSE GAIN are decoded inline from positions
                ' 81, 84 and 87. They are not kept in key_ variables, so they appear only in the
                ' tree and not in Grid_OBD_PL.
                Form2.TREE_OBD.Nodes(2).Nodes(17).Text = "RICHESSE: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 81, 2)), "#000")
                Form2.TREE_OBD.Nodes(2).Nodes(18).Text = "RICHESSE OFFSET: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 84, 2)), "#000")
                Form2.TREE_OBD.Nodes(2).Nodes(19).Text = "RICHESSE GAIN: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 87, 2)), "#000")
                Form2.TREE_OBD.Nodes(2).Nodes(20).Text = "RR:   " & key_12
                ' RCO RR and APR RR are single unscaled bytes at positions 96 and 99.
                Form2.TREE_OBD.Nodes(2).Nodes(21).Text = "RCO RR: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 96, 2)), "#000")
                Form2.TREE_OBD.Nodes(2).Nodes(22).Text = "APR RR: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 99, 2)), "#000")
                Form2.TREE_OBD.Nodes(2).Nodes(23).Text = "AAP: (mB)   " & key_16
                ' The remaining single-byte fields, at positions 105, 108 and 111, are decoded
                ' inline the same way.
                Form2.TREE_OBD.Nodes(2).Nodes(24).Text = "CORR RR: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 105, 2)), "#000")
                Form2.TREE_OBD.Nodes(2).Nodes(25).Text = "RCO RR: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 108, 2)), "#000")
                Form2.TREE_OBD.Nodes(2).Nodes(26).Text = "RCO PURGE: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 111, 2)), "#000")
                ' CONS is a 16-bit value from positions 114 and 117, times 0.1, with two decimals.
                ' For example, hex 0064 = 100 gives 10, shown as "010.00".
                Form2.TREE_OBD.Nodes(2).Nodes(27).Text = "CONS: (l/h)  " & Format((CDec("&h" & Mid(TRAME_3152, 114, 2) & Mid(TRAME_3152, 117, 2)) * 0.1), "#000.00")     'Consomation
                ' OFFSET RR and GAIN RR are the last fields, at positions 120 and 123. The highest
                ' position read anywhere in this routine is therefore character 124.
                Form2.TREE_OBD.Nodes(2).Nodes(28).Text = "OFFSET RR:   " & Format(CDec("&h" & Mid(TRAME_3152, 120, 2)), "#000")
                Form2.TREE_OBD.Nodes(2).Nodes(29).Text = "GAIN RR:   " & Format(CDec("&h" & Mid(TRAME_3152, 123, 2)), "#000")


                ' Grid_OBD_PL column 2 receives the same formatted strings as the tree, in a
                ' different order. Row 0 is MAP, 1 ECT, 2 IAT, 3 key_04, 4 key_05, 5 RPM, 7
                ' key_12, 8 CLIQ, 11 key_16, 12 key_17 and 13 key_18. Rows 0–13 must already exist
                ' in the grid.
                Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = key_01 'MAP
                Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = key_02 'ECT
                Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = key_03 'IAT
                Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = key_04
                Form2.Grid_OBD_PL.Rows(4).Cells(2).Value = key_05
                Form2.Grid_OBD_PL.Rows(5).Cells(2).Value = key_06 'RPM
                ' Rows 6, 9 and 10 are set to "-" on every decode, so any earlier value in them is
                ' cleared.
                Form2.Grid_OBD_PL.Rows(6).Cells(2).Value = "-"
                Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = key_12
                Form2.Grid_OBD_PL.Rows(8).Cells(2).Value = key_13 'CLIQ
                Form2.Grid_OBD_PL.Rows(9).Cells(2).Value = "-"
                Form2.Grid_OBD_PL.Rows(10).Cells(2).Value = "-"
                Form2.Grid_OBD_PL.Rows(11).Cells(2).Value = key_16
                Form2.Grid_OBD_PL.Rows(12).Cells(2).Value = key_17
                Form2.Grid_OBD_PL.Rows(13).Cells(2).Value = key_18

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads frames 3150 and 3151 and fills the identification part of the display. Unlike
    ''' Fill_Fiche_27A_F, this routine has no check on the ComboBox selection. Each frame is checked
    ''' and displayed on its own, so a short 3150 reply does not stop 3151 from being shown.
    ''' </summary>
    Sub Fill_Fiche_27A_S()
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '  FICHE 7A standart
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Dim key_No_Renault As String = ""
        ' These locals are named after the identification fields, but they hold the decimal values
        ' of the bytes at positions 36–48. The Supplier, Program, Version and Calibration fields
        ' shown in the tree come from positions 24–33.
        Dim key_Supplier As String = ""
        Dim key_Program As String = ""
        Dim key_version As String = ""
        Dim key_calibration As String = ""
        Dim key_No_Renault_01 As String = ""

        '                 =========================
        TRAME_3150 = read_trame_id_7A3150()
        ' Frame 3151 is read right after 3150, before either is checked, so both reads always
        ' happen.
        TRAME_3151 = read_trame_7A_3151()
        '                 =========================

        If Len(TRAME_3150) > 20 Then

            ' The raw frame text becomes the root caption, and the four fields after it are shown
            ' as raw two-character hex.
            Form2.TREE_OBD.Nodes(0).Text = "Trame 3150:" & TRAME_3150
            Form2.TREE_OBD.Nodes(0).Nodes(0).Text = "Supplier:" & Mid(TRAME_3150, 24, 2)
            Form2.TREE_OBD.Nodes(0).Nodes(1).Text = "Program:" & Mid(TRAME_3150, 27, 2)
            Form2.TREE_OBD.Nodes(0).Nodes(2).Text = "Version:" & Mid(TRAME_3150, 30, 2)
            Form2.TREE_OBD.Nodes(0).Nodes(3).Text = "Calibration:" & Mid(TRAME_3150, 33, 2)
            ' Each byte is converted from hex and stored into a String, so it becomes an unpadded
            ' decimal text. For example, hex 77 becomes "119" and hex 00 becomes "0".
            key_Supplier = CDec("&h" & Mid(TRAME_3150, 36, 2))
            key_Program = CDec("&h" & Mid(TRAME_3150, 39, 2))
            key_version = CDec("&h" & Mid(TRAME_3150, 42, 2))
            key_calibration = CDec("&h" & Mid(TRAME_3150, 45, 2))
            key_No_Renault_01 = CDec("&h" & Mid(TRAME_3150, 48, 2))
            ' The five decimal texts are joined with no separator or padding, so the length of the
            ' result varies. For example, bytes 77, 00, 12, 34 and 56 give "119" & "0" & "18" &
            ' "52" & "86" = "1190185286".
            key_No_Renault = key_Supplier & key_Program & key_version & key_calibration & key_No_Renault_01
            Form2.TREE_OBD.Nodes(0).Nodes(4).Text = "No Renault:" & key_No_Renault
            ' Configuration and FLGPP9 come from positions 51 and 54 and are shown as raw hex.
            Form2.TREE_OBD.Nodes(0).Nodes(5).Text = "Configuration:" & Mid(TRAME_3150, 51, 2)
            Form2.TREE_OBD.Nodes(0).Nodes(6).Text = "FLGPP9:" & Mid(TRAME_3150, 54, 2)

            ' Grid_OBD_ID column 2 repeats the tree values row for row. The rows must already
            ' exist, having been added by Tree_Fiche_27_Fenix5.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_3150, 24, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_3150, 27, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_3150, 30, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_3150, 33, 2)
            ' Row 4 gets the joined decimal string rather than a raw byte, the same text as the No
            ' Renault tree node.
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = key_No_Renault
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_3150, 51, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_3150, 54, 2)

        End If

        ' Frame 3151 is decoded only when it is longer than 20 characters. Otherwise the eighteen
        ' group captions keep their previous text.
        If Len(TRAME_3151) > 20 Then

            Form2.TREE_OBD.Nodes(1).Text = "Trame 3151:" & TRAME_3151
            ' Group k (0–17) shows the raw hex byte at character 24 + 3k. FLGPP1 reads 24, FLGPM1
            ' reads 27, and the positions continue in steps of three.
            Form2.TREE_OBD.Nodes(1).Nodes(0).Text = "FLGPP1:" & Mid(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(1).Text = "FLGPM1:" & Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(2).Text = "FLGPP2:" & Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(3).Text = "FLGPM2:" & Mid(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(4).Text = "FLGPP3:" & Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(5).Text = "FLGPM3:" & Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(6).Text = "FLGPP4:" & Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(7).Text = "FLGPM4:" & Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(8).Text = "FLGPP5:" & Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(9).Text = "FLGPM5:" & Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(10).Text = "FLGPP6:" & Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(11).Text = "FLGPM6:" & Mid(TRAME_3151, 57, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(12).Text = "FLGPP7:" & Mid(TRAME_3151, 60, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(13).Text = "FLGPM7:" & Mid(TRAME_3151, 63, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(14).Text = "FLGPP8:" & Mid(TRAME_3151, 66, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(15).Text = "FLGPM8:" & Mid(TRAME_3151, 69, 2)
            Form2.TREE_OBD.Nodes(1).Nodes(16).Text = "FLGPP9:" & Mid(TRAME_3151, 72, 2)
            ' FLGPM9 reads position 75, the last field taken from this frame, so a complete frame
            ' needs at least 76 characters.
            Form2.TREE_OBD.Nodes(1).Nodes(17).Text = "FLGPM9:" & Mid(TRAME_3151, 75, 2)

        End If

    End Sub

End Module
