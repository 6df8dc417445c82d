' Builds fixed label layouts for several diagnostic targets: each public method appends nodes to
' TreeView1, and the ABS method also fills three grids with starting rows. Each frame node holds
' its field labels as children, and some children are split again into groups of eight. No method
' clears the controls, and each one reaches its own nodes through fixed root indexes. A caller
' must therefore empty TreeView1 and the grids, then call exactly one method. Otherwise the
' indexes land on older nodes and rows pile up.
Imports System.IO.Directory
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out three header roots and then six frame roots at indexes 3 to 8. It also seeds
    ''' DataGridView3, DataGridView2 and DataGridView1 with four-column rows whose last cells start
    ''' as "-" or "Not Defect".
    ''' </summary>
    Public Sub tree_ABS_Teves()
        ' The address node and the two keyword nodes take root indexes 0 to 2. This is why every
        ' frame in this method starts at index 3.
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: F7")
        TreeView1.Nodes.Add("Keyword1: 04")
        ' Becomes root index 3 only when the tree was empty before this call; the Nodes(3) lookups
        ' below depend on that.
        TreeView1.Nodes.Add("Trame 51: (identification)")
        TreeView1.Nodes(3).Nodes.Add("Identification Fonction:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification Logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Date de Frabrication:")
        TreeView1.Nodes(3).Nodes.Add("Date de Service:")
        ' The rows are numbered 0 to 6 in the same order as the seven children just added. Row n
        ' of DataGridView3 and child n of this frame therefore describe the same field.
        DataGridView3.Rows.Add("0", "Identification Fonction", "-", "-")
        DataGridView3.Rows.Add("1", "Identification Fourniseur", "-", "-")
        DataGridView3.Rows.Add("2", "Identification SAV", "-", "-")
        DataGridView3.Rows.Add("3", "Identification Logiciel", "-", "-")
        DataGridView3.Rows.Add("4", "Version", "-", "-")
        DataGridView3.Rows.Add("5", "Date de Frabrication", "-", "-")
        DataGridView3.Rows.Add("6", "Date de Service", "-", "-")
        ' Index 4 is correct because exactly four roots were appended before it in this call.
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")
        ' These eight FLGPM1 rows take grid rows 0 to 7, one per child of this frame in the same
        ' order. Each row starts with "Not Defect" in its third cell.
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur AVG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur AVD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur ARG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur ARD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defauts electrovannes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut tachymetrie", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut alimentation", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut calculateur", "Not Defect", "-")
        ' The first five children of this frame each get eight sub-entries, so the entries sit at
        ' fixed positions 0 to 7 inside each group.
        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG CONT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG EXTR:")
        ' "-:" entries fill the unnamed positions, so each sensor group keeps eight children and
        ' its named entries stay at positions 0, 1 and 4.
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG DET:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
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
        ' This group has eight named entries with no gaps: four ADM entries in positions 0 to 3
        ' and four ENT entries in positions 4 to 7, in the same AVG, AVD, ARG, ARD order.
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM AVG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM AVD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM ARG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM ARD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT AVG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT AVD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT ARG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT ARD:")
        ' Children 5 to 7 have no sub-entries, unlike the four sensor groups and the valve group
        ' above them.
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' The FLGPP1 rows follow the FLGPM1 rows, so they take grid rows 8 to 15 in the same label
        ' order. Row k+8 therefore pairs with row k.
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur AVG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur AVD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur ARG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur ARD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defauts electrovannes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut tachymetrie", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut alimentation", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut calculateur", "Not Defect", "-")


        ' Root index 6. Its six children mirror those of the later frame at index 7.
        TreeView1.Nodes.Add("Trame 5A: (system)")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")


        ' DataGridView1 gets rows only for the four wheel-speed children of frame 5A. The pump and
        ' stop-contact children have no grid row.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")

        ' Carries the same six child labels as frame 5A but sits at root index 7.
        TreeView1.Nodes.Add("Trame 5B: (system)")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(7).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(7).Nodes.Add("Etat contacteur de stop:")

        ' Last root, at index 8. It has three children and no grid rows.
        TreeView1.Nodes.Add("Trame 5F: (system)")
        TreeView1.Nodes(8).Nodes.Add("Devellope mini:")
        TreeView1.Nodes(8).Nodes.Add("Devellope max:")
        TreeView1.Nodes(8).Nodes.Add("Devellope reelle:")


    End Sub

    ''' <summary>
    ''' Adds the same three header roots as the ABS method and then one frame at index 3. No grid
    ''' rows are added.
    ''' </summary>
    Public Sub Tree_TDB1()
        TreeView1.Nodes.Add("Addres: 51")
        TreeView1.Nodes.Add("Keyword1: 8A")
        TreeView1.Nodes.Add("Keyword1: 85")
        TreeView1.Nodes.Add("Trame 3150:")
        TreeView1.Nodes(3).Nodes.Add("RESPONSE TEST CHAINE:")
        TreeView1.Nodes(3).Nodes.Add("VERSION LCD:")
        ' The label PROGRAM appears at child positions 2 to 4, and LAMP at positions 5 to 9. These
        ' repeated labels can only be told apart by their index.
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
    ''' Adds no header roots, so the first frame is root 0 and the frames take indexes 0 to 17. Code
    ''' shared with the other methods must not assume frames start at index 3 here.
    ''' </summary>
    Public Sub Tree_BOSCHEDC()

        ' Nine children. The first seven match the first seven children that tree_TIR gives its
        ' own 2180 frame.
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

        ' These two roots have no children, but they still count toward root indexes; that is what
        ' puts 21A0 at index 3.
        TreeView1.Nodes.Add("Trame 2181:")
        TreeView1.Nodes.Add("Trame 2182:")

        ' Gets six groups of eight that alternate permanent and fugitive. Groups 0 and 1, 2 and 3,
        ' and 4 and 5 each share an identical label list, so a position means the same field in
        ' both groups of a pair.
        TreeView1.Nodes.Add("Trame 21A0:")
        TreeView1.Nodes(3).Nodes.Add("Pannes permanente 1:")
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
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("VS:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PMH:")
        ' "PMH:" is repeated at positions 1 and 2 of this group. Index is the only way to tell
        ' them apart.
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
        ' "-" has no colon, unlike the other labels, so it will not match any code that relies on
        ' a trailing colon.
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

        ' Four more childless roots take indexes 4 to 7, which pushes 21A9 to index 8.
        TreeView1.Nodes.Add("Trame 21A5:")
        TreeView1.Nodes.Add("Trame 21A6:")
        TreeView1.Nodes.Add("Trame 21A7:")
        TreeView1.Nodes.Add("Trame 21A8:")

        TreeView1.Nodes.Add("Trame 21A9:")
        ' Thirteen children, more than any other frame in this file.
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

        TreeView1.Nodes.Add("Trame 21AB:")
        TreeView1.Nodes(10).Nodes.Add("RPM:")
        TreeView1.Nodes(10).Nodes.Add("RR RPM:")
        TreeView1.Nodes(10).Nodes.Add("RCO RR:")
        TreeView1.Nodes(10).Nodes.Add("RR:")
        TreeView1.Nodes(10).Nodes.Add("RR TH:")
        ' Three identical "RR :" labels, with a space before the colon, fill positions 5 to 7.
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes(10).Nodes.Add("RR :")
        TreeView1.Nodes(10).Nodes.Add("RR :")

        TreeView1.Nodes.Add("Trame 21AC:")
        ' Root index 11 with four children. Only the first two get sub-lists, of six and eight
        ' entries; FLGMTS3 and FLGMTS4 stay empty.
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
        ' Root index 12 with eight flat children: four ETAOBD entries followed by four flag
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
        ' Root index 13 with six children. The ENV entries for sets 1 and 2 are split by the two
        ' LOG and OBD entries in positions 2 and 3.
        TreeView1.Nodes(13).Nodes.Add("CFGENV1:")
        TreeView1.Nodes(13).Nodes.Add("TYPENV1:")
        TreeView1.Nodes(13).Nodes.Add("CFGLOG1:")
        TreeView1.Nodes(13).Nodes.Add("CFGOBD1:")
        TreeView1.Nodes(13).Nodes.Add("CFGENV2:")
        TreeView1.Nodes(13).Nodes.Add("TYPENV2:")

        TreeView1.Nodes.Add("Trame 21AF:")
        ' Root index 14 with nine children in three triples (VE, OBE, MILE), numbered 1 to 3.
        ' Entry t of set s therefore sits at position 3*(s-1)+t; for example FLGPOBE2 is at 3*1+1
        ' = 4.
        TreeView1.Nodes(14).Nodes.Add("FLGPVE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE1:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE2:")
        TreeView1.Nodes(14).Nodes.Add("FLGPVE3:")
        TreeView1.Nodes(14).Nodes.Add("FLGPOBE3:")
        TreeView1.Nodes(14).Nodes.Add("FLGPMILE3:")

        ' 21BD is root 15 and has no children; 21C6 follows at index 16.
        TreeView1.Nodes.Add("Trame 21BD:")
        TreeView1.Nodes.Add("Trame 21C6:")
        TreeView1.Nodes(16).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(16).Nodes.Add("NO NON DETR. CYL:")
        TreeView1.Nodes(16).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(16).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(16).Nodes.Add("NO DETR. NEG CYL:")

        TreeView1.Nodes.Add("Trame 21C7:")
        ' This frame has four children against five in 21C6, because "NO NON DETR. CYL" is left
        ' out. From position 1 onward the same labels sit one index lower than in 21C6.
        TreeView1.Nodes(17).Nodes.Add("NO PMH OK:")
        TreeView1.Nodes(17).Nodes.Add("NO PMH NOT OK:")
        TreeView1.Nodes(17).Nodes.Add("NO DETR. POS CYL:")
        TreeView1.Nodes(17).Nodes.Add("NO DETR. NEG CYL:")


    End Sub

    ''' <summary>
    ''' Uses the same three header roots as the ABS and TDB1 methods, so its single frame lands at
    ''' root index 3.
    ''' </summary>
    Public Sub tree_TIR()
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
        ' Positions 7 and 8 hold two more calibration entries. In the BOSCHEDC method's 2180
        ' frame, those positions hold the cylinder count and EGR type instead.
        TreeView1.Nodes(3).Nodes.Add("Calibration nr:")
        TreeView1.Nodes(3).Nodes.Add("Calibration sys:")
    End Sub


End Class
