' Fills the form's TreeView1 with fixed, label-only node trees, one routine per diagnosed unit,
' each describing how that unit's frames and the fields inside them are laid out. Each routine
' only appends nodes and then reaches back into them by absolute index, for example
' Nodes(3).Nodes(0), to hang children under a parent added a few lines earlier. The indices
' therefore hold only if TreeView1 has no root nodes when the routine starts; otherwise Nodes(3)
' would be some earlier node and the children would land under it. Every label ends in a colon or
' is a dash, and no routine here writes any value after it.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds 18 root nodes, one per frame from 2180 to 21C7, with no address or keyword header.
    ''' Roots carrying children are 0, 3, 8, 9, 10, 11, 12, 13, 14, 16 and 17. Every Nodes(n) below
    ''' depends on the exact count of root adds before it, so inserting or removing a root shifts
    ''' every later index and misplaces its children.
    ''' </summary>
    Sub Tree_BOSCHEDC()
        TreeView1.Nodes.Add("Trame 2180:")        '--------0---------
        ' The identification fields of frame 2180 are nine flat children of root 0, indices 0 to 8
        ' as the trailing comments show.
        TreeView1.Nodes(0).Nodes.Add("ECU:")      '--------0---------
        TreeView1.Nodes(0).Nodes.Add("Diag:")     '--------1---------
        TreeView1.Nodes(0).Nodes.Add("Supplier:") '--------2---------
        TreeView1.Nodes(0).Nodes.Add("Hardware:") '--------3----------
        TreeView1.Nodes(0).Nodes.Add("Program:")  '--------4----------
        TreeView1.Nodes(0).Nodes.Add("Version:")  '--------5----------
        TreeView1.Nodes(0).Nodes.Add("Calibration:")  '--------6----------
        TreeView1.Nodes(0).Nodes.Add("Nombre cylindres:")  '--------7----------
        TreeView1.Nodes(0).Nodes.Add("Type EGR:")  '--------8----------
        ' Roots 1 and 2 stay childless; they exist so that the next root lands at index 3, which
        ' the fault groups below address directly.
        TreeView1.Nodes.Add("Trame 2181:")        '--------1---------
        TreeView1.Nodes.Add("Trame 2182:")        '--------2---------
        TreeView1.Nodes.Add("Trame 21A0:")        '--------3---------

        '---------- TRAME 0x21A1 :Local Fault in memory 1 ---------
        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 1:")           '------0-------
        ' Root 3 is labelled "Trame 21A0:" even though the section heading above names 21A1; the
        ' code goes by index, so these groups hang under 21A0. Six groups alternate permanent and
        ' fugitive, and each pair uses the same eight labels in the same order. For example,
        ' groups 0 and 1 both run APC, VBR, MAP, THROTTLE, ECT, IAT, CLIQ, PMH.
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("APC:")   '------0-------
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("VBR:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes.Add("Pannes fugitive 1:")     '------1------
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("APC:")     '------1------
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("VBR:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 2:")     '------2------
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("VS:")     '------2------
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PMH:")
        ' This entry repeats the previous label, so the two PMH children of this group are
        ' distinguished only by their positions, 1 and 2.
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("CLIM:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("BVA:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("ABS:")
        TreeView1.Nodes(3).Nodes.Add("Pannes fugitive 2:")     '------3------
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("VS:")     '------3------
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("CLIM:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("BVA:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("ABS:")
        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 3:")     '------4------
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("LAMBDA 1:")     '------4------
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("EGR:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("MASS:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("GPL:")
        ' The dash entry keeps this group at eight children, the same count as the other fault
        ' groups.
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("-")
        TreeView1.Nodes(3).Nodes.Add("Pannes fugitive 3:")     '------5------
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("LAMBDA 1:")     '------5------
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("EGR:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("MASS:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("GPL:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("-")

        '----------- APRES TRAME 0x21A1 -----------------------
        TreeView1.Nodes.Add("Trame 21A5:")
        ' Roots 4 to 8 are added back to back with no children in between. Root 8 is the last of
        ' them, 3 + 5 = 8, so the following Nodes(8) calls reach "Trame 21A9:".
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")
        TreeView1.Nodes.Add("Trame 21A9:")
        '------------ TRAME 0x21A9:EFI SENSORS SNAPSHOT-------------
        TreeView1.Nodes(8).Nodes.Add("RPM:")
        ' Root 8 gets thirteen flat sensor labels; RPM was added just above as index 0.
        TreeView1.Nodes(8).Nodes.Add("VBAT:")
        TreeView1.Nodes(8).Nodes.Add("MAP:")
        TreeView1.Nodes(8).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(8).Nodes.Add("ECT:")
        TreeView1.Nodes(8).Nodes.Add("IAT:")
        TreeView1.Nodes(8).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes(8).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(8).Nodes.Add("VS:")
        TreeView1.Nodes(8).Nodes.Add("STAT:")
        TreeView1.Nodes(8).Nodes.Add("AAP:")
        TreeView1.Nodes(8).Nodes.Add("CLIQ:")
        TreeView1.Nodes(8).Nodes.Add("AVC:")
        TreeView1.Nodes.Add("Trame 21AA:")
        '----------TRAME 0x21AA:EFI ACTUATORS SNAPSHOT-------
        TreeView1.Nodes(9).Nodes.Add("RPM:")
        ' Root 9 is "Trame 21AA:", which was added immediately before. It holds nine flat actuator
        ' labels, RPM through CONS.
        TreeView1.Nodes(9).Nodes.Add("RR:")
        TreeView1.Nodes(9).Nodes.Add("RR OFS:")
        TreeView1.Nodes(9).Nodes.Add("RR GAIN:")
        TreeView1.Nodes(9).Nodes.Add("INJ MS:")
        TreeView1.Nodes(9).Nodes.Add("AVC:")
        TreeView1.Nodes(9).Nodes.Add("EGR:")
        TreeView1.Nodes(9).Nodes.Add("RCO CAN:")
        TreeView1.Nodes(9).Nodes.Add("CONS:")
        TreeView1.Nodes.Add("Trame 21AB:")
        '----------TRAME 0x21AB:EFI CORRECTIONS SNAPSHOT-------
        TreeView1.Nodes(10).Nodes.Add("RPM:")
        ' Root 10 is "Trame 21AB:". Its last three children all read "RR :", so code looking them
        ' up can tell them apart only by index 5, 6 or 7, not by text.
        TreeView1.Nodes(10).Nodes.Add("RR RPM:")
        TreeView1.Nodes(10).Nodes.Add("RCO RR:")
        TreeView1.Nodes(10).Nodes.Add("RR:")
        TreeView1.Nodes(10).Nodes.Add("RR TH:")
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes.Add("Trame 21AC:")
        '----------TRAME 0x21AC: CURRENT OPERATING CONTEXT-------
        TreeView1.Nodes(11).Nodes.Add("FLGMTS1:")  'Monitoring flag 1
        ' Nodes(11).Nodes(0) is the FLGMTS1 node added just above. It receives six injector
        ' entries, so this group is shorter than the eight-entry groups elsewhere.
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ1:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ2:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ3:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ4:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ1+4:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ2+3:")
        TreeView1.Nodes(11).Nodes.Add("FLGMTS2:")     'Monitoring flag 2
        ' FLGMTS2 is child 1 of root 11 and gets eight entries. The third entry, "-:", keeps the
        ' later labels at their positions.
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("RELAY ACT:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("FUEL PUMP:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("COOLING FAN 1:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("COOLING FAN 2:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("CLIM:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("MIL:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("ENGING TEMP:")
        TreeView1.Nodes(11).Nodes.Add("FLGMTS3:")     'Monitoring flag 3
        ' FLGMTS3 and FLGMTS4 are left as bare children at indices 2 and 3 with nothing under
        ' them.
        TreeView1.Nodes(11).Nodes.Add("FLGMTS4:")     'Monitoring flag 4
        TreeView1.Nodes.Add("Trame 21AD:")
        '------------- TRAME 0x21AD:MONITORING FLAGS -------------
        TreeView1.Nodes(12).Nodes.Add("ETAOBD1:")
        ' Root 12 holds eight flat labels with no further nesting, unlike root 11 above it.
        TreeView1.Nodes(12).Nodes.Add("ETAOBD2:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD3:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD4:")
        TreeView1.Nodes(12).Nodes.Add("FLGPPF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGPVF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGOBF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGMILF1:")
        TreeView1.Nodes.Add("Trame 21AE:")
        '------------- TRAME 0x21AE: SYSTEM ID FLAGS--------------
        TreeView1.Nodes(13).Nodes.Add("CFGENV1:")
        ' Root 13 receives six flat labels, two of them with the 2 suffix, repeating the first
        ' pair.
        TreeView1.Nodes(13).Nodes.Add("TYPENV1:")
        TreeView1.Nodes(13).Nodes.Add("CFGLOG1:")
        TreeView1.Nodes(13).Nodes.Add("CFGOBD1:")
        TreeView1.Nodes(13).Nodes.Add("CFGENV2:")
        TreeView1.Nodes(13).Nodes.Add("TYPENV2:")
        TreeView1.Nodes.Add("Trame 21AF:")
        '---------- TRAME 0x21AF:LOCAL FAULT IN MEMORY 2------------
        TreeView1.Nodes(14).Nodes.Add("FLGPVE1:")
        ' Root 14 holds nine labels in three triples, VE, OBE and MILE, with suffixes 1, 2 and 3,
        ' so entry k of triple t sits at index 3*(t-1)+k. For example, FLGPOBE2 is at 3*1+1 = 4.
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE3:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE3:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE3:")
        ' "Trame 21BD:" gets no children; it sits at index 15 so that 21C6 and 21C7 fall at 16 and
        ' 17.
        TreeView1.Nodes.Add("Trame 21BD:")
        TreeView1.Nodes.Add("Trame 21C6:")
        '----------TRAME 0x21C6:PMH INFORMATION-------------
        TreeView1.Nodes(16).Nodes.Add("NO PMH OK:")
        ' Root 16 lists five counters. Root 17 below repeats four of them and omits "NO NON DETR.
        ' CYL:", so equal labels sit at different indices in the two frames.
        TreeView1.Nodes(16).Nodes.Add("NO NON DETR. CYL:")
        TreeView1.Nodes(16).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(16).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(16).Nodes.Add("NO DETR. NEG CYL:")
        TreeView1.Nodes.Add("Trame 21C7:")
        '------------ TRAME 0x21C7:SNAPSHOT OF EFI PMH---------------
        TreeView1.Nodes(17).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(17).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(17).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(17).Nodes.Add("NO DETR. NEG CYL:")
    End Sub
    '----------- CONS DIAG ------------
    Sub tree_TIR()
        ' Roots 0 to 2 carry the unit's address and two keyword values inside the label text
        ' itself. Both keyword labels read "Keyword1", so they differ only in their value and
        ' position. Frame 2180 is then root 3, and its nine identification children occupy indices
        ' 0 to 8.
        TreeView1.Nodes.Add("Addres: 2F")  '--------0---------
        TreeView1.Nodes.Add("Keyword1: D1")  '--------1---------
        TreeView1.Nodes.Add("Keyword1: 8E")  '--------2---------
        TreeView1.Nodes.Add("Trame 2180:")        '--------3---------
        TreeView1.Nodes(3).Nodes.Add("ECU:")      '-------0------
        TreeView1.Nodes(3).Nodes.Add("Diag:")     '-------1------
        TreeView1.Nodes(3).Nodes.Add("Supplier:") '-------2------
        TreeView1.Nodes(3).Nodes.Add("Hardware:") '-------3------
        TreeView1.Nodes(3).Nodes.Add("Program:")  '-------4------
        TreeView1.Nodes(3).Nodes.Add("Version:")  '-------5------
        TreeView1.Nodes(3).Nodes.Add("Calibration:")  '--------6----------
        ' The two extra calibration entries make this list nine long, two more than the seven
        ' built by tree_eve.
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")  '--------7----------
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")  '--------8----------
    End Sub
    '--------- TIR ( IR date entry ) ------------
    Sub tree_TIR_IR()
        ' The header has the same three-root shape as tree_TIR, but here both keyword labels carry
        ' the same value, which places "Trame 3150:" at root 3.
        TreeView1.Nodes.Add("Addres: 2F")  '--------0---------
        TreeView1.Nodes.Add("Keyword1: 94")  '--------1---------
        TreeView1.Nodes.Add("Keyword1: 94")  '--------2---------
        TreeView1.Nodes.Add("Trame 3150:")        '--------3---------
        ' Frame 3150 gets seven identification children, ending with a catch-all "Other:" at index
        ' 6.
        TreeView1.Nodes(3).Nodes.Add("No Renault:")      '-------0------
        TreeView1.Nodes(3).Nodes.Add("No Supplier:")     '-------1------
        TreeView1.Nodes(3).Nodes.Add("No Hardware:") '-------2------
        TreeView1.Nodes(3).Nodes.Add("No Program:") '-------3------
        TreeView1.Nodes(3).Nodes.Add("Version Program:")  '-------4------
        TreeView1.Nodes(3).Nodes.Add("No Calibration:")  '-------5------
        TreeView1.Nodes(3).Nodes.Add("Other:")  '--------6----------
        TreeView1.Nodes.Add("Trame 3151:")
        ' Root 4 holds a single child; root 5 follows immediately, and Nodes(5) below depends on
        ' that.
        TreeView1.Nodes(4).Nodes.Add("Code:")
        TreeView1.Nodes.Add("Trame 3152:")
        TreeView1.Nodes(5).Nodes.Add("Configuration:")
        ' Root 5 has two children both labelled "Configuration:", at indices 0 and 1, and each
        ' gets eight entries. Lookups by text would always hit the first one, so the code
        ' addresses them only by index. The "---:" entries hold places in the eight-entry
        ' sequence.
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("0V LIGHT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("CEILING LIGHT TEMP:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("MOTOR D/E:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("VERLOG:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("SOURCE STARTBLOCK:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("START BLOCK:")
        TreeView1.Nodes(5).Nodes.Add("Configuration:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("TABLEAU STARTBLOCK:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("TABLEAU STARTBLOCK:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("TELECOMMANDE:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("INFRARED:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("APPRENT:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("NUMBER KEYS 1/2:")
        ' These five leaves follow the two configuration groups, so they land at indices 2 to 6 of
        ' root 5 and have no children.
        TreeView1.Nodes(5).Nodes.Add("TMPDESAC:")
        TreeView1.Nodes(5).Nodes.Add("TMPANTSCAM:")
        TreeView1.Nodes(5).Nodes.Add("DT2:")
        TreeView1.Nodes(5).Nodes.Add("DT3:")
        TreeView1.Nodes(5).Nodes.Add("DT4:")
        TreeView1.Nodes.Add("Trame 3251:")
        ' Root 6 gets five ETAT groups of eight entries each. Each ETAT node is added just before
        ' its children, so Nodes(6).Nodes(k) always refers to ETAT(k+1); for example,
        ' Nodes(6).Nodes(2) is ETAT3.
        TreeView1.Nodes(6).Nodes.Add("ETAT1:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("ACC:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("APC:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("ARR:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("AVG:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("AVD:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("COMVER:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("COMDEF:")
        TreeView1.Nodes(6).Nodes.Add("ETAT2:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("RESYNCHRO:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("SOURCE COMMAND:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("LAST COMMAND:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("FIRST KEY:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("TYPE IR:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("CODE OK:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("FRAME OK:")
        TreeView1.Nodes(6).Nodes.Add("ETAT3:")
        ' Six of ETAT3's eight entries are "---:", leaving ANTIVOL at index 2 as its only named
        ' entry.
        TreeView1.Nodes(6).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(2).Nodes.Add("ANTIVOL:")
        TreeView1.Nodes(6).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes.Add("ETAT4:")
        TreeView1.Nodes(6).Nodes(3).Nodes.Add("LED VERLOG:")
        TreeView1.Nodes(6).Nodes(3).Nodes.Add("0V APRES TIR:")
        TreeView1.Nodes(6).Nodes(3).Nodes.Add("RELEVAGE LVE:")
        TreeView1.Nodes(6).Nodes(3).Nodes.Add("AUTORISATION LVE:")
        TreeView1.Nodes(6).Nodes(3).Nodes.Add("MF:")
        TreeView1.Nodes(6).Nodes(3).Nodes.Add("MO:")
        TreeView1.Nodes(6).Nodes(3).Nodes.Add("LF:")
        TreeView1.Nodes(6).Nodes(3).Nodes.Add("LO:")
        TreeView1.Nodes(6).Nodes.Add("ETAT5:")
        TreeView1.Nodes(6).Nodes(4).Nodes.Add("ANTISCAN:")
        TreeView1.Nodes(6).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(4).Nodes.Add("RELECTURE ACK OK:")
        TreeView1.Nodes(6).Nodes(4).Nodes.Add("RELECTURE VERLOG OK:")
        TreeView1.Nodes(6).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(6).Nodes(4).Nodes.Add("TENSION BATTERY OK:")
        TreeView1.Nodes(6).Nodes(4).Nodes.Add("LINE VERLOG:")
        ' Root 7 closes the tree with no children.
        TreeView1.Nodes.Add("Trame 3353:")
    End Sub
    ''' <summary>
    ''' Builds the same address and keyword header, then frame 2180 at root 3 with seven
    ''' identification entries, ECU through Calibration. This is the shortest identification list in
    ''' this file, with no Calibration nr or sys entries.
    ''' </summary>
    Sub tree_eve()  '-----EVE----1
        TreeView1.Nodes.Add("Addres: 37")  '--------0---------
        TreeView1.Nodes.Add("Keyword1: F1")  '--------1---------
        TreeView1.Nodes.Add("Keyword1: 37")  '--------2---------
        TreeView1.Nodes.Add("Trame 2180:")        '--------3---------
        TreeView1.Nodes(3).Nodes.Add("ECU:")      '-------0------
        TreeView1.Nodes(3).Nodes.Add("Diag:")     '-------1------
        TreeView1.Nodes(3).Nodes.Add("Supplier:") '-------2------
        TreeView1.Nodes(3).Nodes.Add("Hardware:") '-------3------
        TreeView1.Nodes(3).Nodes.Add("Program:")  '-------4------
        TreeView1.Nodes(3).Nodes.Add("Version:")  '-------5------
        TreeView1.Nodes(3).Nodes.Add("Calibration:")  '--------6----------
    End Sub
    ''' <summary>
    ''' Builds a tree with the same shape as tree_TIR: three header roots, then frame 2180 at index
    ''' 3 with nine children. Only the address and keyword values in the header labels differ.
    ''' </summary>
    Sub tree_charger() '------CHARGER-------
        TreeView1.Nodes.Add("Addres: 32")  '--------0---------
        TreeView1.Nodes.Add("Keyword1: D0")  '--------1---------
        TreeView1.Nodes.Add("Keyword1: 8F")  '--------2---------
        TreeView1.Nodes.Add("Trame 2180:")        '--------3---------
        TreeView1.Nodes(3).Nodes.Add("ECU:")      '-------0------
        TreeView1.Nodes(3).Nodes.Add("Diag:")     '-------1------
        TreeView1.Nodes(3).Nodes.Add("Supplier:") '-------2------
        TreeView1.Nodes(3).Nodes.Add("Hardware:") '-------3------
        TreeView1.Nodes(3).Nodes.Add("Program:")  '-------4------
        TreeView1.Nodes(3).Nodes.Add("Version:")  '-------5------
        TreeView1.Nodes(3).Nodes.Add("Calibration:")  '--------6----------
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")  '--------7----------
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")  '--------8----------
    End Sub
    '-------- LUCAS EDC ----- EFI ----------------
    Sub Tree_Lucas()
        ' The header and the nine-entry frame 2180 at root 3 match tree_charger's layout, and both
        ' keyword labels here carry the same values as tree_charger's. Only the address label
        ' differs.
        TreeView1.Nodes.Add("Addres: 7A")  '--------0---------
        TreeView1.Nodes.Add("Keyword1: D0")  '--------1---------
        TreeView1.Nodes.Add("Keyword1: 8F")  '--------2---------
        TreeView1.Nodes.Add("Trame 2180:")        '--------3---------
        TreeView1.Nodes(3).Nodes.Add("ECU:")      '-------0------
        TreeView1.Nodes(3).Nodes.Add("Diag:")     '-------1------
        TreeView1.Nodes(3).Nodes.Add("Supplier:") '-------2------
        TreeView1.Nodes(3).Nodes.Add("Hardware:") '-------3------
        TreeView1.Nodes(3).Nodes.Add("Program:")  '-------4------
        TreeView1.Nodes(3).Nodes.Add("Version:")  '-------5------
        TreeView1.Nodes(3).Nodes.Add("Calibration:")  '--------6----------
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")  '--------7----------
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")  '--------8----------
        ' Fourteen frame roots follow at indices 4 to 17, as the trailing comments count. None of
        ' them gets children, so this tree is only two levels deep.
        TreeView1.Nodes.Add("Trame 21A0:")  '--------4---------
        TreeView1.Nodes.Add("Trame 21A1:")  '--------5---------
        TreeView1.Nodes.Add("Trame 21A2:")  '--------6---------
        TreeView1.Nodes.Add("Trame 21A3:")  '--------7---------
        TreeView1.Nodes.Add("Trame 21A4:")  '--------8---------
        TreeView1.Nodes.Add("Trame 21A5:")  '--------9---------
        TreeView1.Nodes.Add("Trame 21A6:")  '--------10---------
        TreeView1.Nodes.Add("Trame 21A7:")  '--------11---------
        TreeView1.Nodes.Add("Trame 21A8:")  '--------12---------
        TreeView1.Nodes.Add("Trame 21A9:")  '--------13---------
        TreeView1.Nodes.Add("Trame 21AA:")  '--------14---------
        TreeView1.Nodes.Add("Trame 21AB:")  '--------15---------
        TreeView1.Nodes.Add("Trame 21AC:")  '--------16---------
        TreeView1.Nodes.Add("Trame 21F1:")  '--------17---------
    End Sub

    '-------- AISIN WARNER ----- AWF ----------------
    Sub Tree_Aisin_Warner()
        ' Builds the same four-root, nine-child layout as tree_charger, with its own address and
        ' keyword values. Anything indexing Nodes(3).Nodes(k) therefore works the same way for
        ' these units.
        TreeView1.Nodes.Add("Addres: 6E")  '--------0---------
        TreeView1.Nodes.Add("Keyword1: D5")  '--------1---------
        TreeView1.Nodes.Add("Keyword1: 86")  '--------2---------
        TreeView1.Nodes.Add("Trame 2180:")        '--------3---------
        TreeView1.Nodes(3).Nodes.Add("ECU:")      '-------0------
        TreeView1.Nodes(3).Nodes.Add("Diag:")     '-------1------
        TreeView1.Nodes(3).Nodes.Add("Supplier:") '-------2------
        TreeView1.Nodes(3).Nodes.Add("Hardware:") '-------3------
        TreeView1.Nodes(3).Nodes.Add("Program:")  '-------4------
        TreeView1.Nodes(3).Nodes.Add("Version:")  '-------5------
        TreeView1.Nodes(3).Nodes.Add("Calibration:")  '--------6----------
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")  '--------7----------
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")  '--------8----------
    End Sub
    ''' <summary>
    ''' Uses the same three header roots, but the identification frame at root 3 is labelled "Trame
    ''' 50 (identification) :" and has six children, reference through evolution index. Frames 51 to
    ''' 53 follow as childless roots at indices 4 to 6.
    ''' </summary>
    Sub Tree_Ubic()
        TreeView1.Nodes.Add("Addres: AE")  '--------0---------
        TreeView1.Nodes.Add("Keyword1: 49")  '--------1---------
        TreeView1.Nodes.Add("Keyword1: 86")  '--------2---------
        TreeView1.Nodes.Add("Trame 50 (identification) :")  '--------3---------
        TreeView1.Nodes(3).Nodes.Add("Reference Renault:")
        TreeView1.Nodes(3).Nodes.Add("Numero client:")
        TreeView1.Nodes(3).Nodes.Add("Numero application:")
        TreeView1.Nodes(3).Nodes.Add("Version soft:")
        TreeView1.Nodes(3).Nodes.Add("Version hard:")
        TreeView1.Nodes(3).Nodes.Add("Indice evolution:")
        TreeView1.Nodes.Add("Trame 51:")  '--------4---------
        TreeView1.Nodes.Add("Trame 52:")  '--------5---------
        TreeView1.Nodes.Add("Trame 53:")  '--------6---------
    End Sub
End Class
