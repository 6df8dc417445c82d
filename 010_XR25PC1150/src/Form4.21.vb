' Builds fixed label trees in the form's TreeView1 control, with one routine per computer type.
' Each routine adds root nodes and then reaches their children through positional indexes such as
' Nodes(1) or Nodes(4).Nodes(2). Every routine relies on TreeView1 being empty when it starts,
' because it addresses the roots it has just added as Nodes(0), Nodes(1) and so on. The tree
' therefore has to be cleared before switching from one routine to another. No routine reads a
' port or fills in values: each only lays out text labels, most ending in a colon, in a fixed
' order, so a given entry always sits at the same index path.
Imports System
Imports System.IO.Ports

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region "creation arbre diagnostique"
    ' Cette routine permet de creer l'arbre diagnostique selon la calculateur selectionne
    ' Creation de l'arbre de diagnostique pour le calculateur MP7.4

    ' Creation de l'arbre de diagnostique pour le calculateur MP7.4
    Public Sub tree_BOSCHMP7()
        ' Adding this first root gives it index 0 only when TreeView1 holds no nodes yet. If roots
        ' already exist, the following Nodes(0) calls would attach these eight children to
        ' whatever node was already first, so the tree must be cleared before this routine runs.
        TreeView1.Nodes.Add("Trame 2180:") ' niveau 1
        ' The children of this root take indexes 0 through 7 in the order of these calls, so
        ' reordering any of these lines shifts the index of every later entry under this root.
        TreeView1.Nodes(0).Nodes.Add("ECU:")                                          ' niveau 2
        TreeView1.Nodes(0).Nodes.Add("Supplier:")                                     ' niveau 2
        TreeView1.Nodes(0).Nodes.Add("Hardware:")                                     ' niveau 2
        TreeView1.Nodes(0).Nodes.Add("Program:")                                      ' niveau 2
        TreeView1.Nodes(0).Nodes.Add("Version:")                                   ' niveau 2
        TreeView1.Nodes(0).Nodes.Add("Calibration:")                                  ' niveau 2
        ' RDEF is child 6 here, while under every other root of this routine it is child 0, so the
        ' same label does not share one index across roots.
        TreeView1.Nodes(0).Nodes.Add("RDEF:")                                          ' niveau 2
        ' Last child, index 7, giving this root eight children in all.
        TreeView1.Nodes(0).Nodes.Add("Reserve:")                                      ' niveau 2

        ' Second root, index 1 in an empty tree. Its children are reached as Nodes(1) because Add
        ' appends roots to the end of the collection in call order.
        TreeView1.Nodes.Add("Trame 21B0:") ' niveau 1
        ' The list under this root is one leading entry followed by alternating FLGPP/FLGPM pairs.
        ' FLGPPn sits at index 2n-1 and FLGPMn at 2n: for example, FLGPP3 is at 5 and FLGPM3 is at
        ' 6.
        TreeView1.Nodes(1).Nodes.Add("RDEF:")                                                ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP1:")                                              ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM1:")                                              ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP2:")                                              ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM2:")                                              ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP3:")                                              ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM3:")                                              ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP4:")                                              ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM4:")                                              ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP5:")                                           ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM5:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP6:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM6:")                                         ' niveau 2

        ' The blank line above is only spacing, and the pairs continue unbroken: FLGPP7 is at
        ' index 13 and FLGPM7 at 14 under the same root.
        TreeView1.Nodes(1).Nodes.Add("FLGPP7:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM7:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP8:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM8:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP9:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM9:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP10:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM10:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPP11:")                                         ' niveau 2
        TreeView1.Nodes(1).Nodes.Add("FLGPM11:")                                         ' niveau 2
        ' Last child, at index 2*12-1 = 23. This root ends on an FLGPP entry with no FLGPM partner
        ' after it and holds 24 children in all.
        TreeView1.Nodes(1).Nodes.Add("FLGPP12:")                                             ' niveau 2

        ' Third root, index 2, with 25 children from index 0 to 24. Status entries come first,
        ' from 0 to 11, and readings follow from 12 onwards. Inserting an entry anywhere shifts
        ' every later index by one.
        TreeView1.Nodes.Add("Trame 21B1:") ' niveau 1
        TreeView1.Nodes(2).Nodes.Add("RDEF:")                                                ' niveau 2
        ' ETAIN1 and ETAIN2 take indexes 1 and 2, directly after RDEF at 0. ETALOG1 and ETALOG2
        ' follow at 3 and 4.
        TreeView1.Nodes(2).Nodes.Add("ETAIN1:")                                              ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("ETAIN2:")                                              ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("ETALOG1:")                                              ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("ETALOG2:")                                              ' niveau 2
        ' FLGPP entries here run consecutively from index 5, without FLGPM entries between them,
        ' so FLGPPn sits at n+4 rather than at 2n-1 as under the root at index 1.
        TreeView1.Nodes(2).Nodes.Add("FLGPP1:")                                              ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("FLGPP2:")                                              ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("FLGPP3:")                                              ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("FLGPP4:")                                              ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("FLGPP5:")                                           ' niveau 2
        ' Two children carry the same FLGPP6 text, at indexes 10 and 11. TreeNodeCollection.Add
        ' accepts duplicate text and creates a separate node each time, so the two can be told
        ' apart only by position.
        TreeView1.Nodes(2).Nodes.Add("FLGPP6:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("FLGPP6:")                                         ' niveau 2
        ' RPM lands at index 12, after the twelve entries 0 through 11. The RPM label sits at
        ' index 10 under the root at index 3 and at index 5 under the roots at index 4 and 7, so a
        ' label alone does not locate an entry.
        TreeView1.Nodes(2).Nodes.Add("RPM:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("VBAT:")                                         ' niveau 2
        ' THROTTLE is also added twice in a row, at indexes 14 and 15, and each call produces its
        ' own node.
        TreeView1.Nodes(2).Nodes.Add("THROTTLE:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("THROTTLE:")                                             ' niveau 2
        ' MAP and AAP follow at 16 and 17, then ECT, IAT and VITESSE at 18, 19 and 20.
        TreeView1.Nodes(2).Nodes.Add("MAP:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("AAP:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("ECT:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("IAT:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("VITESSE:")                                         ' niveau 2
        ' This placeholder holds index 21. Removing it would move RESERVE, LAMBDA and RR from 22,
        ' 23 and 24 down to 21, 22 and 23.
        TreeView1.Nodes(2).Nodes.Add("---:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("RESERVE:")                                         ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("LAMBDA:")                                             ' niveau 2
        TreeView1.Nodes(2).Nodes.Add("RR:")                                             ' niveau 2


        ' Fourth root, index 3, with 22 children. The same 22 labels are added in the same order
        ' under the root at index 6, so an edit meant to keep the two alike has to be made in both
        ' places.
        TreeView1.Nodes.Add("Trame 21B2:") ' niveau 1
        TreeView1.Nodes(3).Nodes.Add("RDEF:")                                                ' niveau 2
        ' After RDEF at 0, ETALOG1, ETALOG2 and ETAOUT1 take 1, 2 and 3. No ETAIN entries precede
        ' them here, unlike under the root at index 2.
        TreeView1.Nodes(3).Nodes.Add("ETALOG1:")                                         ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("ETALOG2:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("ETAOUT1:")                                         ' niveau 2
        ' FLGPP7 through FLGPP12 take indexes 4 through 9 here. Under the root at index 1, FLGPP7
        ' is at 13 instead.
        TreeView1.Nodes(3).Nodes.Add("FLGPP7:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("FLGPP8:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("FLGPP9:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("FLGPP10:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("FLGPP11:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("FLGPP12")                                             ' niveau 2
        ' RPM sits at index 10 under this root, immediately after the six FLGPP entries.
        TreeView1.Nodes(3).Nodes.Add("RPM:")                                             ' niveau 2
        ' RR is added twice, at indexes 11 and 12, giving two separate nodes with identical text.
        TreeView1.Nodes(3).Nodes.Add("RR:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("RR:")                                             ' niveau 2
        ' AIR, PURGE CANISTER, MS INJ and CONS occupy indexes 13 to 16.
        TreeView1.Nodes(3).Nodes.Add("AIR:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("PURGE CANISTER:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("MS INJ:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("CONS:")                                             ' niveau 2
        ' The placeholder at index 17 keeps AVANCE at 18. The three placeholders after AVANCE fill
        ' indexes 19 to 21, which brings this root to 22 children.
        TreeView1.Nodes(3).Nodes.Add("---:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("AVANCE:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("---:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("---:")                                             ' niveau 2
        TreeView1.Nodes(3).Nodes.Add("---:")                                             ' niveau 2


        ' Fifth root, index 4, with 21 children from index 0 to 20. Its readings start much
        ' earlier than under the other roots: VBAT is already at index 1.
        TreeView1.Nodes.Add("Trame 21B3:") ' niveau 1
        TreeView1.Nodes(4).Nodes.Add("RDEF:")                                         ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("VBAT:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("ECT:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("IAT:")                                             ' niveau 2
        ' TEMP ECHAP at index 4 appears under no other root in this routine. RPM follows at 5.
        TreeView1.Nodes(4).Nodes.Add("TEMP ECHAP:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("RPM:")                                             ' niveau 2
        ' RR occurs three times under this root, at indexes 6, 7 and 14. RR GAIN and RR OFFSET, at
        ' 15 and 16, carry different text and are not repeats.
        TreeView1.Nodes(4).Nodes.Add("RR:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("RR:")                                             ' niveau 2
        ' MS INJ and CONS take 8 and 9 here, compared with 15 and 16 under the root at index 3.
        TreeView1.Nodes(4).Nodes.Add("MS INJ:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("CONS:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("POS:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("MAP:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("AAP:")                                             ' niveau 2
        ' This placeholder at index 13 separates AAP at 12 from the third RR at 14.
        TreeView1.Nodes(4).Nodes.Add("---:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("RR:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("RR GAIN:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("RR OFFSET:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("---:")                                             ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("---:")                                             ' niveau 2
        ' AVANCE lands at index 19 here, after placeholders at 17 and 18, compared with index 18
        ' under the roots at index 3 and 6.
        TreeView1.Nodes(4).Nodes.Add("AVANCE:")                                         ' niveau 2
        TreeView1.Nodes(4).Nodes.Add("---:")                                             ' niveau 2


        ' Sixth root, index 5. Its 24 children repeat, label for label and in the same order, the
        ' list under the root at index 1, so FLGPPn is again at 2n-1 and FLGPMn at 2n.
        TreeView1.Nodes.Add("Trame 21C0:") ' niveau 1
        TreeView1.Nodes(5).Nodes.Add("RDEF:")                                                ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP1:")                                              ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM1:")                                              ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP2:")                                              ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM2:")                                              ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP3:")                                              ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM3:")                                              ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP4:")                                              ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM4:")                                              ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP5:")                                           ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM5:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP6:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM6:")                                         ' niveau 2

        ' FLGPP7 resumes at index 13, matching its position under the root at index 1.
        TreeView1.Nodes(5).Nodes.Add("FLGPP7:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM7:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP8:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM8:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP9:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM9:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP10:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM10:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPP11:")                                         ' niveau 2
        TreeView1.Nodes(5).Nodes.Add("FLGPM11:")                                         ' niveau 2
        ' Last child, index 23, so this root holds 24 children, the same count as the root at
        ' index 1.
        TreeView1.Nodes(5).Nodes.Add("FLGPP12:")                                             ' niveau 2

        ' Seventh root, index 6. Its 22 children are the same sequence as under the root at index
        ' 3, so each label sits at the same child index in both.
        TreeView1.Nodes.Add("Trame 21C1:") ' niveau 1
        TreeView1.Nodes(6).Nodes.Add("RDEF:")                                                ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("ETALOG1:")                                         ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("ETALOG2:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("ETAOUT1:")                                         ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("FLGPP7:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("FLGPP8:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("FLGPP9:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("FLGPP10:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("FLGPP11:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("FLGPP12")                                             ' niveau 2
        ' RPM is at index 10 here, as under the root at index 3, with the two RR nodes following
        ' at 11 and 12.
        TreeView1.Nodes(6).Nodes.Add("RPM:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("RR:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("RR:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("AIR:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("PURGE CANISTER:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("MS INJ:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("CONS:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("---:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("AVANCE:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("---:")                                             ' niveau 2
        TreeView1.Nodes(6).Nodes.Add("---:")                                             ' niveau 2
        ' Last of three trailing placeholders at 19, 20 and 21, closing this root at 22 children.
        TreeView1.Nodes(6).Nodes.Add("---:")                                             ' niveau 2


        ' Eighth and last root of this routine, index 7, with 18 children. It follows the order
        ' used under the root at index 2 but drops the seven FLGPP entries found there, so RPM
        ' moves from index 12 to 5 and RR from 24 to 17.
        TreeView1.Nodes.Add("Trame 21C2:") ' niveau 1
        TreeView1.Nodes(7).Nodes.Add("RDEF:")                                                ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("ETAIN1:")                                              ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("ETAIN2:")                                              ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("ETALOG1:")                                              ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("ETALOG2:")                                              ' niveau 2
        ' RPM is child 5 here, directly after the five leading entries RDEF, ETAIN1, ETAIN2,
        ' ETALOG1 and ETALOG2.
        TreeView1.Nodes(7).Nodes.Add("RPM:")                                              ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("VBAT:")                                               ' niveau 2
        ' THROTTLE is again added twice, here at indexes 7 and 8.
        TreeView1.Nodes(7).Nodes.Add("THROTTLE:")                                             ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("THROTTLE:")                                             ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("MAP:")                                           ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("AAP:")                                         ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("ECT:")                                         ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("IAT:")                                         ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("VITESSE:")                                         ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("---:")                                         ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("RESERVE:")                                         ' niveau 2
        TreeView1.Nodes(7).Nodes.Add("LAMBDA:")                                             ' niveau 2
        ' Final Add of the routine. At this point TreeView1 holds eight roots, indexes 0 to 7,
        ' with 8+24+25+22+21+24+22+18 = 164 second-level nodes below them and nothing deeper.
        TreeView1.Nodes(7).Nodes.Add("RR:")                                             ' niveau 2


    End Sub

    ' Creation de l'arbre de diagnostique pour le calculateur AIRBAG
    Public Sub tree_AIRBAG()


        ' The first three roots here are plain labels with no children, so the first root with
        ' children is at index 3. The indexes again assume an empty tree. Called after the
        ' eight-root tree above without clearing, these six roots would be appended at indexes 8
        ' to 13, and Nodes(3) would name the existing Trame 21B2 root, sending every child below
        ' to the wrong parent.
        TreeView1.Nodes.Add("Addres: 2C")                               ' niveau 1 (0)
        ' The value after the colon is part of the label string only. This routine does not store
        ' it anywhere else or use it.
        TreeView1.Nodes.Add("Keyword1: 43")                             ' niveau 1 (1)
        TreeView1.Nodes.Add("Keyword2: 07")                             ' niveau 1 (2)
        ' This is the fourth root, so it gets index 3, which every Nodes(3) call below depends on.
        TreeView1.Nodes.Add("Trame 3150: (identification)")             ' niveau 1 (3)
        ' Children of this root are numbered 0 to 15 in call order. Child 8 and child 13 each get
        ' eight sub-nodes of their own, which makes this branch three levels deep.
        TreeView1.Nodes(3).Nodes.Add("Selection mode diagnostique:")               ' niveau 2 (0)
        TreeView1.Nodes(3).Nodes.Add("Selection salve 1:")                          ' niveau 2 (1)
        TreeView1.Nodes(3).Nodes.Add("Numero fournisseur:")                         ' niveau 2 (2)
        TreeView1.Nodes(3).Nodes.Add("Version electronique:")                       ' niveau 2 (3)
        ' Version logiciele is added at both index 4 and index 5, as two separate nodes with the
        ' same text.
        TreeView1.Nodes(3).Nodes.Add("Version logiciele:")                      ' niveau 2 (4)
        TreeView1.Nodes(3).Nodes.Add("Version logiciele:")                            ' niveau 2 (5)
        TreeView1.Nodes(3).Nodes.Add("No Renault:")                            ' niveau 2 (6)
        TreeView1.Nodes(3).Nodes.Add("Indice No Renault:")                            ' niveau 2 (7)
        ' This node becomes child 8 only because exactly eight children were added before it. The
        ' Nodes(8) lookups that follow depend on that count, so inserting or removing an entry
        ' above would attach the eight sub-nodes to a different parent.
        TreeView1.Nodes(3).Nodes.Add("Configuration du systeme:")                   ' niveau 2 (8)
        ' A sub-node can be added only once its parent exists. Nodes(8) on a collection with fewer
        ' than nine entries throws ArgumentOutOfRangeException, so these lines must come after
        ' child 8 has been created.
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Airbag lateral passager:")                ' niveau 3 (0)
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Airbag lateral conducteur:")              ' niveau 3 (1)
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Satellite passager:")                     ' niveau 3 (2)
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Satellite conducteur:")                     ' niveau 3 (3)
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Passager avant:")                     ' niveau 3 (4)
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Airbag frontal passager:")                     ' niveau 3 (5)
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Airbag frontal conducteur:")                     ' niveau 3 (6)
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("Pretensioneurs avant:")                     ' niveau 3 (7)
        ' Adding to Nodes(3) resumes the second level, so this entry becomes child 9. The eight
        ' third-level nodes added just before live in child 8's own collection and do not count
        ' toward this index.
        TreeView1.Nodes(3).Nodes.Add("Type vehicule hote:")                         ' niveau 2 (9)
        TreeView1.Nodes(3).Nodes.Add("Your EEPROM:")                                ' niveau 2 (10)
        TreeView1.Nodes(3).Nodes.Add("Mois EEPROM:")                                ' niveau 2 (11)
        TreeView1.Nodes(3).Nodes.Add("Anneé EEPROM:")                                ' niveau 2 (12)
        ' Child 13, with eight sub-nodes numbered 0 to 7. The placeholders at 0 and 2 keep the
        ' named entries at positions 1 and 3 to 7.
        TreeView1.Nodes(3).Nodes.Add("Etat du systeme:")                                ' niveau 2 (13)
        ' Nodes(13) resolves correctly here because children 9 to 12 were added just above, after
        ' the sub-nodes of child 8.
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("---:")                ' niveau 3 (0)
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("EEPROM Modifee:")               ' niveau 3 (1)
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("---:")              ' niveau 3 (2)
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Boitier verouille apres crash:")                    ' niveau 3 (3)
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Boitier verouille sur demande:")                ' niveau 3 (4)
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Voyant allume au moment du choc:")               ' niveau 3 (5)
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Pannes fugitives memorisees:")               ' niveau 3 (6)
        TreeView1.Nodes(3).Nodes(13).Nodes.Add("Pannes permanentes memorisees:")               ' niveau 3 (7)
        ' Children 14 and 15 close this branch, which ends with 16 second-level entries and 16
        ' third-level entries split evenly between children 8 and 13.
        TreeView1.Nodes(3).Nodes.Add("Nombre de effacement de EEPROM:")               ' niveau 2 (14)
        TreeView1.Nodes(3).Nodes.Add("Nombre de parametres de mise a feu:")               ' niveau 2 (15)


        ' Root at index 4. Its children 0 and 1 have no sub-nodes, while children 2 to 8 and 9 to
        ' 15 hold exactly eight sub-nodes each, giving 16 children and 14 × 8 = 112 sub-nodes in
        ' total.
        TreeView1.Nodes.Add("Trame 3151: (Defaut M)")             ' niveau 1 (4)
        ' This is the first Add on this root's collection, so this entry is child 0 and the next
        ' is child 1.
        TreeView1.Nodes(4).Nodes.Add("Selection du mode diagnostique:")
        TreeView1.Nodes(4).Nodes.Add("Selection de salve no 2:")                            ' niveau 2 (1)
        ' Children 2 through 8 form the permanent group, and children 9 through 15 repeat the same
        ' seven headings, differing only in the permanents/fugitives word. Child n and child n+7
        ' therefore correspond for n from 2 to 8.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes airbags fronteux:")        ' niveau 2 (2)
        ' Within this line group, passenger entries take sub-indexes 0 to 3 and driver entries 4
        ' to 7, each in the order cc0, cc1, co, cc.
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc0:")                            ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc1:")                           ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager co:")                             ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc:")                              ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc0:")                         ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc1:")                           ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur co:")                           ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc:")                            ' niveau 3 (7)
        ' Child 3 uses the same four-plus-four layout as child 2, applied to the lateral entries,
        ' so passenger cc0 is at 0 and driver cc is at 7.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes airbags lateral:")        ' niveau 2 (3)
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc0:")                            ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc1:")                           ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager co:")                             ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc:")                              ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc0:")                         ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc1:")                           ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur co:")                           ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc:")                            ' niveau 3 (7)
        ' Sub-indexes 0 to 3 are placeholders, so the four named entries land at 4 to 7. That
        ' matches the position of the driver entries in the two groups above.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents des lignes prentensioneurs:")        ' niveau 2 (4)
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")                                                  ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")                                                  ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("---:")                                                  ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc0:")                                  ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc1:")                                  ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs co:")                                  ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc:")                                  ' niveau 3 (7)
        ' Only sub-indexes 1, 2 and 4 carry names. The five placeholders keep those three at fixed
        ' positions among the eight.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents internes:")        ' niveau 2 (5)
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Anomalie electronique interne:")                      ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Trop de micro coupures:")                                ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")                                                  ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("Tension hors gamme:")                                     ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")                                                  ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")                                                  ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("---:")                                                  ' niveau 3 (7)
        ' Named entries fill sub-indexes 2 to 7, with placeholders at 0 and 1.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents systeme DPP:")   ' niveau 2 (6)
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("---:")                                                  ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Erreur communication DPP:")                            ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 3:")                                     ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 2:")                                     ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 1:")                                     ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut alimentation DPP:")                              ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("Defaut DPP:")                                            ' niveau 3 (7)
        ' Children 7 and 8 consist entirely of placeholders but still get eight sub-nodes each. As
        ' a result, every group from child 2 to child 15 has the same size of eight.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents configuration:")         ' niveau 2 (7)
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")                                                 ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")                                                 ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")                                                 ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")                                                  ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")                                                  ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")                                                  ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(7).Nodes.Add("---:")                                                  ' niveau 3 (7)
        ' Child 8 is the last permanent group. The next Add on this root produces child 9, which
        ' opens the mirrored group.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts permanents satellites avant:")        ' niveau 2 (8)
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")                                                 ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")                                                 ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")                                                 ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")                                                  ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")                                                  ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")                                                  ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(8).Nodes.Add("---:")                                                  ' niveau 3 (7)
        ' Start of the second group at child 9. The sub-labels below repeat those of child 2 in
        ' the same order, so the n to n+7 mapping also holds at every sub-index.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes airbags fronteux:")        ' niveau 2 (9)
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc0:")                            ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc1:")                           ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager co:")                             ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc:")                              ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc0:")                         ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc1:")                           ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur co:")                           ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc:")                            ' niveau 3 (7)
        ' Child 10 mirrors child 3, with passenger entries at 0 to 3 and driver entries at 4 to 7.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes airbags lateral:")        ' niveau 2 (10)
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc0:")                            ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc1:")                           ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager co:")                             ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc:")                              ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc0:")                         ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc1:")                           ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur co:")                           ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc:")                            ' niveau 3 (7)
        ' Child 11 mirrors child 4, with placeholders at 0 to 3 and the named entries at 4 to 7.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes prentensioneurs:")        ' niveau 2 (11)
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")                                                  ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")                                                  ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("---:")                                                  ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc0:")                                  ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc1:")                                  ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs co:")                                  ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc:")                                  ' niveau 3 (7)
        ' Child 12 mirrors child 5, with names only at sub-indexes 1, 2 and 4.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives internes:")        ' niveau 2 (12)
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Anomalie electronique interne:")                      ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Trop de micro coupures:")                                ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")                                                  ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("Tension hors gamme:")                                     ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")                                                  ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")                                                  ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(12).Nodes.Add("---:")                                                  ' niveau 3 (7)
        ' Child 13 mirrors child 6, with placeholders at 0 and 1 and named entries at 2 to 7.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives systeme DPP:")   ' niveau 2 (13)
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("---:")                                                  ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Erreur communication DPP:")                            ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 3:")                                     ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 2:")                                     ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 1:")                                     ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut alimentation DPP:")                              ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("Defaut DPP:")                                            ' niveau 3 (7)
        ' Children 14 and 15 mirror children 7 and 8 and hold eight placeholders each.
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives configuration:")         ' niveau 2 (14)
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")                                                 ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")                                                 ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")                                                 ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")                                                  ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")                                                  ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")                                                  ' niveau 3 (6)
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")                                                  ' niveau 3 (7)
        TreeView1.Nodes(4).Nodes.Add("Etat defauts fugitives satellites avant:")        ' niveau 2 (15)
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")                                                  ' niveau 3 (0)
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")                                                 ' niveau 3 (1)
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")                                                 ' niveau 3 (2)
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")                                                 ' niveau 3 (3)
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")                                                  ' niveau 3 (4)
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")                                                  ' niveau 3 (5)
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")                                                  ' niveau 3 (6)
        ' After this line, the root at index 4 holds 16 children, and all eight sub-nodes of each
        ' of children 2 to 15 are in place.
        TreeView1.Nodes(4).Nodes(15).Nodes.Add("---:")                                                  ' niveau 3 (7)


        ' Root at index 5, the last of this routine, with 25 children. Only children 2, 3 and 4
        ' have sub-nodes, eight each.
        TreeView1.Nodes.Add("Trame 3152: (Defaut P)")             ' niveau 1 (5)
        ' Children 0 and 1 follow the same pattern as the first two children of the roots at index
        ' 3 and 4: a mode-selection entry, then a selection entry whose number goes from 1 to 3
        ' across the three roots.
        TreeView1.Nodes(5).Nodes.Add("Selection du mode diagnostique:")                            ' niveau 2 (0)
        TreeView1.Nodes(5).Nodes.Add("Selection de salve no 3:")                                ' niveau 2 (1)
        ' Sub-index 5 of this child is a placeholder between the named entries at 4 and 6. It
        ' keeps the last two named entries at 6 and 7.
        TreeView1.Nodes(5).Nodes.Add("Etat defauts internes calculateur no 1:")                ' niveau 2 (2)
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")                                                        ' niveau 3 (0)
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")                                                        ' niveau 3 (1)
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut chien de garde extern:")                               ' niveau 3 (2)
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut EEPROM:")                                                ' niveau 3 (3)
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut RAM:")         ' niveau 3 (4)
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")                                                        ' niveau 3 (5)
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut C condensateur systeme:")                                                        ' niveau 3 (6)
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut Vc energie systeme:")                                                        ' niveau 3 (7)
        ' Children 3 and 4 are made only of placeholders, eight each, which keeps the
        ' eight-per-group size used for child 2.
        TreeView1.Nodes(5).Nodes.Add("Etat defauts internes calculateur no 2:")                ' niveau 2 (3)
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")                                                        ' niveau 3 (0)
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")                                                        ' niveau 3 (1)
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")                               ' niveau 3 (2)
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")                                ' niveau 3 (3)
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")         ' niveau 3 (4)
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")                                                        ' niveau 3 (5)
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")                                                        ' niveau 3 (6)
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")                                                        ' niveau 3 (7)
        TreeView1.Nodes(5).Nodes.Add("Etat des capteurs:")                                       ' niveau 2 (4)
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")                                                        ' niveau 3 (0)
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")                                                        ' niveau 3 (1)
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")                               ' niveau 3 (2)
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")                                ' niveau 3 (3)
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")        ' niveau 3 (4)
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")                                 ' niveau 3 (5)
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")                                  ' niveau 3 (6)
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")                                  ' niveau 3 (7)
        ' Nineteen children with identical text occupy indexes 5 to 23. Each Add creates a new
        ' node, so they can be told apart only by index: the tenth of them is child 5 + 9 = 14.
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (5)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")      ' niveau 2 (6)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")     ' niveau 2 (7)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (8)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (9)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (10)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (11)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (12)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (13)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (14)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (15)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (16)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (17)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (18)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (19)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (20)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (21)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (22)
        TreeView1.Nodes(5).Nodes.Add("Valeur instantanee:")       ' niveau 2 (23)
        ' Final child. With nineteen identical entries from index 5, it lands at 5 + 19 = 24, so
        ' changing the number of those entries moves it.
        TreeView1.Nodes(5).Nodes.Add("Valeur tension d'alimentation + APC:")       ' niveau 2 (24)

    End Sub

    ' Creation de l'arbre de diagnostique pour le calculateur ALARM
    Public Sub tree_ALARM()
        ' The same three leading roots as in the airbag layout, at indexes 0 to 2, but with
        ' different label values. This routine also expects an empty tree, so that these become
        ' the first roots.
        TreeView1.Nodes.Add("Addres: 38")                               ' niveau 1 (0)
        TreeView1.Nodes.Add("Keyword1: 2A")                             ' niveau 1 (1)
        TreeView1.Nodes.Add("Keyword2: 07")                             ' niveau 1 (2)
        ' The identification root at index 3 gets no children here, so this tree has four roots
        ' and nothing below them. After this call Nodes(3).Nodes is empty, and indexing into it,
        ' for example Nodes(3).Nodes(0), throws ArgumentOutOfRangeException.
        TreeView1.Nodes.Add("Trame 3150: (identification)")
    End Sub


#End Region ' creation arbre

End Class
