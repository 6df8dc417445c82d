' Builds static label layouts for three diagnostic targets. Each sub fills TreeView1 with frame
' nodes and their field children, and two of them also append placeholder rows to the DataGridView
' tables. Child nodes are reached by numeric position in TreeView1.Nodes, so each sub depends on
' the tree being empty when it starts and on its root nodes being added in the written order.
' Grids only receive appended rows and are never cleared here.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the ABS Teves tree. It adds three header nodes, then frames 51, 58, 59, 5A, 5B and
    ''' 5F as roots 3 to 8, each with its field children, and appends matching rows to three grids.
    ''' </summary>
    Sub tree_ABS_Teves_X06()
        ' The three header roots take indices 0, 1 and 2, which is why the first frame node below
        ' is addressed as Nodes(3). Adding or removing a header shifts every later index in this
        ' sub.
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: F7")
        TreeView1.Nodes.Add("Keyword1: 04")
        TreeView1.Nodes.Add("Trame 51: (identification)")
        ' Nodes(3) is the Trame 51 node only if TreeView1 was empty before this sub ran. With
        ' leftover nodes, these children would land under some other root.
        TreeView1.Nodes(3).Nodes.Add("Identification Fonction:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification Logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Date de Frabrication:")
        TreeView1.Nodes(3).Nodes.Add("Date de Service:")

        ' Each identification row carries its position as text in the first column, 0 to 6, in the
        ' same order as the Trame 51 children above, so row i and child i name the same field.
        DataGridView3.Rows.Add("0", "Identification Fonction", "-", "-")
        DataGridView3.Rows.Add("1", "Identification Fourniseur", "-", "-")
        DataGridView3.Rows.Add("2", "Identification SAV", "-", "-")
        DataGridView3.Rows.Add("3", "Identification Logiciel", "-", "-")
        DataGridView3.Rows.Add("4", "Version", "-", "-")
        DataGridView3.Rows.Add("5", "Date de Frabrication", "-", "-")
        DataGridView3.Rows.Add("6", "Date de Service", "-", "-")

        ' Becomes root index 4: three headers plus Trame 51 come before it.
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' The eight FLGPM1 rows follow the eight Trame 58 children one to one. Each starts with
        ' the text Not Defect and a dash in the last column.
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur AVG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur AVD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur ARG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur ARD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defauts electrovannes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut tachymetrie", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut alimentation", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut calculateur", "Not Defect", "-")

        ' Root index 5. Its first five children get their own sub-lists, addressed below as
        ' Nodes(5).Nodes(0) to Nodes(4), so the order of these Add calls matters.
        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        ' Each wheel sensor gets exactly eight children. The '-:' entries fill the unused slots,
        ' so the named entries keep fixed positions 0, 1 and 4 within the group.
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG CONT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG EXTR:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG DET:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")

        ' Nodes(5).Nodes(1) exists only after this Add, so a sensor's sub-list must come after its
        ' parent's Add.
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Defaut CAPTEUR AVD CONT:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Defaut CAPTEUR AVD EXTR:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Defaut CAPTEUR AVD DET:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")

        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut CAPTEUR ARG CONT:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut CAPTEUR ARG EXTR:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Defaut CAPTEUR ARG DET:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")

        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Defaut CAPTEUR ARD CONT:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Defaut CAPTEUR ARD EXTR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Defaut CAPTEUR ARD DET:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("-:")

        ' The solenoid group has eight children: the four ADM wheels first, then the four ENT
        ' wheels, in the order AVG, AVD, ARG, ARD each time.
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM AVG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM AVD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM ARG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM ARD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT AVG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT AVD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT ARG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT ARD:")

        ' These last three children of Trame 59 get no sub-list.
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' The FLGPP1 rows repeat the eight FLGPM1 labels, so only the first column tells the two
        ' sets apart. With an initially empty grid, FLGPP1 occupies rows 8 to 15.
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur AVG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur AVD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur ARG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur ARD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defauts electrovannes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut tachymetrie", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut alimentation", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut calculateur", "Not Defect", "-")

        ' Root index 6.
        TreeView1.Nodes.Add("Trame 5A: (system)")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")

        ' Only the four wheel speeds get grid rows, in the same order as the first four Trame 5A
        ' children. The pump and brake-switch entries exist in the tree alone.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")

        ' Root index 7 repeats the Trame 5A child list but adds no grid rows, so DataGridView1
        ' keeps only the four rows above.
        TreeView1.Nodes.Add("Trame 5B: (system)")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(7).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(7).Nodes.Add("Etat contacteur de stop:")

        ' Root index 8, the last root of this layout, with three children and no grid rows.
        TreeView1.Nodes.Add("Trame 5F: (system)")
        TreeView1.Nodes(8).Nodes.Add("Devellope mini:")
        TreeView1.Nodes(8).Nodes.Add("Devellope max:")
        TreeView1.Nodes(8).Nodes.Add("Devellope reelle:")
    End Sub

    ''' <summary>
    ''' Builds the Bosch EDC tree with no header nodes, so frame 2180 is root 0 and each root index
    ''' is one less than its place in the list. This sub touches only TreeView1 and adds no grid
    ''' rows.
    ''' </summary>
    Sub Tree_BOSCHEDC()

        TreeView1.Nodes.Add("Trame 2180:")
        ' Nodes(0) is the Trame 2180 node only when the tree started empty. Its nine children are
        ' identification and configuration fields.
        TreeView1.Nodes(0).Nodes.Add("ECU:")
        TreeView1.Nodes(0).Nodes.Add("Diag:")
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Hardware:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")
        TreeView1.Nodes(0).Nodes.Add("Calibration:")
        TreeView1.Nodes(0).Nodes.Add("Nombre cylindres:")
        TreeView1.Nodes(0).Nodes.Add("Type EGR:")

        ' Frames 2181 and 2182 take roots 1 and 2 and get no children.
        TreeView1.Nodes.Add("Trame 2181:")
        TreeView1.Nodes.Add("Trame 2182:")

        ' Root index 3 holds six fault groups that alternate permanent and fugitive for sets 1, 2
        ' and 3. Even child indices 0, 2 and 4 are permanent; odd indices 1, 3 and 5 are fugitive.
        TreeView1.Nodes.Add("Trame 21A0:")
        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 1:")
        ' Each fault group lists eight entries in the same order as its partner group, so entry k
        ' of permanent set n and entry k of fugitive set n share a label.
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

        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 2:")
        ' Labels are not unique within a group; PMH appears at positions 1 and 2, for example. Any
        ' lookup of these entries has to go by index rather than by text.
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

        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 3:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("LAMBDA 1:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("LAMBDA 2:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("EGR:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("CLIM PRES:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("MASS:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("MAP:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("GPL:")
        ' A bare dash fills the eighth slot so the set keeps eight entries.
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


        ' Frames 21A5 to 21A8 take roots 4 to 7 with no children. They must stay before 21A9 for
        ' the index 8 used next to be right.
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")

        TreeView1.Nodes.Add("Trame 21A9:")
        ' Thirteen live-data children under root 8.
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
        ' Root index 9.
        TreeView1.Nodes(9).Nodes.Add("RPM:")
        TreeView1.Nodes(9).Nodes.Add("RR:")
        TreeView1.Nodes(9).Nodes.Add("RR OFS:")
        TreeView1.Nodes(9).Nodes.Add("RR GAIN:")
        TreeView1.Nodes(9).Nodes.Add("INJ MS:")
        TreeView1.Nodes(9).Nodes.Add("AVC:")
        TreeView1.Nodes(9).Nodes.Add("EGR:")
        TreeView1.Nodes(9).Nodes.Add("RCO CAN:")
        TreeView1.Nodes(9).Nodes.Add("CONS:")

        TreeView1.Nodes.Add("Trame 21AB:")
        ' Root index 10. The last three children share the label 'RR :', so position is the only
        ' way to tell them apart.
        TreeView1.Nodes(10).Nodes.Add("RPM:")
        TreeView1.Nodes(10).Nodes.Add("RR RPM:")
        TreeView1.Nodes(10).Nodes.Add("RCO RR:")
        TreeView1.Nodes(10).Nodes.Add("RR:")
        TreeView1.Nodes(10).Nodes.Add("RR TH:")
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes(10).Nodes.Add("RR :")

        TreeView1.Nodes.Add("Trame 21AC:")
        ' Root index 11 holds four flag groups, but only FLGMTS1 and FLGMTS2 get children, six and
        ' eight of them. The '-:' entry keeps the FLGMTS2 group at eight.
        TreeView1.Nodes(11).Nodes.Add("FLGMTS1:")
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

        TreeView1.Nodes(11).Nodes.Add("FLGMTS3:")
        TreeView1.Nodes(11).Nodes.Add("FLGMTS4:")

        TreeView1.Nodes.Add("Trame 21AD:")
        ' Root index 12 gets eight flat children: four ETAOBD entries followed by four flag
        ' entries.
        TreeView1.Nodes(12).Nodes.Add("ETAOBD1:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD2:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD3:")
        TreeView1.Nodes(12).Nodes.Add("ETAOBD4:")

        TreeView1.Nodes(12).Nodes.Add("FLGPPF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGPVF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGOBF1:")
        TreeView1.Nodes(12).Nodes.Add("FLGMILF1:")

        TreeView1.Nodes.Add("Trame 21AE:")
        ' Root index 13.
        TreeView1.Nodes(13).Nodes.Add("CFGENV1:")
        TreeView1.Nodes(13).Nodes.Add("TYPENV1:")
        TreeView1.Nodes(13).Nodes.Add("CFGLOG1:")
        TreeView1.Nodes(13).Nodes.Add("CFGOBD1:")
        TreeView1.Nodes(13).Nodes.Add("CFGENV2:")
        TreeView1.Nodes(13).Nodes.Add("TYPENV2:")

        TreeView1.Nodes.Add("Trame 21AF:")
        ' Root index 14 lists three sets of the same three flags, numbered 1 to 3. Set n sits at
        ' children 3(n-1) to 3(n-1)+2; for set 2 that is children 3 to 5.
        TreeView1.Nodes(14).Nodes.Add("FLGPVE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE3:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE3:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE3:")

        ' Trame 21BD has no children but takes root index 15, which is why the next frame is
        ' addressed as Nodes(16).
        TreeView1.Nodes.Add("Trame 21BD:")

        TreeView1.Nodes.Add("Trame 21C6:")
        ' Five counter entries under root 16.
        TreeView1.Nodes(16).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(16).Nodes.Add("NO NON DETR. CYL:")
        TreeView1.Nodes(16).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(16).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(16).Nodes.Add("NO DETR. NEG CYL:")

        TreeView1.Nodes.Add("Trame 21C7:")
        ' Root 17 repeats the root 16 list without the NO NON DETR. CYL entry, so the same label
        ' sits at different positions in the two frames. For example, NO PMH NOT OK is child 2
        ' under root 16 and child 1 here.
        TreeView1.Nodes(17).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(17).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(17).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(17).Nodes.Add("NO DETR. NEG CYL:")


    End Sub

    ''' <summary>
    ''' Builds the layout for address 04. It adds three header roots, frame 2180 at root 3 with ten
    ''' children, and frames 21C2 and 21C5 at roots 4 and 5 without children.
    ''' </summary>
    Sub tree_dav()

        TreeView1.Nodes.Add("Addres: 04")
        TreeView1.Nodes.Add("Keyword1: F1")
        TreeView1.Nodes.Add("Keyword1: 04")
        TreeView1.Nodes.Add("Trame 2180:")
        ' As in the ABS layout, Nodes(3) reaches Trame 2180 only when the three header roots are
        ' the first nodes in the tree.
        TreeView1.Nodes(3).Nodes.Add("TR_ID_EPS_OK:")
        TreeView1.Nodes(3).Nodes.Add("Identification command 80:")
        TreeView1.Nodes(3).Nodes.Add("Code MPR:")
        TreeView1.Nodes(3).Nodes.Add("Diagnostic identification code:")
        TreeView1.Nodes(3).Nodes.Add("Code ITG:")
        TreeView1.Nodes(3).Nodes.Add("Hardware No:")
        TreeView1.Nodes(3).Nodes.Add("Software No:")
        TreeView1.Nodes(3).Nodes.Add("ECU version No:")
        TreeView1.Nodes(3).Nodes.Add("Calibration No:")
        TreeView1.Nodes(3).Nodes.Add("Reserve:")

        ' Ten rows numbered 0 to 9 mirror the ten Trame 2180 children in order. The ABS layout
        ' fills the same DataGridView3 and nothing here clears it, so running both subs on one
        ' form leaves 17 rows.
        DataGridView3.Rows.Add("0", "TR_ID_EPS_OK", "-", "-")
        DataGridView3.Rows.Add("1", "Identification command 80", "-", "-")
        DataGridView3.Rows.Add("2", "Code MPR", "-", "-")
        DataGridView3.Rows.Add("3", "Diagnostic identification code", "-", "-")
        DataGridView3.Rows.Add("4", "Code ITG", "-", "-")
        DataGridView3.Rows.Add("5", "Hardware No", "-", "-")
        DataGridView3.Rows.Add("6", "Software No", "-", "-")
        DataGridView3.Rows.Add("7", "ECU version No", "-", "-")
        DataGridView3.Rows.Add("8", "Calibration No", "-", "-")
        DataGridView3.Rows.Add("9", "Reserve", "-", "-")

        ' Root indices 4 and 5.
        TreeView1.Nodes.Add("Trame 21C2:")
        TreeView1.Nodes.Add("Trame 21C5:")

    End Sub

End Class
