' Builds the fixed labels that Form4 shows for three frames. It fills TreeView1 with the roots
' "Trame 3150:", "Trame 3151:" and "Trame 3152:" and their nested child nodes. It also fills
' DataGridView3 with six identity rows and DataGridView2 with blocks of eight rows, and these rows
' follow the tree children in the same order. Nodes are reached by position, not by text, so the
' order of the Add calls is what links each child to the node that holds it. Each row and label is
' added with a placeholder status ("Not Defect" or "-"), to be overwritten later by other code.
Partial Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends to whatever TreeView1, DataGridView2 and DataGridView3 already hold and never clears
    ''' them. Every reference after an Add uses a fixed index such as Nodes(0) or Nodes(1).Nodes(7).
    ''' Those indexes only point at the nodes created here when TreeView1 starts with no roots. On a
    ''' second call, the three new roots land at positions 3 to 5. The indexed Add calls then attach
    ''' their children to the first three roots instead, and the new roots stay empty.
    ''' </summary>
    Sub Tree_Fenix5()
        ' Becomes root 0 only because the tree is expected to be empty at this point; the later
        ' Nodes(0) lookups rely on that.
        TreeView1.Nodes.Add("Trame 3150:")
        ' The first six children of root 0, positions 0 to 5, are listed in the same order as the
        ' six DataGridView3 rows added below. So child k and grid row k describe the same field.
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")
        TreeView1.Nodes(0).Nodes.Add("Calibration:")
        TreeView1.Nodes(0).Nodes.Add("No Renault:")
        TreeView1.Nodes(0).Nodes.Add("Configuration:")
        ' Nodes(5) resolves to "Configuration:" only because exactly five children were added
        ' before it. Inserting or reordering a child above it would move these seven labels under
        ' a different node. The same seven labels appear again under "DEF:" in the third frame.
        TreeView1.Nodes(0).Nodes(5).Nodes.Add("Number Cylindres:")
        TreeView1.Nodes(0).Nodes(5).Nodes.Add("Sonde O2:")
        TreeView1.Nodes(0).Nodes(5).Nodes.Add("Motor:")
        TreeView1.Nodes(0).Nodes(5).Nodes.Add("Type gearbox:")
        TreeView1.Nodes(0).Nodes(5).Nodes.Add("Type injection:")
        TreeView1.Nodes(0).Nodes(5).Nodes.Add("Semi-full group:")
        TreeView1.Nodes(0).Nodes(5).Nodes.Add("BV:")
        ' Added after Configuration, so this group is child 6 of root 0, and the Nodes(6) calls
        ' below address it. It has no matching DataGridView3 row.
        TreeView1.Nodes(0).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(0).Nodes(6).Nodes.Add("Checksum program:")
        TreeView1.Nodes(0).Nodes(6).Nodes.Add("Checksum eeprom:")
        TreeView1.Nodes(0).Nodes(6).Nodes.Add("EEPROM verlog:")
        TreeView1.Nodes(0).Nodes(6).Nodes.Add("Capteur inversee:")
        TreeView1.Nodes(0).Nodes(6).Nodes.Add("Absense PMH:")
        ' This text and the next one repeat the label at position 1, so "Checksum eeprom:" occurs
        ' at positions 1, 5 and 6. Only the position tells these three nodes apart, and a search
        ' by text returns the first one.
        TreeView1.Nodes(0).Nodes(6).Nodes.Add("Checksum eeprom:")
        TreeView1.Nodes(0).Nodes(6).Nodes.Add("Checksum eeprom:")
        TreeView1.Nodes(0).Nodes(6).Nodes.Add("---:")

        ' The first cell holds the child position as a string, from "0" to "5". The last two cells
        ' start as "-" until they are filled in.
        DataGridView3.Rows.Add("0", "Supplier", "-", "-")
        DataGridView3.Rows.Add("1", "Program", "-", "-")
        DataGridView3.Rows.Add("2", "Version", "-", "-")
        DataGridView3.Rows.Add("3", "Calibration", "-", "-")
        DataGridView3.Rows.Add("4", "No Renault", "-", "-")
        DataGridView3.Rows.Add("5", "Configuration", "-", "-")

        ' Root 1 holds eighteen groups that alternate FLGPP and FLGPM for the numbers 1 to 9.
        ' FLGPP n sits at child 2(n-1) and FLGPM n at 2(n-1)+1. For example, FLGPM5 is at 2*4+1 =
        ' 9, which matches the Nodes(9) calls further down.
        TreeView1.Nodes.Add("Trame 3151:")
        ' Each group under this root gets exactly eight children, with "---:" used as filler.
        ' Every group therefore has positions 0 to 7, and each position can be addressed the same
        ' way.
        TreeView1.Nodes(1).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("POS:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("VITESSE:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("---:")

        ' The second cell gives a readable description for the tree child at the same position in
        ' the group. For example, row 0 of this block goes with "MAP:" and row 6 with "CLIQ:". The
        ' first cell repeats the group name, the third starts at "Not Defect", and the fourth is
        ' "-".
        DataGridView2.Rows.Add("FLGPP1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Throttle Position Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Lambda Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Engine Coolant Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Intake Air Temperature Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Vehicle Speed Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Detonation Sensor", "Not Defect", "-")
        ' This placeholder row matches the "---:" child and keeps the block at eight rows. As a
        ' result, the next group starts at grid row 8.
        DataGridView2.Rows.Add("FLGPP1", "-", "-", "-")

        ' Uses the same eight labels and descriptions as FLGPP1. Only the group name differs, both
        ' in the tree and in the first grid cell.
        TreeView1.Nodes(1).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("POS:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("VITESSE:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("---:")
        DataGridView2.Rows.Add("FLGPM1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Throttle Position Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Lambda Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Engine Coolant Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Intake Air Temperature Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Vehicle Speed Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Detonation Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "-", "-", "-")

        TreeView1.Nodes(1).Nodes.Add("FLGPP2:")
        ' Positions 0 and 2 both carry "PMH:", and their grid rows below both read "Crankshaft
        ' Sensor". Only the position separates them.
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("MEM:")
        ' FLGPP1 and FLGPM1 already hold 16 rows, so this block fills DataGridView2 rows 16 to 23.
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Injection Gearbox Connection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP2", "No teeth detection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Gasoline Pump", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP2", "Memory", "Not Defect", "-")

       
        TreeView1.Nodes(1).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("MEM:")
        DataGridView2.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Injection Gearbox Connection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM2", "No teeth detection", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Gasoline Pump", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM2", "Memory", "Not Defect", "-")


        ' Only position 0 has a label, and the other seven children are filler. The grid block
        ' below follows the same pattern, with one description and seven "-" rows.
        TreeView1.Nodes(1).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("ARBRE A CAMES:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("---:")

        DataGridView2.Rows.Add("FLGPP3", "Camshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")

        TreeView1.Nodes(1).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("ARBRE A CAMES:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("---:")

        DataGridView2.Rows.Add("FLGPM3", "Camshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")

        ' Four coil labels fill positions 0 to 3, and the last four are filler. The grid rows keep
        ' the same order.
        TreeView1.Nodes(1).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(1).Nodes(6).Nodes.Add("BOBINE 1+4 CC:")
        TreeView1.Nodes(1).Nodes(6).Nodes.Add("BOBINE 1+4 CO:")
        TreeView1.Nodes(1).Nodes(6).Nodes.Add("BOBINE 2+3 CC:")
        TreeView1.Nodes(1).Nodes(6).Nodes.Add("BOBINE 2+3 CO:")
        TreeView1.Nodes(1).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(6).Nodes.Add("---:")

        DataGridView2.Rows.Add("FLGPP4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP4", "-", "-", "-")

        TreeView1.Nodes(1).Nodes.Add("FLGPM4:")
        TreeView1.Nodes(1).Nodes(7).Nodes.Add("BOBINE 1+4 CC:")
        TreeView1.Nodes(1).Nodes(7).Nodes.Add("BOBINE 1+4 CO:")
        TreeView1.Nodes(1).Nodes(7).Nodes.Add("BOBINE 2+3 CC:")
        TreeView1.Nodes(1).Nodes(7).Nodes.Add("BOBINE 2+3 CO:")
        TreeView1.Nodes(1).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(7).Nodes.Add("---:")

        DataGridView2.Rows.Add("FLGPM4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM4", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM4", "-", "-", "-")

        TreeView1.Nodes(1).Nodes.Add("FLGPP5:")
        ' Each injector takes two adjacent positions. Injector n uses 2(n-1) for "CC+" and
        ' 2(n-1)+1 for "CO CC-", so injector 3 sits at positions 4 and 5.
        TreeView1.Nodes(1).Nodes(8).Nodes.Add("INJ 1 CC+:")
        TreeView1.Nodes(1).Nodes(8).Nodes.Add("INJ 1 CO CC-:")
        TreeView1.Nodes(1).Nodes(8).Nodes.Add("INJ 2 CC+:")
        TreeView1.Nodes(1).Nodes(8).Nodes.Add("INJ 2 CO CC-:")
        TreeView1.Nodes(1).Nodes(8).Nodes.Add("INJ 3 CC+:")
        TreeView1.Nodes(1).Nodes(8).Nodes.Add("INJ 3 CO CC-:")
        TreeView1.Nodes(1).Nodes(8).Nodes.Add("INJ 4 CC+:")
        TreeView1.Nodes(1).Nodes(8).Nodes.Add("INJ 4 CO CC-:")

        ' Eight full blocks come before this one, so the FLGPP5 rows fill DataGridView2 rows 8*8 =
        ' 64 to 71, and FLGPM5 fills 72 to 79.
        DataGridView2.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        TreeView1.Nodes(1).Nodes.Add("FLGPM5:")
        TreeView1.Nodes(1).Nodes(9).Nodes.Add("INJ 1 CC+:")
        TreeView1.Nodes(1).Nodes(9).Nodes.Add("INJ 1 CO CC-:")
        TreeView1.Nodes(1).Nodes(9).Nodes.Add("INJ 2 CC+:")
        TreeView1.Nodes(1).Nodes(9).Nodes.Add("INJ 2 CO CC-:")
        TreeView1.Nodes(1).Nodes(9).Nodes.Add("INJ 3 CC+:")
        TreeView1.Nodes(1).Nodes(9).Nodes.Add("INJ 3 CO CC-:")
        TreeView1.Nodes(1).Nodes(9).Nodes.Add("INJ 4 CC+:")
        TreeView1.Nodes(1).Nodes(9).Nodes.Add("INJ 4 CO CC-:")

        DataGridView2.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

        ' Tree children 10 and 11 (FLGPP6/FLGPM6) and 12 and 13 (FLGPP7/FLGPM7) get no
        ' DataGridView2 rows. From this group on, a grid row can no longer be found as tree index
        ' times eight.
        TreeView1.Nodes(1).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(1).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        TreeView1.Nodes(1).Nodes(10).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        TreeView1.Nodes(1).Nodes(10).Nodes.Add("RR CC+:")
        TreeView1.Nodes(1).Nodes(10).Nodes.Add("RR CO CC-:")
        TreeView1.Nodes(1).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(10).Nodes.Add("CANISTER CC+:")
        TreeView1.Nodes(1).Nodes(10).Nodes.Add("CANISTER CO CC-:")

        TreeView1.Nodes(1).Nodes.Add("FLGPM6:")
        TreeView1.Nodes(1).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
        TreeView1.Nodes(1).Nodes(11).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
        TreeView1.Nodes(1).Nodes(11).Nodes.Add("RR CC+:")
        TreeView1.Nodes(1).Nodes(11).Nodes.Add("RR CO CC-:")
        TreeView1.Nodes(1).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(11).Nodes.Add("CANISTER CC+:")
        TreeView1.Nodes(1).Nodes(11).Nodes.Add("CANISTER CO CC-:")

        ' Like group 6, this pair is added to the tree only. DataGridView2 therefore goes straight
        ' from the FLGPM5 block to the FLGPP8 block.
        TreeView1.Nodes(1).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(1).Nodes(12).Nodes.Add("EGR CC+:")
        TreeView1.Nodes(1).Nodes(12).Nodes.Add("EGR CO CC-:")
        TreeView1.Nodes(1).Nodes(12).Nodes.Add("Bimode CC+:")
        TreeView1.Nodes(1).Nodes(12).Nodes.Add("Bimode CO CC-:")
        TreeView1.Nodes(1).Nodes(12).Nodes.Add("Power latch CC+:")
        TreeView1.Nodes(1).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(12).Nodes.Add("GMV CC+:")
        TreeView1.Nodes(1).Nodes(12).Nodes.Add("GMV CO CC-:")

        TreeView1.Nodes(1).Nodes.Add("FLGPM7:")
        TreeView1.Nodes(1).Nodes(13).Nodes.Add("EGR CC+:")
        TreeView1.Nodes(1).Nodes(13).Nodes.Add("EGR CO CC-:")
        TreeView1.Nodes(1).Nodes(13).Nodes.Add("Bimode CC+:")
        TreeView1.Nodes(1).Nodes(13).Nodes.Add("Bimode CO CC-:")
        TreeView1.Nodes(1).Nodes(13).Nodes.Add("Power latch CC+:")
        TreeView1.Nodes(1).Nodes(13).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(13).Nodes.Add("GMV CC+:")
        TreeView1.Nodes(1).Nodes(13).Nodes.Add("GMV CO CC-:")

        TreeView1.Nodes(1).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(1).Nodes(14).Nodes.Add("VOYANT CC+:")
        TreeView1.Nodes(1).Nodes(14).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(1).Nodes(14).Nodes.Add("CLIMATISATION CC+:")
        TreeView1.Nodes(1).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(14).Nodes.Add("POMPE A AIR CC+:")
        TreeView1.Nodes(1).Nodes(14).Nodes.Add("POMPE A AIR CO CC-:")
        TreeView1.Nodes(1).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(14).Nodes.Add("---")

        ' FLGPP8 is tree child 14, but its rows fill DataGridView2 rows 80 to 87 rather than 14*8
        ' = 112. The gap is the 32 rows not added for groups 6 and 7.
        DataGridView2.Rows.Add("FLGPP8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        ' Unlike the filler rows in the other blocks, the "-" rows of the FLGPP8 and FLGPM8 blocks
        ' start with "Not Defect" in the third cell.
        DataGridView2.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP8", "-", "Not Defect", "-")

        TreeView1.Nodes(1).Nodes.Add("FLGPM8:")
        TreeView1.Nodes(1).Nodes(15).Nodes.Add("VOYANT CC+:")
        TreeView1.Nodes(1).Nodes(15).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(1).Nodes(15).Nodes.Add("CLIMATISATION CC+:")
        TreeView1.Nodes(1).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(15).Nodes.Add("POMPE A AIR CC+:")
        TreeView1.Nodes(1).Nodes(15).Nodes.Add("POMPE A AIR CO CC-:")
        TreeView1.Nodes(1).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(15).Nodes.Add("---:")

        ' Fills DataGridView2 rows 88 to 95 and repeats the FLGPP8 layout, including the "Not
        ' Defect" status on its filler rows.
        DataGridView2.Rows.Add("FLGPM8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "-", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM8", "-", "Not Defect", "-")

        ' A group with the text "FLGPP9:" already exists as child 6 of root 0, so a search of the
        ' whole tree by this text finds two nodes. The two groups have different children, and
        ' their labelled entries sit at different positions.
        TreeView1.Nodes(1).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(1).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(16).Nodes.Add("ABS PMH:")
        TreeView1.Nodes(1).Nodes(16).Nodes.Add("INV PMH:")
        TreeView1.Nodes(1).Nodes(16).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(16).Nodes.Add("---:")

        ' Fills DataGridView2 rows 96 to 103. Positions 4 and 5 are the only ones with a
        ' description and a "Not Defect" status, matching "ABS PMH:" and "INV PMH:" above.
        DataGridView2.Rows.Add("FLGPP9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP9", "Crankshaft Signal not Available", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "Crankshaft Signal inverse", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP9", "-", "-", "-")

        TreeView1.Nodes(1).Nodes.Add("FLGPM9:")
        TreeView1.Nodes(1).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(17).Nodes.Add("ABS PMH:")
        TreeView1.Nodes(1).Nodes(17).Nodes.Add("INV PMH:")
        TreeView1.Nodes(1).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(1).Nodes(17).Nodes.Add("---:")

        ' This is the last DataGridView2 block, covering rows 104 to 111. The grid ends with 14
        ' blocks of eight rows, 112 in all.
        DataGridView2.Rows.Add("FLGPM9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM9", "Crankshaft Signal not Available", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "Crankshaft Signal inverse", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM9", "-", "-", "-")

        ' Root 2 gets tree nodes only; no DataGridView2 or DataGridView3 rows are added for this
        ' frame.
        TreeView1.Nodes.Add("Trame 3152:")
        ' Child 0 of root 2 repeats the seven labels used under Configuration in root 0. Like
        ' Configuration, it has seven children, not eight.
        TreeView1.Nodes(2).Nodes.Add("DEF:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("Number Cylindres:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("Sonde O2:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("Motor:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("Type gearbox:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("Type injection:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("Semi-full group:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("BV:")

        ' ETALOG, ETAIN1, ETAIN2 and ETAOUT become children 1 to 4. Each gets eight children, with
        ' "---:" filling the unused positions.
        TreeView1.Nodes(2).Nodes.Add("ETALOG:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("RICHESSE:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("RR:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("APPR:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("ANTIVOL:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("PANNES MEM:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("AC-ON:")

        TreeView1.Nodes(2).Nodes.Add("ETAIN1:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("POS PL:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("POS PG:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("P/N:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("ESTOMPAGE:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("CLIM DEMANDE:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("PARE BRISE:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("APC:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("---:")

        TreeView1.Nodes(2).Nodes.Add("ETAIN2:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("PRESS STEERING:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("PRES. SIGN DENT:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("---:")

        TreeView1.Nodes(2).Nodes.Add("ETAOUT:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("PURGE CANISTER:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("EGR:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("CLIM:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("GMV:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("POMPE AIR:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("POWER LATCH:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("ADMISSION BIMODE:")


        ' From here on, nodes are added straight to root 2 with no children of their own. RPM
        ' takes position 5 and each later Add takes the next index, so AVANCE is 7 and MAP is 8.
        TreeView1.Nodes(2).Nodes.Add("RPM:")
        TreeView1.Nodes(2).Nodes.Add("INJ:")
        TreeView1.Nodes(2).Nodes.Add("AVANCE:")

        TreeView1.Nodes(2).Nodes.Add("MAP:")
        TreeView1.Nodes(2).Nodes.Add("POS:")
        TreeView1.Nodes(2).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(2).Nodes.Add("ECT:")
        TreeView1.Nodes(2).Nodes.Add("IAT:")
        TreeView1.Nodes(2).Nodes.Add("VBAT:")
        TreeView1.Nodes(2).Nodes.Add("VITESSE:")
        TreeView1.Nodes(2).Nodes.Add("CLIQ:")
        ' With VBAT and CORR CLIQ included, this group of leaves runs from MAP at position 8 to
        ' CORR CLIQ at position 16.
        TreeView1.Nodes(2).Nodes.Add("CORR CLIQ:")

        TreeView1.Nodes(2).Nodes.Add("RICHESSE:")
        TreeView1.Nodes(2).Nodes.Add("RICHESSE OFFSET:")
        TreeView1.Nodes(2).Nodes.Add("RICHESSE GAIN:")

        TreeView1.Nodes(2).Nodes.Add("RR:")
        ' "RCO RR:" is added here at position 21 and again at position 25. A lookup by text
        ' returns position 21 first, so the second one can only be reached by index.
        TreeView1.Nodes(2).Nodes.Add("RCO RR:")
        TreeView1.Nodes(2).Nodes.Add("APR RR:")

        TreeView1.Nodes(2).Nodes.Add("AAP:")
        TreeView1.Nodes(2).Nodes.Add("CORR RR:")
        TreeView1.Nodes(2).Nodes.Add("RCO RR:")
        TreeView1.Nodes(2).Nodes.Add("RCO PURGE:")
        TreeView1.Nodes(2).Nodes.Add("CONS:")


        ' These are the last two leaves, at positions 28 and 29. Root 2 ends with 30 direct
        ' children.
        TreeView1.Nodes(2).Nodes.Add("OFFSET RR:")
        TreeView1.Nodes(2).Nodes.Add("GAIN RR:")



    End Sub
End Class
