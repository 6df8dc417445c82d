' Builds the fixed caption layout of a diagnostic display for three kinds of unit, one method per
' unit. Each method adds captioned nodes to TreeView1, and two of the methods also add matching
' rows to DataGridView1, DataGridView2 and DataGridView3. Every method first adds three top-level
' caption nodes, then one top-level node per frame, whose children are that frame's field
' captions. Children are attached by absolute index into TreeView1.Nodes, so each method expects
' TreeView1 to be empty when it starts and to be the only one of the three run on it. Grid rows
' are only appended here, so each call adds its full set of rows again.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the tree for the unit whose frames are 50 to 54 and 32, and adds no grid rows. The
    ''' top-level order is three captions at indices 0 to 2, then frames 50, 51, 52, 53, 54 and 32
    ''' at indices 3 to 8. The frame 32 node gets no children.
    ''' </summary>
    Public Sub Tree_Siege_a()
        'Frame 50:
        TreeView1.Nodes.Add("Addres: 2A")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 50: (identification)")
        ' Nodes(3) is the frame 50 node just added, but only if TreeView1 held no nodes before
        ' this method ran. Add appends after any existing nodes, so Nodes(3) would otherwise name
        ' an earlier node.
        TreeView1.Nodes(3).Nodes.Add("NRenault:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")


        'Frame 51:
        TreeView1.Nodes.Add("Trame 51: (Information générales)")
        ' Index 4 is frame 51 because the frame 50 node took index 3. Inserting or removing any
        ' top-level Add above shifts this index and every later one by one.
        TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")
        TreeView1.Nodes(4).Nodes.Add("NRenault:")
        TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")


        'Frame 52:
        TreeView1.Nodes.Add("Trame 52: (Etats des entrées)")
        TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        'Frame 53:
        TreeView1.Nodes.Add("Trame 53: (Défauts Présents)")
        ' Frames 53 and 54 carry the same nine child captions in the same order, so position n has
        ' the same caption under both frames.
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 1:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 2:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 3:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 4:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 5:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 6:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 7:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 8:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 9:")


        'Frame 54:
        TreeView1.Nodes.Add("Trame 54: (Défauts Mémorisées)")
        ' Index 7 is frame 54, whose nine children repeat those of frame 53 word for word.
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 1:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 2:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 3:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 4:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 5:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 6:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 7:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 8:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 9:")


        'Frame 32:
        TreeView1.Nodes.Add("Trame 32:")


    End Sub


    ''' <summary>
    ''' Fills the tree and DataGridView3 for the unit with frames 3251, 3250 and 3152. Frame 3251 at
    ''' index 3 gets five children and five grid rows. Frames 3250 at index 4 and 3152 at index 5
    ''' get children only, and some of those children have their own children.
    ''' </summary>
    Public Sub Tree_Aircon_X48()

        'Frame 3251:
        TreeView1.Nodes.Add("Addres: 29")
        TreeView1.Nodes.Add("Keyword1: DF")
        TreeView1.Nodes.Add("Keyword1: 83")

        ' Takes top-level index 3 after the three caption nodes, so Nodes(3) below is this frame.
        TreeView1.Nodes.Add("Trame 3251:")
        TreeView1.Nodes(3).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        TreeView1.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        TreeView1.Nodes(3).Nodes.Add("SOFT:")
        TreeView1.Nodes(3).Nodes.Add("HARD:")

        ' Each grid row holds a position number as text, a caption and two cells that start as
        ' '-'. The numbers 0 to 4 equal the child positions of the frame 3251 node, so row n and
        ' child n carry the same caption.
        DataGridView3.Rows.Add(New Object() {"0", "CODE", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"1", "REPONSE TRAME 51H", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"2", "DIRECTION/VERSION", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"3", "SOFT", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"4", "HARD", "-", "-"})

        'Frame 3250:
        TreeView1.Nodes.Add("Trame 3250:")
        ' The children of frame 3250 must be added in this fixed order because later lines reach
        ' two of them by position: the first MODE caption must be child 13 and the second child
        ' 14.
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
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        ' Nodes(13) is the first MODE node, the fourteenth child added above, and it gets eight
        ' captioned children. Adding or removing a caption before it would move these eight under
        ' a different node.
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")
        ' A second node with the same MODE caption, at child 14. The lines below reach it only by
        ' that index, since the two MODE nodes can't be told apart by their text.
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        ' The '---:' entries count as children like any other, so the captions that follow stay at
        ' positions 2 to 7 of this group.
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")
        ' Added after both MODE groups, so these two take child positions 15 and 16 and leave the
        ' indices 13 and 14 used above unchanged.
        TreeView1.Nodes(4).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EAU:")

        'Frame 3152:
        TreeView1.Nodes.Add("Trame 3152:")
        ' Frame 3152 is top-level index 5. Its first two children are plain captions, so FLGP1 to
        ' FLGP6 land at child positions 2 to 7.
        TreeView1.Nodes(5).Nodes.Add("CODE REPONSE:")
        TreeView1.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")
        TreeView1.Nodes(5).Nodes.Add("FLGP1:")
        ' Nodes(5).Nodes(2) is FLGP1. Each FLGPn group is filled right after it is added, and its
        ' parent index is its own position, from 2 for FLGP1 up to 7 for FLGP6.
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes.Add("FLGP2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")
        TreeView1.Nodes(5).Nodes.Add("FLGP3:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")
        TreeView1.Nodes(5).Nodes.Add("FLGP4:")
        ' FLGP4 to FLGP6 follow the layout of FLGP1 to FLGP3 with slightly different captions,
        ' still eight children each.
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes.Add("FLGP5:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")
        TreeView1.Nodes(5).Nodes.Add("FLGP6:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")
        ' These seven captions come after the six FLGP groups, at child positions 8 to 14, and
        ' have no children of their own.
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        TreeView1.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")


    End Sub

    ''' <summary>
    ''' Fills the tree and all three grids for the unit with frames 51, 58, 59 and 71. Top-level
    ''' indices run 0 to 2 for the captions and 3 to 6 for the four frames, and each frame's
    ''' captions are mirrored in one of the grids.
    ''' </summary>
    Public Sub tree_ABS_4x2()
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        ' Frame 51 takes index 3. Its fifteen children are matched one for one by the fifteen
        ' DataGridView3 rows numbered 0 to 14 further down.
        TreeView1.Nodes.Add("Trame 51: (identification)")
        TreeView1.Nodes(3).Nodes.Add("Identification Calculateur:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification MPR:")
        TreeView1.Nodes(3).Nodes.Add("Indice MPR:")
        TreeView1.Nodes(3).Nodes.Add("Identification du logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Reference Bosch:")
        TreeView1.Nodes(3).Nodes.Add("Your fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Mois fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Anneé fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Your sav:")
        TreeView1.Nodes(3).Nodes.Add("Mois sav:")
        TreeView1.Nodes(3).Nodes.Add("Annee sav:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")


        ' Row numbers are stored as text, so a text sort on this column would put "10" before "2".
        ' The row order itself follows the child order of the frame 51 node.
        DataGridView3.Rows.Add(New Object() {"0", "Identification Calculateur", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"1", "Identification Fourniseur", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"2", "Identification SAV", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"3", "Identification MPR", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"4", "Indice MPR", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"5", "Identification du logiciel", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"6", "Reference Bosch", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"7", "Your fabrication", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"8", "Mois fabrication", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"9", "Anneé fabrication", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"10", "Your sav", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"11", "Mois sav", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"12", "Annee sav", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"13", "Nclient", "-", "-"})
        DataGridView3.Rows.Add(New Object() {"14", "Signature programme", "-", "-"})


        'Frame 58:
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        ' Frames 58 and 59 carry the same eight child captions in the same order. Each frame is
        ' followed by eight DataGridView2 rows in that order, with English captions.
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' These rows carry the text FLGPP1 in their first cell. The third cell starts as 'Not
        ' Defect' for the first seven rows and as '-' for the Calculator row.
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Electro Vanes", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Tachometry", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Power Supply", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPP1", "Calculator", "-", "-"})

        'Frame 59:
        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")


        ' The block added after frame 59 uses FLGPM1 in its first cell and is otherwise identical
        ' to the FLGPP1 block. The first cell is therefore the only thing that tells the two sets
        ' apart in DataGridView2.
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Front Wheel Sensor Left", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Front Wheel Sensor Right", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Rear Wheel Sensor Left", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Rear Wheel Sensor Right", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Electro Vanes", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Tachometry", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Power Supply", "Not Defect", "-"})
        DataGridView2.Rows.Add(New Object() {"FLGPM1", "Calculator", "-", "-"})


        'Frame 71:
        TreeView1.Nodes.Add("Trame 71: (system)")

        ' Index 6 is frame 71, the fourth frame added by this method, and it gets nine children.
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")

        ' DataGridView1 gets eight rows for the nine children of frame 71, with codes #01 to #04,
        ' #06, #08, #09 and System. Because the counts differ, a row position here does not equal
        ' a child position as it does in DataGridView3.
        DataGridView1.Rows.Add(New Object() {"#01", "Front Wheel Left Speed", "-", "-"})
        DataGridView1.Rows.Add(New Object() {"#02", "Front Wheel Right Speed", "-", "-"})
        DataGridView1.Rows.Add(New Object() {"#03", "Rear Wheel Left Speed", "-", "-"})
        DataGridView1.Rows.Add(New Object() {"#04", "Rear Wheel Right Speed", "-", "-"})
        ' This is the only row whose fourth cell starts with a unit, 'Volt'. Every other row added
        ' in the three methods starts that cell as '-'.
        DataGridView1.Rows.Add(New Object() {"#06", "Power Supply", "-", "Volt"})
        DataGridView1.Rows.Add(New Object() {"#08", "Tachometry", "-", "-"})
        ' The caption 'Power Supply' appears on two rows, #06 and #09, so a lookup by caption
        ' alone would match both. The first cell tells them apart.
        DataGridView1.Rows.Add(New Object() {"#09", "Power Supply", "Not Defect", "-"})
        DataGridView1.Rows.Add(New Object() {"System", "Calculator", "-", "-"})

    End Sub

End Class
