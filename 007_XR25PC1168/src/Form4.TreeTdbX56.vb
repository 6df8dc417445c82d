' Fills one form's display controls with a fixed, hard-coded layout of labels and leaves every
' value cell at "-" or empty. The single method adds three root labels and a "Trame 3150:" root to
' TreeView1, then builds twelve groups under that root in order, reaching each one by numeric
' index. After each group it appends matching rows to DataGridView1 or DataGridView2, skipping the
' tree's "-:" entries, and it finishes with option lists in DataGridView6. Nothing is read or
' cleared first, so the layout depends on the controls being empty when it runs.
Imports System.Data.OleDb
Imports MSDATASRC
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every lookup below uses fixed indices, so TreeView1 must hold no nodes on entry for Nodes(3)
    ''' to be "Trame 3150:". On a second call the new roots land at indices 4 to 7, and new groups
    ''' are added under the first root at index 12 onward. The Nodes(3).Nodes(0) to Nodes(11)
    ''' lookups still reach the first call's groups, and grid rows accumulate.
    ''' </summary>
    Public Sub Tree_TDB_X56()
        TreeView1.Nodes.Add("Addres: 51")
        TreeView1.Nodes.Add("Keyword1: 8A")
        TreeView1.Nodes.Add("Keyword1: 85")

        TreeView1.Nodes.Add("Trame 3150:") ' RESPONSE TEST CHAINE
        ' Each group is added to Nodes(3) just before its children, so the index used in the
        ' following lines equals the number of groups added so far: 0 here, 1 for "TYPE:", and so
        ' on up to 11 for "ETAT7:".
        TreeView1.Nodes(3).Nodes.Add("RESPONSE TEST CHAINE:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("TYPE:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("CODE:")

        TreeView1.Nodes(3).Nodes.Add("TYPE:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("VERSION LCD:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("LANGUAGE:")

        ' The "#02" row goes to DataGridView1 before the first "PROGRAM:" group and has "-" in its
        ' label column, unlike the "#01" and "#09" rows after it.
        DataGridView1.Rows.Add("#02", "-", "-", "-")
        ' Each PROGRAM and ETAT group gets exactly eight children, "-:" entries included, so a
        ' child's index is its position in its list; in this group "VERLOG:" is index 5 and
        ' "NOMBRE DE CYLINDRES:" is index 6.
        TreeView1.Nodes(3).Nodes.Add("PROGRAM:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("RAZ ODOMETRE:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("SURVITESSE PROG:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("VERLOG:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("NOMBRE DE CYLINDRES:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("-:")

        ' Grid rows are appended only for labelled children, so row positions do not line up with
        ' tree child indices; here two rows stand for children 5 and 6.
        DataGridView1.Rows.Add("#01", "VERLOG", "-", "-")
        DataGridView1.Rows.Add("#09", "NOMBRE DE CYLINDRES", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("PROGRAM:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("VITESSE:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("MOTEUR:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("UNITS:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("-:")

        DataGridView1.Rows.Add("#10", "VITESSE", "-", "-")
        DataGridView1.Rows.Add("-", "MOTEUR", "-", "-")
        DataGridView1.Rows.Add("-", "UNITS", "-", "-")

        ' Repeated labels stay separate children, with "VIDANGE:" at indices 2 to 4 and "REGIME:"
        ' at 6 and 7, while the grid below gets one row per distinct label.
        TreeView1.Nodes(3).Nodes.Add("PROGRAM:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("CEINTURE:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("VIDANGE:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("VIDANGE:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("VIDANGE:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("REGIME:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("REGIME:")

        DataGridView1.Rows.Add("-", "CEINTURE", "-", "-")
        DataGridView1.Rows.Add("-", "VIDANGE", "-", "-")
        DataGridView1.Rows.Add("-", "REGIME", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("ETAT1:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("LANTERNES:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("LAVE GLACES:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("HUILE:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("THERMO CONTACT:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("ABS:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("FREIN A MAIN:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("DEF FREINAGE:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("PLAQ FREINAGE:")

        ' ETAT1 has no "-:" children, so its eight DataGridView2 rows map one to one onto children
        ' 0 to 7. Each row has a short code in the first column and the label in the second.
        DataGridView2.Rows.Add("2D", "LANTERNES", "-", "-")
        DataGridView2.Rows.Add("19D", "LAVE GLACES", "-", "-")
        DataGridView2.Rows.Add("10D", "HUILE", "-", "-")
        DataGridView2.Rows.Add("12D", "THERMO CONTACT", "-", "-")
        DataGridView2.Rows.Add("8G", "ABS", "-", "-")
        DataGridView2.Rows.Add("15G", "FREIN A MAIN", "-", "-")
        DataGridView2.Rows.Add("19G", "DEF FREINAGE", "-", "-")
        DataGridView2.Rows.Add("20G", "PLAQ FREINAGE", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("ETAT2:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("BVA:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("DAV:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("DEF LATERNES:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("DEF STOP D:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("DEF STOP G:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("COA:")
        TreeView1.Nodes(3).Nodes(6).Nodes.Add("-:")

        ' Skipping the "-:" children at indices 2 and 7 leaves six rows. "DEF LATERNES" is the
        ' third row of this block but child 3 in the tree, so a row's position in a block is not
        ' its child index.
        DataGridView2.Rows.Add("7D", "BVA", "-", "-")
        DataGridView2.Rows.Add("9G", "DAV", "-", "-")
        DataGridView2.Rows.Add("2G", "DEF LATERNES", "-", "-")
        DataGridView2.Rows.Add("3G", "DEF STOP D", "-", "-")
        DataGridView2.Rows.Add("3D", "DEF STOP G", "-", "-")
        DataGridView2.Rows.Add("8D", "COA", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("ETAT3:")
        TreeView1.Nodes(3).Nodes(7).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(7).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(7).Nodes.Add("SURVITESSE ON:")
        TreeView1.Nodes(3).Nodes(7).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(7).Nodes.Add("RAZ ADAC:")
        TreeView1.Nodes(3).Nodes(7).Nodes.Add("VERLOG 2:")
        TreeView1.Nodes(3).Nodes(7).Nodes.Add("INJECTION:")
        TreeView1.Nodes(3).Nodes(7).Nodes.Add("-:")

        ' These four rows cover ETAT3's children 2, 4, 5 and 6; the other four children are "-:".
        DataGridView2.Rows.Add("14G", "SURVITESSE ON", "-", "-")
        DataGridView2.Rows.Add("14D", "RAZ ADAC", "-", "-")
        DataGridView2.Rows.Add("13G", "VERLOG 2", "-", "-")
        DataGridView2.Rows.Add("7G", "INJECTION", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("ETAT4:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("DISCRETION:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("REPETITION:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("DEFILEMENT ADAC:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("COFFRE:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("CAPOT:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("PORTE ARRIERE:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("CHARGE BATTERIE:")
        TreeView1.Nodes(3).Nodes(8).Nodes.Add("-:")

        ' These seven rows follow ETAT4's children 0 to 6, leaving out the final "-:" entry.
        DataGridView2.Rows.Add("13D", "DISCRETION", "-", "-")
        DataGridView2.Rows.Add("15D", "REPETITION", "-", "-")
        DataGridView2.Rows.Add("2G", "DEFILEMENT ADAC", "-", "-")
        DataGridView2.Rows.Add("18D", "COFFRE", "-", "-")
        DataGridView2.Rows.Add("18G", "CAPOT", "-", "-")
        DataGridView2.Rows.Add("17D", "PORTE ARRIERE DROITE", "-", "-")
        DataGridView2.Rows.Add("10G", "CHARGE BATTERIE", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("ETAT5:")
        TreeView1.Nodes(3).Nodes(9).Nodes.Add("+APC:")
        TreeView1.Nodes(3).Nodes(9).Nodes.Add("VITESSE 15K/H:")
        TreeView1.Nodes(3).Nodes(9).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(9).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(9).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(9).Nodes.Add("PORTE ARRIERE GAUCHE:")
        TreeView1.Nodes(3).Nodes(9).Nodes.Add("PORTE PASSAGER AVANT:")
        TreeView1.Nodes(3).Nodes(9).Nodes.Add("PORTE CONDUCTEUR:")

        ' These five rows cover ETAT5's children 0, 1, 5, 6 and 7, skipping the "-:" entries at 2
        ' to 4.
        DataGridView2.Rows.Add("1G", "+APC", "-", "-")
        DataGridView2.Rows.Add("11D", "VITESSE 15K/H", "-", "-")
        DataGridView2.Rows.Add("17G", "PORTE ARRIERE GAUCHE", "-", "-")
        DataGridView2.Rows.Add("16D", "PORTE PASSAGER AVANT", "-", "-")
        DataGridView2.Rows.Add("16G", "PORTE CONDUCTEUR", "-", "-")


        TreeView1.Nodes(3).Nodes.Add("ETAT6:")
        TreeView1.Nodes(3).Nodes(10).Nodes.Add("NIVEAU HUILE CONTACT OUVERT:")
        TreeView1.Nodes(3).Nodes(10).Nodes.Add("NIVEAU HUILE CONTACT COURT:")
        TreeView1.Nodes(3).Nodes(10).Nodes.Add("TEMPERATURE HUILE CONTACT OUVERT:")
        TreeView1.Nodes(3).Nodes(10).Nodes.Add("TEMPERATURE HUILE CONTACT COURT:")
        TreeView1.Nodes(3).Nodes(10).Nodes.Add("JAUGE CARBURANT CIRCUIT OUVERT:")
        TreeView1.Nodes(3).Nodes(10).Nodes.Add("TEMPERATURE EAU COURT CIRCUIT:")
        TreeView1.Nodes(3).Nodes(10).Nodes.Add("PRESENCE DEBIET CARBURANT:")
        TreeView1.Nodes(3).Nodes(10).Nodes.Add("REGIME 500 RPM:")

        ' All eight ETAT6 children get rows, but the first column is not unique: "5D" and "4D"
        ' each appear twice. A lookup by that column alone can therefore match two rows.
        DataGridView2.Rows.Add("5D", "NIVEAU HUILE CONTACT OUVERT", "-", "-")
        DataGridView2.Rows.Add("5D", "NIVEAU HUILE CONTACT COURT", "-", "-")
        DataGridView2.Rows.Add("4D", "TEMPERATURE HUILE CONTACT OUVERT", "-", "-")
        DataGridView2.Rows.Add("4D", "TEMPERATURE HUILE CONTACT COURT", "-", "-")
        DataGridView2.Rows.Add("5G", "JAUGE CARBURANT CIRCUIT OUVERT", "-", "-")
        DataGridView2.Rows.Add("4G", "TEMPERATURE EAU COURT CIRCUIT", "-", "-")
        DataGridView2.Rows.Add("9D", "PRESENCE DEBIET CARBURANT", "-", "-")
        DataGridView2.Rows.Add("11G", "REGIME 500 RPM", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("ETAT7:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("NIVEAU HUILE:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("TEMPERATURE HUILE:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("TEMPERATURE EAU:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("JAUGE ESSENCE:")
        TreeView1.Nodes(3).Nodes(11).Nodes.Add("DEBIMETRE:")

        ' ETAT7's first three children are "-:", so these five rows follow children 3 to 7 in
        ' order.
        DataGridView2.Rows.Add("6D", "NIVEAU HUILE", "-", "-")
        DataGridView2.Rows.Add("4D", "TEMPERATURE HUILE", "-", "-")
        DataGridView2.Rows.Add("4G", "TEMPERATURE EAU", "-", "-")
        DataGridView2.Rows.Add("6G", "JAUGE ESSENCE", "-", "-")
        DataGridView2.Rows.Add("-", "DEBIMETRE", "-", "-")

        ' DataGridView6 holds numbered header rows "01" to "05" with "-" value cells, each
        ' followed by option rows. Option rows have "-" in the first column and empty strings in
        ' the last two, and the bracketed number leads each option's text.
        DataGridView6.Rows.Add("01", "CONFIGURATION LANGUE", "-", "-")
        DataGridView6.Rows.Add("-", "  [1] FRANCAIS", "", "")
        DataGridView6.Rows.Add("-", "  [3] ANGLAIS", "", "")
        DataGridView6.Rows.Add("-", "  [5] ALLEMAND", "", "")
        DataGridView6.Rows.Add("-", "  [7] ITALIEN", "", "")
        DataGridView6.Rows.Add("-", "  [9] ESPAGNOL", "", "")
        DataGridView6.Rows.Add("-", " [11] HOLLANDAIS", "", "")
        ' The bracketed numbers in this list double each time (1, 2, 4, 8, 16, 32), while the
        ' language list above uses the odd numbers 1 to 11.
        DataGridView6.Rows.Add("02", "CONFIGURATION VIDANGE", "-", "-")
        DataGridView6.Rows.Add("-", "  [1] 7500 KM", "", "")
        DataGridView6.Rows.Add("-", "  [2] 10000 KM", "", "")
        DataGridView6.Rows.Add("-", "  [4] 12500 KM", "", "")
        DataGridView6.Rows.Add("-", "  [8] 15000 KM", "", "")
        DataGridView6.Rows.Add("-", " [16] 17500 KM", "", "")
        DataGridView6.Rows.Add("-", " [32] 20000 KM", "", "")
        DataGridView6.Rows.Add("03", "CONFIGURATION VERLOG", "-", "-")
        DataGridView6.Rows.Add("-", "  [0] VERLOG 0", "", "")
        DataGridView6.Rows.Add("-", "  [1] VERLOG 1", "", "")
        ' This two-option list uses 0 and 2, whereas the VERLOG and fuel-type lists use 0 and 1.
        DataGridView6.Rows.Add("04", "CONFIGURATION NOMBRE CYLINDRES", "-", "-")
        DataGridView6.Rows.Add("-", "  [0] 4 CYLINDRES", "", "")
        DataGridView6.Rows.Add("-", "  [2] 6 CYLINDRES", "", "")
        DataGridView6.Rows.Add("05", "CONFIGURATION ESSENCE DIESEL", "-", "-")
        DataGridView6.Rows.Add("-", "  [0] ESSENCE", "", "")
        DataGridView6.Rows.Add("-", "  [1] DIESEL", "", "")
    End Sub
End Class
