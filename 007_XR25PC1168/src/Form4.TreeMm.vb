' Fills the form's TreeView1 and two grids with fixed label entries for three frames and a few
' header values. Every entry is added in a set order, and later entries are reached by numeric
' index rather than by text. The position of each node and row therefore depends only on how many
' were added before it. Under the second frame, each flag node has eight child nodes. Each flag
' also gets eight DataGridView2 rows in the same order, so tree position and grid row can be
' matched by arithmetic. The third frame's entries go only into the tree.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only appends and never clears. Every hard-coded index below assumes TreeView1 has no root
    ''' nodes when this runs, and every row number assumes both grids are empty. When done, the tree
    ''' has six roots. The grids hold 8 rows in DataGridView3 and 144 rows in DataGridView2 (18 flag
    ''' groups of 8). Adding or removing any call shifts the position of everything after it.
    ''' </summary>
    Sub Tree_MM()

        ' These first three roots carry their value inside the node text and have no children.
        ' They fill root indices 0 to 2, which is why the next root lands at index 3.
        TreeView1.Nodes.Add("Addres: 7A")
        TreeView1.Nodes.Add("Keyword1: C1")
        TreeView1.Nodes.Add("Keyword1: 85")

        'Tree position for Diagnostic Plus
        TreeView1.Nodes.Add("Trame 3150:")
        ' Nodes(3) means "Trame 3150:" only because exactly three roots come before it. An index
        ' past the end of TreeNodeCollection throws ArgumentOutOfRangeException instead of
        ' returning Nothing, so reordering the roots either retargets these calls or fails at run
        ' time.
        TreeView1.Nodes(3).Nodes.Add("Software:")
        TreeView1.Nodes(3).Nodes.Add("Day:")
        TreeView1.Nodes(3).Nodes.Add("Year:")
        TreeView1.Nodes(3).Nodes.Add("Month:")
        TreeView1.Nodes(3).Nodes.Add("Renault No.:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        ' This gives the eighth child, so the frame has positions 0 to 7. The grid block below
        ' lists the same names in the same order.
        TreeView1.Nodes(3).Nodes.Add("Calibration:")

        'Grid position for Diagnostic Plus
        DataGridView3.Rows.Add("0", "Software", "-", "-")
        ' Column one holds the zero-based position of the matching tree child. For example,
        ' "Month" is the fourth child added, at index 3, and its row starts with "3". The last two
        ' cells start as "-".
        DataGridView3.Rows.Add("1", "Day", "-", "-")
        DataGridView3.Rows.Add("2", "Year", "-", "-")
        DataGridView3.Rows.Add("3", "Month", "-", "-")
        DataGridView3.Rows.Add("4", "Renault No", "-", "-")
        DataGridView3.Rows.Add("5", "Program", "-", "-")
        DataGridView3.Rows.Add("6", "Version", "-", "-")
        ' This is the eighth and last row, so DataGridView3 holds rows 0 to 7, one per child of
        ' the "Trame 3150:" node.
        DataGridView3.Rows.Add("7", "Calibration", "-", "-")

        ' This is root index 4. Its children are added in pairs, FLGPPn then FLGPMn, so FLGPPn
        ' sits at child index 2(n-1) and FLGPMn at 2n-1. For example, FLGPP5 is child 8 and FLGPM9
        ' is child 17.
        TreeView1.Nodes.Add("Trame 3151:")

        'Tree and grid for without defaults
        TreeView1.Nodes(4).Nodes.Add("FLGPP1:")
        ' Nodes(4).Nodes(0) is the FLGPP1 node added just above. Each flag node gets exactly eight
        ' children, one per position 0 to 7.
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("VITESSE:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("CLIQ:")
        ' This placeholder keeps the flag at eight children, so every flag keeps the same position
        ' layout.
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")

        ' Each DataGridView2 row holds the flag name, a description, a starting status of "Not
        ' Defect" and "-". A flag at child index k fills rows 8k to 8k+7, with row 8k+j matching
        ' tree position j. FLGPP1 (k = 0) therefore fills rows 0 to 7.
        DataGridView2.Rows.Add("FLGPP1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Throttle Position Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Lambda Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Engine Coolant Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Intake Air Temperature Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Gearbox Speed Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Detonation Sensor", "Not Defect", "-")
        ' This filler row keeps the group at eight rows. Unlike the named rows, its status starts
        ' as "-".
        DataGridView2.Rows.Add("FLGPP1", "-", "-", "-")

        ' FLGPM1 is child index 1. Its children and grid rows repeat FLGPP1's exactly, so the two
        ' flags differ only in name and position.
        TreeView1.Nodes(4).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("VITESSE:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("---:")

        ' Group k = 1 fills rows 8 to 15. The description at row 8+j matches tree position j of
        ' FLGPM1.
        DataGridView2.Rows.Add("FLGPM1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Throttle Position Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Lambda Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Engine Coolant Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Intake Air Temperature Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Gearbox Speed Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Detonation Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "-", "-", "-")

        TreeView1.Nodes(4).Nodes.Add("FLGPP2:")
        ' FLGPP2 is child index 2. "PMH:" appears at both position 0 and position 2, so the node
        ' text alone cannot tell them apart; only the position can. The grid rows at those
        ' positions have different descriptions.
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("MEM:")

        ' These are rows 16 to 23. Positions 3 and 6 are filler rows with "-" in the description
        ' and status cells, matching the "---:" children in the tree.
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Injection-Gearbox connection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft Detection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft Teeth Detection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Gasoline Pump", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP2", "Memory", "Not Defect", "-")

        TreeView1.Nodes(4).Nodes.Add("FLGPM2:")
        ' FLGPM2 is child index 3 and copies FLGPP2's eight children, including the repeated
        ' "PMH:" entries.
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("MEM:")

        ' These are rows 24 to 31, the same descriptions as FLGPP2's group in the same order.
        DataGridView2.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Injection-Gearbox connection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Crankshaft Detection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM2", "Crankshaft Teeth Detection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Gasoline Pump", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM2", "Memory", "Not Defect", "-")


  
        ' FLGPP3 is child index 4. Only position 0 has a name. The seven "---:" children exist to
        ' keep the eight-position layout.
        TreeView1.Nodes(4).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("ARBRE A CAMES:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")

        ' These are rows 32 to 39. Only row 32 has a description and a "Not Defect" status. Rows
        ' 33 to 39 start with "-" in both cells.
        DataGridView2.Rows.Add("FLGPP3", "Camshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")


        ' FLGPM3 is child index 5 and repeats FLGPP3's layout: one named position and seven
        ' fillers.
        TreeView1.Nodes(4).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("ARBRE A CAMES:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")

        ' These are rows 40 to 47, laid out like FLGPP3's group.
        DataGridView2.Rows.Add("FLGPM3", "Camshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")


        ' FLGPP4 is child index 6. Positions 0 to 3 are named and positions 4 to 7 are fillers.
        TreeView1.Nodes(4).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CC:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CO:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CC:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CO:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")

        ' These are rows 48 to 55. The four named rows come first, in the same order as the named
        ' tree children, followed by four filler rows.
        DataGridView2.Rows.Add("FLGPP4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP4", "-", "-", "-")

        ' FLGPM4 is child index 7, the last odd index before the flags whose eight positions are
        ' all named.
        TreeView1.Nodes(4).Nodes.Add("FLGPM4:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CC:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CO:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CC:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CO:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")

        ' These are rows 56 to 63, a copy of FLGPP4's descriptions.
        DataGridView2.Rows.Add("FLGPM4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM4", "-", "-", "-")

        
        ' FLGPP5 is child index 8, and all eight positions are named. Labels alternate between a
        ' "CC+" entry and a "CO CC-" entry for each of four numbered items.
        TreeView1.Nodes(4).Nodes.Add("FLGPP5:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CO CC-:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CO CC-:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CO CC-:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CO CC-:")

        ' These are rows 64 to 71. For example, "Injector 3 Short Circuit to 12V" is position 4,
        ' which gives row 8 × 8 + 4 = 68. It sits beside tree node "INJ 3 CC+:".
        DataGridView2.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        ' FLGPM5 is child index 9, with the same eight named children as FLGPP5.
        TreeView1.Nodes(4).Nodes.Add("FLGPM5:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CO CC-:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CO CC-:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CO CC-:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CO CC-:")

        ' These are rows 72 to 79. Position j of FLGPM5 is row 72 + j.
        DataGridView2.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")


        ' FLGPP6 is child index 10. Positions 4 and 5 are fillers, and positions 6 and 7 carry
        ' "CANISTER" labels.
        TreeView1.Nodes(4).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("RR CC+:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("RR CO CC-:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("CANISTER CC+:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("CANISTER CO CC-:")

        ' These are rows 80 to 87. The rows at positions 4 to 7 have "-" as the description but
        ' start with "Not Defect" as the status, unlike the earlier filler rows, whose status is
        ' "-".
        DataGridView2.Rows.Add("FLGPP6", "Relais Gasoline Pump 1 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP6", "Relais Gasoline Pump 1 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP6", "RR Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP6", "RR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP6", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP6", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP6", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP6", "-", "Not Defect", "-")

        ' FLGPM6 is child index 11, with the same labels and filler positions as FLGPP6.
        TreeView1.Nodes(4).Nodes.Add("FLGPM6:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("RR CC+:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("RR CO CC-:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("CANISTER CC+:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("CANISTER CO CC-:")

        ' These are rows 88 to 95, with the same four descriptions and four "-" rows as FLGPP6's
        ' group.
        DataGridView2.Rows.Add("FLGPM6", "Relais Gasoline Pump 1 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM6", "Relais Gasoline Pump 1 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM6", "RR Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM6", "RR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM6", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM6", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM6", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM6", "-", "Not Defect", "-")


        ' FLGPP7 is child index 12. Position 5 is the only filler; the other seven positions are
        ' named.
        TreeView1.Nodes(4).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("EGR CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("EGR CO CC-:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Bimode CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Bimode CO CC-:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Power latch CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("GMV CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("GMV CO CC-:")

        ' These are rows 96 to 103. Row 101 (position 5) is the filler, with "-" as the
        ' description and "Not Defect" as the status.
        DataGridView2.Rows.Add("FLGPP7", "EGR Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP7", "EGR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP7", "Bimode Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP7", "Bimode Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP7", "Power latch Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP7", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP7", "GMV Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP7", "GMV Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        ' FLGPM7 is child index 13 and mirrors FLGPP7.
        TreeView1.Nodes(4).Nodes.Add("FLGPM7:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("EGR CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("EGR CO CC-:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Bimode CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Bimode CO CC-:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Power latch CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("GMV CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("GMV CO CC-:")

        ' These are rows 104 to 111, a copy of FLGPP7's descriptions.
        DataGridView2.Rows.Add("FLGPM7", "EGR Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM7", "EGR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM7", "Bimode Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM7", "Bimode Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM7", "Power latch Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM7", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM7", "GMV Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM7", "GMV Short Circuit to 0V or Open Circuit", "Not Defect", "-")


        ' FLGPP8 is child index 14. Positions 3, 6 and 7 are fillers.
        TreeView1.Nodes(4).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("VOYANT CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("CLIMATISATION CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("POMPE A AIR CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("POMPE A AIR CO CC-:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---")

        ' These are rows 112 to 119. Rows 115, 118 and 119 have "-" descriptions with a "Not
        ' Defect" status.
        DataGridView2.Rows.Add("FLGPP8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "-", "Not Defect", "-")

        ' FLGPM8 is child index 15, with the same named positions as FLGPP8.
        TreeView1.Nodes(4).Nodes.Add("FLGPM8:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("VOYANT CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("CLIMATISATION CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CO CC-:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")

        ' These are rows 120 to 127, in the same order as FLGPP8's group.
        DataGridView2.Rows.Add("FLGPM8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "-", "Not Defect", "-")

        ' FLGPP9 is child index 16. Only positions 4 and 5 are named; the other six are fillers.
        TreeView1.Nodes(4).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("ABS PMH:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("INV PMH:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")

        ' These are rows 128 to 135. Rows 132 and 133 are the two named entries; the rest are "-"
        ' rows with a "Not Defect" status.
        DataGridView2.Rows.Add("FLGPP9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "Absence BDP", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "Inverse BDP", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "Not Defect", "-")

        ' FLGPM9 is child index 17, the last child of "Trame 3151:", giving it 18 flag nodes in
        ' total.
        TreeView1.Nodes(4).Nodes.Add("FLGPM9:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("ABS PMH:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("INV PMH:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")

        ' These are rows 136 to 143. After this block, DataGridView2 holds 144 rows, or 18 flags ×
        ' 8 positions.
        DataGridView2.Rows.Add("FLGPM9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "Absence BDP", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "Inverse BDP", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "Not Defect", "-")

        ' This is root index 5. The method adds nothing to either grid for this frame; its entries
        ' exist only in the tree.
        TreeView1.Nodes.Add("Trame 3152:")
        ' Child index 0 of root 5. It receives eight "-:" children, matching the eight-entry
        ' layout used for the flags.
        TreeView1.Nodes(5).Nodes.Add("ETAIN1:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")

        ' Child index 1, again with eight "-:" children.
        TreeView1.Nodes(5).Nodes.Add("ETAIN2:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")

        ' Child index 2, with eight "-:" children.
        TreeView1.Nodes(5).Nodes.Add("ETALOG:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")

        ' Child index 3 and the last of the four nodes that have children. Every direct child
        ' added after it is a leaf.
        TreeView1.Nodes(5).Nodes.Add("ETAOUT:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")

        ' Leaf children continue from index 4: RPM is 4, INJ is 5, the two "-:" entries are 6 and
        ' 7, POS is 8, MAP is 9, ECT is 10, IAT is 11 and VBAT is 12.
        TreeView1.Nodes(5).Nodes.Add("RPM:")
        TreeView1.Nodes(5).Nodes.Add("INJ:")
        TreeView1.Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes.Add("MAP:")
        TreeView1.Nodes(5).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes.Add("IAT:")
        TreeView1.Nodes(5).Nodes.Add("VBAT:")
        ' These six "-:" leaves fill indices 13 to 18, so the two "ADAPTION" entries land at 19
        ' and 20.
        TreeView1.Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("-:")
        ' Index 19. The padding spaces and "(val)" are part of the node text exactly as written.
        TreeView1.Nodes(5).Nodes.Add("ADAPTION RICH FONC (val)   :")
        TreeView1.Nodes(5).Nodes.Add("ADAPTION RICH RAL. (val)   :")
        TreeView1.Nodes(5).Nodes.Add("-:")
        ' Index 22. The final "-:" below becomes index 23, so root 5 ends with 24 direct children.
        TreeView1.Nodes(5).Nodes.Add("RICHESSE: (val)   :")
        TreeView1.Nodes(5).Nodes.Add("-:")

    End Sub


End Class
