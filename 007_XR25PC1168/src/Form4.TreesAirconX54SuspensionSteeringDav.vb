Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Color
Imports System.Math
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    '---------Tree view
    Public Sub Tree_Aircon_X54()

        ' The three header lines fill root indexes 0 to 2, so the first frame lands at index 3.
        TreeView1.Nodes.Add("Addres: 29")
        ' Both keyword lines carry their values inside the label text, and nothing in this method
        ' adds children to the three header nodes.
        TreeView1.Nodes.Add("Keyword1: 23")
        TreeView1.Nodes.Add("Keyword2: 07")

        ' This frame becomes root index 3, and its five children below take child indexes 0 to 4
        ' in the order they are added.
        TreeView1.Nodes.Add("Trame 3150:")
        ' Nodes(3) is the "Trame 3150:" node added just above. Moving or removing any root line
        ' before it shifts every later index.
        TreeView1.Nodes(3).Nodes.Add("CODE:")
        ' REPONSE TRAME 51H is child 1, DIRECTION/VERSION child 2, SOFT child 3 and HARD child 4.
        TreeView1.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        TreeView1.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        TreeView1.Nodes(3).Nodes.Add("SOFT:")
        TreeView1.Nodes(3).Nodes.Add("HARD:")

        ' Adding this second frame makes it root index 4, which is why every following line up to
        ' the next frame writes Nodes(4).
        TreeView1.Nodes.Add("Trame 3250:")
        TreeView1.Nodes(4).Nodes.Add("CODE REPONSE:")
        TreeView1.Nodes(4).Nodes.Add("REPONSE TRAME 50H:")
        ' The blank lines in this block are visual only. Children keep counting without gaps, so
        ' CONSIGNE TEMPERATURE is child 2 and TEMPERATURE EVAPORATEUR FILTREE is child 3.
        TreeView1.Nodes(4).Nodes.Add("CONSIGNE TEMPERATURE:")

        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EVAPORATEUR FILTREE:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR CORRIGE:")

        ' TEMPERATURE INTERIEUR lands at child 6 and its corrected value at child 7.
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR:")
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR CORRIGE:")

        ' From here ECART DE REGULATION is child 8, POS DES VOLETS 9, CONSIGNE GMV 10, CONSIGNE
        ' CALCULE 11 and POS VOLET DE MIXAGE 12.
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE ECART DE REGULATION:")
        TreeView1.Nodes(4).Nodes.Add("POS DES VOLETS:")
        TreeView1.Nodes(4).Nodes.Add("CONSIGNE GMV:")
        TreeView1.Nodes(4).Nodes.Add("CONSIGNE CALCULE:")
        TreeView1.Nodes(4).Nodes.Add("POS VOLET DE MIXAGE:")

        TreeView1.Nodes(4).Nodes.Add("MODE:")
        ' Index 13 is the first "MODE:" node: thirteen fields (0 to 12) are added before it under
        ' "Trame 3250:".
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        ' The eight entries under the first MODE node take child indexes 0 to 7, one per entry,
        ' with no placeholders in this group.
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        TreeView1.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")

        ' Two siblings share the label "MODE:", so only their positions, 13 and 14, tell them
        ' apart.
        TreeView1.Nodes(4).Nodes.Add("MODE:")
        ' The "---:" placeholders hold their slots, so the named entries after them keep the same
        ' child positions.
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        ' Positions 0 and 1 here are placeholders, so BLOCAGE A FROID is child 2 and COMPRESSEUR
        ' is child 7.
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        TreeView1.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")
        '-------End tree_view

        '------Datagridview 5 entrees
        DataGridView5.Rows.Add("", "MODE AC", "INACTIVE", "-")
        ' The grid lists the fourteen named flags in tree order, and each row starts with an empty
        ' first cell, INACTIVE and "-". The first eight rows, 0 to 7, line up one to one with
        ' children 0 to 7 of the first MODE node.
        DataGridView5.Rows.Add("", "MODE STOP", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "SELECTION AUTO", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "PIEDS DEGI", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "PIEDS", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "VENTILATION", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "BILEVEL", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "DEGIVRAGE", "INACTIVE", "-")
        ' The two placeholders get no rows, so from here the row index is the child index under
        ' the second MODE node plus six. BLOCAGE A FROID is row 8 but child 2, and COMPRESSEUR is
        ' row 13 but child 7.
        DataGridView5.Rows.Add("", "BLOCAGE A FROID", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "MOTOR DIESEL/ESSENC", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "RECYCLAGE", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "ETAT INJECTION", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "AC CYCLE", "INACTIVE", "-")
        DataGridView5.Rows.Add("", "COMPRESSEUR", "INACTIVE", "-")
        '-----------End DataGridview 5

        TreeView1.Nodes(4).Nodes.Add("VITESSE GMV:")
        ' The grid adds in between do not touch the tree, so these two continue the children of
        ' Nodes(4) as indexes 15 and 16, giving that frame seventeen children in all.
        TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EAU:")

        '-------------------------
        TreeView1.Nodes.Add("Trame 3152:")
        ' Nodes(5) is "Trame 3152:", the sixth root node, which follows the three header lines and
        ' frames 3150 and 3250.
        TreeView1.Nodes(5).Nodes.Add("CODE REPONSE:")
        ' This reply entry is child 1, right before the FLGP groups.
        TreeView1.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")

        TreeView1.Nodes(5).Nodes.Add("FLGP1:")
        ' After CODE REPONSE (0) and REPONSE TRAME 52H (1), FLGP1 is child 2. FLGP2 to FLGP6
        ' follow as children 3 to 7, and each FLGP index below depends on that order.
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        ' Each FLGP group gets exactly eight entries, placeholders included, so every group uses
        ' child indexes 0 to 7.
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        ' FLGP2 is child 3 of Nodes(5), which is why its entries use Nodes(3). Its position 0 is a
        ' placeholder.
        TreeView1.Nodes(5).Nodes.Add("FLGP2:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        ' FLGP3 is child 4. It keeps positions 1 to 3 as placeholders, so PBE and LARC fall at
        ' positions 4 to 7.
        TreeView1.Nodes(5).Nodes.Add("FLGP3:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")

        ' FLGP4 is child 5 and carries the same sequence of sensor entries as FLGP1, with slightly
        ' different wording, at the same positions 0 to 7.
        TreeView1.Nodes(5).Nodes.Add("FLGP4:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        ' FLGP5 is child 6 and follows the FLGP2 pattern, with position 0 as a placeholder.
        TreeView1.Nodes(5).Nodes.Add("FLGP5:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        ' FLGP6 is child 7. Like FLGP3 it ends with PBE and LARC at positions 4 to 7, but here
        ' position 3 holds the GMV relay entry and positions 0 to 2 are placeholders.
        TreeView1.Nodes(5).Nodes.Add("FLGP6:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")

        ' These are added after the six FLGP nodes, so they start at child index 8.
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        ' TEMPERATURE EVAPORATEUR is child 9 and TEMPERATURE EAU is child 10.
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        ' TEMPERATURE INTERIEUR is child 11, the last of the four temperatures.
        TreeView1.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")

        ' VITESSE GMV is child 12, POS VOLET DE MIXAGE 13 and COMPENSATEUR DE SURFACE 14, so this
        ' frame ends with fifteen children.
        TreeView1.Nodes(5).Nodes.Add("VITESSE GMV:")
        TreeView1.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        TreeView1.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")


    End Sub
    '-----------------------------------------------------
    '-----------------Tree Suspension
    Public Sub Tree_Suspension_X54()

        ' This builds a fresh layout with the same root indexes, so the tree must be cleared first
        ' or the indexes below reach the nodes from an earlier build.
        TreeView1.Nodes.Add("Addres: 02")
        ' Both keyword lines carry the same "Keyword1" label. They still fill root positions 1 and
        ' 2, which is all that the frame indexes below rely on.
        TreeView1.Nodes.Add("Keyword1: --")
        TreeView1.Nodes.Add("Keyword1: --")

        ' This frame takes root index 3, and its three entries are children 0 to 2.
        TreeView1.Nodes.Add("Trame 3150: (identification)")
        ' Nodes(3) and Nodes(4) are taken by position among root nodes, not by frame label.
        TreeView1.Nodes(3).Nodes.Add("NRenault:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        TreeView1.Nodes.Add("Trame 3151: (Information générales)")
        ' Etat calculateur is child 0, so this frame's NRenault entry is child 1, separate from
        ' the NRenault entry under Nodes(3).
        TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")

        TreeView1.Nodes(4).Nodes.Add("NRenault:")
        ' The three date parts sit at children 2, 3 and 4, each as its own entry. The EEPROM count
        ' is child 5 and the reset entry is child 6.
        TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")

        ' This frame is root index 5, with the input state at child 0 and the three command states
        ' at children 1 to 3.
        TreeView1.Nodes.Add("Trame 3152: (Etats des entrées)")
        TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        ' The defects frame is root index 6 and gets no children in this method.
        TreeView1.Nodes.Add("Trame 3153: (Défauts Présents)")


    End Sub
    '---------------------------------------------
    '---------------Steering Identification
    Public Sub Tree_Steering()
        ' Same layout and index rules as the suspension tree, with its own address and keyword
        ' values.
        TreeView1.Nodes.Add("Addres: 04")
        ' The keyword values differ from the suspension tree, but the labels repeat "Keyword1" in
        ' the same way and the positions are the same.
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86")

        TreeView1.Nodes.Add("Trame 3150: (identification)")
        ' Because this tree matches the suspension layout node for node, an index path such as
        ' Nodes(4).Nodes(5) reaches the EEPROM count entry in either one.
        TreeView1.Nodes(3).Nodes.Add("NRenault:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")

        TreeView1.Nodes.Add("Trame 3151: (Information générales)")
        TreeView1.Nodes(4).Nodes.Add("Etat calculateur:")

        TreeView1.Nodes(4).Nodes.Add("NRenault:")
        TreeView1.Nodes(4).Nodes.Add("Jour derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Mois derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Annee derniere intervention:")
        TreeView1.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        TreeView1.Nodes(4).Nodes.Add("Capteur de reset a chaud:")

        TreeView1.Nodes.Add("Trame 3152: (Etats des entrées)")
        TreeView1.Nodes(5).Nodes.Add("Etat des entrées:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 1:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 2:")
        TreeView1.Nodes(5).Nodes.Add("Etat des commandes 3:")

        ' As in the suspension tree, the defects frame ends up at root index 6 with no children.
        TreeView1.Nodes.Add("Trame 3153: (Défauts Présents)")
    End Sub
    '------------End Steering Identification
    '--------------DAV Simple Variables X54 X56
    Public Sub Tree_DAV_X54_X56()
        ' There are no header lines here, so the first frame is root index 0. This also assumes an
        ' empty tree beforehand.
        TreeView1.Nodes.Add("Trame 3150 (identification):")
        ' The six identification entries take children 0 to 5, with ECU first and Version last.
        TreeView1.Nodes(0).Nodes.Add("ECU:")
        TreeView1.Nodes(0).Nodes.Add("Diag:")
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Hardware:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")

        ' These frames get no child fields here.
        TreeView1.Nodes.Add("Trame 3151:")
        ' With no header lines, the three frames sit at root indexes 0, 1 and 2.
        TreeView1.Nodes.Add("Trame 3152:")
    End Sub
End Class
