' Fills TreeView1 with a fixed outline of labelled nodes for one of several diagnostic layouts,
' one method per layout, and reads or computes no values here. Each method appends root nodes with
' Nodes.Add in a set order and then reaches back to them by absolute position, so a root's index
' is simply how many roots were added before it. All methods share TreeView1 as their only state,
' and each assumes the tree has no root nodes when it starts. Calling two of them in a row, for
' example tree_TIR after Tree_BOSCHEDC, would hang the new children under Nodes(3) of the earlier
' layout instead of under the new "Trame 2180:" node.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Lays out nine root nodes: three header labels at indices 0 to 2, then frames 51, 58, 59, 5A,
    ''' 5B and 5F at indices 3 to 8. Each child list is added right after its parent, so the
    ''' parent's index is already fixed when its children are attached.
    ''' </summary>
    Sub tree_ABS_Teves()


        ' The three header labels take indices 0, 1 and 2, which is why the first frame node below
        ' is addressed as Nodes(3).
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: F7")
        TreeView1.Nodes.Add("Keyword1: 04")

        ' Index 3 holds only if the tree was empty on entry. With one extra root already present,
        ' this node would be index 4 and the children below would land on the third header label.
        TreeView1.Nodes.Add("Trame 51: (identification)")
        TreeView1.Nodes(3).Nodes.Add("Identification Fonction:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification Logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Date de Frabrication:")
        TreeView1.Nodes(3).Nodes.Add("Date de Service:")

        ' Frames 58 and 59 receive the same eight child labels in the same order, so a child
        ' position means the same item under both parents.
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' Frames 5A and 5B likewise share six identical child labels, and the parent index 6 or 7
        ' is what tells them apart.
        TreeView1.Nodes.Add("Trame 5A: (system)")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")

        TreeView1.Nodes.Add("Trame 5B: (system)")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(7).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(7).Nodes.Add("Etat contacteur de stop:")


        ' Last root, at index 8; its three children end the layout.
        TreeView1.Nodes.Add("Trame 5F: (system)")
        TreeView1.Nodes(8).Nodes.Add("Devellope mini:")
        TreeView1.Nodes(8).Nodes.Add("Devellope max:")
        TreeView1.Nodes(8).Nodes.Add("Devellope reelle:")



    End Sub

    ''' <summary>
    ''' Builds four roots: three header labels at 0 to 2, and frame 3150 at index 3 with ten
    ''' children.
    ''' </summary>
    Sub Tree_TDB1()


        TreeView1.Nodes.Add("Addres: 51")
        TreeView1.Nodes.Add("Keyword1: 8A")
        TreeView1.Nodes.Add("Keyword1: 85")

        TreeView1.Nodes.Add("Trame 3150:")
        ' Three "PROGRAM:" and five "LAMP:" children repeat the same text, so code that later
        ' finds one of them must go by its child index (2 to 4 and 5 to 9), not by its label.
        TreeView1.Nodes(3).Nodes.Add("RESPONSE TEST CHAINE:")
        TreeView1.Nodes(3).Nodes.Add("VERSION LCD:")
        TreeView1.Nodes(3).Nodes.Add("PROGRAM:")
        TreeView1.Nodes(3).Nodes.Add("PROGRAM:")
        TreeView1.Nodes(3).Nodes.Add("PROGRAM:")
        TreeView1.Nodes(3).Nodes.Add("LAMP:")
        TreeView1.Nodes(3).Nodes.Add("LAMP:")
        TreeView1.Nodes(3).Nodes.Add("LAMP:")
        TreeView1.Nodes(3).Nodes.Add("LAMP:")
        TreeView1.Nodes(3).Nodes.Add("LAMP:")



    End Sub
    ''' <summary>
    ''' No header labels are added here, unlike the other layouts, so frame 2180 sits at root index
    ''' 0 and every later root is three lower than it would be after a header block. Eighteen roots
    ''' result, at indices 0 to 17.
    ''' </summary>
    Sub Tree_BOSCHEDC()

        ' Index 0 assumes an empty tree, and the children of this node are addressed as Nodes(0).
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(0).Nodes.Add("ECU:")
        TreeView1.Nodes(0).Nodes.Add("Diag:")
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Hardware:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")
        TreeView1.Nodes(0).Nodes.Add("Calibration:")
        TreeView1.Nodes(0).Nodes.Add("Nombre cylindres:")
        TreeView1.Nodes(0).Nodes.Add("Type EGR:")
        ' Frames 2181 and 2182 get no children but still occupy indices 1 and 2, which pushes 21A0
        ' to index 3.
        TreeView1.Nodes.Add("Trame 2181:")

        TreeView1.Nodes.Add("Trame 2182:")

        TreeView1.Nodes.Add("Trame 21A0:")
        ' Six fault groups go under frame 21A0, alternating permanent and fugitive. Each pair
        ' shares one list of eight labels, which makes a third level of nodes.
        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 1:")
        ' Nodes(3).Nodes(0) is the first child added under Nodes(3), "Pannes permanente 1". Each
        ' later group is the next child index, from 1 to 5.
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("APC:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("VBR:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("ECT:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("IAT:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("CLIQ:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("PMH:")

        TreeView1.Nodes(3).Nodes.Add("Pannes fugitive 1:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("APC:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("VBR:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("THROTTLE:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("ECT:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("IAT:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("CLIQ:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("PMH:")

        ' The pair at child indices 2 and 3 repeats "PMH:" twice, so those two entries are told
        ' apart only by their positions 1 and 2 within the group.
        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 2:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("VS:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("CLIM:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("BVA:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("ABS:")

        TreeView1.Nodes(3).Nodes.Add("Pannes fugitive 2:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("VS:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("PMH:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("ABS ROUE:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("CLIM:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("BVA:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("ABS:")

        ' The last pair ends with a "-" entry, which keeps each group at eight children.
        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 3:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("EGR:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("MASS:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("GPL:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("-")

        TreeView1.Nodes(3).Nodes.Add("Pannes fugitive 3:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("EGR:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("MASS:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("GPL:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("-")

        ' Frames 21A5 to 21A8 are childless roots at indices 4 to 7. They must stay in the tree,
        ' or 21A9 would no longer be Nodes(8).
        TreeView1.Nodes.Add("Trame 21A5:")

        TreeView1.Nodes.Add("Trame 21A6:")

        TreeView1.Nodes.Add("Trame 21A7:")

        TreeView1.Nodes.Add("Trame 21A8:")

        ' Trace of this index: 2180 is 0, 2181 is 1, 2182 is 2, 21A0 is 3, 21A5 is 4, 21A6 is 5,
        ' 21A7 is 6 and 21A8 is 7, so 21A9 is 8.
        TreeView1.Nodes.Add("Trame 21A9:")
        TreeView1.Nodes(8).Nodes.Add("RPM:")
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
        TreeView1.Nodes(9).Nodes.Add("RPM:")
        TreeView1.Nodes(9).Nodes.Add("RR:")
        TreeView1.Nodes(9).Nodes.Add("RR OFS:")
        TreeView1.Nodes(9).Nodes.Add("RR GAIN:")
        TreeView1.Nodes(9).Nodes.Add("INJ MS:")
        TreeView1.Nodes(9).Nodes.Add("AVC:")
        TreeView1.Nodes(9).Nodes.Add("EGR:")
        TreeView1.Nodes(9).Nodes.Add("RCO CAN:")
        TreeView1.Nodes(9).Nodes.Add("CONS:")

        ' Three children here share the text "RR :" at positions 5, 6 and 7, and only the position
        ' distinguishes them.
        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes(10).Nodes.Add("RPM:")
        TreeView1.Nodes(10).Nodes.Add("RR RPM:")
        TreeView1.Nodes(10).Nodes.Add("RCO RR:")
        TreeView1.Nodes(10).Nodes.Add("RR:")
        TreeView1.Nodes(10).Nodes.Add("RR TH:")
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes(10).Nodes.Add("RR :")

        ' Frame 21AC at index 11 is the second root in this layout, after 21A0, to carry a third
        ' level of nodes.
        TreeView1.Nodes.Add("Trame 21AC:")
        TreeView1.Nodes(11).Nodes.Add("FLGMTS1:")
        ' Nodes(11).Nodes(0) is "FLGMTS1", the first child added just above. "FLGMTS2" becomes
        ' child index 1. FLGMTS3 and FLGMTS4 get no children.
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ1:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ2:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ3:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ4:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ1+4:")
        TreeView1.Nodes(11).Nodes(0).Nodes.Add("INJ2+3:")
        TreeView1.Nodes(11).Nodes.Add("FLGMTS2:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("RELAY ACT:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("FUEL PUMP:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("COOLING FAN 1:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("COOLING FAN 2:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("CLIM:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("MIL:")
        TreeView1.Nodes(11).Nodes(1).Nodes.Add("ENGING TEMP:")
        ' These two children are added after FLGMTS2's own children, so their indices are 2 and 3.
        TreeView1.Nodes(11).Nodes.Add("FLGMTS3:")
        TreeView1.Nodes(11).Nodes.Add("FLGMTS4:")

        ' Frames 21AD, 21AE and 21AF follow at indices 12, 13 and 14, each with a single level of
        ' children.
        TreeView1.Nodes.Add("Trame 21AD:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD1:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD2:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD3:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD4:")
        TreeView1.Nodes(12).Nodes.Add("FLGPPF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGPVF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGOBF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGMILF1:")

        TreeView1.Nodes.Add("Trame 21AE:")
        TreeView1.Nodes(13).Nodes.Add("CFGENV1:")
        TreeView1.Nodes(13).Nodes.Add("TYPENV1:")
        TreeView1.Nodes(13).Nodes.Add("CFGLOG1:")
        TreeView1.Nodes(13).Nodes.Add("CFGOBD1:")
        TreeView1.Nodes(13).Nodes.Add("CFGENV2:")
        TreeView1.Nodes(13).Nodes.Add("TYPENV2:")

        TreeView1.Nodes.Add("Trame 21AF:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE3:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE3:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE3:")

        ' Frame 21BD at index 15 is childless, and it keeps 21C6 and 21C7 at 16 and 17.
        TreeView1.Nodes.Add("Trame 21BD:")

        TreeView1.Nodes.Add("Trame 21C6:")
        ' Nodes(16) and Nodes(17) count every root node added since frame 2180 at index 0,
        ' including the frames that have no children.
        TreeView1.Nodes(16).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(16).Nodes.Add("NO NON DETR. CYL:")
        TreeView1.Nodes(16).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(16).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(16).Nodes.Add("NO DETR. NEG CYL:")

        ' 21C7 has one child fewer than 21C6 because the "NO NON DETR. CYL:" label is absent.
        ' Matching labels between the two frames therefore sit at different positions from
        ' position 1 onward.
        TreeView1.Nodes.Add("Trame 21C7:")
        TreeView1.Nodes(17).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(17).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(17).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(17).Nodes.Add("NO DETR. NEG CYL:")

    End Sub

    ''' <summary>
    ''' tree_TIR_IR adds exactly the same nodes with the same text. tree_charger, Tree_Lucas and
    ''' Tree_Aisin_Warner build the same nine-label 2180 list at index 3, and tree_charger and
    ''' Tree_Aisin_Warner differ from this method only in their header block.
    ''' </summary>
    Sub tree_TIR()
        TreeView1.Nodes.Add("Addres: 2F")
        TreeView1.Nodes.Add("Keyword1: D1")
        TreeView1.Nodes.Add("Keyword1: 8E")

        TreeView1.Nodes.Add("Trame 2180:")
        ' These are nine identification labels. Compared with Tree_BOSCHEDC's 2180 list, the last
        ' two are "Calibration nr:" and "Calibration sys:" in place of the cylinder count and EGR
        ' type.
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
    End Sub
    ''' <summary>
    ''' Produces a tree identical to tree_TIR, node for node.
    ''' </summary>
    Sub tree_TIR_IR()
        TreeView1.Nodes.Add("Addres: 2F")
        TreeView1.Nodes.Add("Keyword1: D1")
        TreeView1.Nodes.Add("Keyword1: 8E")

        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
    End Sub
    ''' <summary>
    ''' Same structure as the other identification layouts, but the 2180 list stops after
    ''' "Calibration:" at seven children.
    ''' </summary>
    Sub tree_eve()

        TreeView1.Nodes.Add("Addres: 37")
        TreeView1.Nodes.Add("Keyword1: F1")
        TreeView1.Nodes.Add("Keyword1: 37")

        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")

    End Sub
    ''' <summary>
    ''' The header labels match Tree_Lucas's second and third labels, and Nodes(3) is again frame
    ''' 2180.
    ''' </summary>
    Sub tree_charger()

        TreeView1.Nodes.Add("Addres: 32")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")
        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
    End Sub

    ''' <summary>
    ''' Builds eighteen roots: header labels at 0 to 2, frame 2180 at 3 with nine children, then
    ''' fourteen childless frames at 4 to 17.
    ''' </summary>
    Sub Tree_Lucas()

        TreeView1.Nodes.Add("Addres: 7A")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")

        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")

        ' Childless frames take indices 4 (21A0) through 17 (21F1) in the order added. Inserting
        ' or removing one shifts every later index.
        TreeView1.Nodes.Add("Trame 21A0:")
        TreeView1.Nodes.Add("Trame 21A1:")
        TreeView1.Nodes.Add("Trame 21A2:")
        TreeView1.Nodes.Add("Trame 21A3:")
        TreeView1.Nodes.Add("Trame 21A4:")
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")
        TreeView1.Nodes.Add("Trame 21A9:")
        TreeView1.Nodes.Add("Trame 21AA:")
        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes.Add("Trame 21AC:")
        TreeView1.Nodes.Add("Trame 21F1:")

    End Sub
    ''' <summary>
    ''' Adds the header block plus frame 2180 at index 3, with the same nine children as tree_TIR.
    ''' </summary>
    Sub Tree_Aisin_Warner()
        TreeView1.Nodes.Add("Addres: 6E")
        TreeView1.Nodes.Add("Keyword1: D5")
        TreeView1.Nodes.Add("Keyword1: 86")

        TreeView1.Nodes.Add("Trame 2180:")
        TreeView1.Nodes(3).Nodes.Add("ECU:")
        TreeView1.Nodes(3).Nodes.Add("Diag:")
        TreeView1.Nodes(3).Nodes.Add("Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Hardware:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")


    End Sub
    ''' <summary>
    ''' Builds seven roots: header labels at 0 to 2, frame 50 at 3 with six children, and childless
    ''' frames 51, 52 and 53 at 4, 5 and 6.
    ''' </summary>
    Sub Tree_Ubic()
        TreeView1.Nodes.Add("Addres: AE")
        TreeView1.Nodes.Add("Keyword1: 49")
        TreeView1.Nodes.Add("Keyword1: 86")

        ' The children below attach by index 3, so this node must remain the fourth root added.
        TreeView1.Nodes.Add("Trame 50 (identification) :")

        TreeView1.Nodes(3).Nodes.Add("Reference Renault:")
        TreeView1.Nodes(3).Nodes.Add("Numero client:")
        TreeView1.Nodes(3).Nodes.Add("Numero application:")
        TreeView1.Nodes(3).Nodes.Add("Version soft:")
        TreeView1.Nodes(3).Nodes.Add("Version hard:")
        TreeView1.Nodes(3).Nodes.Add("Indice evolution:")

        TreeView1.Nodes.Add("Trame 51:")
        TreeView1.Nodes.Add("Trame 52:")
        TreeView1.Nodes.Add("Trame 53:")

    End Sub

End Class
