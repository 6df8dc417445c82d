' Fills the form's tree view and three grids with fixed labels for one of three module layouts.
' Each method adds three single-line roots for an address and two keyword values, then numbered
' frame roots with labelled children, and appends matching placeholder rows to the grids. Children
' are reached by fixed root positions, so each method relies on TreeView1 holding no nodes when it
' starts; a second call on the same tree would hang new children under the wrong roots. Grid rows
' are only appended, so rows from an earlier call remain.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds five roots: single-line labels at positions 0 to 2, the identification frame at 3
    ''' with two children, and a frame at 4 with no children.
    ''' </summary>
    Public Sub tree_EP()
        'TreeView1
        'Root 0
        TreeView1.Nodes.Add("Addres: 73")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword1: 8F")

        'Root 3
        TreeView1.Nodes.Add("Trame 2000: (identification)")
        ' Position 3 is this frame only if the tree was empty at entry, because the three Add
        ' calls above take positions 0, 1 and 2.
        TreeView1.Nodes(3).Nodes.Add("Code piece:")
        TreeView1.Nodes(3).Nodes.Add("Toto 123:")

        ' The first cell numbers the rows from 0 in the same order as the children of root 3. The
        ' label repeats the child text without its colon, and the last two cells start as dashes.
        DataGridView3.Rows.Add("0", "Code piece", "-", "-")
        DataGridView3.Rows.Add("1", "Toto 123", "-", "-")

        'Root 4
        TreeView1.Nodes.Add("Trame 21FE:")

    End Sub
    ''' <summary>
    ''' Builds four roots: the same three single-line labels at positions 0 to 2, then the
    ''' identification frame at 3 with eight children.
    ''' </summary>
    Public Sub tree_AIRCON_X65()
        'TreeView1
        'Root 0
        TreeView1.Nodes.Add("Addres: 29")
        TreeView1.Nodes.Add("Keyword1: D0")
        TreeView1.Nodes.Add("Keyword2: 8F")

        'Root 3
        TreeView1.Nodes.Add("Trame 2180: (identification)")
        TreeView1.Nodes(3).Nodes.Add("Reference Renault:")
        TreeView1.Nodes(3).Nodes.Add("Code ITG:")
        TreeView1.Nodes(3).Nodes.Add("No Hardware:")
        TreeView1.Nodes(3).Nodes.Add("No Logiciel:")
        TreeView1.Nodes(3).Nodes.Add("No Version:")
        TreeView1.Nodes(3).Nodes.Add("No Calibration:")
        TreeView1.Nodes(3).Nodes.Add("Configuration:")
        TreeView1.Nodes(3).Nodes.Add("Version:")

        ' Eight rows, numbered 0 to 7, one for each child of root 3 above in the same order, so a
        ' child added there needs a row at the matching position here.
        DataGridView3.Rows.Add("0", "Reference Renault", "-", "-")
        DataGridView3.Rows.Add("1", "Code ITG", "-", "-")
        DataGridView3.Rows.Add("2", "No Hardware", "-", "-")
        DataGridView3.Rows.Add("3", "No Logiciel", "-", "-")
        DataGridView3.Rows.Add("4", "No Version", "-", "-")
        DataGridView3.Rows.Add("5", "No Calibration", "-", "-")
        DataGridView3.Rows.Add("6", "Configuration", "-", "-")
        DataGridView3.Rows.Add("7", "Version", "-", "-")

    End Sub
    ''' <summary>
    ''' Builds nine roots, positions 0 to 8: three single-line labels, one identification frame, two
    ''' fault frames and three frames without grid rows of their own, except root 6.
    ''' </summary>
    Public Sub tree_ABS_Teves()

        'TreeView1
        'Root 0
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: F7")
        TreeView1.Nodes.Add("Keyword1: 04")

        'Root 3
        TreeView1.Nodes.Add("Trame 51: (identification)")
        TreeView1.Nodes(3).Nodes.Add("Identification Fonction:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification Logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Date de Frabrication:")
        TreeView1.Nodes(3).Nodes.Add("Date de Service:")

        ' Seven rows, numbered 0 to 6, matching the seven children of root 3 in order.
        DataGridView3.Rows.Add("0", "Identification Fonction", "-", "-")
        DataGridView3.Rows.Add("1", "Identification Fourniseur", "-", "-")
        DataGridView3.Rows.Add("2", "Identification SAV", "-", "-")
        DataGridView3.Rows.Add("3", "Identification Logiciel", "-", "-")
        DataGridView3.Rows.Add("4", "Version", "-", "-")
        DataGridView3.Rows.Add("5", "Date de Frabrication", "-", "-")
        DataGridView3.Rows.Add("6", "Date de Service", "-", "-")


        'Root 4
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        ' Root 4's eight child labels are the same texts, in the same order, as the eight
        ' top-level children of root 5 below.
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' Each fault row starts in the state Not Defect. All eight rows of this frame carry the
        ' same FLGPM1 tag in the first cell, so only their label or their position tells them
        ' apart.
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur AVG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur AVD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur ARG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut capteur ARD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defauts electrovannes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut tachymetrie", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut alimentation", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Defaut calculateur", "Not Defect", "-")


        'Root 5
        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        ' Each of the four sensor nodes gets exactly eight children, at positions 0 to 7. Named
        ' entries sit at 0, 1 and 4, and the rest read '-:', so only their position within the
        ' parent tells those apart.
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG CONT:")
        TreeView1.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG EXTR:")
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
        ' Child 4 of root 5 gets eight named children. The last three children of root 5 get none.
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM AVG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM AVD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM ARG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM ARD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT AVG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT AVD:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT ARG:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' Only the eight top-level entries of root 5 get rows, tagged FLGPP1 and starting as Not
        ' Defect. The nested entries under each sensor and under child 4 have no grid row.
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur AVG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur AVD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur ARG", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut capteur ARD", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defauts electrovannes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut tachymetrie", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut alimentation", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Defaut calculateur", "Not Defect", "-")

        'Root 6
        TreeView1.Nodes.Add("Trame 5A: (system)")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")

        ' Four rows with English labels for the first four children of root 6. Its last two
        ' children, and every child of roots 7 and 8, get no row in any grid.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")

        'Root 7
        TreeView1.Nodes.Add("Trame 5B: (system)")
        ' Root 7 repeats root 6's six child labels in the same order.
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(7).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(7).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(7).Nodes.Add("Etat contacteur de stop:")

        'Root 8
        TreeView1.Nodes.Add("Trame 5F: (system)")
        ' Root 8 takes three children and is the last root, which leaves the tree with nine roots.
        TreeView1.Nodes(8).Nodes.Add("Devellope mini:")
        TreeView1.Nodes(8).Nodes.Add("Devellope max:")
        TreeView1.Nodes(8).Nodes.Add("Devellope reelle:")
    End Sub

End Class
