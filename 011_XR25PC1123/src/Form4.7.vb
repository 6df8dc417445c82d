' Builds, for one of four controller types, a fixed tree of labels in TreeView1; each label ends
' in a colon and carries no value. Each Tree_ method adds three header roots (an address entry and
' two keyword entries), then one root per frame, then that frame's field labels. It reaches each
' frame root and nested group by its position in the collection, such as Nodes(3) or
' Nodes(4).Nodes(13), rather than by keeping the node that Add returns. Because these positions
' are absolute, TreeView1 must hold no root nodes when any method starts. Only one of the methods
' can run before the tree is cleared again.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the three header roots at indices 0 to 2 and four frame roots at indices 3 to 6. Frame
    ''' 51 gets fifteen labels, frames 58 and 59 get the same eight labels each, and frame 71 gets
    ''' nine.
    ''' </summary>
    Public Sub tree_ABS_4x4()
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 51: (identification)")
        ' Nodes(3) is the frame-51 root only because exactly three roots were added above. If the
        ' tree already held nodes, these labels would attach to whichever root sits at index 3.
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
        TreeView1.Nodes(3).Nodes.Add("Anneé sav:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        ' Appended as the fifth root, so its index is 4. Each later frame root takes the next
        ' index (59 at 5, 71 at 6), and the child calls below depend on that.
        TreeView1.Nodes.Add("Trame 58: (Defaut M)")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' Uses the same eight labels in the same order as frame 58, so a given entry has the same
        ' child index, 0 to 7, under both roots.
        TreeView1.Nodes.Add("Trame 59: (Defaut P)")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")

        ' Last root of this layout, at index 6, with nine leaf labels and no deeper level.
        TreeView1.Nodes.Add("Trame 71: (system)")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")

    End Sub

    ''' <summary>
    ''' Follows the same three-header pattern, then adds frame roots 50 to 54 at indices 3 to 7 and
    ''' a final frame-32 root at index 8.
    ''' </summary>
    Public Sub Tree_Siege()
        TreeView1.Nodes.Add("Addres: 2A")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")
        TreeView1.Nodes.Add("Trame 50: (identification)")
        ' The NRenault and Nclient labels appear here and again under other frames; each copy is a
        ' separate node under its own root.
        TreeView1.Nodes(3).Nodes.Add("NRenault:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        TreeView1.Nodes.Add("Trame 51: (Information générales)")
        TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")
        TreeView1.Nodes(4).Nodes.Add("NRenault:")
        TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")

        TreeView1.Nodes.Add("Trame 52: (Etats des entrées)")
        TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        ' Frame 53 is the root at index 6 and gets nine numbered labels.
        TreeView1.Nodes.Add("Trame 53: (Défauts Présents)")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 1:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 2:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 3:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 4:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 5:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 6:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 7:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 8:")
        TreeView1.Nodes(6).Nodes.Add("Etat des entrées 9:")

        ' Frame 54 at index 7 repeats the nine labels of frame 53 in the same order, so each
        ' numbered entry has the same child index in both frames.
        TreeView1.Nodes.Add("Trame 54: (Défauts Mémorisées)")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 1:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 2:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 3:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 4:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 5:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 6:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 7:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 8:")
        TreeView1.Nodes(7).Nodes.Add("Etat des entrées 9:")


        ' Added at index 8 and given no child labels, so it shows as a leaf root.
        TreeView1.Nodes.Add("Trame 32:")

    End Sub

    ''' <summary>
    ''' Adds three headers with their own keyword values, then frame roots 3251, 3250 and 3152 at
    ''' indices 3, 4 and 5. This is the only layout with a third level: two MODE groups under frame
    ''' 3250 and six FLGP groups under frame 3152.
    ''' </summary>
    Public Sub Tree_Aircon_X54_X56()
        TreeView1.Nodes.Add("Addres: 29")
        TreeView1.Nodes.Add("Keyword1: DF")
        TreeView1.Nodes.Add("Keyword1: 83")

        TreeView1.Nodes.Add("Trame 3251:")
        TreeView1.Nodes(3).Nodes.Add("CODE:")
        TreeView1.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        TreeView1.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        TreeView1.Nodes(3).Nodes.Add("SOFT:")
        TreeView1.Nodes(3).Nodes.Add("HARD:")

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
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        ' Nodes(4).Nodes(13) is the first MODE child, because thirteen labels come before it under
        ' frame 3250, from CODE REPONSE at 0 to POS VOLET DE MIXAGE at 12. Adding or removing any
        ' earlier label shifts this index, and these eight labels would then attach under a
        ' different node.
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")
        ' A second label with the same text lands at index 14, which the Nodes(14) calls below
        ' target. Its first two entries are --- placeholders, so the named entries stay at
        ' positions 2 to 7.
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")
        ' Added after both MODE groups, so these two leaves sit at indices 15 and 16.
        TreeView1.Nodes(4).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EAU:")


        TreeView1.Nodes.Add("Trame 3152:")
        TreeView1.Nodes(5).Nodes.Add("CODE REPONSE:")
        TreeView1.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")
        TreeView1.Nodes(5).Nodes.Add("FLGP1:")
        ' FLGP1 is child 2 of frame 3152 because the two response labels take 0 and 1. FLGP1 to
        ' FLGP6 therefore fall at indices 2 to 7, which matches the Nodes(2) to Nodes(7) calls in
        ' each block.
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        ' Each FLGP group gets exactly eight labels. Where a position has no name, a --- entry
        ' fills it, so every group keeps eight entries.
        TreeView1.Nodes(5).Nodes.Add("FLGP2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        ' FLGP3 at index 4 starts with one named entry, has three --- placeholders at 1 to 3, and
        ' ends with four named entries at 4 to 7.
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
        ' FLGP4 at index 5 repeats the FLGP1 layout with slightly different wording, entry for
        ' entry.
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        TreeView1.Nodes(5).Nodes.Add("FLGP5:")
        ' FLGP5 at index 6 follows FLGP2 position for position, with a placeholder at 0, the same
        ' kinds of entries at 1 to 5 and the same two at 6 and 7.
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        TreeView1.Nodes(5).Nodes.Add("FLGP6:")
        ' FLGP6 at index 7 follows FLGP3 from position 4 onward. Its fourth entry (position 3) is
        ' named where FLGP3 has a placeholder.
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")

        ' Added after the six FLGP groups, these seven plain labels take indices 8 to 14 under
        ' frame 3152 and have no children.
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        TreeView1.Nodes(5).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        TreeView1.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")


    End Sub

    ''' <summary>
    ''' Adds three headers with its own address and keyword values, then frame 3150 at index 3 with
    ''' eight labels. Frames 3151 and 3152 follow at indices 4 and 5, each with a single --- child.
    ''' </summary>
    Public Sub Tree_MM()
        TreeView1.Nodes.Add("Addres: 7A")
        TreeView1.Nodes.Add("Keyword1: C1")
        TreeView1.Nodes.Add("Keyword1: 85")
        TreeView1.Nodes.Add("Trame 3150:")
        TreeView1.Nodes(3).Nodes.Add("Software:")
        ' The labels appear in the order Day, Year, Month, and each one's child index follows that
        ' order.
        TreeView1.Nodes(3).Nodes.Add("Day:")
        TreeView1.Nodes(3).Nodes.Add("Year:")
        TreeView1.Nodes(3).Nodes.Add("Month:")
        TreeView1.Nodes(3).Nodes.Add("Renault No.:")
        TreeView1.Nodes(3).Nodes.Add("Program:")
        TreeView1.Nodes(3).Nodes.Add("Version:")
        TreeView1.Nodes(3).Nodes.Add("Calibration:")

        TreeView1.Nodes.Add("Trame 3151:")
        ' One --- placeholder child, so frame 3151 can be expanded even though none of its fields
        ' has a name.
        TreeView1.Nodes(4).Nodes.Add("---:")

        TreeView1.Nodes.Add("Trame 3152:")
        TreeView1.Nodes(5).Nodes.Add("---:")

    End Sub

End Class
