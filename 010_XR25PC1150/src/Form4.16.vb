' Builds a fixed diagnostic layout before any values are shown: TreeView1 gets one root node per
' "Trame" label, each with group and leaf nodes, while DataGridView3 and DataGridView2 get
' placeholder rows. Every later node is reached by numeric position through Nodes.Item, so the
' order of the Add calls is the contract: inserting, removing or reordering a root or group shifts
' every index that follows it. Nothing is cleared first, so the method expects empty controls. A
' second call would append a new set of roots and rows, but the hard-coded indices would still
' point at the first set's nodes.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    'remplissage de l'arborescence de Sirius avec 
    'les composantes des trames reçues.
    'Contient aussi remplissage datagrid avec ces valeurs
    Public Sub Tree_Sirius()
        ' Roots are appended in order, so this first one is index 0. Each later root's index is
        ' the count of roots added before it, which is why 21A9 further down is reached as
        ' Item(10).
        TreeView1.Nodes.Add("Trame 2180:")
        ' Nine leaves go under root 0 in the same order as the nine DataGridView3 rows below, so
        ' tree position k lines up with the grid row whose first cell is k.
        TreeView1.Nodes.Item(0).Nodes.Add("ECU:")
        TreeView1.Nodes.Item(0).Nodes.Add("Diag:")
        TreeView1.Nodes.Item(0).Nodes.Add("Supplier:")
        TreeView1.Nodes.Item(0).Nodes.Add("Hardware:")
        TreeView1.Nodes.Item(0).Nodes.Add("Program:")
        TreeView1.Nodes.Item(0).Nodes.Add("Version:")
        TreeView1.Nodes.Item(0).Nodes.Add("Calibration:")
        TreeView1.Nodes.Item(0).Nodes.Add("Calibration nr:")
        TreeView1.Nodes.Item(0).Nodes.Add("Calibration sys:")

        ' Each row gets four cell values in column order: the ordinal 0 to 8, a label, and two "-"
        ' placeholders. Because rows are appended, the ordinal in the first cell equals the row
        ' index, provided the grid started empty.
        DataGridView3.Rows.Add("0", "ECU", "-", "-")
        DataGridView3.Rows.Add("1", "Diag", "-", "-")
        DataGridView3.Rows.Add("2", "Supplier", "-", "-")
        DataGridView3.Rows.Add("3", "Hardware", "-", "-")
        DataGridView3.Rows.Add("4", "Program", "-", "-")
        DataGridView3.Rows.Add("5", "Version", "-", "-")
        DataGridView3.Rows.Add("6", "Calibration", "-", "-")
        DataGridView3.Rows.Add("7", "Calibration nr", "-", "-")
        DataGridView3.Rows.Add("8", "Calibration sys", "-", "-")

        ' Root index 1 gets six groups, created one at a time and filled right away through
        ' Nodes.Item(1).Nodes.Item(k). Here k is 0 to 5 in creation order, so each group must be
        ' added before its leaves are addressed.
        TreeView1.Nodes.Add("Trame 21A0:")
        ' Group 0 of root 1 gets eight leaves, matching the eight DataGridView2 rows tagged FLGPP1
        ' that follow.
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes permanente 1:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("APC:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("VBR:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("THROTTLE:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("ECT:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("IAT:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("PMH:")

        ' DataGridView2 rows hold a group tag, a description, a default status of "Not Defect" and
        ' a "-" placeholder. Rows are appended eight per group: FLGPP1 fills rows 0-7, FLGPM1
        ' 8-15, FLGPP2 16-23, FLGPM2 24-31, INJ CC+ 32-39 and INJ CC- 40-47. For example, "Code"
        ' is the fifth FLGPP2 entry, so it lands at row 16 + 4 = 20.
        DataGridView2.Rows.Add("FLGPP1", "Apres Key ", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "VBR", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Throttle Position Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Engine Coolant Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Intake Air Temperature Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Detonation Sensor", "Not Defect", "-")
        ' The eighth entry of this group starts with "-" as its status instead of "Not Defect",
        ' unlike the seven before it.
        DataGridView2.Rows.Add("FLGPP1", "Crankshaft Sensor", "-", "-")

        ' Second group of root 1, index 1. It repeats the same eight leaf labels as group 0, so
        ' only its position tells the two apart.
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes fugitive 1:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("APC:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("VBR:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("THROTTLE:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("ECT:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("IAT:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("PMH:")

        ' FLGPM1 rows take indices 8-15 and repeat the FLGPP1 descriptions in the same order.
        DataGridView2.Rows.Add("FLGPM1", "Apres Key ", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "VBR", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Throttle Position Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Engine Coolant Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Intake Air Temperature Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Detonation Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Crankshaft Sensor", "-", "-")

        ' Group index 2. "PMH:" is added twice, so these two leaves can only be told apart by
        ' position 1 versus 2. The grid rows for the same positions read "Crankshaft Sensor" and
        ' "Crankshaft System".
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes permanente 2:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("VS:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("PMH:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("PMH:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("CODE:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("CLIM:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("BVA:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("ABS:")

        ' FLGPP2 rows occupy indices 16-23. As in the first group, the eighth entry keeps "-"
        ' instead of "Not Defect".
        DataGridView2.Rows.Add("FLGPP2", "Vehicle Speed Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft System", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "ABS Wheel Sensors", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Code", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Climatronic", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Automatic Gearbox", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "ABS", "-", "-")

        ' Group index 3, with the same eight leaf labels as group 2, including the doubled "PMH:".
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes fugitive 2:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("VS:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("PMH:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("PMH:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("CODE:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("CLIM:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("BVA:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("ABS:")

        ' FLGPM2 rows occupy indices 24-31, one row per leaf of group 3 in the same order.
        DataGridView2.Rows.Add("FLGPM2", "Vehicle Speed Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Crankshafr System", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "ABS Wheel Sensors", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Code", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Climatronic", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Automatic Gearbox", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "ABS", "-", "-")

        ' Groups 4 and 5 get tree leaves but no DataGridView2 rows. From here on, grid rows no
        ' longer map one-to-one onto root 1's groups. The closing "-" leaf keeps the group at
        ' eight entries.
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes permanente 3:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("EGR:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("MASS:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("GPL:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("-")

        ' Group index 5, with the same labels as group 4, again padded to eight with a "-" leaf.
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes fugitive 3:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("EGR:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("MASS:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("GPL:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("-")

        ' Root index 2 receives five groups, 0 to 4. Only the first two get matching DataGridView2
        ' rows.
        TreeView1.Nodes.Add("Trame 21A1:")
        TreeView1.Nodes.Item(2).Nodes.Add("INJ CC+:")
        ' Six leaves here, for four single injectors and two paired entries, not the eight used
        ' under root 1.
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ1 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ2 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ3 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ4 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ1+4 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ2+3 CC+:")
        ' INJ CC+ rows occupy indices 32-39. Six rows mirror the six leaves above, and the two
        ' trailing "-" rows pad the block to eight, so this block keeps the eight-rows-per-tag
        ' spacing of the earlier blocks.
        DataGridView2.Rows.Add("INJ CC+", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 1 + 4 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 2 + 3 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "-", "-", "-")
        DataGridView2.Rows.Add("INJ CC+", "-", "-", "-")
        ' Group index 1 of root 2. It is created only after group 0's leaves and rows, keeping
        ' Item(1) pointed at it.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ1 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ2 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ3 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ4 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ1+4 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ2+3 CC-:")

        ' INJ CC- rows occupy indices 40-47, again six entries plus two "-" padding rows. These
        ' are the last rows added to DataGridView2, so it ends with 48 rows.
        DataGridView2.Rows.Add("INJ CC-", "Injector 1 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 2 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 3 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 4 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 1 + 4 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 2 + 3 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "-", "-", "-")
        DataGridView2.Rows.Add("INJ CC-", "-", "-", "-")
        ' Group index 2 of root 2. It has tree leaves only, so DataGridView2 stays at 48 rows.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ NC:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ1 NC:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ2 NC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ3 NC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ4 NC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ1+4 NC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ2+3 NC-:")
        ' Group index 3, again six leaves with no grid rows.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ FUGITIVE:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ1:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ2:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ3:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ4:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ1+4:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ2+3:")
        ' Group index 4, the last group under root 2. Its leaf labels repeat those of group 3.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ PERMANENTE:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ1:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ2:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ3:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ4:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ1+4:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ2+3:")

        ' Root index 3 holds three state groups of eight leaves each. Leaves labelled "-" or "-:"
        ' hold a position so the named leaves keep their place in the eight.
        TreeView1.Nodes.Add("Trame 21A2:")
        TreeView1.Nodes.Item(3).Nodes.Add("ETAT1:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("APC:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("THROTTLE MAX:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("THROTTLE MIN:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("-")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("STEERING PRESS:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("WINDSCREEN SELECT:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("GEARBOX REVERSE:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("GPL:")
        ' Group index 1 of root 3. Its placeholder leaves sit at positions 1, 3 and 5 among the
        ' eight.
        TreeView1.Nodes.Item(3).Nodes.Add("ETAT2:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("CLIM DEMAND:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("RR ACCEL:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("P/N:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("MIL BVA:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("BRAKE OIL LEVEL:")
        ' Group index 2 of root 3. Positions 3 to 5 are placeholders, leaving "PMH OK:" and "CYL
        ' 1:" at positions 6 and 7.
        TreeView1.Nodes.Item(3).Nodes.Add("ETAT3:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("R RICH:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("RR:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("D RR:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("PMH OK:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("CYL 1:")

        ' Root 21A3 gets no children, but it must still be added here so that 21A4 becomes index
        ' 5, the index used by the next lines.
        TreeView1.Nodes.Add("Trame 21A3:")
        TreeView1.Nodes.Add("Trame 21A4:")
        ' Item(5) is 21A4 only because roots 0 to 4 already exist, 21A3 included.
        TreeView1.Nodes.Item(5).Nodes.Add("ETAT1:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("RELAY ACT:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("FUEL PUMP:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("COOLING FAN 1:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("COOLING FAN 2:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("MIL LIGHT:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("ENG TEMP LIGHT:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        ' Second state group of 21A4. Only four of its eight leaves are named; the last four are
        ' "-:" placeholders.
        TreeView1.Nodes.Item(5).Nodes.Add("ETAT2:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("EGR:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("CANISTER:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("LAMBDA HEATING 1:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("LAMBDA HEATING 2:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")

        ' Roots 21A5 to 21A8 become indices 6 to 9 and stay empty. They still count toward the
        ' position of 21A9, which becomes index 10.
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")
        TreeView1.Nodes.Add("Trame 21A9:")
        ' Root 10 gets a flat list of thirteen leaves with no group level, unlike the
        ' eight-per-group layout above.
        TreeView1.Nodes.Item(10).Nodes.Add("RPM:")
        TreeView1.Nodes.Item(10).Nodes.Add("VBAT:")
        TreeView1.Nodes.Item(10).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(10).Nodes.Add("THROTTLE:")
        TreeView1.Nodes.Item(10).Nodes.Add("ECT:")
        TreeView1.Nodes.Item(10).Nodes.Add("IAT:")
        TreeView1.Nodes.Item(10).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes.Item(10).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes.Item(10).Nodes.Add("VS:")
        TreeView1.Nodes.Item(10).Nodes.Add("STAT:")
        TreeView1.Nodes.Item(10).Nodes.Add("AAP:")
        TreeView1.Nodes.Item(10).Nodes.Add("CLIQ:")
        TreeView1.Nodes.Item(10).Nodes.Add("AVC:")

        ' Root 21AA is index 11 and gets nine flat leaves.
        TreeView1.Nodes.Add("Trame 21AA:")
        TreeView1.Nodes.Item(11).Nodes.Add("RPM:")
        TreeView1.Nodes.Item(11).Nodes.Add("RR:")
        TreeView1.Nodes.Item(11).Nodes.Add("RR OFS:")
        TreeView1.Nodes.Item(11).Nodes.Add("RR GAIN:")
        TreeView1.Nodes.Item(11).Nodes.Add("INJ MS:")
        TreeView1.Nodes.Item(11).Nodes.Add("AVC:")
        TreeView1.Nodes.Item(11).Nodes.Add("EGR:")
        TreeView1.Nodes.Item(11).Nodes.Add("RCO CAN:")
        TreeView1.Nodes.Item(11).Nodes.Add("CONS:")

        ' Root 21AB is index 12. The last three leaves share the label "RR :", so only their
        ' positions 5, 6 and 7 distinguish them.
        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes.Item(12).Nodes.Add("RPM:")
        TreeView1.Nodes.Item(12).Nodes.Add("RR RPM:")
        TreeView1.Nodes.Item(12).Nodes.Add("RCO RR:")
        TreeView1.Nodes.Item(12).Nodes.Add("RR:")
        TreeView1.Nodes.Item(12).Nodes.Add("RR TH:")
        TreeView1.Nodes.Item(12).Nodes.Add("RR :")
        TreeView1.Nodes.Item(12).Nodes.Add("RR :")
        TreeView1.Nodes.Item(12).Nodes.Add("RR :")

        ' Root 21AC is index 13, with four groups. Only FLGMTS1 and FLGMTS2 receive leaves.
        TreeView1.Nodes.Add("Trame 21AC:")
        TreeView1.Nodes.Item(13).Nodes.Add("FLGMTS1:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ1:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ2:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ3:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ4:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ1+4:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ2+3:")
        ' Group index 1 of root 13 has eight leaves, with a "-:" placeholder at position 2.
        TreeView1.Nodes.Item(13).Nodes.Add("FLGMTS2:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("RELAY ACT:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("FUEL PUMP:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("COOLING FAN 1:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("COOLING FAN 2:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("CLIM:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("MIL:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("ENGING TEMP:")
        ' FLGMTS3 and FLGMTS4 are added as groups 2 and 3 with no leaves.
        TreeView1.Nodes.Item(13).Nodes.Add("FLGMTS3:")
        TreeView1.Nodes.Item(13).Nodes.Add("FLGMTS4:")

        ' Root 21AD is index 14 and gets eight flat leaves.
        TreeView1.Nodes.Add("Trame 21AD:")
        TreeView1.Nodes.Item(14).Nodes.Add("ETAOBD1:")
        TreeView1.Nodes.Item(14).Nodes.Add("ETAOBD2:")
        TreeView1.Nodes.Item(14).Nodes.Add("ETAOBD3:")
        TreeView1.Nodes.Item(14).Nodes.Add("ETAOBD4:")
        TreeView1.Nodes.Item(14).Nodes.Add("FLGPPF1:")
        TreeView1.Nodes.Item(14).Nodes.Add("FLGPVF1:")
        TreeView1.Nodes.Item(14).Nodes.Add("FLGOBF1:")
        TreeView1.Nodes.Item(14).Nodes.Add("FLGMILF1:")

        ' Root 21AE is index 15 and gets six flat leaves.
        TreeView1.Nodes.Add("Trame 21AE:")
        TreeView1.Nodes.Item(15).Nodes.Add("CFGENV1:")
        TreeView1.Nodes.Item(15).Nodes.Add("TYPENV1:")
        TreeView1.Nodes.Item(15).Nodes.Add("CFGLOG1:")
        TreeView1.Nodes.Item(15).Nodes.Add("CFGOBD1:")
        TreeView1.Nodes.Item(15).Nodes.Add("CFGENV2:")
        TreeView1.Nodes.Item(15).Nodes.Add("TYPENV2:")

        ' Root 21AF is index 16 and gets nine flat leaves, three label kinds repeated for the
        ' suffixes 1, 2 and 3.
        TreeView1.Nodes.Add("Trame 21AF:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPVE1:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPOBE1:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPMILE1:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPVE2:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPOBE2:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPMILE2:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPVE3:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPOBE3:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPMILE3:")

        ' Root 21BD gets no children, but it occupies index 17, which the following roots depend
        ' on.
        TreeView1.Nodes.Add("Trame 21BD:")

        ' Root 21C6 is index 18 and gets five flat leaves.
        TreeView1.Nodes.Add("Trame 21C6:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO NON DETR. CYL:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO DETR. NEG CYL:")

        ' Root 21C7 is index 19 and the last root added, so TreeView1 ends with twenty roots. It
        ' has four leaves, one fewer than 21C6.
        TreeView1.Nodes.Add("Trame 21C7:")
        TreeView1.Nodes.Item(19).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes.Item(19).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes.Item(19).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes.Item(19).Nodes.Add("NO DETR. NEG CYL:")

    End Sub


End Class
