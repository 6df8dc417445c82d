' Fills the form's TreeView1 with a fixed skeleton of labels for one unit type at a time, and for
' some types adds matching rows to DataGridView3 and DataGridView5. Each Sub first adds an address
' node and two keyword nodes at root positions 0 to 2. It then adds one root node per frame from
' position 3 on, with field labels as children and, for some frames, a further level of eight
' labels per group. Child lists are reached by position, as in Nodes(3) or Nodes(4).Nodes(0), so
' each Sub relies on TreeView1 starting with no root nodes; on a non-empty tree the children would
' land under earlier nodes. The Subs only add labels and "-" placeholders and clear nothing, so
' clearing between unit types must happen elsewhere.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the tree for the address 2F unit with frames 2180, 21C0, 21C1 and 21C2, and mirrors
    ''' frame 2180's seven field labels as rows 0 to 6 of DataGridView3, where the last two columns
    ''' start as "-".
    ''' </summary>
    Sub tree_CLE()

        ' Root positions 0 to 2 hold these header lines, which puts the first frame node at
        ' position 3, as the indexing below expects.
        TreeView1.Nodes.Add("Addres: 2F")
        TreeView1.Nodes.Add("Keyword1: D1")
        TreeView1.Nodes.Add("Keyword1: 8E")
        TreeView1.Nodes.Add("Trame 2180:")

        ' Nodes(3) is the Trame 2180 node added just above, and the seven labels take child
        ' positions 0 to 6 in this order.
        TreeView1.Nodes(3).Nodes.Add("No Renault:")
        TreeView1.Nodes(3).Nodes.Add("No fournisseur:")
        TreeView1.Nodes(3).Nodes.Add("No hardware:")
        TreeView1.Nodes(3).Nodes.Add("No logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Autres:")

        ' The first column repeats the child position under Nodes(3), so row k labels the same
        ' field as child k; row 3 and child 3 are both No logiciel, and reordering one list
        ' without the other breaks that pairing.
        DataGridView3.Rows.Add("0", "No Renault", "-", "-")
        DataGridView3.Rows.Add("1", "No fournisseur", "-", "-")
        DataGridView3.Rows.Add("2", "No hardware", "-", "-")
        DataGridView3.Rows.Add("3", "No logiciel", "-", "-")
        DataGridView3.Rows.Add("4", "Version", "-", "-")
        DataGridView3.Rows.Add("5", "Calibration", "-", "-")
        DataGridView3.Rows.Add("6", "Autres", "-", "-")


        TreeView1.Nodes.Add("Trame 21C0:")

        ' Config 1 becomes child 0 of Trame 21C0 and must be added before the Nodes(4).Nodes(0)
        ' lines, which would otherwise index an empty collection and throw
        ' ArgumentOutOfRangeException.
        TreeView1.Nodes(4).Nodes.Add("Config 1:")

        ' Each group under the Config, Etat and Defaut nodes has eight entries at positions 0 to
        ' 7; the "-:" entries hold positions for unnamed fields so that the named ones keep their
        ' place.
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("0v Eclarage active:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("Plafonier temporise:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("Motorisation:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("Type verlog:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("Source antidemarrage:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("Antidemarrage:")


        ' Config 2 takes child position 1 only because Config 1 was added first, and the eight
        ' labels below go under it.
        TreeView1.Nodes(4).Nodes.Add("Config 2:")

        TreeView1.Nodes(4).Nodes(1).Nodes.Add("Tableau antid:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("Tableau antid:")

        TreeView1.Nodes(4).Nodes(1).Nodes.Add("Type telecommande:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("Type infrarouge appris:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("Apprentisage fait:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("Nombre de cles:")

        ' These five labels become children 2 to 6 of Trame 21C0, after Config 1 and Config 2, and
        ' they have no children of their own.
        TreeView1.Nodes(4).Nodes.Add("TMPDESAC:")
        TreeView1.Nodes(4).Nodes.Add("TMPANTSCANM:")
        TreeView1.Nodes(4).Nodes.Add("DT2:")
        TreeView1.Nodes(4).Nodes.Add("DT3:")
        TreeView1.Nodes(4).Nodes.Add("DT2:")


        ' Trame 21C1 becomes root position 5, with five groups Etat1 to Etat5 at child positions 0
        ' to 4.
        TreeView1.Nodes.Add("Trame 21C1:")

        TreeView1.Nodes(5).Nodes.Add("Etat1:")

        TreeView1.Nodes(5).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("+ACC:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("+APC:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("ARR:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("AVG:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("AVD:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("COMVER:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("COMDEV:")


        ' Etat2 to Etat5 take child positions 1 to 4 in the order they are added, and each is
        ' added before the Nodes(5).Nodes(n) lines that fill it.
        TreeView1.Nodes(5).Nodes.Add("Etat2:")

        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Apprentisage ou resynchro en cours:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Source derniere commande ouvrants:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Derniere commande ouvrants:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("1ere cle apprise ou resynchronise:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Type infrarouge recu:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Bon code:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("Trame ou bon format:")


        TreeView1.Nodes(5).Nodes.Add("Etat3:")

        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("Antivol:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("-:")


        TreeView1.Nodes(5).Nodes.Add("Etat4:")

        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Led verlog:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("0v apres TIR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Relevage automatique LVE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("Autorisation LVE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("MF:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("MO:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("LF:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("LO:")

        TreeView1.Nodes(5).Nodes.Add("Etat5:")

        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Antiscan en cours:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Relecture ACK ok:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Relecture ligne verlog ok:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Tension batterie ok-:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Ligne verlog:")


        ' Trame 21C2 becomes root position 6 and holds two eight-entry groups; in both, positions
        ' 0 to 4 are placeholders and positions 5 to 7 carry labels.
        TreeView1.Nodes.Add("Trame 21C2:")

        TreeView1.Nodes(6).Nodes.Add("Defaut1:")

        TreeView1.Nodes(6).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("PP retour ACK manquant:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("PP ligne verlog CC1:")
        TreeView1.Nodes(6).Nodes(0).Nodes.Add("PP ligne verlog CC masse ou CO:")

        ' Defaut2 repeats the layout of Defaut1 at the same positions, with PM in place of PP.
        TreeView1.Nodes(6).Nodes.Add("Defaut2:")

        TreeView1.Nodes(6).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("PM retour ACK manquant:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("PM ligne verlog CC1:")
        TreeView1.Nodes(6).Nodes(1).Nodes.Add("PM ligne verlog CC masse ou CO:")
    End Sub

    ''' <summary>
    ''' Builds the tree for frames 3150, 3152 and 3251 under the same address node as tree_CLE but
    ''' with other keyword values, and fills DataGridView3 with 12 rows and DataGridView5 with 11
    ''' rows.
    ''' </summary>
    Sub tree_TIR_IR()
        TreeView1.Nodes.Add("Addres: 2F")
        TreeView1.Nodes.Add("Keyword1: 94")
        TreeView1.Nodes.Add("Keyword1: 94")
        ' The same three header positions as in tree_CLE put Trame 3150 at root position 3, where
        ' it gets twelve field labels as children 0 to 11.
        TreeView1.Nodes.Add("Trame 3150:")

        TreeView1.Nodes(3).Nodes.Add("No Renault:")
        TreeView1.Nodes(3).Nodes.Add("No Supplier:")
        TreeView1.Nodes(3).Nodes.Add("Antidemarrage type:")
        TreeView1.Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes.Add("No Hardware:")
        TreeView1.Nodes(3).Nodes.Add("No Program:")
        TreeView1.Nodes(3).Nodes.Add("Version Program:")
        TreeView1.Nodes(3).Nodes.Add("No Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Other:")
        TreeView1.Nodes(3).Nodes.Add("Day:")
        TreeView1.Nodes(3).Nodes.Add("Month:")
        TreeView1.Nodes(3).Nodes.Add("Year:")

        ' Rows 0 to 11 repeat the twelve labels of Nodes(3) in the same order; row 3 keeps the "-"
        ' label so that later positions, such as 9, 10 and 11 for Day, Month and Year, still line
        ' up with the tree.
        DataGridView3.Rows.Add("0", "No Renault", "-", "-")
        DataGridView3.Rows.Add("1", "No Supplier", "-", "-")
        DataGridView3.Rows.Add("2", "Antidemarrage type", "-", "-")
        DataGridView3.Rows.Add("3", "-", "-", "-")
        DataGridView3.Rows.Add("4", "No Hardware", "-", "-")
        DataGridView3.Rows.Add("5", "No Program", "-", "-")
        DataGridView3.Rows.Add("6", "Version Program", "-", "-")
        DataGridView3.Rows.Add("7", "No Calibration", "-", "-")
        DataGridView3.Rows.Add("8", "Other", "-", "-")
        DataGridView3.Rows.Add("9", "Day", "-", "-")
        DataGridView3.Rows.Add("10", "Month", "-", "-")
        DataGridView3.Rows.Add("11", "Year", "-", "-")


        ' Trame 3152 is root position 4, and its seven groups Etat1 to Etat7 each get eight "-:"
        ' entries, so every leaf here is a placeholder at a fixed position 0 to 7.
        TreeView1.Nodes.Add("Trame 3152:")
        TreeView1.Nodes(4).Nodes.Add("Etat1:")

        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(0).Nodes.Add("-:")

        ' As in tree_CLE, each Etat node is added just before its Nodes(4).Nodes(n) lines, so
        ' Etat2 is child 1 and Etat7 ends up as child 6.
        TreeView1.Nodes(4).Nodes.Add("Etat2:")

        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(1).Nodes.Add("-:")

        TreeView1.Nodes(4).Nodes.Add("Etat3:")

        TreeView1.Nodes(4).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(2).Nodes.Add("-:")

        TreeView1.Nodes(4).Nodes.Add("Etat4:")

        TreeView1.Nodes(4).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(3).Nodes.Add("-:")

        TreeView1.Nodes(4).Nodes.Add("Etat5:")

        TreeView1.Nodes(4).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(4).Nodes.Add("-:")

        TreeView1.Nodes(4).Nodes.Add("Etat6:")

        TreeView1.Nodes(4).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(5).Nodes.Add("-:")

        TreeView1.Nodes(4).Nodes.Add("Etat7:")

        TreeView1.Nodes(4).Nodes(6).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("-:")
        TreeView1.Nodes(4).Nodes(6).Nodes.Add("-:")

        ' DataGridView5 gets eleven rows, numbered 0 to 10, that pair with no node in the tree;
        ' "(&B)" is only part of each label string, and both value columns start as "-".
        DataGridView5.Rows.Add("0", "+ACC: (&B)", "-", "-")
        DataGridView5.Rows.Add("1", "+APC: (&B)", "-", "-")
        DataGridView5.Rows.Add("2", "OPEN: (&B)", "-", "-")
        DataGridView5.Rows.Add("3", "OPENING: (&B)", "-", "-")
        DataGridView5.Rows.Add("4", "CLOSING: (&B)", "-", "-")
        DataGridView5.Rows.Add("5", "Open: (&B)", "-", "-")
        DataGridView5.Rows.Add("6", "Opening: (&B)", "-", "-")
        DataGridView5.Rows.Add("7", "Door closed: (&B)", "-", "-")
        DataGridView5.Rows.Add("8", "Door cloded: (&B)", "-", "-")
        DataGridView5.Rows.Add("9", "Opening 0 signal: (&B)", "-", "-")
        DataGridView5.Rows.Add("10", "Reclosing: (&B)", "-", "-")


        ' Trame 3251 becomes root position 5, and its ETAT1 to ETAT5 groups follow the
        ' eight-position layout of Etat1 to Etat5 in tree_CLE's Trame 21C1, mostly with the same
        ' labels written in capitals and with "---:" as the placeholder.
        TreeView1.Nodes.Add("Trame 3251:")

        TreeView1.Nodes(5).Nodes.Add("ETAT1:")

        TreeView1.Nodes(5).Nodes(0).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("ACC:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("APC:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("ARR:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("AVG:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("AVD:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("COMVER:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("COMDEF:")

        TreeView1.Nodes(5).Nodes.Add("ETAT2:")

        TreeView1.Nodes(5).Nodes(1).Nodes.Add("RESYNCHRO:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("SOURCE COMMAND:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("LAST COMMAND:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("FIRST KEY:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("TYPE IR:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("CODE OK:")
        TreeView1.Nodes(5).Nodes(1).Nodes.Add("FRAME OK:")

        TreeView1.Nodes(5).Nodes.Add("ETAT3:")

        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("ANTIVOL:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("---:")

        TreeView1.Nodes(5).Nodes.Add("ETAT4:")

        TreeView1.Nodes(5).Nodes(3).Nodes.Add("LED VERLOG:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("0V APRES TIR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("RELEVAGE LVE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("AUTORISATION LVE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("MF:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("MO:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("LF:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("LO:")

        TreeView1.Nodes(5).Nodes.Add("ETAT5:")

        TreeView1.Nodes(5).Nodes(4).Nodes.Add("ANTISCAN:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("RELECTURE ACK OK:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("RELECTURE VERLOG OK:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("TENSION BATTERY OK:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LINE VERLOG:")

    End Sub

    ''' <summary>
    ''' Builds the smallest tree: the address 37 header nodes and one frame node, Trame 2180 at root
    ''' position 3, with seven labels at children 0 to 6 and no grid rows.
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
    ''' Has the same shape as tree_eve but with address 32, other keyword values and two extra
    ''' calibration labels, which gives nine children 0 to 8 under Trame 2180.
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
    ''' Uses the same keyword values and nine-label Trame 2180 node as tree_charger with a different
    ''' address node, then adds fourteen frame nodes without children.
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

        ' Root positions follow insertion order, so 21A0 to 21AC take positions 4 to 16 and 21F1
        ' takes position 17.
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
    ''' Builds the address 6E header nodes and a Trame 2180 node with the same nine labels as
    ''' tree_charger and Tree_Lucas, and adds no further frames or grid rows.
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
    ''' Unlike the other Subs, frame node 3 here is the identification frame with six labels as
    ''' children 0 to 5, followed by nine frame nodes without children.
    ''' </summary>
    Sub Tree_Ubic()
        TreeView1.Nodes.Add("Addres: AE")
        TreeView1.Nodes.Add("Keyword1: 49")
        TreeView1.Nodes.Add("Keyword1: 86")

        TreeView1.Nodes.Add("Trame 50 (identification) :")
        TreeView1.Nodes(3).Nodes.Add("Reference Renault:")
        TreeView1.Nodes(3).Nodes.Add("Numero client:")
        TreeView1.Nodes(3).Nodes.Add("Numero application:")
        TreeView1.Nodes(3).Nodes.Add("Version soft:")
        TreeView1.Nodes(3).Nodes.Add("Version hard:")
        TreeView1.Nodes(3).Nodes.Add("Indice evolution:")

        ' These take root positions 4 to 12 in the order added, so 3154 is at 7 and 315A is at 12;
        ' the positions follow insertion order, not the frame numbers.
        TreeView1.Nodes.Add("Trame 51:")
        TreeView1.Nodes.Add("Trame 52:")
        TreeView1.Nodes.Add("Trame 53:")
        TreeView1.Nodes.Add("Trame 3154:")
        TreeView1.Nodes.Add("Trame 3155:")
        TreeView1.Nodes.Add("Trame 3156:")
        TreeView1.Nodes.Add("Trame 3157:")
        TreeView1.Nodes.Add("Trame 3159:")
        TreeView1.Nodes.Add("Trame 315A:")

    End Sub

End Class
