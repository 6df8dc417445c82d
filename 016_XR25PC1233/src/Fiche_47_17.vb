''' <summary>
''' Fills the TREE_OBD control on Form2 with a fixed outline of text labels: three header entries,
''' then one parent node per "Trame" with its named fields, and sometimes sub-fields, beneath it.
''' The single procedure only adds nodes. It reads no data and sets no values. Every child is
''' reached by a numeric index into a Nodes collection, so those indices depend entirely on the
''' order of the Add calls and on the tree being empty when the procedure starts. Inserting,
''' removing or reordering any Add shifts every later index at that level.
''' </summary>
Module Fiche_47_17

    ''' <summary>
    ''' Builds the tree in one pass, adding each parent before any line that indexes into it,
    ''' because Nodes(n) must already exist when its children are added. Nothing here clears the
    ''' tree. If TREE_OBD already holds nodes, the new top-level nodes are appended after them, and
    ''' Nodes(3) through Nodes(6) point at the old nodes. A second call without clearing therefore
    ''' adds seven more top-level nodes and hangs the new children under the first set.
    ''' </summary>
    Sub Tree_Fiche_47_17()

        Form2.TREE_OBD.Nodes.Add("Addres: 7A") ' 0
        ' The same "Keyword1" label appears twice. Nodes are told apart by index, not by text, so
        ' the repeated label does not break the indexing.
        Form2.TREE_OBD.Nodes.Add("Keyword1: B6")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 02")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:") ' 3
        ' Eight label-only children go under top-level node 3 in the order shown. No later line
        ' indexes into them.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Software:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Day:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Year:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Month:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Renault No.:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        ' The frame node at index 4 gets RDEF at child 0, followed by ten groups, FLGPP1 to
        ' FLGPM5, at children 1 to 10 with PP and PM names alternating. Each group receives
        ' exactly eight children.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:") ' 4
        Form2.TREE_OBD.Nodes(4).Nodes.Add("RDEF:") ' 0
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:") ' 1
        ' The eight entries under FLGPP1 repeat word for word under FLGPM1 at child 2. The same
        ' pairing holds for groups 3 and 4, 5 and 6, 7 and 8, and 9 and 10.
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("ADAPT RR:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("VIT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("CAM:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("MAP:")
        ' This Add creates child 2 of node 4. It has to stay ahead of the lines that index
        ' Nodes(4).Nodes(2), or those lines would point at a node that does not exist yet.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:") ' 2
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("ADAPT RR:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("VIT:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("CAM:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:") '3
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("P/N:")
        ' CLIQ sits at both position 2 and position 3 of this group. Position, not text,
        ' identifies each entry.
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:") '4
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("P/N:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:") '5
        ' INJ-AIRCON likewise takes positions 0 and 1, here and in FLGPM3.
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("INJ-AIRCON:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("INJ-AIRCON:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("INJ-FRONT WINDOW:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("MAIN RELAY:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:") '6
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("INJ-AIRCON:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("INJ-AIRCON:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("INJ-FRONT WINDOW:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("MAIN RELAY:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:") '7
        ' Groups 7 to 10 hold only "-:" placeholders, eight apiece. This keeps every group the
        ' same size, so entry k sits at the same child index in every group.
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:") '8
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP5:") '9
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM5:") '10
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        ' The frame node at index 5 holds 29 children. RDEF is at 0, ETAIN1 to ETAIN6 are at 1 to
        ' 6 with eight children each, and single-value entries fill indices 7 to 28.
        Form2.TREE_OBD.Nodes.Add("Trame 3152:") ' 5
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RDEF:") ' 0
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN1:") ' 1
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("PL:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("RPM high:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Aircon cooling:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Front heating:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN2:") ' 2
        ' The ETAIN groups mix named entries with "-:" placeholders. The placeholders keep each
        ' named entry at a fixed position within its group; here +APC ends up at position 3.
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Flywheel signal:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN3:") ' 3
        ' ETAIN3, like ETAIN6 below, carries only placeholders but still gets the full eight
        ' entries.
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN4:") ' 4
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Fuel pump:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Compressor:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Aircon high:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Aircon slow:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN5:") ' 5
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("Heating lambda sonde:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("Coolant light:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("Injection light:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN6:") ' 6
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("-:")
        ' The single-value fields start here. RPM is child 7, VBAT 8, VITESSE 9, ECT 10 and IAT
        ' 11.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("IAT:")
        ' Twelve "-:" placeholders fill children 12 to 23, so the named entries after them keep
        ' their positions.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        ' With the placeholders above, Oxygen sensor lands at child 24 and the three adaption
        ' entries at 25 to 27, followed by a final placeholder at 28.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Oxygen sensor:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Adaption Load:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Adaption Ralenti:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuel mix adaption:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        ' The frame node at index 6 is the last top-level node and gets only two children. Its
        ' ETAIN1 receives no sub-entries, unlike the ETAIN1 under node 5.
        Form2.TREE_OBD.Nodes.Add("Trame 3153:") ' 6
        Form2.TREE_OBD.Nodes(6).Nodes.Add("RDEF:") ' 0
        Form2.TREE_OBD.Nodes(6).Nodes.Add("ETAIN1:") ' 1
    End Sub

End Module
