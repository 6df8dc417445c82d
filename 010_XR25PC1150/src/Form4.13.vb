Imports System.IO.File
Imports System.Net.Sockets
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.Devices
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region "DECODE_ALL_VOIR_CODE_DEFAUT"
    ''' <summary>
    ''' Builds the tree by position and never clears it, so it expects TreeView1 to be empty; a
    ''' second call would append another full set and the fixed indices would still point at the
    ''' first one.
    ''' </summary>
    Public Sub Tree_Aircon_X54()
        ' These three header nodes take root indices 0 to 2, which is why the first frame below
        ' lands at Nodes(3).
        Me.TreeView1.Nodes.Add("Addres: 29") 'ADRESSE MODULE N 54 DANS LE DOCUMENT TSD
        Me.TreeView1.Nodes.Add("Keyword1: 23") ' Keyword 1 AIRCONDITIONNEUR
        Me.TreeView1.Nodes.Add("Keyword2: 07") ' Keyword 2 BSI COMMODO

        'Les 7 Trames du Referentiel avec descriptif (Deterioration)
        '/////////////////////////////////////////////////////////////////////////////
        Me.TreeView1.Nodes.Add("Trame 3150:")

        'Decodage de la trame 3150
        Me.TreeView1.Nodes(3).Nodes.Add("CODE:")
        Me.TreeView1.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        Me.TreeView1.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        Me.TreeView1.Nodes(3).Nodes.Add("SOFT:")
        Me.TreeView1.Nodes(3).Nodes.Add("HARD:")
        '/////////////////////////////////////////////////////////////////////////////
        Me.TreeView1.Nodes.Add("Trame 3250:")

        'Decodage de la trame 3250
        Me.TreeView1.Nodes(4).Nodes.Add("CODE REPONSE:")
        ' Frame 3250 is root index 4 only because frame 3150 was added just before it; reordering
        ' the frames shifts every Nodes(n) that follows.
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

        'DECODAGE DE L'OCTCET 14
        Me.TreeView1.Nodes(4).Nodes.Add("MODE:")
        ' Nodes(13) is the MODE node just added: the thirteen fields above fill indices 0 to 12,
        ' so adding or removing one of them moves this group.
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")

        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        Me.TreeView1.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")

        'DECODAGE DE L'OCTCET 15
        Me.TreeView1.Nodes(4).Nodes.Add("MODE:")
        ' The second MODE node is child 14, right after the first; the "---" entries keep their
        ' place so the order of the six named entries below stays put.
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("---:")

        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        Me.TreeView1.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")

        ' These land after both MODE groups, at indices 15 and 16 of frame 3250.
        Me.TreeView1.Nodes(4).Nodes.Add("VITESSE GMV:")
        Me.TreeView1.Nodes(4).Nodes.Add("TEMPERATURE EAU:")
        '/////////////////////////////////////////////////////////////////////////////
        Me.TreeView1.Nodes.Add("Trame 3152:")

        'Decodage de la trame 3152
        Me.TreeView1.Nodes(5).Nodes.Add("CODE REPONSE:")
        ' CODE REPONSE and this node take indices 0 and 1, so the flag groups start at Nodes(2)
        ' and run to Nodes(7) for FLGP1 to FLGP6.
        Me.TreeView1.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")

        'Creation de la liste FLAGS DEFAUT P1 de la Trame 52:
        '====================================================
        '  / ---                       PAS DE SNED 
        '  / PANNE SONDE DE SURFACE    0001
        '  / SONDE EAU C.O.            0001
        '  / SONDE EAU C.C.            0001
        '  / PANNE MICRO TURBINE       0001
        '  / SONDE EXTERIEUR C.O.      0001
        '  / SONDE EXTERIEUR C.C.      0001
        '  / SONDE INTERIEUR C.O.      0001
        '  / SONDE INTERIEUR C.C.      0001
        Me.TreeView1.Nodes(5).Nodes.Add("FLGP1:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        'Creation de la liste FLAGS DEFAUT P2 de la Trame 52:
        '====================================================
        '  / ---                           0001 
        '  / PANNE MOTEUR DE GMV           0001
        '  / PANNE MOTEUR DE DISTRIBUTION  0001
        '  / PANNE MOTEUR DE RECYCLAGE     0001
        '  / PANNE MOTEUR DE MIXAGE        0001
        '  / PANNE EMBRAYAGE DE COMPRESSEUR 0001
        '  / SONDE EVAPORATEUR C.O.        0001
        '  / SONDE EVAPORATEUR C.C.        0001
        Me.TreeView1.Nodes(5).Nodes.Add("FLGP2:")
        ' The "---" entry keeps FLGP2 at eight entries in the order of the list above, with the
        ' motor faults after it.
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        Me.TreeView1.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        'Creation de la liste FLAGS DEFAUT P3 de la Trame 52:
        '====================================================
        '  /  RELAIS GMV                   0001
        '  /        ---                    0001
        '  /        ---                    0001
        '  /        ---                    0001
        '  / PORTE BASSE EXTERIEURE C.O.   0001 
        '  / PORTE BASSE EXTERIEURE C.C.   0001 
        '  / PORTE HAUTE EXTERIEURE C.O.   0001 
        '  / PORTE HAUTE EXTERIEURE C.C.   0001
        Me.TreeView1.Nodes(5).Nodes.Add("FLGP3:")
        ' Here the three "---" entries sit after the relay fault, unlike FLGP6 where they come
        ' first; each group follows its own list above.
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        Me.TreeView1.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")

        'FLGP4 P1 de la Trame 52 (CONNNECTIQUE ETENDU 2)
        '====================================================
        '  / PANNE SONDE DE SURFACE   0001
        '  / SONDE EAU C.O.           0001
        '  / SONDE EAU C.C.           0001
        '  / PANNE MICROTURBINE       0001
        '  / SONDE EXTERIEURE C.O.    0001
        '  / SONDE EXTERIEURE C.C.    0001
        '  / SONDE INTERIEURE C.O.    0001
        '  / SONDE INTERIEURE C.C.    0001
        Me.TreeView1.Nodes(5).Nodes.Add("FLGP4:")
        ' FLGP4 to FLGP6 repeat the FLGP1 to FLGP3 layout with longer labels, and take indices 5
        ' to 7 of frame 3152.
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        'FLGP5 P2 de la Trame 52 (CONNNECTIQUE ETENDU 2)
        '====================================================
        '  / ---                           0001 
        '  / PANNE GMV                     0001
        '  / PANNE MOTEUR DISTRIBUTION     0001
        '  / PANNE MOTEUR RECYCLAGE        0001
        '  / PANNE MOTEUR MIXAGE           0001
        '  / PANNE EMBRAYAGE DE COMPRESSEUR 0001
        '  / SONDE EVAPORATEUR C.O.        0001
        '  / SONDE EVAPORATEUR C.C.        0001
        Me.TreeView1.Nodes(5).Nodes.Add("FLGP5:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        Me.TreeView1.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        'FLGP6 P3 de la Trame 52 (CONNNECTIQUE ETENDU 2)
        '====================================================
        '  /        ---                    0001
        '  /        ---                    0001
        '  /        ---                    0001
        '  /  RELAIS ALIMENTATION GMV      0001
        '  / PORTE BASSE EXTERIEURE C.O.   0001 
        '  / PORTE BASSE EXTERIEURE C.C.   0001 
        '  / PORTE HAUTE EXTERIEURE C.O.   0001 
        '  / PORTE HAUTE EXTERIEURE C.C.   0001
        Me.TreeView1.Nodes(5).Nodes.Add("FLGP6:")
        ' The three "---" entries come before the relay entry here, so this group is not laid out
        ' like FLGP3 even though the names match.
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("---:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        Me.TreeView1.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")

        ' The measured values come after all six flag groups, starting at index 8 of frame 3152.
        Me.TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        Me.TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        Me.TreeView1.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        Me.TreeView1.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        Me.TreeView1.Nodes(5).Nodes.Add("VITESSE GMV:")
        Me.TreeView1.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        Me.TreeView1.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")
        '/////////////////////////////////////////////////////////////////////////////
    End Sub
#End Region
End Class
