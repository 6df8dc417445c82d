''' <summary>
''' Decodes the frame returned by read_trame_31 into Form2's diagnostic tree and its L1G to L20D
''' lamp values. Tree_Fiche_17_X54 must run first, and once: it builds four root nodes, a fixed set
''' of children under root 3, and two command rows in Grid_OBD_Op. Fill_Fiche_17_X54 can then run
''' any number of times. It stores the frame in TRAME_ID, cuts it into two-character fields, and
''' writes each field and its bits over the node texts by index. It then converts selected bytes
''' into flgp1 to flgp4, stat1 and stat2 to set the lamps.
''' </summary>
Module Fiche_17_X54
    ''' <summary>
    ''' Expects TREE_OBD to be empty. Fill_Fiche_17_X54 finds nodes only by position, so the order
    ''' of every Add below is what it relies on: root node 3 is the frame, and its children 0 to 16
    ''' are SOFT, FLGPM1-4, FLGPP1-4, five single bytes, then MODE1-3. Inserting or removing a node
    ''' shifts every later index. Calling this twice appends a second set of nodes and a second pair
    ''' of grid rows.
    ''' </summary>
    Sub Tree_Fiche_17_X54()
        ' Root nodes 0 to 2 hold fixed address and keyword labels. Fill_Fiche_17_X54 never
        ' rewrites them, so they show exactly this text for the life of the tree.
        Form2.TREE_OBD.Nodes.Add("Addres: 29")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 43 - 23")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 31 - 07")
        ' This fourth root is the only one Fill_Fiche_17_X54 touches. Its text is replaced by the
        ' label plus the whole frame, and every decoded field hangs under it as a child.
        Form2.TREE_OBD.Nodes.Add("Trame 31:")

        ' Each flag byte gets eight children, one per bit, and the labels come in pairs, so two
        ' consecutive bits share one label.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("SOFT:")
        ' SOFT, added just above as child 0, gets no children, so FLGPM1 lands at child index 1,
        ' the index the next eight lines use to reach it.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPM1:")
        ' Fill_Fiche_17_X54 rebuilds every label from its own string literal, so text changed here
        ' shows only until the first fill with a long enough frame. Both places must be edited
        ' together.
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("WIRING COOLANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("WIRING COOLANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("WIRING INTERIOR TEMP:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("WIRING INTERIOR TEMP:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("EXTERIOR ELEMENT:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("EXTERIOR ELEMENT:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("INTERIOR ELEMENT:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("INTERIOR ELEMENT:")

        ' FLGPM2 becomes child 2 because SOFT and FLGPM1 come before it. Fill reads this byte at
        ' character 30, that is 24 + 3*2.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("WIRE FAN:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("WIRE FAN:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("WIRE CIRCUL. VALVE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("WIRE CIRCUL. VALVE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("CIRCUIT AIRCON MODE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("CIRCUIT AIRCON MODE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("EVOPARATEUR:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("EVOPARATEUR:")

        ' Child 3, read at character 33. Its first pair of bits is labelled "-:", but Fill still
        ' writes a bit value into those nodes.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("AIR DIVIDER LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("AIR DIVIDER LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("WIRE AIR MIX LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("WIRE AIR MIX LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("SWITCH AR:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("SWITCH AR:")

        ' Child 4, read at character 36. Six of its eight bit nodes are labelled "-:", and only
        ' the last pair is named.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("RELAY FRONT SCREEN:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("RELAY FRONT SCREEN:")

        ' FLGPP1 to FLGPP4 (children 5 to 8) repeat the labels of FLGPM1 to FLGPM4 in the same
        ' order. FLGPP k mirrors FLGPM k but is read four fields, 12 characters, later: FLGPM1 at
        ' 27, FLGPP1 at 39.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("WIRING COOLANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("WIRING COOLANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("WIRING INTERIOR TEMP:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("WIRING INTERIOR TEMP:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("EXTERIOR ELEMENT:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("EXTERIOR ELEMENT:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("INTERIOR ELEMENT:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("INTERIOR ELEMENT:")

        ' Child 6, read at character 42. The same byte also becomes flgp2, which feeds more lamps
        ' than any other converted byte.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("WIRE FAN:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("WIRE FAN:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("WIRE CIRCUL. VALVE:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("WIRE CIRCUL. VALVE:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("CIRCUIT AIRCON MODE:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("CIRCUIT AIRCON MODE:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("EVOPARATEUR:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("EVOPARATEUR:")

        ' Child 7, read at character 45, and copied into flgp3 for lamp L16D.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("AIR DIVIDER LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("AIR DIVIDER LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("WIRE AIR MIX LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("WIRE AIR MIX LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("SWITCH AR:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("SWITCH AR:")

        ' Child 8, read at character 48, the last flag byte. It also becomes flgp4 for lamp L12D.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("RELAY FRONT SCREEN:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("RELAY FRONT SCREEN:")

        ' Children 9 to 13 are single bytes with no children, and Fill overwrites their whole text
        ' each time. Child 9 is read at 51, 10 at 54, 11 at 57, 12 at 60 and 13 at 63.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FAN CONTROL:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("MODE1:")
        ' Index 14 is valid here only because exactly 14 children were added before MODE1: SOFT,
        ' eight flag bytes and five single bytes.
        Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes.Add("-:")
        ' Unlike the flag bytes, each MODE1 bit has its own label rather than sharing one with its
        ' neighbour.
        Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes.Add("/AUTO:")
        Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes.Add("/GMV SLOW:")
        Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes.Add("/GMV FAST:")
        Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes.Add("/T(-) RIGHT:")
        Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes.Add("/T(+) RIGHT:")
        Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes.Add("/T(-) LEFT:")
        Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes.Add("/T(+) LEFT:")

        ' MODE2 is child 15, read at character 69. Its byte also becomes stat2, which drives lamps
        ' L7G, L7D and L20G.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("MODE2:")
        Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes.Add("/ABOVE:")
        Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes.Add("/C/F:")
        Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes.Add("/FRONT DEICER:")
        Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes.Add("/REAR DEICER:")
        Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes.Add("/MODE STOP:")
        Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes.Add("/RECYCLAGE:")
        Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes.Add("/MODE AC:")

        ' MODE3 is child 16, the last child and the last field read, at character 72. No lamp uses
        ' it.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("MODE3:")
        Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes.Add("+ACC:")
        Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes.Add("/DEGRIVAGE:")
        Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes.Add("/INTERIOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes.Add("/UNDER:")

        ' Command list rows hold the code in the first column, the label in the second and "-" in
        ' the third.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
    End Sub

    ''' <summary>
    ''' Reads the frame and writes into the nodes built by Tree_Fiche_17_X54. Without that layout
    ''' the fixed Nodes(...) indices throw ArgumentOutOfRangeException. Fields are two characters
    ''' taken every three characters, so child i of the frame node shows the field starting at
    ''' character 24 + 3*i. For example MODE1 is child 14, at 24 + 42 = 66.
    ''' </summary>
    Sub Fill_Fiche_17_X54()
        'Trame identif: 31 40 67 03 01 030031303133 0A 01 47 343144313132543632202020202020202020332E306D61780281000606400000644040C0000808080000000000000000000000000000000000000000000000000000000000000000000000000000000000032303031353032301800000000000000003135303331313131

        TRAME_ID = read_trame_31()
        ' The length check gates only the tree text. The last field read ends at character 73, so
        ' a frame of 21 to 72 characters still passes the check, and Mid then returns short or
        ' empty strings instead of throwing.
        If Len(TRAME_ID) > 20 Then
            ' The frame node carries the whole raw frame, so bytes that no child decodes stay
            ' visible.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 31:   " & TRAME_ID
            ' Mid is 1-based, so Mid(TRAME_ID, 24, 2) takes characters 24 and 25. SOFT is shown as
            ' raw text with no conversion.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "SOFT:" & Mid(TRAME_ID, 24, 2)
            'FLGPM 1
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "FLGPM1:" & Mid(TRAME_ID, 27, 2)
            ' For child k (0 to 7), binval gets bit number k + 1 of the same field. The same
            ' offset of one holds for every flag byte below.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(0).Text = "WIRING COOLANT:" & binval(Mid(TRAME_ID, 27, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(1).Text = "WIRING COOLANT:" & binval(Mid(TRAME_ID, 27, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(2).Text = "WIRING INTERIOR TEMP:" & binval(Mid(TRAME_ID, 27, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(3).Text = "WIRING INTERIOR TEMP:" & binval(Mid(TRAME_ID, 27, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(4).Text = "EXTERIOR ELEMENT:" & binval(Mid(TRAME_ID, 27, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(5).Text = "EXTERIOR ELEMENT:" & binval(Mid(TRAME_ID, 27, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(6).Text = "INTERIOR ELEMENT:" & binval(Mid(TRAME_ID, 27, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(7).Text = "INTERIOR ELEMENT:" & binval(Mid(TRAME_ID, 27, 2), 8)
            'FLGPM 2
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "FLGPM2:" & Mid(TRAME_ID, 30, 2)
            ' FLGPM2 is field 2, at 24 + 3*2 = 30, and its eight bits follow the same pattern as
            ' FLGPM1.
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(0).Text = "WIRE FAN:" & binval(Mid(TRAME_ID, 30, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(1).Text = "WIRE FAN:" & binval(Mid(TRAME_ID, 30, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(2).Text = "WIRE CIRCUL. VALVE:" & binval(Mid(TRAME_ID, 30, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(3).Text = "WIRE CIRCUL. VALVE:" & binval(Mid(TRAME_ID, 30, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(4).Text = "CIRCUIT AIRCON MODE:" & binval(Mid(TRAME_ID, 30, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(5).Text = "CIRCUIT AIRCON MODE:" & binval(Mid(TRAME_ID, 30, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(6).Text = "EVOPARATEUR:" & binval(Mid(TRAME_ID, 30, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(7).Text = "EVOPARATEUR:" & binval(Mid(TRAME_ID, 30, 2), 8)
            'FLGPM 3
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "FLGPM3:" & Mid(TRAME_ID, 33, 2)
            ' FLGPM3 is read at 33. The bits under "-:" labels are still decoded and shown, so
            ' unnamed bits stay visible.
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(0).Text = "-:" & binval(Mid(TRAME_ID, 33, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(1).Text = "-:" & binval(Mid(TRAME_ID, 33, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(2).Text = "AIR DIVIDER LEFT:" & binval(Mid(TRAME_ID, 33, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(3).Text = "AIR DIVIDER LEFT:" & binval(Mid(TRAME_ID, 33, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(4).Text = "WIRE AIR MIX LEFT:" & binval(Mid(TRAME_ID, 33, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(5).Text = "WIRE AIR MIX LEFT:" & binval(Mid(TRAME_ID, 33, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(6).Text = "SWITCH AR:" & binval(Mid(TRAME_ID, 33, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(7).Text = "SWITCH AR:" & binval(Mid(TRAME_ID, 33, 2), 8)
            'FLGPM 4
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "FLGPM4:" & Mid(TRAME_ID, 36, 2)
            ' FLGPM4 is read at 36: bits 1 to 6 appear under "-:", and bits 7 and 8 under the
            ' relay label.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(0).Text = "-:" & binval(Mid(TRAME_ID, 36, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(1).Text = "-:" & binval(Mid(TRAME_ID, 36, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(2).Text = "-:" & binval(Mid(TRAME_ID, 36, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(3).Text = "-:" & binval(Mid(TRAME_ID, 36, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(4).Text = "-:" & binval(Mid(TRAME_ID, 36, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(5).Text = "-:" & binval(Mid(TRAME_ID, 36, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(6).Text = "RELAY FRONT SCREEN:" & binval(Mid(TRAME_ID, 36, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(7).Text = "RELAY FRONT SCREEN:" & binval(Mid(TRAME_ID, 36, 2), 8)
            'FLGPP 1
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "FLGPP1:" & Mid(TRAME_ID, 39, 2)
            ' FLGPP1 is read at 39 = 24 + 3*5. The same two characters are converted again below
            ' into flgp1 for lamps L11G, L11D, L12G and L19D, so a change of position must be made
            ' in both places.
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(0).Text = "WIRING COOLANT:" & binval(Mid(TRAME_ID, 39, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(1).Text = "WIRING COOLANT:" & binval(Mid(TRAME_ID, 39, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(2).Text = "WIRING INTERIOR TEMP:" & binval(Mid(TRAME_ID, 39, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(3).Text = "WIRING INTERIOR TEMP:" & binval(Mid(TRAME_ID, 39, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(4).Text = "EXTERIOR ELEMENT:" & binval(Mid(TRAME_ID, 39, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(5).Text = "EXTERIOR ELEMENT:" & binval(Mid(TRAME_ID, 39, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(6).Text = "INTERIOR ELEMENT:" & binval(Mid(TRAME_ID, 39, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(7).Text = "INTERIOR ELEMENT:" & binval(Mid(TRAME_ID, 39, 2), 8)
            'FLGPP 2
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "FLGPP2:" & Mid(TRAME_ID, 42, 2)
            ' FLGPP2 is read at 42, and the same field becomes flgp2 below.
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(0).Text = "WIRE FAN:" & binval(Mid(TRAME_ID, 42, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(1).Text = "WIRE FAN:" & binval(Mid(TRAME_ID, 42, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(2).Text = "WIRE CIRCUL. VALVE:" & binval(Mid(TRAME_ID, 42, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(3).Text = "WIRE CIRCUL. VALVE:" & binval(Mid(TRAME_ID, 42, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(4).Text = "CIRCUIT AIRCON MODE:" & binval(Mid(TRAME_ID, 42, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(5).Text = "CIRCUIT AIRCON MODE:" & binval(Mid(TRAME_ID, 42, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(6).Text = "EVOPARATEUR:" & binval(Mid(TRAME_ID, 42, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(7).Text = "EVOPARATEUR:" & binval(Mid(TRAME_ID, 42, 2), 8)
            'FLGPP 3
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "FLGPP3:" & Mid(TRAME_ID, 45, 2)
            ' FLGPP3 is read at 45 and reused below as flgp3.
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(0).Text = "-:" & binval(Mid(TRAME_ID, 45, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(1).Text = "-:" & binval(Mid(TRAME_ID, 45, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(2).Text = "AIR DIVIDER LEFT:" & binval(Mid(TRAME_ID, 45, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(3).Text = "AIR DIVIDER LEFT:" & binval(Mid(TRAME_ID, 45, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(4).Text = "WIRE AIR MIX LEFT:" & binval(Mid(TRAME_ID, 45, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(5).Text = "WIRE AIR MIX LEFT:" & binval(Mid(TRAME_ID, 45, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(6).Text = "SWITCH AR:" & binval(Mid(TRAME_ID, 45, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(7).Text = "SWITCH AR:" & binval(Mid(TRAME_ID, 45, 2), 8)
            'FLGPP 4
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "FLGPP4:" & Mid(TRAME_ID, 48, 2)
            ' FLGPP4 is read at 48 and reused below as flgp4.
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(0).Text = "-:" & binval(Mid(TRAME_ID, 48, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(1).Text = "-:" & binval(Mid(TRAME_ID, 48, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(2).Text = "-:" & binval(Mid(TRAME_ID, 48, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(3).Text = "-:" & binval(Mid(TRAME_ID, 48, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(4).Text = "-:" & binval(Mid(TRAME_ID, 48, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(5).Text = "-:" & binval(Mid(TRAME_ID, 48, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(6).Text = "RELAY FRONT SCREEN:" & binval(Mid(TRAME_ID, 48, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(7).Text = "RELAY FRONT SCREEN:" & binval(Mid(TRAME_ID, 48, 2), 8)
            'TWEA
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "-:" & Mid(TRAME_ID, 51, 2)
            'TEVA
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "TEMPERATURE EVAPORATEUR:" & Format(Val("&h" & Mid(TRAME_ID, 54, 2)) * 0.7 - 2, "#000.0")
            ' The evaporator temperature above is the byte read as hex, times 0.7, minus 2,
            ' formatted as "#000.0". Hex 64 = 100 gives 68.0, shown as "068.0". Hex 00 gives
            ' "-002.0", and hex FF gives "176.5".
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "-:" & Mid(TRAME_ID, 57, 2)
            ' Children 11 and 12, at 57 and 60, are shown raw. Neither is converted, and no lamp
            ' uses them.
            Form2.TREE_OBD.Nodes(3).Nodes(12).Text = "-:" & Mid(TRAME_ID, 60, 2)
            'TFAN
            Form2.TREE_OBD.Nodes(3).Nodes(13).Text = "FAN CONTROL:" & Format(Val("&h" & Mid(TRAME_ID, 63, 2)) * 0.8, "#000.0")
            'stat1
            Form2.TREE_OBD.Nodes(3).Nodes(14).Text = "MODE1:" & Mid(TRAME_ID, 66, 2)
            ' The fan value above is the byte times 0.8 in the same format. Hex 64 = 100 gives
            ' "080.0", and hex FF = 255 gives "204.0".
            Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes(0).Text = "-:" & binval(Mid(TRAME_ID, 66, 2), 1)
            ' MODE1 bits 2 to 8 are named. The same field at 66 becomes stat1 below, feeding lamps
            ' L5D, L6D, L8G, L8D, L9G, L9D, L10G and L10D.
            Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes(1).Text = "/AUTO:" & binval(Mid(TRAME_ID, 66, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes(2).Text = "/GMV SLOW:" & binval(Mid(TRAME_ID, 66, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes(3).Text = "/GMV FAST:" & binval(Mid(TRAME_ID, 66, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes(4).Text = "/T(-) RIGHT:" & binval(Mid(TRAME_ID, 66, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes(5).Text = "/T(+) RIGHT:" & binval(Mid(TRAME_ID, 66, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes(6).Text = "/T(-) LEFT:" & binval(Mid(TRAME_ID, 66, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Nodes(7).Text = "/T(+) LEFT:" & binval(Mid(TRAME_ID, 66, 2), 8)
            'stat2
            Form2.TREE_OBD.Nodes(3).Nodes(15).Text = "MODE2:" & Mid(TRAME_ID, 69, 2)
            ' MODE2 is read at 69 = 24 + 3*15 and reused below as stat2.
            Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes(0).Text = "-:" & binval(Mid(TRAME_ID, 69, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes(1).Text = "/ABOVE:" & binval(Mid(TRAME_ID, 69, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes(2).Text = "/C/F:" & binval(Mid(TRAME_ID, 69, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes(3).Text = "/FRONT DEICER:" & binval(Mid(TRAME_ID, 69, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes(4).Text = "/REAR DEICER:" & binval(Mid(TRAME_ID, 69, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes(5).Text = "/MODE STOP:" & binval(Mid(TRAME_ID, 69, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes(6).Text = "/RECYCLAGE:" & binval(Mid(TRAME_ID, 69, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(15).Nodes(7).Text = "/MODE AC:" & binval(Mid(TRAME_ID, 69, 2), 8)
            'stat3
            Form2.TREE_OBD.Nodes(3).Nodes(16).Text = "MODE3:" & Mid(TRAME_ID, 72, 2)
            ' MODE3 at 72 covers characters 72 and 73, the furthest point any Mid in this method
            ' reaches.
            Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes(0).Text = "-:" & binval(Mid(TRAME_ID, 72, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes(1).Text = "-:" & binval(Mid(TRAME_ID, 72, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes(2).Text = "-:" & binval(Mid(TRAME_ID, 72, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes(3).Text = "+APC:" & binval(Mid(TRAME_ID, 72, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes(4).Text = "+ACC:" & binval(Mid(TRAME_ID, 72, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes(5).Text = "/DEGRIVAGE:" & binval(Mid(TRAME_ID, 72, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes(6).Text = "/INTERIOR:" & binval(Mid(TRAME_ID, 72, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(16).Nodes(7).Text = "/UNDER:" & binval(Mid(TRAME_ID, 72, 2), 8)
        End If
        ' These lines run outside the length check, so the lamps are set on every call. They come
        ' only from the FLGPP bytes (characters 39 to 48) and from MODE1 and MODE2. The FLGPM and
        ' MODE3 bytes feed the tree but no lamp.
        flgp1 = HexToBin(Mid(TRAME_ID, 39, 2))
        ' Each of these converts again the same two characters the tree decoded above. TRAME_ID is
        ' not re-read, so tree and lamps reflect the same frame. With a frame of 20 characters or
        ' fewer, each Mid here returns an empty string, because every start position lies beyond
        ' the end.
        flgp2 = HexToBin(Mid(TRAME_ID, 42, 2))
        flgp3 = HexToBin(Mid(TRAME_ID, 45, 2))
        flgp4 = HexToBin(Mid(TRAME_ID, 48, 2))
        stat1 = HexToBin(Mid(TRAME_ID, 66, 2))
        stat2 = HexToBin(Mid(TRAME_ID, 69, 2))

        ' These lamp states are fixed and not read from the frame.
        Form2.L1G = 0
        ' L1D is the only lamp in this block held at 1, and the other fixed lamps here are 0.
        ' These are numeric values, while lamps set from Mid get one-character strings.
        Form2.L1D = 1
        Form2.L2G = 0
        Form2.L2D = 0
        Form2.L3G = 0
        Form2.L3D = 0
        Form2.L4G = 0
        Form2.L4D = 0

        ' Each lamp takes one character, at position 1 to 8, of a HexToBin string. If the string
        ' is shorter than the position, the lamp gets an empty string.
        Form2.L5G = Mid(flgp2, 1, 1)
        ' L5G and L6G both take character 1 of flgp2, so they always match.
        Form2.L5D = Mid(stat1, 3, 1)
        Form2.L6G = Mid(flgp2, 1, 1)
        ' L6D reads stat1 character 1, while L8D and L5D read characters 2 and 3. Character 4 of
        ' stat1 feeds no lamp.
        Form2.L6D = Mid(stat1, 1, 1)
        ' Both L7 lamps come from stat2, from characters 8 and 5, not from two adjacent
        ' characters.
        Form2.L7G = Mid(stat2, 8, 1)
        Form2.L7D = Mid(stat2, 5, 1)
        ' L8G and L10D both read stat1 character 8, so they always show the same value.
        Form2.L8G = Mid(stat1, 8, 1)
        Form2.L8D = Mid(stat1, 2, 1)
        ' L9G and L9D use stat1 characters 6 and 5, and L10G then takes character 7.
        Form2.L9G = Mid(stat1, 6, 1)
        Form2.L9D = Mid(stat1, 5, 1)
        Form2.L10G = Mid(stat1, 7, 1)
        Form2.L10D = Mid(stat1, 8, 1)

        ' A lamp driven by a pair of bits is on when either bit is "1". The test compares against
        ' the character "1", so any other character counts as off.
        If Mid(flgp1, 7, 1) = "1" Or Mid(flgp1, 8, 1) = "1" Then
            ' Example: if flgp1 is "00000010", character 7 is "1" and L11G becomes "1". With
            ' "00000000" both tests fail and it becomes "0". Unlike the fixed lamps, this branch
            ' always writes a string.
            Form2.L11G = "1"
        Else
            Form2.L11G = "0"
        End If

        ' Characters 5 and 6 of flgp1 drive L11D, the pair just before the one used for L11G.
        If Mid(flgp1, 5, 1) = "1" Or Mid(flgp1, 6, 1) = "1" Then
            Form2.L11D = "1"
        Else
            Form2.L11D = "0"
        End If

        ' L12G checks characters 2 and 3 of flgp1. Character 1 of flgp1 feeds no lamp in this
        ' method.
        If Mid(flgp1, 2, 1) = "1" Or Mid(flgp1, 3, 1) = "1" Then
            Form2.L12G = "1"
        Else
            Form2.L12G = "0"
        End If

        ' L12D is the only lamp taken from flgp4, and it uses that string's last two characters.
        If Mid(flgp4, 7, 1) = "1" Or Mid(flgp4, 8, 1) = "1" Then
            Form2.L12D = "1"
        Else
            Form2.L12D = "0"
        End If

        Form2.L13G = 0
        ' L13D and L19G both read flgp2 character 4, so they always match. Characters 6 to 8 of
        ' flgp2 feed no lamp.
        Form2.L13D = Mid(flgp2, 4, 1)
        Form2.L14G = 0
        Form2.L14D = 0
        Form2.L15G = 0
        Form2.L15D = 0

        ' L16D checks characters 6 and 7 of flgp3, and flgp3 feeds no other lamp. L16G is then
        ' fixed at "0" as a string, not the number 0 used for the other fixed lamps.
        If Mid(flgp3, 6, 1) = "1" Or Mid(flgp3, 7, 1) = "1" Then
            Form2.L16D = "1"
        Else
            Form2.L16D = "0"
        End If
        Form2.L16G = "0"

        ' Characters 2 and 3 of flgp2 are split across the two L17 lamps, one character each.
        Form2.L17G = Mid(flgp2, 2, 1)
        Form2.L17D = Mid(flgp2, 3, 1)
        ' L18G and L18D read the same character 5 of flgp2, so both always show the same state.
        Form2.L18G = Mid(flgp2, 5, 1)
        Form2.L18D = Mid(flgp2, 5, 1)

        Form2.L19G = Mid(flgp2, 4, 1)
        ' L19D takes a single flgp1 character directly, without the either-bit test used for L11G,
        ' L11D and L12G.
        Form2.L19D = Mid(flgp1, 4, 1)

        ' L20G is the only lamp read from stat2 character 6, and L20D is fixed at 0.
        Form2.L20G = Mid(stat2, 6, 1)
        Form2.L20D = 0
    End Sub
End Module
