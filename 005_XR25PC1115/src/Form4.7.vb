' Builds fixed label hierarchies in the form's TreeView1, one method per layout. Each method
' appends top-level nodes, then reaches back to them by absolute position to add children and
' grandchildren. Neither method keeps a reference to the nodes it creates: every child is attached
' through an index such as Nodes(5).Nodes(2), so each layout assumes TreeView1.Nodes is empty when
' it starts. On a tree that already holds nodes, a call appends a second set of top-level nodes
' while the indexed children land under the earlier ones. Only node text is set, so child order
' alone distinguishes entries with identical labels.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces six top-level nodes at indices 0 to 5: three single-line labels followed by three
    ''' "Trame" groups. The hard-coded indices 3, 4 and 5 below are correct only if the tree was
    ''' empty beforehand. If two nodes already existed, "Trame 3251:" would land at index 5, and the
    ''' children meant for it would be attached to whatever node sat at index 3.
    ''' </summary>
    Public Sub Tree_Aircon_X54_X56()

        ' These three labels become indices 0, 1 and 2 and get no children. The second and third
        ' carry the same "Keyword1" prefix and differ only in the value after it.
        TreeView1.Nodes.Add("Addres: 29")
        TreeView1.Nodes.Add("Keyword1: DF")
        TreeView1.Nodes.Add("Keyword1: 83")

        ' Added as the fourth top-level node, so it is index 3, the index the next five lines use
        ' for its five children.
        TreeView1.Nodes.Add("Trame 3251:")
        TreeView1.Nodes(3).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        TreeView1.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        TreeView1.Nodes(3).Nodes.Add("SOFT:")
        TreeView1.Nodes(3).Nodes.Add("HARD:")

        ' Becomes index 4. Its seventeen children occupy positions 0 to 16 in the order added.
        TreeView1.Nodes.Add("Trame 3250:")
        TreeView1.Nodes(4).Nodes.Add("CODE REPONSE:")
        TreeView1.Nodes(4).Nodes.Add("REPONSE TRAME 50H:")
        TreeView1.Nodes(4).Nodes.Add("CONSIGNE TEMPERATURE:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EVAPORATEUR FILTREE:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR CORRIGE:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR CORRIGE:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE ECART DE REGULATION:")

        TreeView1.Nodes(4).Nodes.Add("POS DES VOLETS:")

        TreeView1.Nodes(4).Nodes.Add("CONSIGNE GMV:")
        TreeView1.Nodes(4).Nodes.Add("CONSIGNE CALCULE:")
        TreeView1.Nodes(4).Nodes.Add("POS VOLET DE MIXAGE:")
        ' Two children with the identical text "MODE:" sit at positions 13 and 14. Only position
        ' tells them apart, so inserting or removing an entry above them shifts both.
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        TreeView1.Nodes(4).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EAU:")

        ' Becomes index 5. Its first two children take positions 0 and 1, so the FLGP headers
        ' added next land at positions 2 through 7 in turn. That is why the grandchild lines index
        ' Nodes(2) for FLGP1 up to Nodes(7) for FLGP6.
        TreeView1.Nodes.Add("Trame 3152:")
        TreeView1.Nodes(5).Nodes.Add("CODE REPONSE:")
        TreeView1.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")

        ' FLGP1 is child 2. Each FLGP group below receives exactly eight entries.
        TreeView1.Nodes(5).Nodes.Add("FLGP1:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        TreeView1.Nodes(5).Nodes.Add("FLGP2:")
        ' The "---:" entries are placeholders that keep each named entry at its fixed position
        ' within its group of eight. Removing one would move every later entry in that group up by
        ' one.
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        ' FLGP3 is child 4. Its three consecutive placeholders hold positions 1 to 3.
        TreeView1.Nodes(5).Nodes.Add("FLGP3:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")

        ' FLGP4 is child 5. The labels of FLGP4 to FLGP6 largely repeat those of FLGP1 to FLGP3
        ' with slightly different wording.
        TreeView1.Nodes(5).Nodes.Add("FLGP4:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        TreeView1.Nodes(5).Nodes.Add("FLGP5:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        ' FLGP6 is child 7, the last header. Unlike in FLGP3, its relay entry sits at position 3
        ' after three placeholders rather than at position 0.
        TreeView1.Nodes(5).Nodes.Add("FLGP6:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")

        ' After the six headers, these seven plain entries take positions 8 to 14 of Trame 3152
        ' and have no children.
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        TreeView1.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")

    End Sub

    ''' <summary>
    ''' Builds twenty top-level "Trame" nodes at indices 0 to 19, several of them with no children.
    ''' The empty ones still occupy an index, which keeps the hard-coded indices further down
    ''' aligned. The same empty-tree precondition applies here. If this ran right after
    ''' Tree_Aircon_X54_X56 without clearing, "Trame 2180:" would become index 6 and its nine
    ''' children would go under "Addres: 29" at index 0.
    ''' </summary>
    Public Sub Tree_Sirius()

        ' Becomes index 0, with nine flat children.
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(0).Nodes.Add("ECU:")
        TreeView1.Nodes(0).Nodes.Add("Diag:")
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Hardware:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")
        TreeView1.Nodes(0).Nodes.Add("Calibration:")
        TreeView1.Nodes(0).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(0).Nodes.Add("Calibration sys:")

        ' Becomes index 1, with six groups at child positions 0 to 5 that alternate permanent and
        ' fugitive sets. Each pair has identical eight-entry label lists.
        TreeView1.Nodes.Add("Trame 21A0:")
        TreeView1.Nodes(1).Nodes.Add("Pannes permanente 1:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("APC:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("VBR:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes(1).Nodes(0).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes.Add("Pannes fugitive 1:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("APC:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("VBR:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(1).Nodes(1).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes.Add("Pannes permanente 2:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("VS:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("PMH:")
        ' "PMH:" appears twice, at positions 1 and 2 of this group and of the matching fugitive
        ' group. Only position distinguishes the two entries.
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("CODE:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("CLIM:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("BVA:")
        TreeView1.Nodes(1).Nodes(2).Nodes.Add("ABS:")
        TreeView1.Nodes(1).Nodes.Add("Pannes fugitive 2:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("VS:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("CODE:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("CLIM:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("BVA:")
        TreeView1.Nodes(1).Nodes(3).Nodes.Add("ABS:")
        TreeView1.Nodes(1).Nodes.Add("Pannes permanente 3:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("EGR:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("MASS:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("MAP:")
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("GPL:")
        ' A bare "-" without a colon fills the eighth slot, so this group also holds eight
        ' entries.
        TreeView1.Nodes(1).Nodes(4).Nodes.Add("-")
        TreeView1.Nodes(1).Nodes.Add("Pannes fugitive 3:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("EGR:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("MASS:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("MAP:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("GPL:")
        TreeView1.Nodes(1).Nodes(5).Nodes.Add("-")

        ' Becomes index 2, with five groups of six entries each. The CC+ and CC- groups label four
        ' single injectors, then the pairs 1+4 and 2+3.
        TreeView1.Nodes.Add("Trame 21A1:")
        TreeView1.Nodes(2).Nodes.Add("INJ CC+:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("INJ1 CC+:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("INJ2 CC+:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("INJ3 CC+:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("INJ4 CC+:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("INJ1+4 CC+:")
        TreeView1.Nodes(2).Nodes(0).Nodes.Add("INJ2+3 CC+:")
        TreeView1.Nodes(2).Nodes.Add("INJ CC-:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("INJ1 CC-:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("INJ2 CC-:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("INJ3 CC-:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("INJ4 CC-:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("INJ1+4 CC-:")
        TreeView1.Nodes(2).Nodes(1).Nodes.Add("INJ2+3 CC-:")
        TreeView1.Nodes(2).Nodes.Add("INJ NC:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("INJ1 NC:")
        ' Within INJ NC the first entry reads "INJ1 NC:" while the other five carry an extra minus
        ' sign. They are still six separate entries at positions 0 to 5.
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("INJ2 NC-:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("INJ3 NC-:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("INJ4 NC-:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("INJ1+4 NC-:")
        TreeView1.Nodes(2).Nodes(2).Nodes.Add("INJ2+3 NC-:")
        TreeView1.Nodes(2).Nodes.Add("INJ FUGITIVE:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("INJ1:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("INJ2:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("INJ3:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("INJ4:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("INJ1+4:")
        TreeView1.Nodes(2).Nodes(3).Nodes.Add("INJ2+3:")
        TreeView1.Nodes(2).Nodes.Add("INJ PERMANENTE:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("INJ1:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("INJ2:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("INJ3:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("INJ4:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("INJ1+4:")
        TreeView1.Nodes(2).Nodes(4).Nodes.Add("INJ2+3:")

        ' Becomes index 3, with three groups of eight. The filler entries "-" and "-:" occupy the
        ' positions that have no name.
        TreeView1.Nodes.Add("Trame 21A2:")
        TreeView1.Nodes(3).Nodes.Add("ETAT1:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("APC:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("THROTTLE MAX:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("THROTTLE MIN:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("-")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("STEERING PRESS:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("WINDSCREEN SELECT:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("GEARBOX REVERSE:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("GPL:")
        TreeView1.Nodes(3).Nodes.Add("ETAT2:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("CLIM DEMAND:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("RR ACCEL:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("P/N:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("MIL BVA:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("BRAKE OIL LEVEL:")
        TreeView1.Nodes(3).Nodes.Add("ETAT3:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("R RICH:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("RR:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("D RR:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PMH OK:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("CYL 1:")

        ' Trame 21A3 gets no children but still takes index 4, which pushes Trame 21A4 to index 5
        ' as the next lines expect.
        TreeView1.Nodes.Add("Trame 21A3:")

        ' Becomes index 5, with two groups of eight entries each. Fillers again hold the unnamed
        ' positions.
        TreeView1.Nodes.Add("Trame 21A4:")
        TreeView1.Nodes(5).Nodes.Add("ETAT1:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("RELAY ACT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("FUEL PUMP:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("COOLING FAN 1:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("COOLING FAN 2:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("MIL LIGHT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("ENG TEMP LIGHT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes.Add("ETAT2:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("EGR:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("CANISTER:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("LAMBDA HEATING 1:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("LAMBDA HEATING 2:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")

        ' These four childless nodes take indices 6 to 9, so the next node added is index 10.
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")

        ' Becomes index 10, with thirteen flat entries and no grandchildren.
        TreeView1.Nodes.Add("Trame 21A9:")
        TreeView1.Nodes(10).Nodes.Add("RPM:")
        TreeView1.Nodes(10).Nodes.Add("VBAT:")
        TreeView1.Nodes(10).Nodes.Add("MAP:")
        TreeView1.Nodes(10).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(10).Nodes.Add("ECT:")
        TreeView1.Nodes(10).Nodes.Add("IAT:")
        TreeView1.Nodes(10).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes(10).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(10).Nodes.Add("VS:")
        TreeView1.Nodes(10).Nodes.Add("STAT:")
        TreeView1.Nodes(10).Nodes.Add("AAP:")
        TreeView1.Nodes(10).Nodes.Add("CLIQ:")
        TreeView1.Nodes(10).Nodes.Add("AVC:")

        ' Becomes index 11, with nine flat entries.
        TreeView1.Nodes.Add("Trame 21AA:")
        TreeView1.Nodes(11).Nodes.Add("RPM:")
        TreeView1.Nodes(11).Nodes.Add("RR:")
        TreeView1.Nodes(11).Nodes.Add("RR OFS:")
        TreeView1.Nodes(11).Nodes.Add("RR GAIN:")
        TreeView1.Nodes(11).Nodes.Add("INJ MS:")
        TreeView1.Nodes(11).Nodes.Add("AVC:")
        TreeView1.Nodes(11).Nodes.Add("EGR:")
        TreeView1.Nodes(11).Nodes.Add("RCO CAN:")
        TreeView1.Nodes(11).Nodes.Add("CONS:")

        ' Becomes index 12, with eight entries. The last three have the identical text "RR :" and
        ' differ only by position 5, 6 and 7.
        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes(12).Nodes.Add("RPM:")
        TreeView1.Nodes(12).Nodes.Add("RR RPM:")
        TreeView1.Nodes(12).Nodes.Add("RCO RR:")
        TreeView1.Nodes(12).Nodes.Add("RR:")
        TreeView1.Nodes(12).Nodes.Add("RR TH:")
        TreeView1.Nodes(12).Nodes.Add("RR :")
        TreeView1.Nodes(12).Nodes.Add("RR :")
        TreeView1.Nodes(12).Nodes.Add("RR :")

        ' Becomes index 13. Only the first two flag groups get entries, six and eight
        ' respectively. FLGMTS3 and FLGMTS4 at positions 2 and 3 stay empty.
        TreeView1.Nodes.Add("Trame 21AC:")
        TreeView1.Nodes(13).Nodes.Add("FLGMTS1:")
        TreeView1.Nodes(13).Nodes(0).Nodes.Add("INJ1:")
        TreeView1.Nodes(13).Nodes(0).Nodes.Add("INJ2:")
        TreeView1.Nodes(13).Nodes(0).Nodes.Add("INJ3:")
        TreeView1.Nodes(13).Nodes(0).Nodes.Add("INJ4:")
        TreeView1.Nodes(13).Nodes(0).Nodes.Add("INJ1+4:")
        TreeView1.Nodes(13).Nodes(0).Nodes.Add("INJ2+3:")
        TreeView1.Nodes(13).Nodes.Add("FLGMTS2:")
        TreeView1.Nodes(13).Nodes(1).Nodes.Add("RELAY ACT:")
        TreeView1.Nodes(13).Nodes(1).Nodes.Add("FUEL PUMP:")
        TreeView1.Nodes(13).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(13).Nodes(1).Nodes.Add("COOLING FAN 1:")
        TreeView1.Nodes(13).Nodes(1).Nodes.Add("COOLING FAN 2:")
        TreeView1.Nodes(13).Nodes(1).Nodes.Add("CLIM:")
        TreeView1.Nodes(13).Nodes(1).Nodes.Add("MIL:")
        TreeView1.Nodes(13).Nodes(1).Nodes.Add("ENGING TEMP:")
        TreeView1.Nodes(13).Nodes.Add("FLGMTS3:")
        TreeView1.Nodes(13).Nodes.Add("FLGMTS4:")

        ' Becomes index 14, with eight flat entries.
        TreeView1.Nodes.Add("Trame 21AD:")
        TreeView1.Nodes(14).Nodes.Add("ETAOBD1:")
        TreeView1.Nodes(14).Nodes.Add("ETAOBD2:")
        TreeView1.Nodes(14).Nodes.Add("ETAOBD3:")
        TreeView1.Nodes(14).Nodes.Add("ETAOBD4:")
        TreeView1.Nodes(14).Nodes.Add("FLGPPF1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVF1:")
        TreeView1.Nodes(14).Nodes.Add("FLGOBF1:")
        TreeView1.Nodes(14).Nodes.Add("FLGMILF1:")

        ' Becomes index 15, with six flat entries.
        TreeView1.Nodes.Add("Trame 21AE:")
        TreeView1.Nodes(15).Nodes.Add("CFGENV1:")
        TreeView1.Nodes(15).Nodes.Add("TYPENV1:")
        TreeView1.Nodes(15).Nodes.Add("CFGLOG1:")
        TreeView1.Nodes(15).Nodes.Add("CFGOBD1:")
        TreeView1.Nodes(15).Nodes.Add("CFGENV2:")
        TreeView1.Nodes(15).Nodes.Add("TYPENV2:")

        ' Becomes index 16, with nine flat entries in three repeating triples.
        TreeView1.Nodes.Add("Trame 21AF:")
        TreeView1.Nodes(16).Nodes.Add("FLGPVE1:")
        TreeView1.Nodes(16).Nodes.Add("FLGPOBE1:")
        TreeView1.Nodes(16).Nodes.Add("FLGPMILE1:")
        TreeView1.Nodes(16).Nodes.Add("FLGPVE2:")
        TreeView1.Nodes(16).Nodes.Add("FLGPOBE2:")
        TreeView1.Nodes(16).Nodes.Add("FLGPMILE2:")
        TreeView1.Nodes(16).Nodes.Add("FLGPVE3:")
        TreeView1.Nodes(16).Nodes.Add("FLGPOBE3:")
        TreeView1.Nodes(16).Nodes.Add("FLGPMILE3:")

        ' The childless Trame 21BD takes index 17, so the two remaining nodes are 18 and 19.
        TreeView1.Nodes.Add("Trame 21BD:")

        TreeView1.Nodes.Add("Trame 21C6:")
        TreeView1.Nodes(18).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(18).Nodes.Add("NO NON DETR. CYL:")
        TreeView1.Nodes(18).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(18).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(18).Nodes.Add("NO DETR. NEG CYL:")

        ' Index 19 holds four of the five labels of Trame 21C6 and omits "NO NON DETR. CYL:". As a
        ' result, the same label sits at a different position in the two nodes: "NO DETR. POS
        ' CYL:" is child 3 in 21C6 but child 2 here.
        TreeView1.Nodes.Add("Trame 21C7:")
        TreeView1.Nodes(19).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(19).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(19).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(19).Nodes.Add("NO DETR. NEG CYL:")


    End Sub

End Class
