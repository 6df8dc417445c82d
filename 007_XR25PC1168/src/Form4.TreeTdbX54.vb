' Builds the X54 display skeleton: a tree of labelled nodes for one frame and its status groups,
' and matching placeholder rows in three grids whose value columns start as "-". Tree nodes are
' reached by position, so each Nodes(n) lookup depends on the order of the Add calls above it.
' Grid rows follow the tree's child order, except that "-:" children get no row.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assumes TreeView1 is empty on entry; otherwise "Trame 3150:" would not sit at top-level
    ''' index 3. Each call appends again to all three grids, so two calls duplicate every row.
    ''' </summary>
    Public Sub Tree_TDB_X54()
        'X54
        TreeView1.Nodes.Add("Addres: 51")
        TreeView1.Nodes.Add("Keyword1: 8A")
        TreeView1.Nodes.Add("Keyword1: 85")
        ' Three nodes come before this one, so it lands at index 3. Every later Nodes(3) call
        ' hangs its group under this frame node.
        TreeView1.Nodes.Add("Trame 3150:")
        ' The trailing '0 to '5 comments give the child index each group gets under the frame. The
        ' following Nodes(3).Nodes(n) calls rely on these indices.
        TreeView1.Nodes(3).Nodes.Add("TYPE:") '0
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("VERSION LCD:")
        TreeView1.Nodes(3).Nodes(0).Nodes.Add("LANGUAGE:")

        'Langue 
        DataGridView1.Rows.Add("#02", "-", "-", "-")

        ' ETAT1 has eight children but only seven grid rows follow, because the "-:" child gets
        ' none. After FREIN A MAIN, the tree child index runs one ahead of the grid row offset
        ' within the group.
        TreeView1.Nodes(3).Nodes.Add("ETAT1:") '1
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("THERMO CONTACT:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("INFO CLIMATISATION:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("PLAQUETES DE FREIN:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("FREIN A MAIN:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("MANO CONTACT HUILE:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("MINI LIQUIDE DE FREINS:")
        TreeView1.Nodes(3).Nodes(1).Nodes.Add("BVA:")

        ' Column one holds a short code and column two repeats the tree label without its colon.
        ' The last two columns start as "-".
        DataGridView2.Rows.Add("11G", "THERMO CONTACT", "-", "-")
        DataGridView2.Rows.Add("15G", "INFO CLIMATISATION", "-", "-")
        DataGridView2.Rows.Add("10D", "PLAQUETES DE FREIN", "-", "-")
        DataGridView2.Rows.Add("3G", "FREIN A MAIN", "-", "-")
        DataGridView2.Rows.Add("17D", "MANO CONTACT HUILE", "-", "-")
        DataGridView2.Rows.Add("10G", "MINI LIQUIDE DE FREINS", "-", "-")
        DataGridView2.Rows.Add("13G", "BVA", "-", "-")

        ' ETAT2 maps one to one: eight children and eight grid rows in the same order.
        TreeView1.Nodes(3).Nodes.Add("ETAT2:") '2
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PORTE CONDUCTEUR:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PORTE PASSAGER AVANT:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PORTE ARRIERE GAUCHE:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("PORTE ARRIERE DROITE:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("COFFRE:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("CAPOT:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("TOUCHE REPETITION:")
        TreeView1.Nodes(3).Nodes(2).Nodes.Add("TOUCHE DISCRETION:")

        ' With DataGridView2 empty on entry, ETAT1 fills rows 0–6 and ETAT2 fills rows 7–14. ETAT3
        ' then takes 15–22, ETAT4 23–30 and ETAT5 31–34, giving 35 rows in all.
        DataGridView2.Rows.Add("7G", "PORTE CONDUCTEUR", "-", "-")
        DataGridView2.Rows.Add("7D", "PORTE PASSAGER AVANT", "-", "-")
        DataGridView2.Rows.Add("8G", "PORTE ARRIERE GAUCHE", "-", "-")
        DataGridView2.Rows.Add("8D", "PORTE ARRIERE DROITE", "-", "-")
        DataGridView2.Rows.Add("9G", "COFFRE", "-", "-")
        DataGridView2.Rows.Add("6G", "CAPOT", "-", "-")
        DataGridView2.Rows.Add("2G", "TOUCHE REPETITION", "-", "-")
        DataGridView2.Rows.Add("2D", "TOUCHE DISCRETION", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("ETAT3:") '3
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("+LATERNES:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE LATERNES:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP GAUCHE:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP DROITE:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP SURELEVE:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("MINI CARBURANT:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("INJECTION:")
        TreeView1.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE CHARGE BATTERIE:")

        DataGridView2.Rows.Add("4G", "+LATERNES", "-", "-")
        DataGridView2.Rows.Add("4D", "DEFAILLANCE LATERNES", "-", "-")
        DataGridView2.Rows.Add("5G", "DEFAILLANCE STOP GAUCHE", "-", "-")
        DataGridView2.Rows.Add("5D", "DEFAILLANCE STOP DROITE", "-", "-")
        DataGridView2.Rows.Add("", "DEFAILLANCE STOP SURELEVE", "-", "-")
        DataGridView2.Rows.Add("9D", "MINI CARBURANT", "-", "-")
        DataGridView2.Rows.Add("12G", "INJECTION", "-", "-")
        DataGridView2.Rows.Add("17G", "DEFAILLANCE CHARGE BATTERIE", "-", "-")

        TreeView1.Nodes(3).Nodes.Add("ETAT4:") '4
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("ABS:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("PRESSION DES PNEUS:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("CRABOT:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("+APC:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("VERLOG 2:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("DAV-AMV:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("CEINTURE CONDUCTEUR:")
        TreeView1.Nodes(3).Nodes(4).Nodes.Add("MINI LAVE GLACES:")

        DataGridView2.Rows.Add("14G", "ABS", "-", "-")
        ' A "-" in the code column marks an entry that has no short code but still gets a row.
        DataGridView2.Rows.Add("-", "PRESSION DES PNEUS", "-", "-")
        DataGridView2.Rows.Add("16G", "CRABOT", "-", "-")
        DataGridView2.Rows.Add("1G", "+APC", "-", "-")
        DataGridView2.Rows.Add("14D", "VERLOG 2", "-", "-")
        DataGridView2.Rows.Add("16D", "DAV-AMV", "-", "-")
        DataGridView2.Rows.Add("18D", "CEINTURE CONDUCTEUR", "-", "-")
        DataGridView2.Rows.Add("12D", "MINI LAVE GLACES", "-", "-")

        ' Four of ETAT5's eight children are "-:", so this group adds only four grid rows.
        TreeView1.Nodes(3).Nodes.Add("ETAT5:") '5
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("SEUL VITESSE 15KM/H:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("SEUL REGIME 500 RPM:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("-:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("FLAG VERLOG 2:")
        TreeView1.Nodes(3).Nodes(5).Nodes.Add("MINI NIVEAU HUILE:")

        DataGridView2.Rows.Add("19G", "SEUL VITESSE 15KM/H", "-", "-")
        DataGridView2.Rows.Add("18G", "SEUL REGIME 500 RPM", "-", "-")
        DataGridView2.Rows.Add("-", "FLAG VERLOG 2", "-", "-")
        DataGridView2.Rows.Add("11D", "MINI NIVEAU HUILE", "-", "-")

        ' DataGridView6 gets a header row coded "01", then five option rows numbered [1] to [5].
        ' The option rows use "-" as their code and leave both value columns empty.
        DataGridView6.Rows.Add("01", "CONFIGURATION LANGUE", "-", "-")
        DataGridView6.Rows.Add("-", "  [1] FRANCAIS", "", "")
        DataGridView6.Rows.Add("-", "  [2] ANGLAIS", "", "")
        DataGridView6.Rows.Add("-", "  [3] ALLEMAND", "", "")
        DataGridView6.Rows.Add("-", "  [4] ESPAGNOL", "", "")
        DataGridView6.Rows.Add("-", "  [5] HOLLANDAIS", "", "")

    End Sub

End Class
