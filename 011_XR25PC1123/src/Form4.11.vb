' Builds the label skeleton of a TreeView for two ECU diagnostic screens: one lays out eight
' engine-control frames, the other the airbag unit's header and three frames. Each method only
' appends nodes whose text ends in a colon; nothing here reads data or fills in values. Both
' methods reach their parent nodes by fixed positions such as TreeView1.Nodes(3) or
' Nodes(4).Nodes(9), and neither clears the tree first. So TreeView1 must be empty when either one
' is called, and only one of them may fill it. Otherwise the children go under the wrong root
' nodes.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    'TREE VIEW MP7
    Sub tree_BOSCHMP7()

        ' The first root added becomes index 0 only when TreeView1 starts empty. If the tree
        ' already held the six roots that tree_AIRBAG creates, this node would land at index 6.
        ' The next line's child would then go under the airbag "Addres" node instead.
        TreeView1.Nodes.Add("Trame 2180:")
        ' The 2180 frame gets eight child labels, from ECU to Reserve, at child indexes 0 to 7.
        ' This is the only frame here with no leading RDEF entry.
        TreeView1.Nodes(0).Nodes.Add("ECU:")
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Hardware:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")
        TreeView1.Nodes(0).Nodes.Add("Calibration:")
        TreeView1.Nodes(0).Nodes.Add("RDEF:")
        TreeView1.Nodes(0).Nodes.Add("Reserve:")


        'record 1
        'cmp /system ok/
        TreeView1.Nodes.Add("Trame 21B0:")
        ' The 21B0 frame holds 24 children: RDEF at index 0, then FLGPP and FLGPM alternating.
        ' FLGPP runs 1 to 12 and FLGPM runs 1 to 11, so the list ends on FLGPP12 with no matching
        ' FLGPM12. For example, FLGPP1 is child 1, FLGPM1 is child 2, and FLGPP12 is child 23.
        TreeView1.Nodes(1).Nodes.Add("RDEF:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM4:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP5:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM5:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM6:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM7:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM8:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM9:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP10:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM10:")
        TreeView1.Nodes(1).Nodes.Add("FLGPP11:")
        TreeView1.Nodes(1).Nodes.Add("FLGPM11:")
        ' FLGPP12 is the last of the 24 children. The 21C0 frame below repeats this exact sequence
        ' label for label.
        TreeView1.Nodes(1).Nodes.Add("FLGPP12:")


        'record 2
        'val /mesure/
        TreeView1.Nodes.Add("Trame 21B1:")
        ' The 21B1 frame holds 25 children. Some labels appear twice (FLGPP6, THROTTLE), so two
        ' children can share the same text and can only be told apart by index.
        TreeView1.Nodes(2).Nodes.Add("RDEF:")
        TreeView1.Nodes(2).Nodes.Add("ETAIN1:")
        TreeView1.Nodes(2).Nodes.Add("ETAIN2:")
        TreeView1.Nodes(2).Nodes.Add("ETALOG1:")
        TreeView1.Nodes(2).Nodes.Add("ETALOG2:")
        ' These seven FLGPP lines take children 5 to 11, counting the second FLGPP6. RPM therefore
        ' lands at child 12. Dropping or adding one line here moves every later child, VBAT
        ' through RR, by one position.
        TreeView1.Nodes(2).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP5:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(2).Nodes.Add("FLGPP6:")
        ' The measurement labels from RPM down to RR fill children 12 to 24. The same run, in the
        ' same order, follows ETALOG2 in the 21C2 frame.
        TreeView1.Nodes(2).Nodes.Add("RPM:")
        TreeView1.Nodes(2).Nodes.Add("VBAT:")
        TreeView1.Nodes(2).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(2).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(2).Nodes.Add("MAP:")
        TreeView1.Nodes(2).Nodes.Add("AAP:")
        TreeView1.Nodes(2).Nodes.Add("ECT:")
        TreeView1.Nodes(2).Nodes.Add("IAT:")
        TreeView1.Nodes(2).Nodes.Add("VITESSE:")
        ' "---:" entries are placeholders with no named quantity. They still count as children, so
        ' the later labels keep their positions.
        TreeView1.Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(2).Nodes.Add("RESERVE:")
        TreeView1.Nodes(2).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(2).Nodes.Add("RR:")

        'record 3
        'cpma /parametres normaux/
        TreeView1.Nodes.Add("Trame 21B2:")
        ' The 21B2 frame holds 22 children. It covers FLGPP7 to FLGPP12 and has RR twice and
        ' several "---:" placeholders. The 21C1 frame below repeats this list entry for entry, so
        ' a change to one leaves the two layouts different unless both are edited.
        TreeView1.Nodes(3).Nodes.Add("RDEF:")
        TreeView1.Nodes(3).Nodes.Add("ETALOG1:")
        TreeView1.Nodes(3).Nodes.Add("ETALOG2:")
        TreeView1.Nodes(3).Nodes.Add("ETAOUT1:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP10:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP11:")
        TreeView1.Nodes(3).Nodes.Add("FLGPP12")
        TreeView1.Nodes(3).Nodes.Add("RPM:")
        ' The two RR children sit at indexes 11 and 12 and have identical text.
        TreeView1.Nodes(3).Nodes.Add("RR:")
        TreeView1.Nodes(3).Nodes.Add("RR:")
        TreeView1.Nodes(3).Nodes.Add("AIR:")
        TreeView1.Nodes(3).Nodes.Add("PURGE CANISTER:")
        TreeView1.Nodes(3).Nodes.Add("MS INJ:")
        TreeView1.Nodes(3).Nodes.Add("CONS:")
        TreeView1.Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes.Add("AVANCE:")
        TreeView1.Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes.Add("---:")


        'record 4
        'ajs /affichages suppl./
        TreeView1.Nodes.Add("Trame 21B3:")
        ' The 21B3 frame holds 21 children. RR appears three times: at indexes 6 and 7, and again
        ' at 14, just before RR GAIN and RR OFFSET.
        TreeView1.Nodes(4).Nodes.Add("RDEF:")
        TreeView1.Nodes(4).Nodes.Add("VBAT:")
        TreeView1.Nodes(4).Nodes.Add("ECT:")
        TreeView1.Nodes(4).Nodes.Add("IAT:")
        TreeView1.Nodes(4).Nodes.Add("TEMP ECHAP:")
        TreeView1.Nodes(4).Nodes.Add("RPM:")
        TreeView1.Nodes(4).Nodes.Add("RR:")
        TreeView1.Nodes(4).Nodes.Add("RR:")
        TreeView1.Nodes(4).Nodes.Add("MS INJ:")
        TreeView1.Nodes(4).Nodes.Add("CONS:")
        TreeView1.Nodes(4).Nodes.Add("POS:")
        TreeView1.Nodes(4).Nodes.Add("MAP:")
        TreeView1.Nodes(4).Nodes.Add("AAP:")
        TreeView1.Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("RR:")
        TreeView1.Nodes(4).Nodes.Add("RR GAIN:")
        TreeView1.Nodes(4).Nodes.Add("RR OFFSET:")
        TreeView1.Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes.Add("AVANCE:")
        TreeView1.Nodes(4).Nodes.Add("---:")


        'record 5
        'cmpa /systeme en panne/
        TreeView1.Nodes.Add("Trame 21C0:")
        ' The 21C0 frame repeats the 24-entry RDEF/FLGPP/FLGPM layout of 21B0 under root index 5.
        TreeView1.Nodes(5).Nodes.Add("RDEF:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP1:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP4:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM4:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP5:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM5:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP6:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM6:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM7:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM8:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM9:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP10:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM10:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP11:")
        TreeView1.Nodes(5).Nodes.Add("FLGPM11:")
        TreeView1.Nodes(5).Nodes.Add("FLGPP12:")

        'record 6

        'val /parametres en panne/
        TreeView1.Nodes.Add("Trame 21C1:")
        ' The 21C1 frame, root index 6, copies the 22 labels of 21B2. ETAOUT1 is child 3 and
        ' AVANCE is child 18.
        TreeView1.Nodes(6).Nodes.Add("RDEF:")
        TreeView1.Nodes(6).Nodes.Add("ETALOG1:")
        TreeView1.Nodes(6).Nodes.Add("ETALOG2:")
        TreeView1.Nodes(6).Nodes.Add("ETAOUT1:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP7:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP8:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP9:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP10:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP11:")
        TreeView1.Nodes(6).Nodes.Add("FLGPP12")
        TreeView1.Nodes(6).Nodes.Add("RPM:")
        TreeView1.Nodes(6).Nodes.Add("RR:")
        TreeView1.Nodes(6).Nodes.Add("RR:")
        TreeView1.Nodes(6).Nodes.Add("AIR:")
        TreeView1.Nodes(6).Nodes.Add("PURGE CANISTER:")
        TreeView1.Nodes(6).Nodes.Add("MS INJ:")
        TreeView1.Nodes(6).Nodes.Add("CONS:")
        TreeView1.Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes.Add("AVANCE:")
        TreeView1.Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes.Add("---:")

        'record 7
        'val /mesure P0/

        TreeView1.Nodes.Add("Trame 21C2:")
        ' The 21C2 frame, root index 7, is the 21B1 list without the seven FLGPP children. It has
        ' 18 entries, so RPM is child 5 here, not 12.
        TreeView1.Nodes(7).Nodes.Add("RDEF:")
        TreeView1.Nodes(7).Nodes.Add("ETAIN1:")
        TreeView1.Nodes(7).Nodes.Add("ETAIN2:")
        TreeView1.Nodes(7).Nodes.Add("ETALOG1:")
        TreeView1.Nodes(7).Nodes.Add("ETALOG2:")
        TreeView1.Nodes(7).Nodes.Add("RPM:")
        TreeView1.Nodes(7).Nodes.Add("VBAT:")
        TreeView1.Nodes(7).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(7).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(7).Nodes.Add("MAP:")
        TreeView1.Nodes(7).Nodes.Add("AAP:")
        TreeView1.Nodes(7).Nodes.Add("ECT:")
        TreeView1.Nodes(7).Nodes.Add("IAT:")
        TreeView1.Nodes(7).Nodes.Add("VITESSE:")
        TreeView1.Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(7).Nodes.Add("RESERVE:")
        TreeView1.Nodes(7).Nodes.Add("LAMBDA:")
        TreeView1.Nodes(7).Nodes.Add("RR:")


    End Sub

    ''' <summary>
    ''' Lays out the airbag unit's tree: three single-line header roots, then frames 3150, 3151 and
    ''' 3152 as roots 3, 4 and 5. Inside the frames, many entries are groups of eight child labels,
    ''' with "---:" where no name is given. The headers come first, which is why the frame roots
    ''' start at 3 rather than 0.
    ''' </summary>
    Sub tree_AIRBAG()
        ' The three header roots carry fixed text, take indexes 0 to 2, and have no children.
        TreeView1.Nodes.Add("Addres: 2C")
        TreeView1.Nodes.Add("Keyword1: 43")
        TreeView1.Nodes.Add("Keyword2: 07")

        'trame 3150
        'identification
        'le nombre entre parentheses * value (pc1.vb)
        TreeView1.Nodes.Add("Trame 3150: (identification)")
        ' Nodes(3) is the 3150 root only because exactly three header roots were added above on an
        ' empty tree. Adding or removing a header would shift every Nodes(3), Nodes(4) and
        ' Nodes(5) reference in this method.
        TreeView1.Nodes(3).Nodes.Add("Selection mode diagnostique:")
        TreeView1.Nodes(3).Nodes.Add("Selection salve 1:")
        TreeView1.Nodes(3).Nodes.Add("Numero fournisseur:")

        TreeView1.Nodes(3).Nodes.Add("Version electronique:")
        TreeView1.Nodes(3).Nodes.Add("Version logiciele:")
        ' "Version logiciele:" is added twice, at children 4 and 5. This keeps "Configuration du
        ' systeme:" at child 8, which the next block addresses directly.
        TreeView1.Nodes(3).Nodes.Add("Version logiciele:")
        TreeView1.Nodes(3).Nodes.Add("No Renault:")
        TreeView1.Nodes(3).Nodes.Add("Indice No Renault:")
        TreeView1.Nodes(3).Nodes.Add("Configuration du systeme:")
        ' Nodes(8) is "Configuration du systeme:", counting from "Selection mode diagnostique:" at
        ' 0. Its eight children go under it in order, so "Pretensioneurs avant:" is child 7.
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Airbag lateral passager:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Airbag lateral conducteur:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Satellite passager:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Satellite conducteur:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Passager avant:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Airbag frontal passager:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Airbag frontal conducteur:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Pretensioneurs avant:")

        ' The children added after the configuration group continue numbering from 9. "Type
        ' vehicule hote:" is 9, the three EEPROM labels are 10 to 12, and "Etat du systeme:" is
        ' 13.
        TreeView1.Nodes(3).Nodes.Add("Type vehicule hote:")
        TreeView1.Nodes(3).Nodes.Add("Your EEPROM:")
        TreeView1.Nodes(3).Nodes.Add("Mois EEPROM:")
        TreeView1.Nodes(3).Nodes.Add("Anneé EEPROM:")
        TreeView1.Nodes(3).Nodes.Add("Etat du systeme:")

        'registro de bit.
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("---:")
        ' These eight labels go under child 13, "Etat du systeme:". Placeholders at positions 0
        ' and 2 hold the named entries at 1 and 3 to 7.
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("EEPROM Modifee:")
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("---:")
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Boitier verouille apres crash:")
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Boitier verouille sur demande:")
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Voyant allume au moment du choc:")
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Pannes fugitives memorisees:")
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Pannes permanentes memorisees:")

        ' The last two children of frame 3150 take indexes 14 and 15 and have no children of their
        ' own.
        TreeView1.Nodes(3).Nodes.Add("Nombre de effacement de EEPROM:")
        TreeView1.Nodes(3).Nodes.Add("Nombre de parametres de mise a feu:")

        'trame 3151
        'Dft M
        TreeView1.Nodes.Add("Trame 3151: (Defaut M)")
        ' The two selection labels take children 0 and 1 of frame 3151. That puts the first fault
        ' group at child 2, the index used just below.
        TreeView1.Nodes(4).Nodes.Add("Selection du mode diagnostique:")
        TreeView1.Nodes(4).Nodes.Add("Selection de salve no 2:")

        'airbag avant
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes airbags fronteux:")
        ' The eight lines of each airbag group follow one pattern: passenger cc0, cc1, co, cc,
        ' then the same four for the driver.
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc0:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc1:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager co:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc0:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc1:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur co:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc:")

        'airbag lateral
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes airbags lateral:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc0:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc1:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager co:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc0:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc1:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur co:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc:")

        'pretensioneurs
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes prentensioneurs:")
        ' In the pretensioner group, the first four positions are placeholders and the four named
        ' entries sit at 4 to 7.
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc0:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc1:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs co:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc:")

        'internes
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents internes:")
        ' The internal group names only positions 1, 2 and 4; the other five are placeholders.
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Anomalie electronique interne:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Trop de micro coupures:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Tension hors gamme:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")

        'Systeme DPP
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents systeme DPP:")
        ' The DPP group leaves positions 0 and 1 as placeholders. The sensor faults are listed
        ' from sensor 3 down to sensor 1, at positions 3 to 5.
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Erreur communication DPP:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 3:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 2:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 1:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut alimentation DPP:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut DPP:")

        'configuration
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents configuration:")
        ' The configuration and front-satellite groups have no named positions. All eight of their
        ' children are "---:".
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")

        'satellites avant
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents satellites avant:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")

        'airbag avant
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes airbags fronteux:")
        ' Child 9 begins the fugitive half. Its labels match child 2, so any label change in one
        ' group should be made in its twin seven positions away, as with 3 and 10, or 4 and 11.
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc0:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc1:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager co:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc0:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc1:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur co:")
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc:")

        'airbag lateral
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes airbags lateral:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc0:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc1:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager co:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc0:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc1:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur co:")
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc:")

        'pretensioneurs
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes prentensioneurs:")
        ' This is the fugitive twin of group 4, with the same four leading placeholders.
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc0:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc1:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs co:")
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc:")


        'internes
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives internes:")
        ' This is the fugitive twin of group 5, with the same named positions 1, 2 and 4.
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Anomalie electronique interne:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Trop de micro coupures:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Tension hors gamme:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")

        'Systeme DPP
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives systeme DPP:")
        ' This is the fugitive twin of group 6, the DPP group.
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Erreur communication DPP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 3:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 2:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 1:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut alimentation DPP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut DPP:")

        'configuration
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives configuration:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")

        'satellites avants
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives satellites avant:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")

        'trame 3152
        'Dft P
        TreeView1.Nodes.Add("Trame 3152: (Defaut P)")
        ' Frame 3152 again starts with two selection labels. The first calculator-internal group
        ' therefore falls at child 2 and the second at child 3.
        TreeView1.Nodes(5).Nodes.Add("Selection du mode diagnostique:")
        TreeView1.Nodes(5).Nodes.Add("Selection de salve no 3:")
        ' Group 2 names positions 2 to 5, 6 and 7, and leaves 0, 1 and 5 as placeholders.
        TreeView1.Nodes(5).Nodes.Add("Etat defauts internes calculateur no 1:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut chien de garde extern:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut EEPROM:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut RAM:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut C condensateur systeme:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut Vc energie systeme:")
        ' Group 3 and the sensor group at child 4 have only placeholder children. They still hold
        ' eight each, matching the other groups.
        TreeView1.Nodes(5).Nodes.Add("Etat defauts internes calculateur no 2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")

        'Etat capteurs
        TreeView1.Nodes(5).Nodes.Add("Etat des capteurs:")
        ' "Etat des capteurs:" is child 4. The flat values below therefore start at child 5.
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")

        ' Nineteen identical "Valeur instantanee:" labels are added flat under frame 3152, at
        ' children 5 to 23. With identical text, only their index tells them apart.
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")
        ' The supply-voltage label closes frame 3152 as child 24, after the nineteen instant-value
        ' entries.
        TreeView1.Nodes(5).Nodes.Add("Valeur tension d'alimentation + APC:")

    End Sub


End Class
