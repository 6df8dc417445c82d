' Fills the form's diagnostic view for an air-conditioning unit with fixed labels before any
' values exist. Tree_Aircon_X54_X56 adds root nodes to TreeView1 for an address, two keyword bytes
' and three frames. It then fills each frame node with child labels. It also seeds DataGridView3,
' DataGridView1, DataGridView5 and DataGridView2 with one row per displayed item. Every nested
' node is reached through hard-coded positions, so the routine depends on TreeView1 being empty on
' entry and on each Add running in the order written. Nothing is cleared first, so each call
' appends another full set of nodes and rows.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no input and returns nothing; its only effect is on the tree and the four grids. Each
    ''' grid row is given four values in column order. The third value is the initial reading shown
    ''' ("-", "Inactive" or "Not Defect").
    ''' </summary>
    Sub Tree_Aircon_X54_X56()

        ' These three root nodes take indices 0, 1 and 2, which is why the first frame below is
        ' addressed as Nodes(3); adding or removing a root here shifts every later Nodes(n)
        ' reference.
        TreeView1.Nodes.Add("Addres: 29")

        TreeView1.Nodes.Add("Keyword1: DF")
        TreeView1.Nodes.Add("Keyword1: 83")



        ' Root index 3. Its five children and the five DataGridView3 rows that follow are added in
        ' the same order, so child k lines up with grid row k, and the first grid column spells
        ' out that index (0 to 4).
        TreeView1.Nodes.Add("Trame 3251:")
        TreeView1.Nodes(3).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        TreeView1.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        TreeView1.Nodes(3).Nodes.Add("SOFT:")
        TreeView1.Nodes(3).Nodes.Add("HARD:")

        DataGridView3.Rows.Add("0", "CODE", "-", "-")
        DataGridView3.Rows.Add("1", "REPONSE TRAME 51H", "-", "-")
        DataGridView3.Rows.Add("2", "DIRECTION/VERSION", "-", "-")
        DataGridView3.Rows.Add("3", "SOFT", "-", "-")
        DataGridView3.Rows.Add("4", "HARD", "-", "-")

        ' Root index 4. The thirteen children added next occupy indices 0 to 12, which is what
        ' puts the first MODE node at index 13 further down.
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

        ' DataGridView1 lists the same measurements as the Trame 3250 children but in a different
        ' order, so tree position and grid row do not match here: CONSIGNE TEMPERATURE is tree
        ' child 2 but grid row 7. Only the first four rows carry a tag in the first column, and
        ' the last column holds the unit text.
        DataGridView1.Rows.Add("#01", "TEMPERATURE INTERIEUR", "-", "°C")
        DataGridView1.Rows.Add("#02", "TEMPERATURE EXTERIEUR", "-", "°C")
        DataGridView1.Rows.Add("#03", "TEMPERATURE EVAPORATEUR FILTREE", "-", "°C")
        DataGridView1.Rows.Add("#05", "CONSIGNE GMV", "-", "")
        DataGridView1.Rows.Add("", "POS VOLET DE MIXAGE", "-", "pos")
        DataGridView1.Rows.Add("", "TEMPERATURE EXTERIEUR CORRIGE", "-", "°C")
        DataGridView1.Rows.Add("", "TEMPERATURE INTERIEUR CORRIGE", "-", "°C")
        DataGridView1.Rows.Add("", "CONSIGNE TEMPERATURE", "-", "°C")
        DataGridView1.Rows.Add("", "TEMPERATURE ECART DE REGULATION", "-", "°C")
        DataGridView1.Rows.Add("", "POS DES VOLETS", "-", "pos")
        DataGridView1.Rows.Add("", "CONSIGNE CALCULE", "-", "")

        ' Fourteenth child of Trame 3250, hence index 13 in the lines that follow; it groups eight
        ' status labels.
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")

        ' Rows 0 to 7 of DataGridView5 follow the eight children of the first MODE node one for
        ' one, each starting as "Inactive".
        DataGridView5.Rows.Add("", "MODE AC", "Inactive", "")
        DataGridView5.Rows.Add("", "MODE STOP", "Inactive", "")
        DataGridView5.Rows.Add("", "SELECTION AUTO", "Inactive", "")
        DataGridView5.Rows.Add("", "PIEDS DEGI", "Inactive", "")
        DataGridView5.Rows.Add("", "PIEDS", "Inactive", "")
        DataGridView5.Rows.Add("", "VENTILATION", "Inactive", "")
        DataGridView5.Rows.Add("", "BILEVEL", "Inactive", "")
        DataGridView5.Rows.Add("", "DEGIVRAGE", "Inactive", "")

        ' Two siblings now share the text MODE:, so they are told apart only by index, 13 and 14.
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        ' The two "---:" children keep this group at eight entries but get no grid row.
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")

        ' Only six rows are added for this group, so DataGridView5 rows 8 to 13 match children 2
        ' to 7 of the second MODE node: row index equals child index plus 6, e.g. child 2 BLOCAGE
        ' A FROID is row 8 and child 7 COMPRESSEUR is row 13.
        DataGridView5.Rows.Add("", "BLOCAGE A FROID", "Inactive", "")
        DataGridView5.Rows.Add("", "MOTOR DIESEL/ESSENC", "Inactive", "")
        DataGridView5.Rows.Add("", "RECYCLAGE", "Inactive", "")
        DataGridView5.Rows.Add("", "ETAT INJECTION", "Inactive", "")
        DataGridView5.Rows.Add("", "AC CYCLE", "Inactive", "")
        DataGridView5.Rows.Add("", "COMPRESSEUR", "Inactive", "")

        ' Indices 15 and 16 of Trame 3250; neither has a row in any grid.
        TreeView1.Nodes(4).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EAU:")

        ' Root index 5. Its first two children take indices 0 and 1, so the six flag nodes that
        ' follow sit at indices 2 to 7, matching the Nodes(5).Nodes(2) through Nodes(7)
        ' references.
        TreeView1.Nodes.Add("Trame 3152:")

        TreeView1.Nodes(5).Nodes.Add("CODE REPONSE:")
        TreeView1.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")
        ' Each flag node gets exactly eight children, "---:" entries included, and each is paired
        ' with eight DataGridView2 rows. Flag group g (0 for FLGP1 through 5 for FLGPM3) therefore
        ' owns grid rows 8g to 8g+7, and the grid ends at 48 rows.
        TreeView1.Nodes(5).Nodes.Add("FLGP1:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        ' Rows 0 to 7, labelled in English while the tree keeps its own text, so rows and nodes
        ' are paired by position, not by label. For example, row 1 Coolant Sensor Open Circuit
        ' pairs with child 1 SONDE EAU C.O.
        DataGridView2.Rows.Add("FLGPP1", "Surface Temperature Sonde", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Coolant Sensor Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Coolant Sensor Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Micro Fan", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Exterior Temperature Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Exterior Temperature Sonde Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Interior Temperature Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Interior Temperature Sonde Shortn Circuit", "Not Defect", "-")

        TreeView1.Nodes(5).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        ' Rows 8 to 15. The all-dash row pairs with the unnamed first child so the group still
        ' fills eight rows.
        DataGridView2.Rows.Add("FLGPP2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP2", "Fan Motor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Distribution Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Recyclage Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Mixage Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Compressor Coupling", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Evaporation Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Evaporation Sonde Short Circuit", "Not Defect", "-")

        TreeView1.Nodes(5).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")

        ' Rows 16 to 23. The first row starts at "-" rather than "Not Defect", like the three
        ' unnamed rows after it.
        DataGridView2.Rows.Add("FLGPP3", "Relais Fan Motor", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "PBE Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP3", "PBE Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP3", "LARC Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP3", "LARC Short Circuit", "Not Defect", "-")

        ' FLGPM1 to FLGPM3 repeat the fault lists of the three FLGPP groups, at tree indices 5 to
        ' 7 and grid rows 24 to 47.
        TreeView1.Nodes(5).Nodes.Add("FLGPM1:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        DataGridView2.Rows.Add("FLGPM1", "Surface Temperature Sonde", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Coolant Sensor Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Coolant Sensor Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Micro Fan", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Exterior Temperature Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Exterior Temperature Sonde Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Interior Temperature Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Interior Temperature Sonde Shortn Circuit", "Not Defect", "-")

        TreeView1.Nodes(5).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        ' Rows 32 to 39, laid out like the FLGPP2 block at rows 8 to 15.
        DataGridView2.Rows.Add("FLGPM2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM2", "Fan Motor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Distribution Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Recyclage Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Mixage Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Compressor Coupling", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Evaporation Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Evaporation Sonde Short Circuit", "Not Defect", "-")

        TreeView1.Nodes(5).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")

        ' Rows 40 to 47, the last block of DataGridView2.
        DataGridView2.Rows.Add("FLGPM3", "Relais Fan Motor", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "PBE Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM3", "PBE Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM3", "LARC Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM3", "LARC Short Circuit", "Not Defect", "-")

        ' Indices 8 to 14 of Trame 3152 are plain value labels with no grid rows.
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        TreeView1.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")

    End Sub


End Class
