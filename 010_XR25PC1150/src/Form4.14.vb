' Form4 gets a fixed skeleton of labels for a diagnostic view, all built by one method that adds
' nodes to TreeView1 and rows to DataGridView2 and DataGridView3. The tree has three header nodes
' followed by three frame nodes, and each frame holds groups of eight labelled slots. The grids
' repeat those slots as table rows. DataGridView3 gets the eight identification fields of the
' first frame, and DataGridView2 gets one eight-row block per group of the second frame, with
' every status starting as "Not Defect" or "-". Nodes are found again by fixed numeric index
' rather than by text, so the order of the Add calls is itself the layout. The indices used here
' hold only when both the tree and the grids are empty on entry.
Partial Public Class Form4
    Inherits Form


#Region "F_Declaration"

#End Region

#Region "F_Events"

    ''' <summary>
    ''' Builds the whole layout in a single pass, appending to TreeView1.Nodes and then reaching
    ''' back into what it just added through hard-coded indices such as Nodes(4).Nodes(9). Each
    ''' child index therefore depends on how many Add calls came before it at the same level.
    ''' Moving, adding or removing one line shifts every later index at that level, and it also
    ''' shifts the matching grid row numbers. If the tree already holds nodes, Nodes(3) and the
    ''' later indices point at older nodes, and the children attach there instead.
    ''' </summary>
    Public Sub Tree_MM()

        ''Trame 3150
        TreeView1.Nodes.Add("Addres: 7A")
        ' The two keyword nodes have the same label text and differ only after the colon, so only
        ' their positions (top-level indices 1 and 2) tell them apart.
        TreeView1.Nodes.Add("Keyword1: C1")
        TreeView1.Nodes.Add("Keyword1: 85")
        ' This node lands at top-level index 3 only because exactly three nodes were added before
        ' it to an empty tree, and the next eight lines reach it through that index.
        TreeView1.Nodes.Add("Trame 3150:")
        ' The eight children keep the same order as the DataGridView3 rows added below, so child k
        ' here and row k there describe the same field. For example, child 4 pairs with the row
        ' whose first cell is "4".
        TreeView1.Nodes(3).Nodes.Add("Software:")
        TreeView1.Nodes(3).Nodes.Add("Day:")
        ' Year comes before Month in both the tree and the grid, so the shared order is kept even
        ' though it is not calendar order.
        TreeView1.Nodes(3).Nodes.Add("Year:")
        TreeView1.Nodes(3).Nodes.Add("Month:")
        TreeView1.Nodes(3).Nodes.Add("Renault No.:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")

        ' Each DataGridView3 row has four cells: the slot position as text, the field name, and
        ' two "-" placeholders. The position is stored as a string, so any comparison on that
        ' column is textual, which matches numeric order only while the positions stay single
        ' digits. The first cell equals the row index only if the grid had no rows before this
        ' call.
        DataGridView3.Rows.Add(New Object() {"0", "Software", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"1", "Day", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"2", "Year", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"3", "Month", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"4", "Renault No", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"5", "Program", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"6", "Version", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"7", "Calibration", "-", "-"})


        ''Trame 3151
        TreeView1.Nodes.Add("Trame 3151:")
        ' Group 0 of this frame. Its eight children are added by reaching it again as
        ' Nodes(4).Nodes(0), right after it is created.
        TreeView1.Nodes(4).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("VITESSE:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")
        ' Each DataGridView2 row holds the group name, a description, a status that starts as "Not
        ' Defect" (or "-" for empty slots), and a final "-". Each group adds exactly eight rows in
        ' the same order as its eight tree children, so on an empty grid child k of group g
        ' matches row 8*g+k. For example, LAMBDA in FLGPP1 is g=0, k=2, which gives row 2.
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Manifold Air Pressure Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Throttle Position Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Lambda Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Engine Coolant Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Intake Air Temperature Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Gearbox Speed Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Detonation Sensor", "Not Defect", "-"})
        ' The eighth slot is filled with a "---:" node and a "-" row so every block stays exactly
        ' eight long. Dropping it would move every later group's rows up by one and break the
        ' 8*g+k mapping.
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "-", "-", "-"})

        ' Group index 1, with the same eight labels as FLGPP1. Its grid block is rows 8 to 15.
        TreeView1.Nodes(4).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("VITESSE:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("---:")
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Manifold Air Pressure Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Throttle Position Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Lambda Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Engine Coolant Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Intake Air Temperature Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Gearbox Speed Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Detonation Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "-", "-", "-"})

        ' Group index 2, with grid rows 16 to 23. "PMH:" appears at both child 0 and child 2, so
        ' only the position separates them. Worked example: "POMPE ESSENCE:" is child 5, so its
        ' row is 8*2+5 = 21, which is the "Gasoline Pump" row added below.
        TreeView1.Nodes(4).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("MEM:")
        ' These eight rows become rows 16 to 23 and follow the child order just above, including
        ' the "-" rows at positions 3 and 6 that match the "---:" children.
        DataGridView2.Rows.Add(New Object() {"FLGPP2", "Crankshaft Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP2", "Injection-Gearbox connection", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP2", "Crankshaft Detection", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP2", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP2", "Crankshaft Teeth Detection", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP2", "Gasoline Pump", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP2", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP2", "Memory", "Not Defect", "-"})

        ' Group index 3, which repeats the FLGPP2 labels. Its grid block is rows 24 to 31.
        TreeView1.Nodes(4).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("MEM:")
        DataGridView2.Rows.Add(New Object() {"FLGPM2", "Crankshaft Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM2", "Injection-Gearbox connection", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM2", "Crankshaft Detection", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM2", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM2", "Crankshaft Teeth Detection", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM2", "Gasoline Pump", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM2", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM2", "Memory", "Not Defect", "-"})

        ' Group index 4, with rows 32 to 39. Only slot 0 has a named label. The other seven "---:"
        ' slots exist so the group still spans eight positions.
        TreeView1.Nodes(4).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("ARBRE A CAMES:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        DataGridView2.Rows.Add(New Object() {"FLGPP3", "Camshaft Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP3", "-", "-", "-"})

        ' Group index 5, with rows 40 to 47, mirroring FLGPP3 with one named slot and seven
        ' placeholders.
        TreeView1.Nodes(4).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("ARBRE A CAMES:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        DataGridView2.Rows.Add(New Object() {"FLGPM3", "Camshaft Sensor", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM3", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM3", "-", "-", "-"})

        ' Group index 6, with rows 48 to 55. The grid text pairs each CC label with a
        ' short-circuit description and each CO label with an open-circuit description, one pair
        ' per coil label in slots 0 to 3.
        TreeView1.Nodes(4).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CC:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("BOBINE 1+4 CO:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CC:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("BOBINE 2+3 CO:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        DataGridView2.Rows.Add(New Object() {"FLGPP4", "Bobine 1+4 Short Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP4", "Bobine 1+4 Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP4", "Bobine 2+3 Short Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP4", "Bobine 2+3 Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP4", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP4", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP4", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP4", "-", "-", "-"})

        ' Group index 7, with rows 56 to 63, using the same coil slots as FLGPP4.
        TreeView1.Nodes(4).Nodes.Add("FLGPM4:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CC:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("BOBINE 1+4 CO:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CC:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("BOBINE 2+3 CO:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        DataGridView2.Rows.Add(New Object() {"FLGPM4", "Bobine 1+4 Short Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM4", "Bobine 1+4 Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM4", "Bobine 2+3 Short Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM4", "Bobine 2+3 Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM4", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM4", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM4", "-", "-", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM4", "-", "-", "-"})

        ' Group index 8, with rows 64 to 71. Every slot is used, two per injector: injector i
        ' takes children 2(i-1) and 2(i-1)+1. For example, injector 3 takes children 4 and 5,
        ' which are rows 68 and 69.
        TreeView1.Nodes(4).Nodes.Add("FLGPP5:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 1 CO CC-:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 2 CO CC-:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 3 CO CC-:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("INJ 4 CO CC-:")
        ' For each injector, the CC+ row is described as a short to 12V and the CO CC- row as a
        ' short to 0V or open circuit, following the tree label order exactly.
        DataGridView2.Rows.Add(New Object() {"FLGPP5", "Injector 1 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP5", "Injector 2 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP5", "Injector 3 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP5", "Injector 4 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-"})

        ' Group index 9, with rows 72 to 79 and the same injector layout as FLGPP5.
        TreeView1.Nodes(4).Nodes.Add("FLGPM5:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 1 CO CC-:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 2 CO CC-:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 3 CO CC-:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("INJ 4 CO CC-:")
        DataGridView2.Rows.Add(New Object() {"FLGPM5", "Injector 1 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM5", "Injector 2 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM5", "Injector 3 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM5", "Injector 4 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-"})

        ' Group index 10, with rows 80 to 87. From this group on, the "-" description rows carry
        ' "Not Defect" as their status instead of "-". Here the tree also has named labels in
        ' slots 6 and 7 while the matching grid rows 86 and 87 show "-".
        TreeView1.Nodes(4).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("RR CC+:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("RR CO CC-:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("CANISTER CC+:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("CANISTER CO CC-:")
        ' Slots 0 and 1 here are described as a short to 12V and an open circuit, while slots 2
        ' and 3 use the short-to-12V and short-to-0V-or-open wording seen in the injector groups.
        DataGridView2.Rows.Add(New Object() {"FLGPP6", "Relais Gasoline Pump 1 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP6", "Relais Gasoline Pump 1 Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP6", "RR Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP6", "RR Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP6", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP6", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP6", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP6", "-", "Not Defect", "-"})

        ' Group index 11, with rows 88 to 95 and the same slot layout as FLGPP6.
        TreeView1.Nodes(4).Nodes.Add("FLGPM6:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("RR CC+:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("RR CO CC-:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("CANISTER CC+:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("CANISTER CO CC-:")
        DataGridView2.Rows.Add(New Object() {"FLGPM6", "Relais Gasoline Pump 1 Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM6", "Relais Gasoline Pump 1 Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM6", "RR Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM6", "RR Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM6", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM6", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM6", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM6", "-", "Not Defect", "-"})

        ' Group index 12, with rows 96 to 103. Slot 5 is the only placeholder, sitting between the
        ' "Power latch" slot and the two GMV slots.
        TreeView1.Nodes(4).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("EGR CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("EGR CO CC-:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Bimode CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Bimode CO CC-:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Power latch CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("GMV CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("GMV CO CC-:")
        DataGridView2.Rows.Add(New Object() {"FLGPP7", "EGR Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP7", "EGR Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP7", "Bimode Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP7", "Bimode Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP7", "Power latch Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP7", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP7", "GMV Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP7", "GMV Short Circuit to 0V or Open Circuit", "Not Defect", "-"})

        ' Group index 13, with rows 104 to 111, mirroring FLGPP7.
        TreeView1.Nodes(4).Nodes.Add("FLGPM7:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("EGR CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("EGR CO CC-:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Bimode CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Bimode CO CC-:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Power latch CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("GMV CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("GMV CO CC-:")
        DataGridView2.Rows.Add(New Object() {"FLGPM7", "EGR Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM7", "EGR Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM7", "Bimode Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM7", "Bimode Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM7", "Power latch Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM7", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM7", "GMV Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM7", "GMV Short Circuit to 0V or Open Circuit", "Not Defect", "-"})

        ' Group index 14, with rows 112 to 119. Slots 3, 6 and 7 are placeholders, and the grid
        ' rows at those positions keep "-" as the description.
        TreeView1.Nodes(4).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("VOYANT CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("CLIMATISATION CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("POMPE A AIR CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("POMPE A AIR CO CC-:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---")
        DataGridView2.Rows.Add(New Object() {"FLGPP8", "VOYANT Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP8", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP8", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP8", "-", "Not Defect", "-"})

        ' Group index 15, with rows 120 to 127 and the same layout as FLGPP8.
        TreeView1.Nodes(4).Nodes.Add("FLGPM8:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("VOYANT CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("CLIMATISATION CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("POMPE A AIR CO CC-:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        DataGridView2.Rows.Add(New Object() {"FLGPM8", "VOYANT Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM8", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM8", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM8", "-", "Not Defect", "-"})

        ' Group index 16, with rows 128 to 135. Only slots 4 and 5 are named, so they map to rows
        ' 8*16+4 = 132 and 133, the "Absence BDP" and "Inverse BDP" rows.
        TreeView1.Nodes(4).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("ABS PMH:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("INV PMH:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("---:")
        DataGridView2.Rows.Add(New Object() {"FLGPP9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP9", "Absence BDP", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP9", "Inverse BDP", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP9", "-", "Not Defect", "-"})

        ' Group index 17, the last group of this frame, with rows 136 to 143. On an empty grid,
        ' DataGridView2 ends this method with 18 blocks of eight, which is 144 rows.
        TreeView1.Nodes(4).Nodes.Add("FLGPM9:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("ABS PMH:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("INV PMH:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        DataGridView2.Rows.Add(New Object() {"FLGPM9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM9", "Absence BDP", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM9", "Inverse BDP", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM9", "-", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM9", "-", "Not Defect", "-"})


        ''Trame 3152
        TreeView1.Nodes.Add("Trame 3152:")
        ' Same eight labels as FLGPP1 under "Trame 3151:", but a separate node reached through
        ' Nodes(5) instead of Nodes(4).
        TreeView1.Nodes(5).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("VITESSE:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("---:")


        ' Group index 1 of this frame, with labels identical to FLGPP1.
        TreeView1.Nodes(5).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("VITESSE:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("---:")

        ' Group index 2. As in the other frame, "PMH:" appears at slots 0 and 2, so only the index
        ' distinguishes them.
        TreeView1.Nodes(5).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("MEM:")

        ' Group index 3, the last flag group in this frame. The value nodes that follow start at
        ' index 4.
        TreeView1.Nodes(5).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("MEM:")


        ' Twenty leaf nodes with no children follow directly under "Trame 3152:", at child indices
        ' 4 (RPM) through 23 (CORR RR). Inserting another group above them would shift every one
        ' of these indices.
        TreeView1.Nodes(5).Nodes.Add("RPM:")
        TreeView1.Nodes(5).Nodes.Add("INJ:")
        TreeView1.Nodes(5).Nodes.Add("AVANCE:")
        ' This MAP node is child 7 of the frame, a separate leaf from the "MAP:" children inside
        ' the FLGPP1 and FLGPM1 groups, so a lookup by label text would not single it out.
        TreeView1.Nodes(5).Nodes.Add("MAP:")
        TreeView1.Nodes(5).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(5).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes.Add("IAT:")
        ' VBAT is child 12 here. It has no counterpart among the group slots of either frame.
        TreeView1.Nodes(5).Nodes.Add("VBAT:")
        TreeView1.Nodes(5).Nodes.Add("VITESSE:")
        TreeView1.Nodes(5).Nodes.Add("CLIQ:")
        TreeView1.Nodes(5).Nodes.Add("CORR CLIQ:")
        ' The three RICHESSE labels sit at children 16, 17 and 18 in a row, so code that steps
        ' through them by index relies on them staying adjacent.
        TreeView1.Nodes(5).Nodes.Add("RICHESSE:")
        TreeView1.Nodes(5).Nodes.Add("RICHESSE OFFSET:")
        TreeView1.Nodes(5).Nodes.Add("RICHESSE GAIN:")
        ' RR is child 19. The four RR-related leaves that follow take children 20 to 23, with AAP
        ' at 22 between APR RR and CORR RR.
        TreeView1.Nodes(5).Nodes.Add("RR:")
        TreeView1.Nodes(5).Nodes.Add("RCO RR:")
        TreeView1.Nodes(5).Nodes.Add("APR RR:")
        TreeView1.Nodes(5).Nodes.Add("AAP:")
        TreeView1.Nodes(5).Nodes.Add("CORR RR:")

    End Sub


#End Region

#Region "F_Functions"


#End Region


End Class
