' Builds the label layout for diagnosing one control unit at a time: each public method fills
' TreeView1 with a fixed tree of frame nodes and their field labels, and some also append matching
' placeholder rows to the form's grids. Every method first adds three top-level nodes (an address
' and two keyword labels), so its first frame node sits at index 3 and later frames at 4, 5 and so
' on. Children are attached through those hard-coded indices, which only point at the intended
' parents when TreeView1 is empty on entry. Grid rows are only ever appended here, so calling a
' method twice adds each row twice.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the ABS unit: four frame nodes under the address and keyword nodes, plus rows in
    ''' all three grids. Tree children and grid rows are added separately, so renaming a label in
    ''' one place leaves the other unchanged.
    ''' </summary>
    Public Sub tree_ABS_Bendix()
        Me.TreeView1.Nodes.Add("Addres: 01")
        Me.TreeView1.Nodes.Add("Keyword1: C8")
        Me.TreeView1.Nodes.Add("Keyword1: 86")

        ' Trame 51 becomes Nodes(3) because the three header nodes before it take indices 0 to 2;
        ' its fifteen children are reached through that index.
        Me.TreeView1.Nodes.Add("Trame 51: (identification)")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification Calculateur:")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification MPR:")
        Me.TreeView1.Nodes(3).Nodes.Add("Indice MPR:")
        Me.TreeView1.Nodes(3).Nodes.Add("Identification du logiciel:")
        Me.TreeView1.Nodes(3).Nodes.Add("Reference Bosch:")
        Me.TreeView1.Nodes(3).Nodes.Add("Your fabrication:")
        Me.TreeView1.Nodes(3).Nodes.Add("Mois fabrication:")
        Me.TreeView1.Nodes(3).Nodes.Add("Anneé fabrication:")
        Me.TreeView1.Nodes(3).Nodes.Add("Your sav:")
        Me.TreeView1.Nodes(3).Nodes.Add("Mois sav:")
        Me.TreeView1.Nodes(3).Nodes.Add("Annee sav:")
        Me.TreeView1.Nodes(3).Nodes.Add("Nclient:")
        Me.TreeView1.Nodes(3).Nodes.Add("Signature programme:")


        ' DataGridView3 gets one row per identification field, numbered 0 to 14 in the first
        ' column and in the same order as the fifteen children of Trame 51, so row n and child n
        ' name the same field; the last two columns start as '-'.
        Me.DataGridView3.Rows.Add("0", "Identification Calculateur", "-", "-")
        Me.DataGridView3.Rows.Add("1", "Identification Fourniseur", "-", "-")
        Me.DataGridView3.Rows.Add("2", "Identification SAV", "-", "-")
        Me.DataGridView3.Rows.Add("3", "Identification MPR", "-", "-")
        Me.DataGridView3.Rows.Add("4", "Indice MPR", "-", "-")
        Me.DataGridView3.Rows.Add("5", "Identification du logiciel", "-", "-")
        Me.DataGridView3.Rows.Add("6", "Reference Bosch", "-", "-")
        Me.DataGridView3.Rows.Add("7", "Your fabrication", "-", "-")
        Me.DataGridView3.Rows.Add("8", "Mois fabrication", "-", "-")
        Me.DataGridView3.Rows.Add("9", "Anneé fabrication", "-", "-")
        Me.DataGridView3.Rows.Add("10", "Your sav", "-", "-")
        Me.DataGridView3.Rows.Add("11", "Mois sav", "-", "-")
        Me.DataGridView3.Rows.Add("12", "Annee sav", "-", "-")
        Me.DataGridView3.Rows.Add("13", "Nclient", "-", "-")
        Me.DataGridView3.Rows.Add("14", "Signature programme", "-", "-")


        ' Trame 58 is the fifth top-level node, index 4, and gets eight fault labels.
        Me.TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        Me.TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        Me.TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        Me.TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        Me.TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        Me.TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        Me.TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        Me.TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        Me.TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' Each fault frame contributes a block of eight rows to DataGridView2, all carrying the
        ' same tag in the first column, which is what separates this block from the next one in
        ' the shared grid; the third column starts at 'Not Defect' for seven rows and '-' for the
        ' last.
        Me.DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPP1", "Electro Vanes", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPP1", "Tachometry", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPP1", "Power Supply", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPP1", "Calculator", "-", "-")

        ' Trame 59 sits at index 5 and repeats the same eight labels as Trame 58.
        Me.TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        Me.TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        Me.TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        Me.TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        Me.TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        Me.TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        Me.TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        Me.TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        Me.TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' This block is appended directly after the first one, so its rows occupy indices 8 to 15
        ' of DataGridView2.
        Me.DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Left", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Right", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Left", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Right", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPM1", "Electro Vanes", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPM1", "Tachometry", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPM1", "Power Supply", "Not Defect", "-")
        Me.DataGridView2.Rows.Add("FLGPM1", "Calculator", "-", "-")



        'nine sub nodes for syatem 71 Tramme
        Me.TreeView1.Nodes.Add("Trame 71: (system)")
        ' Trame 71 is index 6, the last frame node of this layout.
        Me.TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        Me.TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        Me.TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        Me.TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        Me.TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        Me.TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        Me.TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")

        ' DataGridView1 gets seven rows tagged with '#'-prefixed codes (#05 and #07 are not used)
        ' and a final 'System' row; these eight rows do not line up one-to-one with the nine
        ' children of Trame 71, so position in the grid cannot be used to find the matching tree
        ' child.
        Me.DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        Me.DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        Me.DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        Me.DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")
        ' Only this row carries a unit, 'Volt', in the fourth column; every other row in this grid
        ' leaves it as '-'.
        Me.DataGridView1.Rows.Add("#06", "Power Supply", "-", "Volt")
        Me.DataGridView1.Rows.Add("#08", "Tachometry", "-", "-")
        Me.DataGridView1.Rows.Add("#09", "Power Supply", "Not Defect", "-")
        Me.DataGridView1.Rows.Add("System", "Calculator", "-", "-")

    End Sub

    ''' <summary>
    ''' Lays out the seat unit with six frame nodes at indices 3 to 8 and touches no grid, so rows
    ''' already in the grids are left as they are.
    ''' </summary>
    Public Sub Tree_Siege_a()
        Me.TreeView1.Nodes.Add("Addres: 2A")
        Me.TreeView1.Nodes.Add("Keyword1: C8")
        Me.TreeView1.Nodes.Add("Keyword1: 86")
        Me.TreeView1.Nodes.Add("Trame 50: (identification)")
        Me.TreeView1.Nodes(3).Nodes.Add("NRenault:")
        Me.TreeView1.Nodes(3).Nodes.Add("Nclient:")
        Me.TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        ' Trame 51 is index 4 and gets seven children, the same set the suspension layout uses for
        ' its Trame 3151.
        Me.TreeView1.Nodes.Add("Trame 51: (Information générales)")
        Me.TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")

        Me.TreeView1.Nodes(4).Nodes.Add("NRenault:")
        Me.TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        Me.TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        Me.TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        Me.TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        Me.TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")


        Me.TreeView1.Nodes.Add("Trame 52: (Etats des entrées)")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        ' Trame 53 and Trame 54, at indices 6 and 7, each get nine children with identical names,
        ' so a child is told apart only by its position under its parent.
        Me.TreeView1.Nodes.Add("Trame 53: (Défauts Présents)")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 1:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 2:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 3:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 4:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 5:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 6:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 7:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 8:")
        Me.TreeView1.Nodes(6).Nodes.Add("Etat des entrées 9:")

        Me.TreeView1.Nodes.Add("Trame 54: (Défauts Mémorisées)")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 1:")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 2:")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 3:")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 4:")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 5:")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 6:")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 7:")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 8:")
        Me.TreeView1.Nodes(7).Nodes.Add("Etat des entrées 9:")


        ' Trame 32 is added last, at index 8, with no children.
        Me.TreeView1.Nodes.Add("Trame 32:")
    End Sub

    ''' <summary>
    ''' Lays out the air-conditioning unit; unlike the other layouts it goes three levels deep,
    ''' attaching labels under individual children of a frame node by their position, and it fills
    ''' only DataGridView3.
    ''' </summary>
    Public Sub Tree_Aircon_X48()
        Me.TreeView1.Nodes.Add("Addres: 29")
        Me.TreeView1.Nodes.Add("Keyword1: DF")
        Me.TreeView1.Nodes.Add("Keyword1: 83")
        ' Trame 3251 is index 3 and gets five children.
        Me.TreeView1.Nodes.Add("Trame 3251:")
        Me.TreeView1.Nodes(3).Nodes.Add("CODE:")
        Me.TreeView1.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        Me.TreeView1.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        Me.TreeView1.Nodes(3).Nodes.Add("SOFT:")
        Me.TreeView1.Nodes(3).Nodes.Add("HARD:")

        ' The five DataGridView3 rows, numbered 0 to 4, follow the order of the five Trame 3251
        ' children.
        Me.DataGridView3.Rows.Add("0", "CODE", "-", "-")
        Me.DataGridView3.Rows.Add("1", "REPONSE TRAME 51H", "-", "-")
        Me.DataGridView3.Rows.Add("2", "DIRECTION/VERSION", "-", "-")
        Me.DataGridView3.Rows.Add("3", "SOFT", "-", "-")
        Me.DataGridView3.Rows.Add("4", "HARD", "-", "-")

        ' Trame 3250 is index 4; the positions of its children matter because two of them receive
        ' children of their own below.
        Me.TreeView1.Nodes.Add("Trame 3250:")
        Me.TreeView1.Nodes(4).Nodes.Add("CODE REPONSE:")
        Me.TreeView1.Nodes(4).Nodes.Add("REPONSE TRAME 50H:")
        Me.TreeView1.Nodes(4).Nodes.Add("CONSIGNE TEMPERATURE:")
        Me.TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EVAPORATEUR FILTREE:")
        Me.TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR:")
        Me.TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR CORRIGE:")
        Me.TreeView1.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR:")
        Me.TreeView1.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR CORRIGE:")
        Me.TreeView1.Nodes(4).Nodes.Add("TEMPERATURE ECART DE REGULATION:")
        Me.TreeView1.Nodes(4).Nodes.Add("POS DES VOLETS:")
        Me.TreeView1.Nodes(4).Nodes.Add("CONSIGNE GMV:")
        Me.TreeView1.Nodes(4).Nodes.Add("CONSIGNE CALCULE:")
        Me.TreeView1.Nodes(4).Nodes.Add("POS VOLET DE MIXAGE:")
        Me.TreeView1.Nodes(4).Nodes.Add("MODE:")
        ' Nodes(4).Nodes(13) is the first 'MODE:' child: thirteen children precede it, from CODE
        ' REPONSE at 0 to POS VOLET DE MIXAGE at 12. Adding or removing any child above it shifts
        ' that index and puts these eight labels under the wrong parent.
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")

        ' The second 'MODE:' child lands at index 14, directly after the first, and also gets
        ' eight labels; '---:' entries fill the positions that have no name, which keeps every
        ' group at eight.
        Me.TreeView1.Nodes(4).Nodes.Add("MODE:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")

        ' These two children follow both MODE groups, at indices 15 and 16.
        Me.TreeView1.Nodes(4).Nodes.Add("VITESSE GMV:")
        Me.TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EAU:")


        ' Trame 3152 is index 5; its children are six flag groups followed by seven measured
        ' values.
        Me.TreeView1.Nodes.Add("Trame 3152:")
        Me.TreeView1.Nodes(5).Nodes.Add("CODE REPONSE:")
        Me.TreeView1.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")
        Me.TreeView1.Nodes(5).Nodes.Add("FLGP1:")
        ' FLGP1 is child 2, after the two response entries at 0 and 1; FLGP1 to FLGP6 then follow
        ' at indices 2 to 7, and each block below uses the matching index, so the groups must be
        ' added in this order.
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        Me.TreeView1.Nodes(5).Nodes.Add("FLGP2:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        Me.TreeView1.Nodes(5).Nodes.Add("FLGP3:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")

        Me.TreeView1.Nodes(5).Nodes.Add("FLGP4:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        Me.TreeView1.Nodes(5).Nodes.Add("FLGP5:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        Me.TreeView1.Nodes(5).Nodes.Add("FLGP6:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")


        ' The seven measured values come after the six flag groups, at indices 8 to 14 of Trame
        ' 3152.
        Me.TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        Me.TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        Me.TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        Me.TreeView1.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        Me.TreeView1.Nodes(5).Nodes.Add("VITESSE GMV:")
        Me.TreeView1.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        Me.TreeView1.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")


    End Sub

    ''' <summary>
    ''' Lays out the suspension unit with four frame nodes at indices 3 to 6; both keyword nodes
    ''' show '--', and no grid is touched.
    ''' </summary>
    Public Sub Tree_Suspension_B29()
        Me.TreeView1.Nodes.Add("Addres: 02")
        Me.TreeView1.Nodes.Add("Keyword1: --")
        Me.TreeView1.Nodes.Add("Keyword1: --")
        Me.TreeView1.Nodes.Add("Trame 3150: (identification)")
        Me.TreeView1.Nodes(3).Nodes.Add("NRenault:")
        Me.TreeView1.Nodes(3).Nodes.Add("Nclient:")
        Me.TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        ' Trame 3151 is index 4 and gets the same seven children as Trame 51 in the seat layout.
        Me.TreeView1.Nodes.Add("Trame 3151: (Information générales)")
        Me.TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")
        Me.TreeView1.Nodes(4).Nodes.Add("NRenault:")
        Me.TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        Me.TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        Me.TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        Me.TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        Me.TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")

        Me.TreeView1.Nodes.Add("Trame 3152: (Etats des entrées)")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        Me.TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        ' Trame 3153 is added at index 6 with no children.
        Me.TreeView1.Nodes.Add("Trame 3153: (Défauts Présents)")
    End Sub
End Class
