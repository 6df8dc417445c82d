' Drives one diagnostic screen of Form2 for the unit at address AE over a 10400-baud link.
' Init_Fiche_64 opens the session, reads the keyword bytes and the identification frame, then
' starts the form's timers. Tree_Fiche_64 builds a fixed tree of frames along with the
' identification, state and actuator grids. Fill_Fiche_64_F reads frames 3151, 3152, 3153, 3156
' and 3172 and writes their bytes and bits into that tree, the state grid, the L1G to L20D fields
' and the raw frame box. It addresses nodes and rows by fixed index, so Tree_Fiche_64 must have
' run first on an empty tree.
Imports System.Threading.Thread
''' <summary>
''' The module declares no fields of its own; keywords, word1, idcom and the TRAME_ strings are only
''' assigned or read here.
''' </summary>
Module Fiche_64
    ''' <summary>
    ''' Steps run in a fixed order: timer periods, the init exchange, the keyword read and the
    ''' identification read. Only then are the timers enabled and the header text boxes filled.
    ''' </summary>
    Public Sub Init_Fiche_64()
        ' Intervals are in milliseconds, so once enabled at the end of this method Timer4A fires
        ' every 2 s and Timer5A every 4 s.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000

        ' The value init_a returns for "AE" is passed unchanged to dialog, together with 10400,
        ' the same rate later written into TextBox_Bd.
        word1 = init_a("AE")
        Call dialog(10400, "AE1", word1)
        ' Sleep here and below blocks the calling thread for a fixed time; 200 ms pass before the
        ' reply is awaited.
        Sleep(200)
        ' wait_00 runs directly after the init exchange and before the keyword line is read, so
        ' the keyword read starts only once it returns.
        wait_00() ' attente reponse

        ' The keyword string kept here is both tested below and shown verbatim in TextBox_Kw at
        ' the end of the method.
        keywords = read_line_obd2("> ")  ' read Keyword
        Sleep(50)
        ' Each test looks for a five-character pair (two hex bytes and a space) either at position
        ' 12 or three characters later at 15. This accepts a reply in which the pair sits one byte
        ' field further along.
        If Mid(keywords, 12, 5) = "46 86" Or Mid(keywords, 15, 5) = "46 86" Then Form2.ComboBox_Soft.Text = "UCBIC"
        If Mid(keywords, 12, 5) = "46 86" Or Mid(keywords, 15, 5) = "46 86" Then Form2.ComboBox_Soft.Text = "UCH1 B"
        ' When neither "46 86" nor "49 86" appears at either position, ComboBox_Soft.Text keeps
        ' whatever it held before this call.
        If Mid(keywords, 12, 5) = "49 86" Or Mid(keywords, 15, 5) = "49 86" Then Form2.ComboBox_Soft.Text = "UCH2 B"
        If Mid(keywords, 12, 5) = "49 86" Or Mid(keywords, 15, 5) = "49 86" Then Form2.ComboBox_Soft.Text = "UCH1 C"

        ' A further 50 ms pause separates the keyword handling from the identification read.
        Sleep(50)

        ' The identification frame is read before any timer below is enabled; idcom keeps whatever
        ' the read returns.
        idcom = read_trame_id_ae3150()

        ' All four timers start only after the keyword and identification reads have returned;
        ' nothing in this method disables them again.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' The header boxes show the address, the raw keyword string and the line settings in
        ' serial notation: 10400 baud, no parity, 8 data bits, 1 stop bit.
        Form2.TextBox_Ad.Text = "AE"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"


    End Sub

    ''' <summary>
    ''' Top-level nodes are created in a fixed order. Index 0 is the address, 1 and 2 are the
    ''' keyword labels, 3 to 12 are frames 3150 to 315A as listed, and 13 is frame 3172. Every
    ''' Nodes(n) reference here and in Fill_Fiche_64_F depends on that order and on the tree
    ''' starting empty.
    ''' </summary>
    Public Sub Tree_Fiche_64()
        Form2.TREE_OBD.Nodes.Add("Addres: AE")
        ' Both keyword nodes carry fixed texts; nothing in this module updates them from the
        ' keywords actually read in Init_Fiche_64.
        Form2.TREE_OBD.Nodes.Add("Keyword1: 49")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")

        ' The eleven children of node 3 become the labels copied into Grid_OBD_ID further down,
        ' one row per child, in this order.
        Form2.TREE_OBD.Nodes.Add("Trame 3150 (identification) :")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero client:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero application:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero version soft:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indicateur Siemens:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indicateur Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("MSB Checksum:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("LSB Checksum:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Octet libre:")

        ' Frame 3151 holds nine state bytes, Etat1 to Etat9, and each gets exactly eight leaf
        ' nodes, one per bit. Fill_Fiche_64_F walks leaves 0 to 7 of every byte and the matching
        ' eight Grid_OBD_ET rows, so the count must stay at eight.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Etat bouton monteé LVE:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Etat bouton descenteé LVE:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Présence du APC:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Etat de capteur pression huile:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Etat bouton phare brise chauffant:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Etat bouton degrivage lunette:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Etat bouton lave vitre arriere:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Etat bouton lave vitre avant:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Etat manette essuie vitre arriere:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Manette evav en position GV:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Manette evav en position PV:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Manette evav en position arret:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Etat arret fixe EV avant:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Vehicule condamne:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Condamnation automatique:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Etat bouton decondamnation:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Etat bouton condamnation:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Source cond ou decond TRF:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Etat module malle en E64:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Portes arriere ou avant:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Portes avant:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat4:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Doublement frequence clignot:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Marche arrierre enclenchee:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Etat manette clignotant droite:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Etat manette clignotant gauche:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Etat manette cde feux de route:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Etat bouton detresse:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Etat manette cde feux de lanternes:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Etat manette cde feux de croisement:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat5:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Emett RF cle 4 initialise:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Cle 4 avec emett RF:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Emett RF cle 3 initialise:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Cle 3 avec emett RF:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Emett RF cle 2 initialise:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Cle 2 avec emett RF:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Emett RF cle 1 initialise:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Cle 1 avec emett RF:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat6:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Nb cles RF a sync OK:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Nb cles RF a appr OK:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat7:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Cyclage lent alim RF:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Cle RF toujours synchro:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Cle RF desynchro:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Bouton RF en defaut:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Ident RF inconnu:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Reception RF quelconque:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat8:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Cle presentee possede RF:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Cle presnetee est master:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Serial number de cles est valide:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Code cle valide:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Erreur coherence response cle:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Code cle recu:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Cle absent:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat9:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Defaut ecriture EEPROM:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Code depannage reconnu:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("K.Tr. Modifiable:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Appren transpond effectue:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Appren ou reaffect reussi:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Appren ou reaffect en cours:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Anti scanning code manuel:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Anti demarrage engage:")


        ' Frame 3152 carries whole-byte values rather than bit fields, so its nine children get
        ' two-character byte text and have no grandchildren.
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Position bague cadencement:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse vehicule:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Courant vitre conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Seul calcule courant vitre conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension filtree batterie:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Octet libre:")

        ' Frame 3153 follows the 3151 layout with five state bytes of eight bit leaves each.
        ' Fill_Fiche_64_F writes only the byte nodes' text, so these leaves keep the labels set
        ' here.
        Form2.TREE_OBD.Nodes.Add("Trame 3153:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Etat sortie moteur vitre hayon:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Etat sortie montée du moteur LVE:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Etat sortie descente du moteur LVE:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Etat sortie decondamnation des moteur CPE:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Etat sortie condamnation des moteur CPE:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Etat sortie relais LARC:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Etat sortie relais PBCH Pass:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Etat sortie relais PBCH Cond:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Etat sortie alimentation temporisee:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Etat sortie relais clignontant droite:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("Etat sortie relais clignontant gauche:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat4:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Etat sortie relais:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Etat sortie relais:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Etat sortie relais:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat5:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Mode protege forcé code absent:")

        ' Nodes 7 and 8 (frames 3154 and 3155) keep the labels built here; Fill_Fiche_64_F writes
        ' only nodes 4, 5, 6, 9 and 13.
        Form2.TREE_OBD.Nodes.Add("Trame 3154:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Nbr maxi appuis dans le vide:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Compteur de reset:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Compteur reconaissance transpord avec retard:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Compteur echec reconnaissance clé:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Compteur pas de response ou mauvais CKS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Compteur reponse ou read address incorrect:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Compteur nombre de interrogations:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Octet libre:")

        Form2.TREE_OBD.Nodes.Add("Trame 3155:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Your:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Mois:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Année:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Octet libre:")

        ' Frame 3156 has two bit-field bytes of eight leaves each, followed by ten whole-byte
        ' children. Fill_Fiche_64_F indexes children 0 to 11, so this count of twelve must be
        ' kept.
        Form2.TREE_OBD.Nodes.Add("Trame 3156:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Apprentisage transp effectue:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Calibration autoratisation verouillage auto:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Calibration autoratisation verlog:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Calibration autoratisation RF:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Calibration terminée:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Calibration E64:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Calibration survitesse Arabie:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Calibration plafonnier temporisé:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Cle master apprise:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("libre T6 O2 B5:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Calibration alim commutée bague:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Calibration programmation puis authent:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Autorisation appren clé vierge:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Interdiction verrouillage KTR:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Calibration EV diesel:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Temporasation MERA:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Temporasation desactivation:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Durée dialogue bague clé mode client:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Durée dialogue bague clé appren:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Timeout appren réaffect:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Nombre clés apprises:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Type transpondeur:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Octet libre:")

        ' Node 10 keeps the labels built here; Fill_Fiche_64_F reads TRAME_3157 only for two
        ' indicator fields, by byte position, and never through these nodes.
        Form2.TREE_OBD.Nodes.Add("Trame 3157:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut1:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Défaut clé RF a resynchro reset:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Défaut piles usees emetteur RF:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Défaut du capteur pression huile:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Défaut bouton lave vitre avant:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Défaut bouton lave vitre arriere:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Défaut bouton decondamnation:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Défaut bouton condamnation:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Défaut bouton degivrage lunette:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut2:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Défaut mémorisé clé RF a resynchro reset:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Défaut mémorisé piles usees emetteur RF:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Défaut mémorisé du capteur pression huile:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Défaut mémorisé bouton lave vitre avant:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Défaut mémorisé bouton lave vitre arriere:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Défaut mémorisé bouton decondamnation:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Défaut mémorisé bouton condamnation:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Défaut mémorisé bouton degivrage lunette:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut3:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Défaut CO CC masse UCH vers bague:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Défaut CC Vbat UCH vers bague:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Défaut ecriture ligne VERLOG CO CC Masse:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Défaut ecriture ligne VERLOG CC Vbat:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Défaut liaison bague vers UCH tjs a 0:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Défaut liaison bague vers UCH tjs a 1:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Défaut acknowlegde electrovanne diesel:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Défaut octet de diag incorrect:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut4:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Défaut mémorisé CO CC masse UCH vers bague:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Défaut mémorisé CC Vbat UCH vers bague:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Défaut mémorisé ecriture ligne VERLOG CO CC Masse:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Défaut mémorisé ecriture ligne VERLOG CC Vbat:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Défaut mémorisé liaison bague vers UCH tjs a 0:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Défaut mémorisé liaison bague vers UCH tjs a 1:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Défaut mémorisé acknowlegde electrovanne diesel:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Défaut mémorisé octet de diag incorrect:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut5:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Défaut courant LVE:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Défaut CC masse alimentation bague:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Défaut CC vbat alimentation bague:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Défaut bouton descente LVE:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Défaut bouton montée LVE:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Défaut bouton phare brise chauffant:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Défaut feux de croisement ou route sans laternes:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut6:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Défaut mémorisé courant LVE:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Défaut mémorisé CC masse alimentation bague:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Défaut mémorisé CC vbat alimentation bague:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Défaut mémorisé bouton descente LVE:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Défaut mémorisé bouton montée LVE:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Défaut mémorisé bouton phare brise chauffant:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Défaut mémorisé feux de croisement ou route sans laternes:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Compteur de resets a chaud:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Compteur reconnaissance avec retard clé TR:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Compteur d'echecs reconnaissance clé TR:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Nombre de resynchros sur clé 1:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Nombre de resynchros sur clé 2:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Nombre de resynchros sur clé 3:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Nombre de resynchros sur clé 4:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Octet libre:")

        ' Frames 3159 and 315A (nodes 11 and 12) are label-only trees as well; nothing in this
        ' module writes their texts later.
        Form2.TREE_OBD.Nodes.Add("Trame 3159:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Nombre de coups en prolog EVAV:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temps de prolongation EVAR:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Pourcentage courant d'appel LVE:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temps maxi fonctionnement LVE:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temps pointe de courant LVE:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Nombre d'acquisitations sub au seuil:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temps pour detection appui maintenu:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temps decalage des balais:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Temps d'alimentation lave pro:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Vitesse maxi pour EVAR:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Nombre de cle RF a apprendre en usine:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Nombre de cle transpondre a apprendre en usines:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Octet libre:")


        Form2.TREE_OBD.Nodes.Add("Trame 315A:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Octet libre:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Secret code byte 0:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Secret code byte 1:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Secret code byte 2:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Secret code byte 3:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Secret code byte 4:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Nombre de resynchros effectue sur clé A:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Nombre de resynchros effectue sur clé B:")

        ' Node 13 gets no children, and Fill_Fiche_64_F only appends the raw 3172 frame to its
        ' text.
        Form2.TREE_OBD.Nodes.Add("Trame 3172:")

        Dim I As Integer

        ' Grid_OBD_ID gets rows numbered 1 to 11, and each row's label column copies child I − 1
        ' of node 3, so row 1 shows the first child's label. The last two columns start as "-".
        For I = 1 To 11
            Form2.Grid_OBD_ID.Rows.Add(I, Form2.TREE_OBD.Nodes(3).Nodes(I - 1).Text, "-", "-")
        Next

        ' Grid_OBD_ET receives 72 rows in nine blocks of eight, in Etat1 to Etat9 order. The row
        ' for bit b (1 to 8) of state byte k (1 to 9) is 8 × (k − 1) + b − 1, which is why
        ' Fill_Fiche_64_F adds 0, 8, … 64 to I. Example: bit 3 of Etat5 is row 8 × 4 + 2 = 34.
        For I = 0 To 7
            ' Column 1 takes the leaf label, which Fill_Fiche_64_F reads back to rebuild leaf
            ' texts. Column 2 stays "-" until a 3151 frame longer than ten characters is
            ' processed.
            Form2.Grid_OBD_ET.Rows.Add("ETAT1", Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(I).Text, "-", "binary")
        Next
        For I = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT2", Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(I).Text, "-", "binary")
        Next
        For I = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT3", Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(I).Text, "-", "binary")
        Next
        For I = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT4", Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(I).Text, "-", "binary")
        Next
        For I = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT5", Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(I).Text, "-", "binary")
        Next
        For I = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT6", Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(I).Text, "-", "binary")
        Next
        For I = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT7", Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(I).Text, "-", "binary")
        Next
        For I = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT8", Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(I).Text, "-", "binary")
        Next
        For I = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT9", Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(I).Text, "-", "binary")
        Next

        ' The operation grid has four rows in a fixed order; the cells fetched below by row index
        ' 0 to 3 depend on that order.
        Form2.Grid_OBD_Op.Rows.Add("01", "ACTUATOR ACTIVATION", "", "", "ACTUATOR")
        Form2.Grid_OBD_Op.Rows.Add("02", "TEMPS ACTIVATION", "", "", "")
        Form2.Grid_OBD_Op.Rows.Add("03", "TEMPS INACTIVATION", "", "", "")
        Form2.Grid_OBD_Op.Rows.Add("04", "NOMBRE DE CYCLES", "", "", "")

        ' These conversions succeed only if column 3 of Grid_OBD_Op is a combo-box column. Each
        ' variable then refers to the cell inside the grid, so items added through it appear in
        ' that row's drop-down.
        Dim cellACTUATOR As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(0).Cells(3)
        Dim cellTEMPS_ACTIVATION As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(1).Cells(3)
        Dim cellTEMPS_INACTIVATION As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(2).Cells(3)
        Dim cellNOMBRE_CYCLES As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(3).Cells(3)

        ' The bracketed number at the start of each actuator item runs from 0 to 21 and equals the
        ' item's position in the list.
        cellACTUATOR.Items.Add("[0] CLIGNOTANT")
        cellACTUATOR.Items.Add("[1] LOCKING")
        cellACTUATOR.Items.Add("[2] OPENING")
        cellACTUATOR.Items.Add("[3] BUZZER")
        cellACTUATOR.Items.Add("[4] EVAV")
        cellACTUATOR.Items.Add("[5] EVAR")
        cellACTUATOR.Items.Add("[6] EV CODEE")
        cellACTUATOR.Items.Add("[7] LARC")
        cellACTUATOR.Items.Add("[8] VOYANT VERLOG")
        cellACTUATOR.Items.Add("[9] MODE PROTEGE FORCE")
        cellACTUATOR.Items.Add("[10] INTERROGATION PERMANENTE CLE")
        cellACTUATOR.Items.Add("[11] DESCENTE LVE")
        cellACTUATOR.Items.Add("[12] MONTEE LVE")
        cellACTUATOR.Items.Add("[13] PLAFONNIER")
        cellACTUATOR.Items.Add("[14] PBCH G")
        cellACTUATOR.Items.Add("[15] PBCH D")
        cellACTUATOR.Items.Add("[16] GV EVAV")
        cellACTUATOR.Items.Add("[17] LAVE PROJECTEURS")
        cellACTUATOR.Items.Add("[18] CLIGNOTANT GAUCHE")
        cellACTUATOR.Items.Add("[19] CLIGNOTANT DROITE")
        cellACTUATOR.Items.Add("[20] ALIMENTATION TEMPORISEE")
        cellACTUATOR.Items.Add("[21] MOTEUR VITRE HAYON")

        ' The activation and inactivation lists offer the same five choices, numbered 1 to 5 in
        ' brackets, as does the cycle list further down.
        cellTEMPS_ACTIVATION.Items.Add("[1] 1 SEC")
        cellTEMPS_ACTIVATION.Items.Add("[2] 2 SEC")
        cellTEMPS_ACTIVATION.Items.Add("[3] 3 SEC")
        cellTEMPS_ACTIVATION.Items.Add("[4] 4 SEC")
        cellTEMPS_ACTIVATION.Items.Add("[5] 5 SEC")

        cellTEMPS_INACTIVATION.Items.Add("[1] 1 SEC")
        cellTEMPS_INACTIVATION.Items.Add("[2] 2 SEC")
        cellTEMPS_INACTIVATION.Items.Add("[3] 3 SEC")
        cellTEMPS_INACTIVATION.Items.Add("[4] 4 SEC")
        cellTEMPS_INACTIVATION.Items.Add("[5] 5 SEC")


        cellNOMBRE_CYCLES.Items.Add("[1] 1 CYCLES")
        cellNOMBRE_CYCLES.Items.Add("[2] 2 CYCLES")
        cellNOMBRE_CYCLES.Items.Add("[3] 3 CYCLES")
        cellNOMBRE_CYCLES.Items.Add("[4] 4 CYCLES")
        cellNOMBRE_CYCLES.Items.Add("[5] 5 CYCLES")

        ' Each default is spelled exactly like an item added above, since a combo-box cell's value
        ' is expected to be one of its items. The defaults select the first entry of each list.
        Form2.Grid_OBD_Op.Rows(0).Cells(3).Value = "[0] CLIGNOTANT"
        Form2.Grid_OBD_Op.Rows(1).Cells(3).Value = "[1] 1 SEC"
        Form2.Grid_OBD_Op.Rows(2).Cells(3).Value = "[1] 1 SEC"
        Form2.Grid_OBD_Op.Rows(3).Cells(3).Value = "[1] 1 CYCLES"

    End Sub

    ''' <summary>
    ''' Refreshes the screen from five frames read in sequence. Each frame's section runs only when
    ''' its string is longer than ten characters, so a short or empty reply leaves the previous
    ''' texts and grid values in place.
    ''' </summary>
    Public Sub Fill_Fiche_64_F()

        Dim I As Integer = 0



        ' All five reads complete before any display update, so every section below works from
        ' this call's set of replies.
        TRAME_3151 = read_trame_ae3151()
        TRAME_3152 = read_trame_ae3152()
        TRAME_3153 = read_trame_ae3153()
        TRAME_3156 = read_trame_ae3156()
        TRAME_3172 = read_trame_ae3172()

        ' Fields are taken with Mid at positions 36, 39, 42 and so on, three characters apart,
        ' which fits two hex digits plus a separator per byte. Mid yields a shorter or empty
        ' string when a frame ends before a field, so the length test only screens out very short
        ' replies.
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:" & TRAME_3151
            ' Each byte node shows its raw two-character field; for example, Etat1 becomes
            ' "Etat1:" followed by the characters at positions 36 and 37.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Etat1:" & Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Etat2:" & Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Etat3:" & Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Etat4:" & Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Etat5:" & Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Etat6:" & Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Etat7:" & Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "Etat8:" & Mid(TRAME_3151, 57, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "Etat9:" & Mid(TRAME_3151, 60, 2)
            ' Each leaf text is rebuilt from the label kept in Grid_OBD_ET column 1 plus the bit
            ' binval returns for position I + 1, not from the current leaf text. This keeps
            ' repeated refreshes from appending values onto earlier ones.
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 0).Cells(1).Value + binval(Mid(TRAME_3151, 36, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 8).Cells(1).Value + binval(Mid(TRAME_3151, 39, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 16).Cells(1).Value + binval(Mid(TRAME_3151, 42, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 24).Cells(1).Value + binval(Mid(TRAME_3151, 45, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 32).Cells(1).Value + binval(Mid(TRAME_3151, 48, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 40).Cells(1).Value + binval(Mid(TRAME_3151, 51, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 48).Cells(1).Value + binval(Mid(TRAME_3151, 54, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 56).Cells(1).Value + binval(Mid(TRAME_3151, 57, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(I).Text = Form2.Grid_OBD_ET.Rows(I + 64).Cells(1).Value + binval(Mid(TRAME_3151, 60, 2), I + 1)
            Next

            For I = 0 To 7
                ' The value column of Grid_OBD_ET is filled from frame 3151 at the same offsets and
                ' bit positions used for the tree leaves above.
                Form2.Grid_OBD_ET.Rows(I + 0).Cells(2).Value = binval(Mid(TRAME_3151, 36, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.Grid_OBD_ET.Rows(I + 8).Cells(2).Value = binval(Mid(TRAME_3151, 39, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.Grid_OBD_ET.Rows(I + 16).Cells(2).Value = binval(Mid(TRAME_3151, 42, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.Grid_OBD_ET.Rows(I + 24).Cells(2).Value = binval(Mid(TRAME_3151, 45, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.Grid_OBD_ET.Rows(I + 32).Cells(2).Value = binval(Mid(TRAME_3151, 48, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.Grid_OBD_ET.Rows(I + 40).Cells(2).Value = binval(Mid(TRAME_3151, 51, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.Grid_OBD_ET.Rows(I + 48).Cells(2).Value = binval(Mid(TRAME_3151, 54, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.Grid_OBD_ET.Rows(I + 56).Cells(2).Value = binval(Mid(TRAME_3151, 57, 2), I + 1)
            Next
            For I = 0 To 7
                Form2.Grid_OBD_ET.Rows(I + 64).Cells(2).Value = binval(Mid(TRAME_3151, 60, 2), I + 1)
            Next

            ' L1G to L20D are set only for the ComboBox1 texts "45-1" and "45-2"; with any other
            ' text they keep earlier values. The exception is L1D, which is set to "1" every time
            ' this section runs.
            If Form2.ComboBox1.Text = "45-1" Then Form2.L1G = "1" ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L1G = "0" ''ok

            Form2.L1D = "1"   ''ok

            ' Under "45-1" each field is either a fixed "0" or one bit of a 3151 state byte,
            ' picked by offset and bit position. For example, L2G is bit 8 of Etat1 (position 36)
            ' and L3G is bit 4 of Etat3 (position 42).
            If Form2.ComboBox1.Text = "45-1" Then Form2.L2G = binval(Mid(TRAME_3151, 36, 2), 8)    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L2D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L3G = binval(Mid(TRAME_3151, 42, 2), 4)     ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L3D = binval(Mid(TRAME_3151, 42, 2), 3)     ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L4G = binval(Mid(TRAME_3151, 39, 2), 2)     ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L4D = binval(Mid(TRAME_3151, 39, 2), 3)     ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L5G = binval(Mid(TRAME_3151, 36, 2), 5)    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L5D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L6G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L6D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L7G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L7D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L8G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L8D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L9G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L9D = "0"    ''ok
            ' L10G and L20D take the same source as L5G (bit 5 of Etat1), and L12D the same as L2G
            ' (bit 8 of Etat1), so each of these pairs always holds equal values.
            If Form2.ComboBox1.Text = "45-1" Then Form2.L10G = binval(Mid(TRAME_3151, 36, 2), 5)  ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L10D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L11G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L11D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L12G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-1" Then Form2.L12D = binval(Mid(TRAME_3151, 36, 2), 8)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L13G = binval(Mid(TRAME_3151, 45, 2), 1)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L13D = binval(Mid(TRAME_3151, 39, 2), 4)
            ' L14G and L14D come from TRAME_3157, which this method does not read, so they reflect
            ' that variable as it currently stands.
            If Form2.ComboBox1.Text = "45-1" Then Form2.L14G = binval(Mid(TRAME_3157, 36, 2), 5)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L14D = binval(Mid(TRAME_3157, 36, 2), 4)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L15G = binval(Mid(TRAME_3151, 36, 2), 3)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L15D = binval(Mid(TRAME_3151, 36, 2), 4)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L16G = binval(Mid(TRAME_3151, 45, 2), 7)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L16D = binval(Mid(TRAME_3151, 45, 2), 8)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L17G = binval(Mid(TRAME_3151, 45, 2), 2)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L17D = binval(Mid(TRAME_3151, 45, 2), 5)
            If Form2.ComboBox1.Text = "45-1" Then Form2.L18G = binval(Mid(TRAME_3151, 45, 2), 6)
            ' L18D combines two bits: it is "1" when bit 3 or bit 4 of Etat4 (position 45) is "1",
            ' otherwise "0". For example, bits "0" and "1" give "1", while "0" and "0" give "0".
            If Form2.ComboBox1.Text = "45-1" Then
                If binval(Mid(TRAME_3151, 45, 2), 3) = "1" Or binval(Mid(TRAME_3151, 45, 2), 4) = "1" Then Form2.L18D = "1" Else Form2.L18D = "0"
            End If
            If Form2.ComboBox1.Text = "45-1" Then Form2.L19G = "0"
            If Form2.ComboBox1.Text = "45-1" Then Form2.L19D = "0"
            If Form2.ComboBox1.Text = "45-1" Then Form2.L20G = "0"
            If Form2.ComboBox1.Text = "45-1" Then Form2.L20D = binval(Mid(TRAME_3151, 36, 2), 5)


            ' Under "45-2" most fields are a fixed "0". The live ones read 3151 bytes Etat2,
            ' Etat3, Etat8 and Etat9 (positions 39, 42, 57, 60), and L18D, L19G and L19D read the
            ' two state bytes of TRAME_3156.
            If Form2.ComboBox1.Text = "45-2" Then Form2.L2G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L2D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L3G = binval(Mid(TRAME_3151, 39, 2), 7)     ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L3D = binval(Mid(TRAME_3151, 39, 2), 8)     ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L4G = binval(Mid(TRAME_3151, 39, 2), 6)     ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L4D = binval(Mid(TRAME_3151, 39, 2), 5)     ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L5G = binval(Mid(TRAME_3151, 42, 2), 7)     ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L5D = binval(Mid(TRAME_3151, 42, 2), 8)     ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L6G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L6D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L7G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L7D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L8G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L8D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L9G = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L9D = "0"    ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L10G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L10D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L11G = binval(Mid(TRAME_3151, 57, 2), 7)   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L11D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L12G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L12D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L13G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L13D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L14G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L14D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L15G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L15D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L16G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L16D = binval(Mid(TRAME_3151, 60, 2), 8) ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L17G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L17D = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L18G = "0"   ''ok
            ' These three fields sit inside the 3151 length check only, so they read the 3156
            ' string even when that frame's own section below is skipped as too short.
            If Form2.ComboBox1.Text = "45-2" Then Form2.L18D = binval(Mid(TRAME_3156, 36, 2), 7)  ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L19G = binval(Mid(TRAME_3156, 36, 2), 8)  ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L19D = binval(Mid(TRAME_3156, 39, 2), 8)  ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L20G = "0"   ''ok
            If Form2.ComboBox1.Text = "45-2" Then Form2.L20D = binval(Mid(TRAME_3151, 42, 2), 6) ''ok
        End If

        ' Frame 3152 nodes show raw two-character byte text with no unit conversion. Each label is
        ' rewritten in full, so the new field replaces the previous one instead of adding to it.
        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:" & TRAME_3152
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Position bague cadencement:" & Mid(TRAME_3152, 36, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Vitesse vehicule:" & Mid(TRAME_3152, 39, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "Octet libre:" & Mid(TRAME_3152, 42, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "Courant vitre conducteur:" & Mid(TRAME_3152, 45, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "Seul calcule courant vitre conducteur:" & Mid(TRAME_3152, 48, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "Tension filtree batterie:" & Mid(TRAME_3152, 51, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "Octet libre:" & Mid(TRAME_3152, 54, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "Octet libre:" & Mid(TRAME_3152, 57, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(8).Text = "Octet libre:" & Mid(TRAME_3152, 60, 2)

        End If

        ' Only the five byte nodes of 3153 are updated; their bit leaves keep the labels built by
        ' Tree_Fiche_64.
        If Len(TRAME_3153) > 10 Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 3153:" & TRAME_3153
            Form2.TREE_OBD.Nodes(6).Nodes(0).Text = "Etat1:" & Mid(TRAME_3153, 36, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Text = "Etat2:" & Mid(TRAME_3153, 39, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Text = "Etat3:" & Mid(TRAME_3153, 42, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Text = "Etat4:" & Mid(TRAME_3153, 45, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Text = "Etat5:" & Mid(TRAME_3153, 48, 2)
        End If

        ' Frame 3156 leaves take their labels from literals written here rather than from a grid,
        ' so a label changed in Tree_Fiche_64 must also be changed here to stay identical.
        If Len(TRAME_3156) > 10 Then
            Form2.TREE_OBD.Nodes(9).Text = "Trame 3156:" & TRAME_3156
            Form2.TREE_OBD.Nodes(9).Nodes(0).Text = "Etat1:" & Mid(TRAME_3156, 36, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes(0).Text = "Apprentisage transp effectue:" & binval(Mid(TRAME_3156, 36, 2), 1)
            Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes(1).Text = "Calibration autoratisation verouillage auto:" & binval(Mid(TRAME_3156, 36, 2), 2)
            Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes(2).Text = "Calibration autoratisation verlog:" & binval(Mid(TRAME_3156, 36, 2), 3)
            Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes(3).Text = "Calibration autoratisation RF:" & binval(Mid(TRAME_3156, 36, 2), 4)
            Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes(4).Text = "Calibration terminée:" & binval(Mid(TRAME_3156, 36, 2), 5)
            Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes(5).Text = "Calibration E64:" & binval(Mid(TRAME_3156, 36, 2), 6)
            Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes(6).Text = "Calibration survitesse Arabie:" & binval(Mid(TRAME_3156, 36, 2), 7)
            Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes(7).Text = "Calibration plafonnier temporisé:" & binval(Mid(TRAME_3156, 36, 2), 8)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Text = "Etat2:" & Mid(TRAME_3156, 39, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes(0).Text = "-:" & binval(Mid(TRAME_3156, 39, 2), 1)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes(1).Text = "Cle master apprise:" & binval(Mid(TRAME_3156, 39, 2), 2)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes(2).Text = "libre T6 O2 B5:" & binval(Mid(TRAME_3156, 39, 2), 3)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes(3).Text = "Calibration alim commutée bague:" & binval(Mid(TRAME_3156, 39, 2), 4)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes(4).Text = "Calibration programmation puis authent:" & binval(Mid(TRAME_3156, 39, 2), 5)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes(5).Text = "Autorisation appren clé vierge:" & binval(Mid(TRAME_3156, 39, 2), 6)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes(6).Text = "Interdiction verrouillage KTR:" & binval(Mid(TRAME_3156, 39, 2), 7)
            Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes(7).Text = "Calibration EV diesel:" & binval(Mid(TRAME_3156, 39, 2), 8)

            ' After the two bit bytes, the remaining ten children take consecutive byte fields
            ' from position 42 up to 69, three characters apart: (69 − 42) / 3 + 1 = 10.
            Form2.TREE_OBD.Nodes(9).Nodes(2).Text = "Temporasation MERA:" & Mid(TRAME_3156, 42, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(3).Text = "Temporasation desactivation:" & Mid(TRAME_3156, 45, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(4).Text = "Durée dialogue bague clé mode client:" & Mid(TRAME_3156, 48, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(5).Text = "Durée dialogue bague clé appren:" & Mid(TRAME_3156, 51, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(6).Text = "Timeout appren réaffect:" & Mid(TRAME_3156, 54, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(7).Text = "Nombre clés apprises:" & Mid(TRAME_3156, 57, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(8).Text = "Type transpondeur:" & Mid(TRAME_3156, 60, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(9).Text = "Octet libre:" & Mid(TRAME_3156, 63, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(10).Text = "Octet libre:" & Mid(TRAME_3156, 66, 2)
            Form2.TREE_OBD.Nodes(9).Nodes(11).Text = "Octet libre:" & Mid(TRAME_3156, 69, 2)
        End If


        ' Only the top-level text of node 13 is set, since frame 3172 has no child nodes.
        If Len(TRAME_3172) > 10 Then
            Form2.TREE_OBD.Nodes(13).Text = "Trame 3172:" & TRAME_3172
        End If

        ' The raw frame box is cleared and rebuilt on every call, one frame per line, each line
        ' ending in carriage return and line feed. The order is identification, 3151 to 315A, then
        ' 3172.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_ID + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3151 + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3152 + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3153 + Chr(13) & Chr(10)
        ' TRAME_3154, TRAME_3155, TRAME_3157, TRAME_3159, TRAME_315A and TRAME_ID are not read in
        ' this method, so their lines show whatever those variables currently hold.
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3154 + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3155 + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3156 + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3157 + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3159 + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_315A + Chr(13) & Chr(10)
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3172 + Chr(13) & Chr(10)

    End Sub


End Module
