' Builds a fixed layout for the form's displays: one TreeView root per frame, each labelled
' "Trame" plus a code and holding named child nodes, and starting rows for two DataGridViews.
' Tree_Sirius only appends items. It reads no data and writes no values beyond placeholder text
' such as "-" and "Not Defect". Each nested node is reached through Nodes.Item with a fixed
' position, never through a kept reference, so the Add calls must stay in the order written and
' TreeView1 must be empty on entry. The grid rows are appended in blocks whose row numbers
' likewise follow from the order of the calls.
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is cleared first, so a second call appends a second set of roots and rows. The
    ''' Item(0) to Item(19) lookups still resolve to the first set, so the new children land under
    ''' the old roots and the new roots stay empty.
    ''' </summary>
    Sub Tree_Sirius()
        ' This is root 0. Its nine children come in the same order as the DataGridView3 rows added
        ' below, whose first cell holds that position as text, so child n and row n carry the same
        ' label.
        TreeView1.Nodes.Add("Trame 2180:")
        ' The children are addressed through Item(0) each time instead of through a stored node,
        ' which is only correct while this root is the first node in TreeView1.
        TreeView1.Nodes.Item(0).Nodes.Add("ECU:")
        TreeView1.Nodes.Item(0).Nodes.Add("Diag:")
        TreeView1.Nodes.Item(0).Nodes.Add("Supplier:")
        TreeView1.Nodes.Item(0).Nodes.Add("Hardware:")
        TreeView1.Nodes.Item(0).Nodes.Add("Program:")
        TreeView1.Nodes.Item(0).Nodes.Add("Version:")
        TreeView1.Nodes.Item(0).Nodes.Add("Calibration:")
        TreeView1.Nodes.Item(0).Nodes.Add("Calibration nr:")
        TreeView1.Nodes.Item(0).Nodes.Add("Calibration sys:")
        ' Each DataGridView3 row fills four cells: the position, the field name and two "-"
        ' placeholders that stay as they are until something else overwrites them.
        DataGridView3.Rows.Add("0", "ECU", "-", "-")
        DataGridView3.Rows.Add("1", "Diag", "-", "-")
        DataGridView3.Rows.Add("2", "Supplier", "-", "-")
        DataGridView3.Rows.Add("3", "Hardware", "-", "-")
        DataGridView3.Rows.Add("4", "Program", "-", "-")
        DataGridView3.Rows.Add("5", "Version", "-", "-")
        DataGridView3.Rows.Add("6", "Calibration", "-", "-")
        DataGridView3.Rows.Add("7", "Calibration nr", "-", "-")
        DataGridView3.Rows.Add("8", "Calibration sys", "-", "-")

        ' This is root 1. Its six fault groups are added in order and are then reached as
        ' Item(1).Nodes.Item(0) through Item(5), so a group must be added before its own children.
        TreeView1.Nodes.Add("Trame 21A0:")
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes permanente 1:")
        'Trame 21A0:
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("APC:")
        ' Each group in this frame gets exactly eight children, and each child's position inside
        ' its group is its only identity here.
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("VBR:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("THROTTLE:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("ECT:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("IAT:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes.Item(1).Nodes.Item(0).Nodes.Add("PMH:")
        ' Every one of the four groups below adds eight DataGridView2 rows, one per child node of
        ' the matching tree group and in the same order. The first cell tags the group, so FLGPP1
        ' fills rows 0 to 7.
        DataGridView2.Rows.Add("FLGPP1", "Apres Key ", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "VBR", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Throttle Position Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Engine Coolant Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Intake Air Temperature Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Detonation Sensor", "Not Defect", "-")
        ' In each of the four FLG blocks the last row starts with "-" rather than "Not Defect" in
        ' its third cell, unlike the seven rows before it.
        DataGridView2.Rows.Add("FLGPP1", "Crankshaft Sensor", "-", "-")

        ' This is group 1 of root 1. It repeats the eight labels of group 0 in the same order.
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes fugitive 1:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("APC:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("VBR:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("THROTTLE:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("ECT:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("IAT:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes.Item(1).Nodes.Item(1).Nodes.Add("PMH:")
        ' FLGPM1 fills rows 8 to 15. Each block adds eight rows, so the k-th block (counting from
        ' 0) starts at row 8 × k. For example, FLGPM2, block 3, starts at row 24.
        DataGridView2.Rows.Add("FLGPM1", "Apres Key ", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "VBR", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Manifold Air Pressure Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Throttle Position Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Engine Coolant Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Intake Air Temperature Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Detonation Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Crankshaft Sensor", "-", "-")

        ' This is group 2 of root 1. Its eight children line up with the FLGPP2 rows added after
        ' them.
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes permanente 2:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("VS:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("PMH:")
        ' Two children share the text "PMH:" and are told apart only by position. The grid pairs
        ' them the same way: child 1 with "Crankshaft Sensor" and child 2 with "Crankshaft
        ' System".
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("PMH:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("CODE:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("CLIM:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("BVA:")
        TreeView1.Nodes.Item(1).Nodes.Item(2).Nodes.Add("ABS:")
        ' FLGPP2 fills DataGridView2 rows 16 to 23.
        DataGridView2.Rows.Add("FLGPP2", "Vehicle Speed Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Crankshaft System", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "ABS Wheel Sensors", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Code", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Climatronic", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Automatic Gearbox", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "ABS", "-", "-")

        ' This is group 3 of root 1. Its labels, including the repeated "PMH:", mirror group 2
        ' position for position.
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes fugitive 2:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("VS:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("PMH:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("PMH:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("CODE:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("CLIM:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("BVA:")
        TreeView1.Nodes.Item(1).Nodes.Item(3).Nodes.Add("ABS:")
        ' FLGPM2 fills rows 24 to 31.
        DataGridView2.Rows.Add("FLGPM2", "Vehicle Speed Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Crankshafr System", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "ABS Wheel Sensors", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Code", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Climatronic", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Automatic Gearbox", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "ABS", "-", "-")

        ' Groups 4 and 5 get tree nodes only. No DataGridView2 rows are added for them, so the
        ' next grid block, INJ CC+, follows FLGPM2 directly at row 32.
        TreeView1.Nodes.Item(1).Nodes.Add("Pannes permanente 3:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("EGR:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("MASS:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("GPL:")
        ' The eighth child is a "-" filler, which keeps this group at eight children like the four
        ' groups above it.
        TreeView1.Nodes.Item(1).Nodes.Item(4).Nodes.Add("-")

        TreeView1.Nodes.Item(1).Nodes.Add("Pannes fugitive 3:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("EGR:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("MASS:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("MAP:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("GPL:")
        TreeView1.Nodes.Item(1).Nodes.Item(5).Nodes.Add("-")

        'Trame 21A1:
        TreeView1.Nodes.Add("Trame 21A1:")
        ' This is root 2, whose five injector groups become Item(2).Nodes.Item(0) through Item(4).
        ' Each group has six children: four single injectors and two pairs.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ1 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ2 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ3 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ4 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ1+4 CC+:")
        TreeView1.Nodes.Item(2).Nodes.Item(0).Nodes.Add("INJ2+3 CC+:")
        ' INJ CC+ fills rows 32 to 39.
        DataGridView2.Rows.Add("INJ CC+", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 1 + 4 Short Circuit to 12V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC+", "Injector 2 + 3 Short Circuit to 12V", "Not Defect", "-")
        ' These two "-" rows pad the six injector entries out to a block of eight, so INJ CC-
        ' starts at row 40.
        DataGridView2.Rows.Add("INJ CC+", "-", "-", "-")
        DataGridView2.Rows.Add("INJ CC+", "-", "-", "-")

        ' This is group 1 of root 2. It keeps the same six-child order as group 0.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ1 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ2 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ3 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ4 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ1+4 CC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(1).Nodes.Add("INJ2+3 CC-:")
        ' INJ CC- fills rows 40 to 47. These are the last DataGridView2 rows this method adds, 48
        ' in all.
        DataGridView2.Rows.Add("INJ CC-", "Injector 1 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 2 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 3 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 4 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 1 + 4 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "Injector 2 + 3 Short Circuit to 0V", "Not Defect", "-")
        DataGridView2.Rows.Add("INJ CC-", "-", "-", "-")
        DataGridView2.Rows.Add("INJ CC-", "-", "-", "-")

        ' Groups 2, 3 and 4 of root 2 follow the same six-child order but add no grid rows.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ NC:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ1 NC:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ2 NC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ3 NC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ4 NC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ1+4 NC-:")
        TreeView1.Nodes.Item(2).Nodes.Item(2).Nodes.Add("INJ2+3 NC-:")
        ' This group exists only as tree nodes, at position 3 of root 2.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ FUGITIVE:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ1:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ2:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ3:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ4:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ1+4:")
        TreeView1.Nodes.Item(2).Nodes.Item(3).Nodes.Add("INJ2+3:")
        ' This is position 4, the last group of root 2.
        TreeView1.Nodes.Item(2).Nodes.Add("INJ PERMANENTE:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ1:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ2:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ3:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ4:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ1+4:")
        TreeView1.Nodes.Item(2).Nodes.Item(4).Nodes.Add("INJ2+3:")

        'Trame 21A2:
        TreeView1.Nodes.Add("Trame 21A2:")
        ' This is root 3. Its three groups have eight children each, with "-" or "-:" holding the
        ' unused positions.
        TreeView1.Nodes.Item(3).Nodes.Add("ETAT1:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("APC:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("THROTTLE MAX:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("THROTTLE MIN:")
        ' This filler keeps THROTTLE MIN at position 2 and STEERING PRESS at position 4, so every
        ' later child keeps its fixed position inside the group of eight.
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("-")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("STEERING PRESS:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("WINDSCREEN SELECT:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("GEARBOX REVERSE:")
        TreeView1.Nodes.Item(3).Nodes.Item(0).Nodes.Add("GPL:")
        ' This is group 1 of root 3. Three fillers sit at positions 1, 3 and 5 among its eight
        ' children.
        TreeView1.Nodes.Item(3).Nodes.Add("ETAT2:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("CLIM DEMAND:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("RR ACCEL:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("P/N:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("MIL BVA:")
        TreeView1.Nodes.Item(3).Nodes.Item(1).Nodes.Add("BRAKE OIL LEVEL:")
        ' This is group 2 of root 3. Positions 3 to 5 are fillers, with PMH OK and CYL 1 at
        ' positions 6 and 7.
        TreeView1.Nodes.Item(3).Nodes.Add("ETAT3:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("R RICH:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("RR:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("D RR:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("-:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("PMH OK:")
        TreeView1.Nodes.Item(3).Nodes.Item(2).Nodes.Add("CYL 1:")

        'Trame 21A3:
        TreeView1.Nodes.Add("Trame 21A3:")

        'Trame 21A4:
        TreeView1.Nodes.Add("Trame 21A4:")
        ' Root 4 (21A3) was added above with no children, but it still takes a position. That is
        ' why this frame is Item(5) and not Item(4).
        TreeView1.Nodes.Item(5).Nodes.Add("ETAT1:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("RELAY ACT:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("FUEL PUMP:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("COOLING FAN 1:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("COOLING FAN 2:")
        ' This "-" filler holds position 4 so that MIL LIGHT and ENG TEMP LIGHT stay at positions
        ' 5 and 6 of the eight.
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("MIL LIGHT:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("ENG TEMP LIGHT:")
        TreeView1.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        ' This is group 1 of root 5. Positions 4 to 7 are all fillers, keeping the group at eight
        ' children.
        TreeView1.Nodes.Item(5).Nodes.Add("ETAT2:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("EGR:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("CANISTER:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("LAMBDA HEATING 1:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("LAMBDA HEATING 2:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")

        'Trame 21A5:
        TreeView1.Nodes.Add("Trame 21A5:")
        'Trame 21A6:
        TreeView1.Nodes.Add("Trame 21A6:")
        'Trame 21A7:
        TreeView1.Nodes.Add("Trame 21A7:")
        'Trame 21A8:
        TreeView1.Nodes.Add("Trame 21A8:")

        'Trame 21A9:
        TreeView1.Nodes.Add("Trame 21A9:")

        ' Roots 6 to 9 (21A5 to 21A8) are added empty, so 21A9 is root 10. Removing any empty root
        ' above would move these children under a different frame. Its thirteen labels sit
        ' directly under the root, with no group level in between.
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
        'Trame 21AA:
        TreeView1.Nodes.Add("Trame 21AA:")
        ' This is root 11, with nine children added directly under the root.
        TreeView1.Nodes.Item(11).Nodes.Add("RPM:")
        TreeView1.Nodes.Item(11).Nodes.Add("RR:")
        TreeView1.Nodes.Item(11).Nodes.Add("RR OFS:")
        TreeView1.Nodes.Item(11).Nodes.Add("RR GAIN:")
        TreeView1.Nodes.Item(11).Nodes.Add("INJ MS:")
        TreeView1.Nodes.Item(11).Nodes.Add("AVC:")
        TreeView1.Nodes.Item(11).Nodes.Add("EGR:")
        TreeView1.Nodes.Item(11).Nodes.Add("RCO CAN:")
        TreeView1.Nodes.Item(11).Nodes.Add("CONS:")
        'Trame 21AB:
        TreeView1.Nodes.Add("Trame 21AB:")
        ' This is root 12, with eight children directly under the root.
        TreeView1.Nodes.Item(12).Nodes.Add("RPM:")
        TreeView1.Nodes.Item(12).Nodes.Add("RR RPM:")
        TreeView1.Nodes.Item(12).Nodes.Add("RCO RR:")
        TreeView1.Nodes.Item(12).Nodes.Add("RR:")
        TreeView1.Nodes.Item(12).Nodes.Add("RR TH:")
        ' Three children share the text "RR :", so as elsewhere only their positions (5, 6 and 7)
        ' separate them.
        TreeView1.Nodes.Item(12).Nodes.Add("RR :")
        TreeView1.Nodes.Item(12).Nodes.Add("RR :")
        TreeView1.Nodes.Item(12).Nodes.Add("RR :")
        'Trame 21AC:
        TreeView1.Nodes.Add("Trame 21AC:")
        ' This is root 13. Group 0 has the six injector labels, group 1 has eight output labels,
        ' and groups 2 and 3 are added without children.
        TreeView1.Nodes.Item(13).Nodes.Add("FLGMTS1:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ1:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ2:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ3:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ4:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ1+4:")
        TreeView1.Nodes.Item(13).Nodes.Item(0).Nodes.Add("INJ2+3:")
        ' Group 1 has its filler at position 2, unlike the ETAT1 group of root 5, where the filler
        ' sits at position 4.
        TreeView1.Nodes.Item(13).Nodes.Add("FLGMTS2:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("RELAY ACT:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("FUEL PUMP:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("-:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("COOLING FAN 1:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("COOLING FAN 2:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("CLIM:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("MIL:")
        TreeView1.Nodes.Item(13).Nodes.Item(1).Nodes.Add("ENGING TEMP:")
        TreeView1.Nodes.Item(13).Nodes.Add("FLGMTS3:")
        TreeView1.Nodes.Item(13).Nodes.Add("FLGMTS4:")
        'Trame 21AD:
        TreeView1.Nodes.Add("Trame 21AD:")
        ' This is root 14, with eight labels added directly under the root.
        TreeView1.Nodes.Item(14).Nodes.Add("ETAOBD1:")
        TreeView1.Nodes.Item(14).Nodes.Add("ETAOBD2:")
        TreeView1.Nodes.Item(14).Nodes.Add("ETAOBD3:")
        TreeView1.Nodes.Item(14).Nodes.Add("ETAOBD4:")
        TreeView1.Nodes.Item(14).Nodes.Add("FLGPPF1:")
        TreeView1.Nodes.Item(14).Nodes.Add("FLGPVF1:")
        TreeView1.Nodes.Item(14).Nodes.Add("FLGOBF1:")
        TreeView1.Nodes.Item(14).Nodes.Add("FLGMILF1:")
        'Trame 21AE:
        TreeView1.Nodes.Add("Trame 21AE:")
        ' This is root 15, with six children directly under the root.
        TreeView1.Nodes.Item(15).Nodes.Add("CFGENV1:")
        TreeView1.Nodes.Item(15).Nodes.Add("TYPENV1:")
        TreeView1.Nodes.Item(15).Nodes.Add("CFGLOG1:")
        TreeView1.Nodes.Item(15).Nodes.Add("CFGOBD1:")
        TreeView1.Nodes.Item(15).Nodes.Add("CFGENV2:")
        TreeView1.Nodes.Item(15).Nodes.Add("TYPENV2:")
        'Trame 21AF:
        TreeView1.Nodes.Add("Trame 21AF:")
        ' This is root 16: nine children forming three runs of the same three names, with suffixes
        ' 1, 2 and 3.
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPVE1:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPOBE1:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPMILE1:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPVE2:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPOBE2:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPMILE2:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPVE3:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPOBE3:")
        TreeView1.Nodes.Item(16).Nodes.Add("FLGPMILE3:")
        'Trame 21BD:
        TreeView1.Nodes.Add("Trame 21BD:")
        'Trame 21C6:
        TreeView1.Nodes.Add("Trame 21C6:")
        ' Root 17 (21BD) is added empty just above, which makes 21C6 root 18.
        TreeView1.Nodes.Item(18).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO NON DETR. CYL:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes.Item(18).Nodes.Add("NO DETR. NEG CYL:")
        'Trame 21C7:
        TreeView1.Nodes.Add("Trame 21C7:")
        ' Root 19 is the last root, giving TreeView1 twenty roots in all. It repeats the 21C6
        ' labels except "NO NON DETR. CYL:", so it has four children.
        TreeView1.Nodes.Item(19).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes.Item(19).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes.Item(19).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes.Item(19).Nodes.Add("NO DETR. NEG CYL:")


    End Sub
End Class
