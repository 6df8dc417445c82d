' Fills TreeView1 with a fixed tree of text labels for one diagnostic layout: three header lines,
' then three frame nodes, each holding groups of labelled entries. No values are read or computed
' here, and nothing is filled in beyond the label text. Each child is reached through its parent's
' numeric position, such as Nodes(4).Nodes(12), rather than by a stored reference. So every parent
' must be added before its children, and the order of the Add calls fixes every index. Any code
' that locates a node by position depends on this exact order and count.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole tree in one pass. The indices assume TreeView1 has no root nodes when this
    ''' runs: the first Add must land at root 0, so that the frame nodes become roots 3, 4 and 5.
    ''' With roots already present, Nodes(3) to Nodes(5) would refer to other nodes, or the indexer
    ''' would throw if too few exist. Calling this twice does not clear the tree: the second call
    ''' appends new roots, while its child Adds go back into the first copy's nodes at indices 3 to
    ''' 5.
    ''' </summary>
    Public Sub tree_BOSCH4()
        ' The address and the two keywords are fixed text typed into the labels. They are not
        ' taken from any connection or variable, so changing them means editing these strings.
        TreeView1.Nodes.Add("Addres: 7A")
        TreeView1.Nodes.Add("Keyword1: B6")
        TreeView1.Nodes.Add("Keyword2: 02")
        ' The three Adds above make this root index 3, which is the index the next eight lines use
        ' to reach it. Inserting or removing a root before this line would send these children to
        ' the wrong node.
        TreeView1.Nodes.Add("Trame 3150:")
        ' These eight entries become children 0 to 7 of the root at index 3, in the order written.
        ' For example, Year is child 2 and Calibration is child 7.
        TreeView1.Nodes(3).Nodes.Add("Software:")
        TreeView1.Nodes(3).Nodes.Add("Day:")
        TreeView1.Nodes(3).Nodes.Add("Year:")
        TreeView1.Nodes(3).Nodes.Add("Month:")
        TreeView1.Nodes(3).Nodes.Add("Renault No.:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        ' Becomes root index 4. It holds 24 groups, added in pairs: FLGPP n sits at child index
        ' 2(n-1) and FLGPM n at 2n-1. For example, FLGPP7 is child 12, FLGPM7 is child 13, and
        ' FLGPM12 is the last, at 23.
        TreeView1.Nodes.Add("Trame 3151:")
        'FLGPP1:
        TreeView1.Nodes(4).Nodes.Add("FLGPP1:")
        ' Nodes(4).Nodes(0) exists only because FLGPP1 was added on the line above. Each group is
        ' created first, then addressed by its number for its own eight children.
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("SIGNAL MOTEUR ABSENT:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("SIGNAL MOTEUR NON INTER:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("BATTERY VOLTAGE NOT OK:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("BATTERY ABOVE MAX:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("BATTERY BELOW MIN:")
        ' The "---:" entries hold no name, but they still count as children. They keep each group
        ' at eight entries, so every slot has the same position in FLGPP1 and in its pair FLGPM1.
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")
        'FLGPM1:
        TreeView1.Nodes(4).Nodes.Add("FLGPM1:")
        ' FLGPM1 repeats FLGPP1 label for label. The same slot index names the same item in both
        ' groups, for example index 2 is BATTERY VOLTAGE NOT OK in each.
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("SIGNAL MOTEUR ABSENT:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("SIGNAL MOTEUR NON INTER:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("BATTERY VOLTAGE NOT OK:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("BATTERY ABOVE MAX:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("BATTERY BELOW MIN:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("---:")
        'FLGPP2:
        TreeView1.Nodes(4).Nodes.Add("FLGPP2:")
        ' FLGPP2 is child index 2 of the root at index 4. Its first label is MAP, and MAP ABOVE
        ' MAX and MAP BELOW MIN follow at indices 1 and 2.
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("MAP ABOVE MAX:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("MAP BELOW MIN:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("ECT CO CC+:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("ECT CC-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("IAT CO CC+:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("IAT CC-:")
        'FLGPM2:
        TreeView1.Nodes(4).Nodes.Add("FLGPM2:")
        ' FLGPM2 is index 3, pairing with FLGPP2, and keeps the same eight labels in the same
        ' order.
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("MAP ABOVE MAX:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("MAP BELOW MIN:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("ECT CO CC+:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("ECT CC-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("IAT CO CC+:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("IAT CC-:")
        'FLGPP3:
        TreeView1.Nodes(4).Nodes.Add("FLGPP3:")
        ' FLGPP3 is index 4. Slots 4, 5 and 7 are "---:", so VERLOG stays at slot 6 rather than
        ' moving up.
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("CLIQ:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("CLIQ MAX:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("ADM AIR:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("VERLOG:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        'FLGPM3:
        TreeView1.Nodes(4).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("CLIQ:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("CLIQ MAX:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("ADM AIR:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("VERLOG:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        'FLGPP4:
        TreeView1.Nodes(4).Nodes.Add("FLGPP4:")
        ' FLGPP4 has only two named slots: VITESSE first and PBE last at index 7. The six "---:"
        ' entries between them keep PBE at that position.
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("VITESSE:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("PBE:")
        'FLGPM4:
        TreeView1.Nodes(4).Nodes.Add("FLGPM4:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("VITESSE:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("PBE:")
        'FLGPP5:
        TreeView1.Nodes(4).Nodes.Add("FLGPP5:")
        ' FLGPP5, child index 8, names only slot 3 (REVERSE CC+). The other seven entries are
        ' "---:".
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("REVERSE CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        'FLGPM5:
        TreeView1.Nodes(4).Nodes.Add("FLGPM5:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("REVERSE CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        'FLGPP6:
        TreeView1.Nodes(4).Nodes.Add("FLGPP6:")
        ' FLGPP6 is index 10. Its six LAMBDA entries fill slots 0 to 5, and two "---:" entries
        ' complete the eight.
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA CO:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA CC+:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA CC-:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA RICH:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA LEAN:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA OLD:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("---:")
        'FLGPM6:
        TreeView1.Nodes(4).Nodes.Add("FLGPM6:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CO:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CC+:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CC-:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA RICH:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA LEAN:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA OLD:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        'FLGPP7:
        TreeView1.Nodes(4).Nodes.Add("FLGPP7:")
        ' FLGPP7, index 12, ends with INJECTEUR C CC+ at slot 7. INJECTEUR C CC- does not fit here
        ' and opens FLGPP8 instead, because each group has exactly eight entries.
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR A CO:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR A CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR A CC-:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR B CO:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR B CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR B CC-:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR C CO:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR C CC+:")
        'FLGPM7:
        TreeView1.Nodes(4).Nodes.Add("FLGPM7:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CC-:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CC-:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR C CO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR C CC+:")
        'FLGPP8:
        TreeView1.Nodes(4).Nodes.Add("FLGPP8:")
        ' Slot 0 of FLGPP8 continues the injector set from FLGPP7. The BOBINE entries then fill
        ' slots 1 to 6.
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR C CC-:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE A CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE A CC- CO:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE B CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE B CC- CO:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE C CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE C CC- CO:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---")
        'FLGPM8:
        TreeView1.Nodes(4).Nodes.Add("FLGPM8:")
        ' FLGPM8, index 15, carries the same split: INJECTEUR C CC- at slot 0, then the BOBINE
        ' entries.
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("INJECTEUR C CC-:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE A CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE A CC- CO:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE B CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE B CC- CO:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE C CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE C CC- CO:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        'FLGPP9:
        TreeView1.Nodes(4).Nodes.Add("FLGPP9:")
        ' FLGPP9 is index 16. Its last two slots start the RELAIS POMPE set, which finishes at
        ' slot 0 of FLGPP10.
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("VOYANT CC-:")
        ' A slot can hold almost any text. This entry still counts as slot 2, so the INTERDICTION
        ' AC entries stay at 3 to 5.
        TreeView1.Nodes(4).Nodes(16).Nodes.Add(":")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("INTERDICTION AC CO:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("INTERDICTION AC CC+:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("INTERDICTION AC CC-:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("RELAIS POMPE CO:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("RELAIS POMPE CC+:")
        'FLGPM9:
        TreeView1.Nodes(4).Nodes.Add("FLGPM9:")
        ' FLGPM9, index 17, uses "---:" at slot 2. Its other seven labels match FLGPP9 at the same
        ' positions.
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("VOYANT CC-:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CO:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CC+:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CC-:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("RELAIS POMPE CO:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("RELAIS POMPE CC+:")
        ' FLGPP10:
        TreeView1.Nodes(4).Nodes.Add("FLGPP10:")
        ' FLGPP10 is index 18. Slot 0 completes the RELAIS POMPE set from FLGPP9, and the
        ' OUVERTURE and FERMETURE VANNE RR entries follow at slots 1 to 6.
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("RELAIS POMPE CC-:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("OUVERTURE VANNE RR CO")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("OUVERTURE VANNE RR CC+:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("OUVERTURE VANNE RR CC-:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("FERMETURE VANNE RR CO:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("FERMETURE VANNE RR CC+:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("FERMETURE VANNE RR CC-:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("---:")
        'FLGPM10:
        TreeView1.Nodes(4).Nodes.Add("FLGPM10:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("RELAIS POMPE CC-:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CO:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CC+:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CC-:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CO:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CC+:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CC-:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("---:")
        'FLGPP11:
        TreeView1.Nodes(4).Nodes.Add("FLGPP11:")
        ' FLGPP11 is index 20. Its six named entries sit in slots 0 to 5, with CO, CC- and CC+ in
        ' that order for both the RELAIS and PURGE sets.
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("RELAIS CHAUFFAGE SONDE CO:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("RELAIS CHAUFFAGE SONDE CC-:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("RELAIS CHAUFFAGE SONDE CC+:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CO:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC-:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC+:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("---:")
        'FLGPM11:
        TreeView1.Nodes(4).Nodes.Add("FLGPM11:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CO:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CC-:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CC+:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CO:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC-:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC+:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("---:")
        'FLGPP12:
        TreeView1.Nodes(4).Nodes.Add("FLGPP12:")
        ' FLGPP12, index 22, is the last FLGPP group under this frame. Slot 0 is "---:", so
        ' CHECKSUM EEPROM ERRONE is slot 1 and MEMOIRE is slot 7.
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("CHECKSUM EEPROM ERRONE:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("EEPROM ANTIVO ERRONE:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("DEFAUT EEPROM:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("CIRCUIT CLIQUETIS:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("CIRCUIT CHARGE BOBINE:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("MEMOIRE:")
        'FLGPM12:
        TreeView1.Nodes(4).Nodes.Add("FLGPM12:")
        ' FLGPM12 is child index 23, the final group of the root at index 4. Nothing else is added
        ' under that root after it.
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("CHECKSUM EEPROM ERRONE:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("EEPROM ANTIVO ERRONE:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("DEFAUT EEPROM:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("CIRCUIT CLIQUETIS:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("CIRCUIT CHARGE BOBINE:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("MEMOIRE:")
        'Trame 3152:
        TreeView1.Nodes.Add("Trame 3152:")
        ' ETAIN1 is child 0 of the root at index 5, and the following lines add its eight entries.
        TreeView1.Nodes(5).Nodes.Add("ETAIN1:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("VITESSE:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("---:")
        'ETAIN2:
        TreeView1.Nodes(5).Nodes.Add("ETAIN2:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("VITESSE:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("---:")
        'ETALOG1:
        TreeView1.Nodes(5).Nodes.Add("ETALOG1:")
        ' Labels need not be unique. PMH appears at both slot 0 and slot 2 of ETALOG1, and the two
        ' nodes are told apart only by position.
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("MEM:")
        'ETALOG2:
        TreeView1.Nodes(5).Nodes.Add("ETALOG2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("MEM:")
        'ETAOUT:
        TreeView1.Nodes(5).Nodes.Add("ETAOUT:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("MEM:")
        'FLGPP1:
        TreeView1.Nodes(5).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        'FLGPM1:
        TreeView1.Nodes(5).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        ' These entries have no children and are added straight to the root at index 5, after its
        ' seven groups. RPM is therefore child 7 and CORR RR child 25. Adding a group before this
        ' line would shift every one of these indices by one.
        TreeView1.Nodes(5).Nodes.Add("RPM:")
        TreeView1.Nodes(5).Nodes.Add("VBAT:")
        TreeView1.Nodes(5).Nodes.Add("VITESSE:")
        TreeView1.Nodes(5).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes.Add("IAT:")
        TreeView1.Nodes(5).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes.Add("MAP:")
        ' AAP appears twice among these entries, at index 14 here and at index 24 further down.
        ' Only the index tells the two nodes apart.
        TreeView1.Nodes(5).Nodes.Add("AAP:")
        TreeView1.Nodes(5).Nodes.Add("CHARGE MOTEUR:")
        TreeView1.Nodes(5).Nodes.Add("CONSIGNE RALENTI:")
        TreeView1.Nodes(5).Nodes.Add("CORR CLIQ:")
        TreeView1.Nodes(5).Nodes.Add("RICHESSE:")
        TreeView1.Nodes(5).Nodes.Add("RICHESSE OFFSET:")
        TreeView1.Nodes(5).Nodes.Add("RICHESSE GAIN:")
        ' RR, RCO RR and APR RR take indices 21, 22 and 23. The second AAP follows at 24.
        TreeView1.Nodes(5).Nodes.Add("RR:")
        TreeView1.Nodes(5).Nodes.Add("RCO RR:")
        TreeView1.Nodes(5).Nodes.Add("APR RR:")
        TreeView1.Nodes(5).Nodes.Add("AAP:")
        ' CORR RR is the last node added, at index 25 of the root at index 5. The tree is now
        ' complete, with six roots in total.
        TreeView1.Nodes(5).Nodes.Add("CORR RR:")
    End Sub

End Class
