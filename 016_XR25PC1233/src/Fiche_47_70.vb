''' <summary>
''' Fills the Form2.TREE_OBD tree view with a fixed set of labels: eight root nodes, one per frame
''' heading (2180, 21B0 to 21B3, 21C0 to 21C2), each followed by its field names as child nodes. The
''' single routine runs from top to bottom. It adds a root, then reaches that root again through
''' Nodes.Item with a hard-coded position from 0 to 7 and attaches its children. No values are read
''' or written here, and the nodes carry only label text. Because roots are found by position, the
''' tree must hold no root nodes when the routine starts, or the children end up under the wrong
''' headings.
''' </summary>
Module Fiche_47_70
    ''' <summary>
    ''' A second call without clearing the tree adds eight more roots at positions 8 to 15. The
    ''' Item(0) to Item(7) lookups still reach the first eight roots, so every child list under the
    ''' original headings is doubled and the new roots stay empty.
    ''' </summary>
    Sub Tree_Fiche_47_70()

        ' TRAMME 2180:
        '---------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' Item(0) is the root just added only because the tree started empty. The eight children
        ' take positions 0 to 7 under it, with ECU first and Reserve last.
        Form2.TREE_OBD.Nodes.Item(0).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes.Item(0).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes.Item(0).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes.Item(0).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes.Item(0).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes.Item(0).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes.Item(0).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes.Item(0).Nodes.Add("Reserve:")

        ' TRAMME 21B0:
        '---------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21B0:")
        ' Item(1) is the second root, so this block must stay after the 2180 block. It adds 24
        ' children: RDEF, then FLGPP and FLGPM alternating from 1 to 11, and finally FLGPP12 on
        ' its own.
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM6:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM7:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP8:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM8:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM9:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP10:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM10:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP11:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPM11:")
        Form2.TREE_OBD.Nodes.Item(1).Nodes.Add("FLGPP12:")

        ' TRAMME 21B1:
        '---------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21B1:")
        ' Root 2 gets 25 children. Labels such as THROTTLE and RR appear more than once here. Each
        ' Add makes a separate node, so only a child's position tells it apart from another child
        ' with the same text.
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("ETAIN2:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("ETALOG1:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("ETALOG2:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("VITESSE:")
        ' The "---:" entries still take a position. Removing this one would move every later child
        ' up by one; for example, RESERVE would go from index 22 to 21.
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("RESERVE:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes.Item(2).Nodes.Add("RR:")

        ' TRAMME 21B2:
        '---------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21B2:")
        ' Root 3 gets 22 children. Here the FLGPP labels run only from 7 to 12 and follow ETALOG1,
        ' ETALOG2 and ETAOUT1.
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("ETALOG1:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("ETALOG2:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("ETAOUT1:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("FLGPP8:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("FLGPP10:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("FLGPP11:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("FLGPP12")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("AIR:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("PURGE CANISTER:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("MS INJ:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("CONS:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("AVANCE:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("---:")

        ' TRAMME 21B3:
        '---------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21B3:")
        ' Root 4 gets 21 children. RR appears three times, at indices 6, 7 and 14, and RR GAIN and
        ' RR OFFSET come right after the third.
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("TEMP ECHAP:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("MS INJ:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("CONS:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("RR GAIN:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("RR OFFSET:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("AVANCE:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("---:")

        ' TRAMME 21C0:
        '---------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        ' Root 5 repeats the 21B0 child list label for label, 24 nodes in the same order. The
        ' lists are written out separately, so an edit to one is not carried over to the other.
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM6:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM7:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP8:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM8:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM9:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP10:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM10:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP11:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPM11:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("FLGPP12:")

        ' TRAMME 21C1:
        '---------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21C1:")
        ' Root 6 repeats the 21B2 list, 22 nodes in the same order, with AVANCE at index 18 in
        ' both.
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("ETALOG1:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("ETALOG2:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("ETAOUT1:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("FLGPP8:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("FLGPP10:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("FLGPP11:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("FLGPP12")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("AIR:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("PURGE CANISTER:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("MS INJ:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("CONS:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("AVANCE:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("---:")

        ' TRAMME 21C2:
        '---------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21C2:")
        ' Root 7, the last one, gets 18 children: the 21B1 list without its FLGPP lines. As a
        ' result, RPM sits at index 5 here but at index 12 under 21B1.
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("ETAIN2:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("ETALOG1:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("ETALOG2:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("RESERVE:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("LAMBDA:")
        ' RR closes the last list. The routine ends with 8 roots and 164 children in total: 8 + 24
        ' + 25 + 22 + 21 + 24 + 22 + 18.
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("RR:")

    End Sub
End Module
