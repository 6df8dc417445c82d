' Builds the fixed skeleton of SAFIR diagnostic labels on Form2: a hierarchy in TREE_OBD and
' matching rows in Grid_OBD_ID and Grid_OBD_FP, each holding placeholder values. The tree gets
' five top-level nodes; the fourth (frame 3350) and fifth (frame 3351) hold groups, and every
' group except the five leaf identification entries has exactly eight children. Each block of tree
' nodes is paired with grid rows added in the same order, so a tree position maps to a grid row by
' arithmetic: under frame 3351, group g and entry k give Grid_OBD_FP row 8*g+k. Nodes are
' addressed only by numeric position through Nodes.Item, so the tree and both grids must be empty
' before the call, and the order of every Add call must be kept. No vehicle data is read here;
' value columns start as "-" or "Not Defect".
Option Strict On
Option Explicit On

''' <summary>
''' Module with no fields and one public sub, so all of its effect is on the controls of Form2.
''' </summary>
Module Fiche_23_Safir
    '*************************************************************************************
    '* Insertion des commandes SAFIR dans le TreeView des commandes.                     *
    '*                                                                                   *
    '*************************************************************************************
    '*----------------------------------------------------------------------------------------------
    '  Insertion des états et paramètres SAFIR dans le treeview OBD_SAFIR
    '----------------------------------------------------------------------------------------------

    Public Sub Tree_Safir()
        ' Form2 is used through the Visual Basic default form instance, so every Add below goes to
        ' that instance's controls; a separately constructed Form2 object would not receive these
        ' nodes and rows.
        With Form2
            ' Top-level nodes are appended in order and take indices 0, 1, 2, 3, 4. The later
            ' Item(3) and Item(4) lookups rely on this, so if TREE_OBD already holds nodes,
            ' children land under the wrong parent. Calling the sub twice appends a second set
            ' instead of replacing the first. Values such as the address are written into the
            ' label text, not into a separate field.
            .TREE_OBD.Nodes.Add("Addres: 7A")
            .TREE_OBD.Nodes.Add("Keyword1: 1C")
            .TREE_OBD.Nodes.Add("Keyword1: 86")
            ' Becomes top-level index 3. Everything added through Item(3) up to the Etat entries
            ' hangs under this node.
            .TREE_OBD.Nodes.Add("Trame 3350:")
            ' The first five children, indices 0 to 4, stay leaves. Configuration, FLGPP9 and Etat
            ' then become children 5, 6 and 7. Item(3).Nodes.Item(5) resolves to Configuration
            ' only because exactly five children precede it.
            .TREE_OBD.Nodes.Item(3).Nodes.Add("Numéro fournisseur:")
            .TREE_OBD.Nodes.Item(3).Nodes.Add("Numéro de programme:")
            .TREE_OBD.Nodes.Item(3).Nodes.Add("Numéro de version:")
            .TREE_OBD.Nodes.Item(3).Nodes.Add("Numéro de calibration:")
            .TREE_OBD.Nodes.Item(3).Nodes.Add("Renault No.:")
            .TREE_OBD.Nodes.Item(3).Nodes.Add("Configuration:")
            ' Configuration receives eight sub-entries at positions 0 to 7. The "-:" entries still
            ' take a position, so removing one would shift the index of every entry after it.
            .TREE_OBD.Nodes.Item(3).Nodes.Item(5).Nodes.Add("nombre cylindres:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(5).Nodes.Add("sonde O2")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(5).Nodes.Add("type moteur:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(5).Nodes.Add("boite de vitesse:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(5).Nodes.Add("semi full-group:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(5).Nodes.Add("type injecteur:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(5).Nodes.Add("-:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(5).Nodes.Add("etat BV:")
            ' Child 6 of frame 3350. A separate node with the same label is later added as group
            ' 16 under frame 3351; the two are distinct nodes and are reached only by their
            ' position.
            .TREE_OBD.Nodes.Item(3).Nodes.Add("FLGPP9:")
            ' Same eight-entry layout as Configuration. Only positions 2 and 3 are named; the
            ' placeholders keep those two at their positions.
            .TREE_OBD.Nodes.Item(3).Nodes.Item(6).Nodes.Add("-:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(6).Nodes.Add("-:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(6).Nodes.Add("capteur cible inversé:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(6).Nodes.Add("absence de PMH:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(6).Nodes.Add("-:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(6).Nodes.Add("-:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(6).Nodes.Add("-:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(6).Nodes.Add("-:")
            ' Child 7 and the last child of frame 3350. Its eight entries again occupy positions 0
            ' to 7.
            .TREE_OBD.Nodes.Item(3).Nodes.Add("Etat:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(7).Nodes.Add("-:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(7).Nodes.Add("climatisation:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(7).Nodes.Add("chauffage SO2:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(7).Nodes.Add("pompe a air:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(7).Nodes.Add("injection départ a froid:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(7).Nodes.Add("EGR:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(7).Nodes.Add("GMV:")
            .TREE_OBD.Nodes.Item(3).Nodes.Item(7).Nodes.Add("Nombre de voies:")

            '---------------------------------------------
            ' Information IDENTIFICATION ECU vers Grid <Form2.Grid_OBD_ID>
            '-----------------------------------------------
            .Grid_OBD_ID.Rows.Add("0", "Numéro fournisseur", "-", "-")
            ' Row "0" was added just above. The first column holds the row's own index, and that
            ' index equals the child position under frame 3350: row 5, "Configuration", pairs with
            ' Item(3).Nodes.Item(5). Columns three and four start as "-".
            .Grid_OBD_ID.Rows.Add("1", "Numéro de programme", "-", "-")
            .Grid_OBD_ID.Rows.Add("2", "Numéro de version", "-", "-")
            .Grid_OBD_ID.Rows.Add("3", "Numéro de calibration", "-", "-")
            .Grid_OBD_ID.Rows.Add("4", "Renault No", "-", "-")
            .Grid_OBD_ID.Rows.Add("5", "Configuration", "-", "-")
            .Grid_OBD_ID.Rows.Add("6", "FLGPP9", "-", "-")
            .Grid_OBD_ID.Rows.Add("7", "Etat", "-", "-")


            ' Becomes top-level index 4 only because exactly four top-level nodes were added
            ' before it. Its eighteen groups take child indices 0 to 17 in the order added below:
            ' ETAT1, then FLGPM1, then P and M pairs from FLGPP2/FLGPM2 through FLGPP9/FLGPM9.
            .TREE_OBD.Nodes.Add("Trame 3351:")
            .TREE_OBD.Nodes.Item(4).Nodes.Add("ETAT1:")
            ' ETAT1 is group 0, so its entries at positions 0 to 7 pair with Grid_OBD_FP rows 0 to
            ' 7.
            .TREE_OBD.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Papillon pied levé:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Papillon plein gaz:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Position park ou neutre:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Estompage de couple:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Compresseur de climatisation:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Pare brise electrique:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(0).Nodes.Add("Informatisation +APC:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(0).Nodes.Add("---:")

            ' Each group's grid rows are appended right after its tree entries, which keeps row =
            ' 8*group + position. The first column here is "ETAT1:" with a colon, while later
            ' groups use the bare name such as "FLGPM1", so any match on that text must use the
            ' exact string. The third column starts as "-" for this group rather than "Not
            ' Defect".
            .Grid_OBD_FP.Rows.Add("ETAT1:", "Papillon piede levé", "-", "-")
            .Grid_OBD_FP.Rows.Add("ETAT1:", "Papillon plein gaz", "-", "-")
            .Grid_OBD_FP.Rows.Add("ETAT1:", "Position park ou neutre", "-", "-")
            .Grid_OBD_FP.Rows.Add("ETAT1:", "Estompage de couple", "-", "-")
            .Grid_OBD_FP.Rows.Add("ETAT1:", "Compresseur de climatisation", "-", "-")
            .Grid_OBD_FP.Rows.Add("ETAT1:", "Pare brise electrique", "-", "-")
            .Grid_OBD_FP.Rows.Add("ETAT1:", "Informatisation +APC", "-", "-")
            .Grid_OBD_FP.Rows.Add("ETAT1:", "-", "-", "-")

            ' Group 1, so its entries pair with grid rows 8 to 15.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM1:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(1).Nodes.Add("MAP:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(1).Nodes.Add("POS:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(1).Nodes.Add("LAMBDA:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(1).Nodes.Add("ECT:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(1).Nodes.Add("IAT:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(1).Nodes.Add("VITESSE:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(1).Nodes.Add("CLIQ:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(1).Nodes.Add("---:")

            ' The tree keeps short codes and the grid keeps longer descriptions, paired only by
            ' position. For example, "MAP:" at position 0 pairs with row 8, and "CLIQ:" at
            ' position 6 pairs with row 14. The eighth row is a placeholder whose status stays
            ' "-".
            .Grid_OBD_FP.Rows.Add("FLGPM1", "Manifold Air Pressure Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM1", "Throttle Position Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM1", "Lambda Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM1", "Engine Coolant Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM1", "Intake Air Temperature Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM1", "Gearbox Speed Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM1", "Detonation Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM1", "-", "-", "-")

            ' Group 2, rows 16 to 23. "PMH:" appears at positions 0 and 2; Nodes.Add accepts
            ' duplicate text, so the two can be told apart only by index.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPP2:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(2).Nodes.Add("PMH:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(2).Nodes.Add("INJ-BVA:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(2).Nodes.Add("PMH:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(2).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(2).Nodes.Add("ABS DENT:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(2).Nodes.Add("POMPE ESSENCE:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(2).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(2).Nodes.Add("MEM:")

            ' The two unnamed rows, at positions 3 and 6, keep "-" in the status column. From
            ' group 10 on, unnamed rows start as "Not Defect" instead.
            .Grid_OBD_FP.Rows.Add("FLGPP2", "Crankshaft Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP2", "Injection-Gearbox connection", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP2", "Crankshaft Detection", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP2", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP2", "Crankshaft Teeth Detection", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP2", "Gasoline Pump", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP2", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP2", "Memory", "Not Defect", "-")

            ' Group 3, rows 24 to 31. It repeats the eight labels of FLGPP2 in the same order, so
            ' the same position means the same item in both groups.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM2:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(3).Nodes.Add("PMH:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(3).Nodes.Add("INJ-BVA:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(3).Nodes.Add("PMH:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(3).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(3).Nodes.Add("ABS DENT:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(3).Nodes.Add("POMPE ESSENCE:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(3).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(3).Nodes.Add("MEM:")

            ' The descriptions repeat those of FLGPP2 row for row; only the first column tells the
            ' two blocks apart.
            .Grid_OBD_FP.Rows.Add("FLGPM2", "Crankshaft Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM2", "Injection-Gearbox connection", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM2", "Crankshaft Detection", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM2", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM2", "Crankshaft Teeth Detection", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM2", "Gasoline Pump", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM2", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM2", "Memory", "Not Defect", "-")

            ' Group 4, rows 32 to 39. Only position 0 is named. The seven "---:" placeholders are
            ' still added so that the next group starts at the next multiple of eight rows.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPP3:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(4).Nodes.Add("ARBRE A CAMES:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(4).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(4).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(4).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(4).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(4).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(4).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(4).Nodes.Add("---:")

            ' Only row 32 starts as "Not Defect"; rows 33 to 39 carry "-" in every value column.
            .Grid_OBD_FP.Rows.Add("FLGPP3", "Camshaft Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP3", "-", "-", "-")

            ' Group 5, rows 40 to 47, with the same single named entry at position 0 as FLGPP3.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM3:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(5).Nodes.Add("ARBRE A CAMES:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(5).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(5).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(5).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(5).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(5).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(5).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(5).Nodes.Add("---:")

            ' Row 40 is the only named row in this block.
            .Grid_OBD_FP.Rows.Add("FLGPM3", "Camshaft Sensor", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM3", "-", "-", "-")

            ' Group 6, rows 48 to 55. Positions alternate between the CC and CO entries for each
            ' coil pair, and the grid spells these as short circuit and open circuit at the same
            ' positions.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPP4:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(6).Nodes.Add("BOBINE 1+4 CC:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(6).Nodes.Add("BOBINE 1+4 CO:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(6).Nodes.Add("BOBINE 2+3 CC:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(6).Nodes.Add("BOBINE 2+3 CO:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(6).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(6).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(6).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(6).Nodes.Add("---:")

            ' Coil pair 1+4 takes rows 48 and 49, pair 2+3 takes rows 50 and 51, and rows 52 to 55
            ' are unnamed placeholders with status "-".
            .Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP4", "-", "-", "-")

            ' Group 7, rows 56 to 63, with the same position layout as FLGPP4.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM4:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(7).Nodes.Add("BOBINE 1+4 CC:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(7).Nodes.Add("BOBINE 1+4 CO:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(7).Nodes.Add("BOBINE 2+3 CC:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(7).Nodes.Add("BOBINE 2+3 CO:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(7).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(7).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(7).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(7).Nodes.Add("---:")

            ' Same row layout as FLGPP4, shifted by eight rows.
            .Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 1+4 Short Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 1+4 Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 2+3 Short Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM4", "Bobine 2+3 Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM4", "-", "-", "-")

            ' Group 8, rows 64 to 71. Each injector n takes positions 2(n-1) for "CC+" and
            ' 2(n-1)+1 for "CO CC-". For example, injector 3 takes positions 4 and 5, which are
            ' rows 68 and 69. All eight positions are named.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPP5:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(8).Nodes.Add("INJ 1 CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(8).Nodes.Add("INJ 1 CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(8).Nodes.Add("INJ 2 CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(8).Nodes.Add("INJ 2 CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(8).Nodes.Add("INJ 3 CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(8).Nodes.Add("INJ 3 CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(8).Nodes.Add("INJ 4 CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(8).Nodes.Add("INJ 4 CO CC-:")

            ' "CC+" pairs with "Short Circuit to 12V" and "CO CC-" pairs with "Short Circuit to 0V
            ' or Open Circuit", so every even position is a 12V fault and every odd position is
            ' the other kind.
            .Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

            ' Group 9, rows 72 to 79, with the same injector layout as FLGPP5.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM5:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(9).Nodes.Add("INJ 1 CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(9).Nodes.Add("INJ 1 CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(9).Nodes.Add("INJ 2 CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(9).Nodes.Add("INJ 2 CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(9).Nodes.Add("INJ 3 CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(9).Nodes.Add("INJ 3 CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(9).Nodes.Add("INJ 4 CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(9).Nodes.Add("INJ 4 CO CC-:")

            ' Row 72 + 2(n-1) holds the 12V fault for injector n.
            .Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 1 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 2 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 3 Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM5", "Injector 4 Short Circuit to 0V or Open Circuit", "Not Defect", "-")

            ' Group 10, rows 80 to 87. Positions 4 and 5 are placeholders and positions 6 and 7
            ' are named in the tree.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPP6:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(10).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(10).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(10).Nodes.Add("RR CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(10).Nodes.Add("RR CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(10).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(10).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(10).Nodes.Add("CANISTER CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(10).Nodes.Add("CANISTER CO CC-:")

            ' Rows for positions 4 to 7 have "-" as their label but start as "Not Defect". This is
            ' the first block where unnamed rows get that status instead of "-".
            .Grid_OBD_FP.Rows.Add("FLGPP6", "Relais Gasoline Pump 1 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP6", "Relais Gasoline Pump 1 Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP6", "RR Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP6", "RR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP6", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP6", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP6", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP6", "-", "Not Defect", "-")

            ' Group 11, rows 88 to 95, with the same layout as FLGPP6.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM6:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(11).Nodes.Add("RELAIS POMPE ESSENCE CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(11).Nodes.Add("RELAIS POMPE ESSENCE CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(11).Nodes.Add("RR CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(11).Nodes.Add("RR CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(11).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(11).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(11).Nodes.Add("CANISTER CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(11).Nodes.Add("CANISTER CO CC-:")

            ' Same row pattern as FLGPP6, offset by eight rows.
            .Grid_OBD_FP.Rows.Add("FLGPM6", "Relais Gasoline Pump 1 Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM6", "Relais Gasoline Pump 1 Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM6", "RR Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM6", "RR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM6", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM6", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM6", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM6", "-", "Not Defect", "-")

            ' Group 12, rows 96 to 103. Position 5 is a placeholder, so "GMV CC+:" stays at
            ' position 6 and "GMV CO CC-:" at position 7.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPP7:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(12).Nodes.Add("EGR CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(12).Nodes.Add("EGR CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(12).Nodes.Add("Bimode CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(12).Nodes.Add("Bimode CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(12).Nodes.Add("Power latch CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(12).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(12).Nodes.Add("GMV CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(12).Nodes.Add("GMV CO CC-:")

            ' The placeholder at position 5 becomes row 101, with label "-" and status "Not
            ' Defect".
            .Grid_OBD_FP.Rows.Add("FLGPP7", "EGR Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP7", "EGR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP7", "Bimode Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP7", "Bimode Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP7", "Power latch Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP7", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP7", "GMV Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP7", "GMV Short Circuit to 0V or Open Circuit", "Not Defect", "-")

            ' Group 13, rows 104 to 111, with the same layout as FLGPP7.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM7:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(13).Nodes.Add("EGR CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(13).Nodes.Add("EGR CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(13).Nodes.Add("Bimode CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(13).Nodes.Add("Bimode CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(13).Nodes.Add("Power latch CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(13).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(13).Nodes.Add("GMV CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(13).Nodes.Add("GMV CO CC-:")

            ' Same row pattern as FLGPP7, shifted by eight rows.
            .Grid_OBD_FP.Rows.Add("FLGPM7", "EGR Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM7", "EGR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM7", "Bimode Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM7", "Bimode Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM7", "Power latch Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM7", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM7", "GMV Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM7", "GMV Short Circuit to 0V or Open Circuit", "Not Defect", "-")

            ' Group 14, rows 112 to 119. The placeholders at positions 3, 6 and 7 keep the air
            ' pump entries at positions 4 and 5.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPP8:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(14).Nodes.Add("VOYANT CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(14).Nodes.Add("VOYANT CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(14).Nodes.Add("CLIMATISATION CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(14).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(14).Nodes.Add("POMPE A AIR CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(14).Nodes.Add("POMPE A AIR CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(14).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(14).Nodes.Add("---")

            ' The air pump rows are 116 and 117. Rows 115, 118 and 119 are unnamed but start as
            ' "Not Defect".
            .Grid_OBD_FP.Rows.Add("FLGPP8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP8", "-", "Not Defect", "-")

            ' Group 15, rows 120 to 127, with the same layout as FLGPP8.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM8:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(15).Nodes.Add("VOYANT CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(15).Nodes.Add("VOYANT CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(15).Nodes.Add("CLIMATISATION CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(15).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(15).Nodes.Add("POMPE A AIR CC+:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(15).Nodes.Add("POMPE A AIR CO CC-:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(15).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(15).Nodes.Add("---:")

            ' Same row pattern as FLGPP8, offset by eight rows.
            .Grid_OBD_FP.Rows.Add("FLGPM8", "VOYANT Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM8", "VOYANT Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM8", "CLIMATISATION Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 12V", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM8", "POMPE A AIR Short Circuit to 0V or Open Circuit", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM8", "-", "Not Defect", "-")

            ' Group 16, rows 128 to 135. "ABS PMH:" at position 4 pairs with row 132, and "INV
            ' PMH:" at position 5 pairs with row 133.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPP9:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(16).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(16).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(16).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(16).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(16).Nodes.Add("ABS PMH:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(16).Nodes.Add("INV PMH:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(16).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(16).Nodes.Add("---:")

            ' The only named rows in this block are the two at positions 4 and 5. The tree keeps
            ' its own short codes for them.
            .Grid_OBD_FP.Rows.Add("FLGPP9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP9", "Absence BDP", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP9", "Inverse BDP", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPP9", "-", "Not Defect", "-")

            ' Group 17 and the last group, rows 136 to 143. After this block TREE_OBD node 4 has
            ' 18 children and Grid_OBD_FP holds 18 × 8 = 144 rows.
            .TREE_OBD.Nodes.Item(4).Nodes.Add("FLGPM9:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(17).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(17).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(17).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(17).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(17).Nodes.Add("ABS PMH:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(17).Nodes.Add("INV PMH:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(17).Nodes.Add("---:")
            .TREE_OBD.Nodes.Item(4).Nodes.Item(17).Nodes.Add("---:")

            ' Same layout as FLGPP9. Row 143 is the last row written to Grid_OBD_FP.
            .Grid_OBD_FP.Rows.Add("FLGPM9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM9", "Absence BDP", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM9", "Inverse BDP", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM9", "-", "Not Defect", "-")
            .Grid_OBD_FP.Rows.Add("FLGPM9", "-", "Not Defect", "-")
        End With

    End Sub
End Module
