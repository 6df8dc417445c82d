' Builds a fixed layout of labelled fields for a climate-control diagnostic view, using the form's
' TreeView1 and DataGridView1, DataGridView2 and DataGridView3. Three header nodes come first,
' then one root node per frame, each with a child node per field, and grid rows that list many of
' the same fields with placeholder contents. Tree_Aircon_X54_X56 does all of this in one pass and
' reaches nodes through hard-coded positions. It therefore relies on the tree and grids being
' empty when it runs. The order of the Add calls fixes the tree position and grid row of every
' field, so inserting or reordering a call shifts every later position.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no input and only adds nodes and rows, never clearing them. A second call appends a
    ''' new header and frame set at root positions 6 onward. The Nodes(3), Nodes(4) and Nodes(5)
    ''' lookups still reach the first call's frame nodes, so duplicate children pile up under those.
    ''' </summary>
    Sub Tree_Aircon_X54_X56()

        ' The three header nodes take root positions 0 to 2, which is why the frame nodes below
        ' are reached as Nodes(3), Nodes(4) and Nodes(5). Adding or removing a header shifts every
        ' one of those lookups.
        TreeView1.Nodes.Add("Addres: 29")
        TreeView1.Nodes.Add("Keyword1: DF")
        TreeView1.Nodes.Add("Keyword1: 83")
        ' This becomes root node 3 only if TreeView1 was empty on entry. Its five children line up
        ' one-to-one with the five DataGridView3 rows added next.
        TreeView1.Nodes.Add("Trame 3251:")
        TreeView1.Nodes(3).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        TreeView1.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        TreeView1.Nodes(3).Nodes.Add("SOFT:")
        TreeView1.Nodes(3).Nodes.Add("HARD:")

        ' The first cell repeats the row's own index as text, so row n and child n of Trame 3251
        ' name the same field. The two '-' cells are the rows' starting contents.
        DataGridView3.Rows.Add("0", "CODE", "-", "-")
        DataGridView3.Rows.Add("1", "REPONSE TRAME 51H", "-", "-")
        DataGridView3.Rows.Add("2", "DIRECTION/VERSION", "-", "-")
        DataGridView3.Rows.Add("3", "SOFT", "-", "-")
        DataGridView3.Rows.Add("4", "HARD", "-", "-")

        ' This is root node 4. Its first thirteen children (positions 0 to 12) are added here so
        ' that the MODE nodes added later land at child positions 13 and 14.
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
        ' DataGridView1 lists children 2 to 12 of Trame 3250 in the same order, so grid row r
        ' matches tree child r + 2. For example, CONSIGNE GMV is row 8 and child 10. The first
        ' column holds a '#' tag on some rows and is empty on the rest, and the last column holds
        ' the unit ('°C', 'pos' or empty).
        DataGridView1.Rows.Add("", "CONSIGNE TEMPERATURE", "-", "°C")
        DataGridView1.Rows.Add("#03", "TEMPERATURE EVAPORATEUR FILTREE", "-", "°C")
        DataGridView1.Rows.Add("#02", "TEMPERATURE EXTERIEUR", "-", "°C")
        DataGridView1.Rows.Add("", "TEMPERATURE EXTERIEUR CORRIGE", "-", "°C")
        DataGridView1.Rows.Add("#01", "TEMPERATURE INTERIEUR", "-", "°C")
        DataGridView1.Rows.Add("", "TEMPERATURE INTERIEUR CORRIGE", "-", "°C")
        DataGridView1.Rows.Add("", "TEMPERATURE ECART DE REGULATION", "-", "°C")
        DataGridView1.Rows.Add("", "POS DES VOLETS", "-", "pos")
        DataGridView1.Rows.Add("#05", "CONSIGNE GMV", "-", "")
        DataGridView1.Rows.Add("", "CONSIGNE CALCULE", "-", "")
        DataGridView1.Rows.Add("#06", "POS VOLET DE MIXAGE", "-", "pos")


        ' This first MODE node is child 13 of Trame 3250, the index used on the following lines,
        ' and it receives eight entries.
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")
        ' A second node with the same text becomes child 14, and the two are told apart only by
        ' position. Its first two entries are '---' placeholders.
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")
        ' VITESSE GMV and TEMPERATURE EAU become children 15 and 16 and have no DataGridView1 row.
        TreeView1.Nodes(4).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EAU:")

        ' This is root node 5. Its six flag groups become children 2 to 7, and each gets eight
        ' tree entries plus eight DataGridView2 rows. That gives 48 grid rows in group order:
        ' group g (counting the first as 0) occupies rows 8g to 8g + 7.
        TreeView1.Nodes.Add("Trame 3152:")
        TreeView1.Nodes(5).Nodes.Add("CODE REPONSE:")
        TreeView1.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")
        TreeView1.Nodes(5).Nodes.Add("FLGP1:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        ' In the third column, named entries start as 'Not Defect' and placeholder entries start
        ' as '-'.
        DataGridView2.Rows.Add("FLGPP1", "Surface Temperature Sonde", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Coolant Sensor Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Coolant Sensor Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Micro Fan", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Exterior Temperature Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Exterior Temperature Sonde Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Interior Temperature Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Interior Temperature Sonde Shortn Circuit", "Not Defect", "-")

        ' This is child 3 and uses grid rows 8 to 15. Its first entry is a '---' placeholder with
        ' a matching '-' row, which keeps the seven named entries at positions 1 to 7 in both
        ' views.
        TreeView1.Nodes(5).Nodes.Add("FLGPP2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")
        DataGridView2.Rows.Add("FLGPP2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP2", "Fan Motor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Distribution Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Recyclage Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Mixage Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Compressor Coupling", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Evaporation Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP2", "Evaporation Sonde Short Circuit", "Not Defect", "-")

        ' This is child 4 and uses grid rows 16 to 23. Tree order matches grid order here, so PBE
        ' C.O. is entry 4 and grid row 16 + 4 = 20.
        TreeView1.Nodes(5).Nodes.Add("FLGPP3:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")
        ' Unlike the other named rows, Relais Fan Motor starts with '-' rather than 'Not Defect'
        ' in the third column.
        DataGridView2.Rows.Add("FLGPP3", "Relais Fan Motor", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPP3", "PBE Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP3", "PBE Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP3", "LARC Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP3", "LARC Short Circuit", "Not Defect", "-")

        ' This is child 5 and uses grid rows 24 to 31, with the same eight fields and row labels
        ' as the first group under a different group name.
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

        ' This is child 6 and uses grid rows 32 to 39, laid out like the FLGPP2 group.
        TreeView1.Nodes(5).Nodes.Add("FLGPM2:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")
        DataGridView2.Rows.Add("FLGPM2", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM2", "Fan Motor", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Distribution Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Recyclage Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Mixage Valve", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Compressor Coupling", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Evaporation Sonde Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM2", "Evaporation Sonde Short Circuit", "Not Defect", "-")

        ' This is child 7 and uses grid rows 40 to 47. The relay entry is the fourth tree entry
        ' but the first grid row of the group, so tree position and row offset differ for entries
        ' 0 to 3 of this group.
        TreeView1.Nodes(5).Nodes.Add("FLGPM3:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")
        DataGridView2.Rows.Add("FLGPM3", "Relais Fan Motor", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "-", "-", "-")
        DataGridView2.Rows.Add("FLGPM3", "PBE Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM3", "PBE Short Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM3", "LARC Open Circuit", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM3", "LARC Short Circuit", "Not Defect", "-")

        ' The last seven children, at positions 8 to 14, have no DataGridView2 row, so the 48 grid
        ' rows cover only the flag groups.
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        TreeView1.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")


    End Sub


End Class
