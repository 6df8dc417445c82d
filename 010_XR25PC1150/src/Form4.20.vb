' Fills TreeView1 with a fixed outline of labels for three diagnostic frames and their fields,
' with no values attached. tree_BOSCH4 first adds three header lines at the root. It then adds one
' root node per frame and hangs each field, or each flag byte with its bit labels, beneath that
' frame. Every nested Add reaches its parent through a hard-coded index path such as
' Nodes(4).Nodes(12), so the root and child collections must be built in exactly this order. Only
' node text and structure are set here; tags, values and selection are left as they are.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region "Bosch tree"

    ''' <summary>
    ''' Expects TreeView1 to have no root nodes yet. Nodes.Add appends, so on a second call the new
    ''' headers land at indices 6 to 8. Nodes(3) and the other paths would then still point into the
    ''' first copy, and its nodes would get children twice.
    ''' </summary>
    Sub tree_BOSCH4()
        'trame 3150:
        TreeView1.Nodes.Add("Addres: 7A")
        ' These header labels get no children. They take root indices 0 to 2, which is why the
        ' first frame node is reached as Nodes(3) below.
        TreeView1.Nodes.Add("Keyword1: B6")
        TreeView1.Nodes.Add("Keyword1: 02")
        '3150
        TreeView1.Nodes.Add("Trame 3150:") 'no3
        ' Nodes(3) is the Trame 3150 node only because exactly three roots precede it. Its eight
        ' children are flat text labels with no grandchildren, indexed 0 to 7 as the trailing
        ' notes record.
        TreeView1.Nodes(3).Nodes.Add("Software:") 'no3 0
        TreeView1.Nodes(3).Nodes.Add("Day:") 'no3 1
        TreeView1.Nodes(3).Nodes.Add("Year:") 'no3 2
        TreeView1.Nodes(3).Nodes.Add("Month:") 'no3 3
        TreeView1.Nodes(3).Nodes.Add("Renault No.:") 'no3 4
        TreeView1.Nodes(3).Nodes.Add("Program:") 'no3 5
        TreeView1.Nodes(3).Nodes.Add("Version:") 'no3 6
        TreeView1.Nodes(3).Nodes.Add("Calibration:") 'no3 7
        'trame 3151:
        TreeView1.Nodes.Add("Trame 3151:") 'no4

        'bits
        TreeView1.Nodes(4).Nodes.Add("FLGPP1:") 'no4 0
        ' Each flag group in this frame gets exactly eight child labels, one per bit as the 'bits'
        ' note says. '---:' holds the place of a position with no name, so the labels after it
        ' keep their positions.
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("SIGNAL MOTEUR ABSENT:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("SIGNAL MOTEUR NON INTER:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("BATTERY VOLTAGE NOT OK:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("BATTERY ABOVE MAX:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("BATTERY BELOW MIN:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("---:")
        ' FLGPM1 sits at child index 1 and repeats the FLGPP1 labels. From here on the frame
        ' alternates a PP group at an even index with its PM partner at the next odd index, 0/1
        ' through 22/23.
        TreeView1.Nodes(4).Nodes.Add("FLGPM1:") 'no4 1
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("SIGNAL MOTEUR ABSENT:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("SIGNAL MOTEUR NON INTER:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("BATTERY VOLTAGE NOT OK:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("BATTERY ABOVE MAX:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("BATTERY BELOW MIN:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("---:")
        ' Worked index: this group is child 2 of Nodes(4), so its fourth label 'ECT:' is reached
        ' as Nodes(4).Nodes(2).Nodes(3). Inserting any group above it would change that path for
        ' this group and every later one.
        TreeView1.Nodes(4).Nodes.Add("FLGPP2:") 'no4 2
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("MAP ABOVE MAX:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("MAP BELOW MIN:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("ECT CO CC+:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("ECT CC-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("IAT CO CC+:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("IAT CC-:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM2:") 'no4 3
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("MAP ABOVE MAX:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("MAP BELOW MIN:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("ECT CO CC+:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("ECT CC-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("IAT CO CC+:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("IAT CC-:")
        ' POS, CLIQ, CLIQ MAX and ADM AIR take positions 0 to 3, and VERLOG takes position 6.
        ' Positions 4, 5 and 7 are fillers, which keep VERLOG at 6.
        TreeView1.Nodes(4).Nodes.Add("FLGPP3:") 'no4 4
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("CLIQ:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("CLIQ MAX:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("ADM AIR:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("VERLOG:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM3:") 'no4 5
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("CLIQ:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("CLIQ MAX:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("ADM AIR:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("VERLOG:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP4:") 'no4 6
        ' Only the first and last positions, 0 and 7, carry names here. The six fillers between
        ' them are what put PBE at index 7.
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("VITESSE:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("PBE:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM4:") 'no4 7
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("VITESSE:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("PBE:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP5:") 'no4 8
        ' REVERSE CC+ is the only named label in this group, at position 3. The other seven
        ' entries are placeholders that keep the count at eight.
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("REVERSE CC+:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM5:") 'no4 9
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("REVERSE CC+:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP6:") 'no4 10
        ' The LAMBDA labels fill positions 0 to 5, leaving 6 and 7 as placeholders.
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA CO:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA CC+:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA CC-:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA RICH:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA LEAN:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("LAMBDA OLD:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM6:") 'no4 11
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CO:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CC+:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CC-:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA RICH:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA LEAN:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("LAMBDA OLD:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP7:") 'no4 12
        ' Injector labels span two groups. Eight fit here, and the ninth, INJECTEUR C CC-, opens
        ' FLGPP8 at position 0, so the BOBINE labels start at position 1 there.
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR A CO:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR A CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR A CC-:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR B CO:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR B CC+:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR B CC-:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR C CO:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("INJECTEUR C CC+:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM7:") 'no4 13
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CC-:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CC+:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CC-:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR C CO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR C CC+:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP8:") 'no4 14
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR C CC-:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE A CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE A CC- CO:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE B CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE B CC- CO:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE C CC+:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BOBINE C CC- CO:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---")
        TreeView1.Nodes(4).Nodes.Add("FLGPM8:") 'no4 15
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("INJECTEUR C CC-:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE A CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE A CC- CO:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE B CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE B CC- CO:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE C CC+:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("BOBINE C CC- CO:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP9:") 'no4 16
        ' The VOYANT, INTERDICTION AC and RELAIS POMPE labels share this group. RELAIS POMPE CC-
        ' does not fit and opens FLGPP10 at position 0.
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("VOYANT CC-:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add(":")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("INTERDICTION AC CO:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("INTERDICTION AC CC+:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("INTERDICTION AC CC-:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("RELAIS POMPE CO:")
        TreeView1.Nodes(4).Nodes(16).Nodes.Add("RELAIS POMPE CC+:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM9:") 'no4 17
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("VOYANT CO CC-:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("VOYANT CC-:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CO:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CC+:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CC-:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("RELAIS POMPE CO:")
        TreeView1.Nodes(4).Nodes(17).Nodes.Add("RELAIS POMPE CC+:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP10:") 'no4 18
        ' Positions 1 to 6 hold the three OUVERTURE and the three FERMETURE VANNE RR labels, each
        ' in the order CO, CC+, CC-. Position 7 is filler.
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("RELAIS POMPE CC-:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("OUVERTURE VANNE RR CO")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("OUVERTURE VANNE RR CC+:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("OUVERTURE VANNE RR CC-:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("FERMETURE VANNE RR CO:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("FERMETURE VANNE RR CC+:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("FERMETURE VANNE RR CC-:")
        TreeView1.Nodes(4).Nodes(18).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM10:") 'no4 19
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("RELAIS POMPE CC-:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CO:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CC+:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CC-:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CO:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CC+:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CC-:")
        TreeView1.Nodes(4).Nodes(19).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP11:") 'no4 20
        ' Here the order is CO, CC-, CC+, unlike the CO, CC+, CC- order in the groups above. The
        ' position of each label must therefore be read from its own lines rather than taken from
        ' a shared pattern.
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("RELAIS CHAUFFAGE SONDE CO:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("RELAIS CHAUFFAGE SONDE CC-:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("RELAIS CHAUFFAGE SONDE CC+:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CO:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC-:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC+:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(20).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM11:") 'no4 21
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CO:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CC-:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CC+:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CO:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC-:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC+:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(21).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("FLGPP12:") 'no4 22
        ' Positions 0 and 6 are fillers, and MEMOIRE closes the group at position 7. This PP/PM
        ' pair at 22/23 holds the last children of Trame 3151, which gives that frame 24 groups.
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("CHECKSUM EEPROM ERRONE:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("EEPROM ANTIVO ERRONE:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("DEFAUT EEPROM:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("CIRCUIT CLIQUETIS:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("CIRCUIT CHARGE BOBINE:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(22).Nodes.Add("MEMOIRE:")
        TreeView1.Nodes(4).Nodes.Add("FLGPM12:") 'no4 23
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("CHECKSUM EEPROM ERRONE:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("EEPROM ANTIVO ERRONE:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("DEFAUT EEPROM:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("CIRCUIT CLIQUETIS:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("CIRCUIT CHARGE BOBINE:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(23).Nodes.Add("MEMOIRE:")

        'trame 3152:
        TreeView1.Nodes.Add("Trame 3152:") 'no5 
        ' Trame 3152 becomes root index 5 because five roots were added before it. Its children at
        ' indices 0 to 6 are groups of eight labels, and those at indices 7 to 25 are single
        ' labels with nothing nested.
        TreeView1.Nodes(5).Nodes.Add("ETAIN1:") 'no5  0
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("VITESSE:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("---:")
        ' ETAIN2 carries the same eight labels as ETAIN1, in the same order.
        TreeView1.Nodes(5).Nodes.Add("ETAIN2:") 'no5  1
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("POS:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("VITESSE:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes.Add("ETALOG1:") 'no5  2
        ' 'PMH:' appears at both position 0 and position 2. The same label list is used by the two
        ' ETALOG groups and by ETAOUT. Duplicate text does not collide, because each node is
        ' reached by its position.
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("MEM:")
        TreeView1.Nodes(5).Nodes.Add("ETALOG2:") 'no5  3
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("MEM:")
        TreeView1.Nodes(5).Nodes.Add("ETAOUT:") 'no5  4
        ' ETAOUT at index 4 reuses the ETALOG label list unchanged.
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("INJ-BVA:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PMH:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("ABS DENT:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("POMPE ESSENCE:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("MEM:")
        'Outputs bits
        TreeView1.Nodes(5).Nodes.Add("FLGPP1:") 'no5  5
        ' The names FLGPP1 and FLGPM1 appear again under this frame at indices 5 and 6, separate
        ' from the Trame 3151 groups with the same names. Here all eight positions are
        ' placeholders, so each group still has eight children like the others.
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM1:") 'no5  6
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        ' From RPM on, each entry is a bare label at its own index, 7 to 25, with nothing nested
        ' under it.
        TreeView1.Nodes(5).Nodes.Add("RPM:") 'no5  7
        TreeView1.Nodes(5).Nodes.Add("VBAT:") 'no5  8
        TreeView1.Nodes(5).Nodes.Add("VITESSE:") 'no5  9
        TreeView1.Nodes(5).Nodes.Add("ECT:") 'no5  10
        TreeView1.Nodes(5).Nodes.Add("IAT:") 'no5  11
        TreeView1.Nodes(5).Nodes.Add("POS:") 'no5  12
        TreeView1.Nodes(5).Nodes.Add("MAP:") 'no5  13
        ' AAP is added here at index 14 and again at index 24. The two are distinct nodes, told
        ' apart only by their position.
        TreeView1.Nodes(5).Nodes.Add("AAP:") 'no5  14
        TreeView1.Nodes(5).Nodes.Add("CHARGE MOTEUR:") 'no5  15
        TreeView1.Nodes(5).Nodes.Add("CONSIGNE RALENTI:") 'no5  16
        TreeView1.Nodes(5).Nodes.Add("CORR CLIQ:") 'no5  17
        TreeView1.Nodes(5).Nodes.Add("RICHESSE:") 'no5  18
        TreeView1.Nodes(5).Nodes.Add("RICHESSE OFFSET:") 'no5  19
        TreeView1.Nodes(5).Nodes.Add("RICHESSE GAIN:") 'no5  20
        TreeView1.Nodes(5).Nodes.Add("RR:") 'no5  21
        TreeView1.Nodes(5).Nodes.Add("RCO RR:") 'no5  22
        TreeView1.Nodes(5).Nodes.Add("APR RR:") 'no5  23
        TreeView1.Nodes(5).Nodes.Add("AAP:") 'no5  24
        ' CORR RR at index 25 is the last node added. Trame 3152 ends with 26 direct children, and
        ' the finished tree has six root nodes.
        TreeView1.Nodes(5).Nodes.Add("CORR RR:") 'no5 25

    End Sub

#End Region

End Class
