''' <summary>
''' Module for fiche 16: opens the link at address 2A, builds the tree and grids whose node indices
''' the fill routine depends on, decodes frames 3150 to 3154 into them, and maps input bits onto the
''' L indicators.
''' </summary>
Module Fiche_16
''' <summary>
''' Speed text for the session. Init_Fiche_16 overwrites it at each connection attempt, so after
''' Init it names the speed of the last attempt. Fill_Fiche_16_F copies it into TextBox_Bd on every
''' pass, so this initial value is shown only if a refresh pass runs before Init.
''' </summary>
Private link_bd As String = "9600,N,8,1"
''' <summary>
''' Opens the session. The periodic timers are stopped first so none of their ticks can use the link
''' during the wake-up exchange. They are started again only after the keyword reply has been read.
''' </summary>
Sub Init_Fiche_16()
    ' Only Timer1 and Timer2 are switched off below. Timer4A and Timer5A get their new intervals
    ' here but keep their Enabled state until the end of this routine, where all four are switched
    ' on together.
    Form2.Timer4A.Interval = 2000
    Form2.Timer5A.Interval = 4000
    ' Timer1 and Timer2 stay off for the whole wake-up exchange, including the possible retry at
    ' the second speed, and come back on only after the last keyword read.
    Form2.Timer1.Enabled = False 'Enabled deconnecter telemetrie
    Form2.Timer2.Enabled = False 'Enable deconnecter rapideictera

    ' word1 is built once and reused for both attempts, so the retry at the second speed sends the
    ' same initialisation as the first.
    word1 = init_a("2A")
    ' link_bd is set before the first dialog call but after the second one below. In both cases it
    ' already holds the attempted speed by the time keywords is read.
    link_bd = "9600,N,8,1"
    ' The speed is passed as a number here, while link_bd keeps the same speed as a setting
    ' string. The address is the same "2A" text given to init_a and later shown in TextBox_Ad.
    dialog(9600, "2A", word1)
    ' Each attempt waits 400 ms after the wake-up before reading the keyword reply. Sleep blocks
    ' the calling thread for that whole time.
    wait_00()
    Threading.Thread.Sleep(400)
    ' The reply goes into the shared keywords variable. The length test below and TextBox_Kw both
    ' read that variable, so they see the same text.
    keywords = read_line_obd2("> ")

    ' A reply under 10 characters, including an empty one, counts as no answer at 9600, and one
    ' retry is made at 10400. There is no third attempt, so whatever the second read returns is
    ' kept.
    If (Len(keywords) < 10) Then
        ' Example: a reply at 9600 of "41 C8" has 5 characters, fails the length test and triggers
        ' this second attempt. A reply of 10 characters or more skips the block, and link_bd stays
        ' "9600,N,8,1".
        dialog(10400, "2A", word1)
        link_bd = "10400,N,8,1"
        ' The same wait_00 call and 400 ms pause as the first attempt, so the second read follows
        ' its dialog call with the same timing.
        wait_00()
        Threading.Thread.Sleep(400)
        keywords = read_line_obd2("> ")
    End If

    ' The intervals were set at the top, so the timers start with 2000 ms and 4000 ms periods
    ' rather than their previous settings.
    Form2.Timer4A.Enabled = True
    Form2.Timer5A.Enabled = True 'Demmarer timer5A  Enable refresh data
    ' Timer1 and Timer2 restart here whichever speed was used, and even when the kept reply is
    ' short or empty.
    Form2.Timer1.Enabled = True 'Enabled deconnecter telemetrie
    Form2.Timer2.Enabled = True 'Enable deconnecter rapideictera
    ' Fixed text matching the address given to init_a and dialog above, not a value read back from
    ' the link.
    Form2.TextBox_Ad.Text = "2A"
    ' Shows whichever reply was kept, so after an unanswered retry this box can be short or empty.
    Form2.TextBox_Kw.Text = keywords
    ' idcom comes from read_trame_id_2A3150, a different reader from read_trame_id_ae3150, which
    ' the refresh pass uses for TRAME_ID. This read runs after the four timers have been switched
    ' back on.
    idcom = read_trame_id_2A3150()
    ' This text follows which of the two speeds was used last.
    Form2.TextBox_Bd.Text = link_bd
    
End Sub

''' <summary>
''' Builds the display skeleton. Nothing is cleared here, so the tree and grids must be empty on
''' entry. Every later access uses fixed positions, so root nodes 3 to 8 must be exactly the frame
''' nodes added below, and their children must stay in this order.
''' </summary>
Sub Tree_Fiche_16()

    'Definir treeview
    'Trame 3150: (lecteur de indicatifs)
    Form2.TREE_OBD.Nodes.Add("Addres: 2A")
    ' These two keyword nodes keep their fixed text. The keyword reply itself is shown in
    ' TextBox_Kw.
    Form2.TREE_OBD.Nodes.Add("Keyword1: C8")
    ' Root nodes 0 to 2 get no children. Adding or removing a root node before the frame nodes
    ' would shift the indices 3 to 8 that the rest of this routine and Fill_Fiche_16_F address
    ' directly.
    Form2.TREE_OBD.Nodes.Add("Keyword1: 86")
    ' This becomes root node 3, after the three nodes above. Fill_Fiche_16_F writes the 3150
    ' fields into its eight children by index.
    Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
    ' Children of node 3 are numbered 0 to 7 in this order. Fill_Fiche_16_F writes child 0 from
    ' the 15-character slice at position 24 and children 1 to 7 from two characters each at
    ' positions 39, 42 and so on up to 57.
    Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")
    Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
    Form2.TREE_OBD.Nodes(3).Nodes.Add("Napplication:")
    Form2.TREE_OBD.Nodes(3).Nodes.Add("Nversion:")
    Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
    Form2.TREE_OBD.Nodes(3).Nodes.Add("Version hard-indice majeur:")
    Form2.TREE_OBD.Nodes(3).Nodes.Add("Version hard-numero de sous nivo:")
    Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")

    ' Row numbers 0 to 7 here and 8 to 15 below follow the child order of nodes 3 and 4.
    Form2.Grid_OBD_ID.Rows.Add("0", "NRenault", "-", "-")
    ' Each row gets four cells: the row number as text, the field name, and two "-" placeholders.
    Form2.Grid_OBD_ID.Rows.Add("1", "Nclient", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("2", "Napplication", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("3", "Nversion", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("4", "Nclient", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("5", "Version hard-indice majeur", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("6", "Version hard-numero de sous nivo", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("7", "Signature programme", "-", "-")

    ''Trame 3151: (Information générales)
    Form2.TREE_OBD.Nodes.Add("Trame 3151: (Information générales)")
    ' Node 4 children follow the field order of frame 3151. Child k is filled from position 24 +
    ' 3k, so child 7, Capteur de reset a chaud, reads position 45.
    Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat calculateur:")
    Form2.TREE_OBD.Nodes(4).Nodes.Add("Defauts memorisees:")
    Form2.TREE_OBD.Nodes(4).Nodes.Add("Defauts presents:")
    Form2.TREE_OBD.Nodes(4).Nodes.Add("Jour derniere intervention:")
    Form2.TREE_OBD.Nodes(4).Nodes.Add("Mois derniere intervention:")
    Form2.TREE_OBD.Nodes(4).Nodes.Add("Annee derniere intervention:")
    Form2.TREE_OBD.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
    Form2.TREE_OBD.Nodes(4).Nodes.Add("Capteur de reset a chaud:")

    ' These rows continue the same Grid_OBD_ID after the eight identification rows, so the grid
    ' ends with 16 rows in total.
    Form2.Grid_OBD_ID.Rows.Add("8", "Etat calculateur", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("9", "Defauts memorisees", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("10", "Defauts presents", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("11", "Jour derniere intervention", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("12", "Mois derniere intervention", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("13", "Annee derniere intervention", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("14", "Nombre d'effacements EEPROM", "-", "-")
    Form2.Grid_OBD_ID.Rows.Add("15", "Capteur de reset a chaud", "-", "-")

    ''Trame 3152: (Etats des entrées)
    Form2.TREE_OBD.Nodes.Add("Trame 3152: (Etats des entrées)")
    ' Each status byte gets one child holding eight bit rows. The rows are in the order of binval
    ' positions 1 to 8 used when filling.
    Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des entrées:")
    ' Child k of each status byte, with k from 0 to 7, is later rewritten with binval position k +
    ' 1 of that byte. The "-:" rows still receive a value; only their label is empty.
    Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
    ' The named rows of this byte are children 4 to 7, which Fill_Fiche_16_F fills from binval
    ' positions 5 to 8 of the byte at position 24.
    Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Nivo de tension d'alimentation abnormal:")
    Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Presence +APC:")
    Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Contact marche arriere:")
    Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Contact feullure de la porte conducteur:")

    ' Nodes(5).Nodes(1) exists only because "Etat des entrées:" was added first. The four status
    ' bytes become children 0 to 3 in the order of their frame positions 24, 27, 30 and 33.
    Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 1:")
    Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de descente de la rehausse arriere:")
    Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de montee de la rehausse arriere:")
    Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de descente de la rehausse avant:")
    Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de montee de la rehausse avant:")
    Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de inclinaison du dossier vers arriere:")
    Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de inclinaison du dossier vers avant:")
    Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de longitudinal du siege vers arriere:")
    Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de longitudinal du siege vers avant:")

    Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 2:")
    Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche de reglage retroviseur passager vers la gauche:")
    Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche de reglage retroviseur passager vers la droite:")
    Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche de reglage retroviseur passager vers le bas:")
    Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche de reglage retroviseur passager vers le haut:")
    Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche de reglage retroviseur conducteur vers la gauche:")
    Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche de reglage retroviseur conducteur vers la droite:")
    Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche de reglage retroviseur conducteur vers le bas:")
    Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche de reglage retroviseur conducteur vers le haut:")

    ' This fourth status byte, child 3, is read from position 33 of frame 3152. It is also the
    ' byte that becomes etain4 in the refresh pass.
    Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 3:")
    Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Selecteur retroviseur en position neutre:")
    Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Touche 3 du clavier memorisation:")
    Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Touche 2 du clavier memorisation:")
    Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Touche 1 du clavier memorisation:")
    Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Touche MEMO du clavier memorisation:")

    'GRID TRAME ETAT
    For y = 0 To 7 Step 1
        ' Grid labels are copied from the tree children, so these loops must run after the tree
        ' rows exist, and renaming a tree label renames the grid row too. Grid_OBD_ET ends with 32
        ' rows, and row 8b + y holds bit row y of status byte b. For example, ETAT3 bit row 2 is
        ' row 18.
        Form2.Grid_OBD_ET.Rows.Add("ETAT1", Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(y).Text, "-", "&B")
    Next

    For y = 0 To 7 Step 1
        Form2.Grid_OBD_ET.Rows.Add("ETAT2", Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(y).Text, "-", "&B")
    Next

    For y = 0 To 7 Step 1
        Form2.Grid_OBD_ET.Rows.Add("ETAT3", Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(y).Text, "-", "&B")
    Next

    For y = 0 To 7 Step 1
        ' ETAT4 takes its labels from the fourth child, "Etat des commandes 3", and fills rows 24
        ' to 31. Each ETAT number is therefore one ahead of the "commandes" number in the tree.
        Form2.Grid_OBD_ET.Rows.Add("ETAT4", Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(y).Text, "-", "&B")
    Next

    ''Trame 3153: (Défauts Présents)
    Form2.TREE_OBD.Nodes.Add("Trame 3153: (Défauts Présents)")
    ' Same layout as node 5: nine flag bytes, each with eight bit children. "-:" marks positions
    ' with no name.
    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP1:")
    ' The nine FLGPP bytes become children 0 to 8 of node 6. The refresh pass reads them from
    ' positions 18, 21 and so on up to 42 of frame 3153.
    Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Panne capteur de deplacement longitudinal siege:")
    Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Panne capteur de deplacement inclinasion siege:")
    Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Panne capteur de rehause avant:")
    Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Panne capteur de rehause arriere:")

    ' FLGPP2 is child 1 of node 6 and is read from position 21 of frame 3153.
    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP2:")
    Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Panne capteur gauche droit retro passager:")
    Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Panne capteur haute bas retro passager:")
    Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Panne capteur gauche droit retro conducteur:")
    Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Panne capteur haute bas retro conducteur:")

    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP3:")
    ' In this byte the named rows are the first four and the last three, with the unnamed row at
    ' index 4. Most other flag bytes keep their unnamed rows at indices 0 to 3.
    Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CO moteur mouvement vertical retro passager:")
    Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CO moteur mouvement horizontal retro passager:")
    Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CO moteur mouvement vertical retro conducteur:")
    Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CO moteur mouvement horizontal retro conducteur:")
    Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CC commun moteur retros:")
    Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CC moteur retro passager:")
    Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CC moteur retro conducteur:")

    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP4:")
    ' FLGPP4 is the only FLGPP byte whose eight rows all carry a name.
    Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro passager droite:")
    Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro passager gauche:")
    Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro passager bas:")
    Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro passager haute:")
    Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro conducteur droite:")
    Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro conducteur gauche:")
    Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro conducteur bas:")
    Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro conducteur haute:")

    ' FLGPP5 (child 4) and FLGPP6 (child 5) use the same four row names, one set "vers avant" or
    ' "montee" and the other "vers arriere" or "descente". They are read from positions 30 and 33.
    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP5:")
    Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Panne touche de reglage longitudinal vers avant:")
    Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Panne touche de reglage du dossier vers avant:")
    Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Panne touche de montee de rehause avant:")
    Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes.Add("Panne touche de montee de rehause arriere:")

    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP6:")
    Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Panne touche de reglage longitudinal vers arriere:")
    Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Panne touche de reglage du dossier vers arriere:")
    Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Panne touche de descente de rehause avant:")
    Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes.Add("Panne touche de descente de rehause arriere:")

    ' FLGPP7 is child 6, read from position 36. FLGPP8 is child 7, read from position 39.
    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP7:")
    Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes.Add("Panne touche MEM3 du clavier de memorisation:")
    Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes.Add("Panne touche MEM2 du clavier de memorisation:")
    Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes.Add("Panne touche MEM1 du clavier de memorisation:")
    Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes.Add("Panne touche MEM0 du clavier de memorisation:")

    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP8:")
    Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("CO moteur longitudinal:")
    Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("CO moteur dossier:")
    Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("CO moteur rehause avant:")
    Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes.Add("CO moteur rehause arriere:")

    Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP9:")
    ' Only index 7 of this byte has a name. The refresh pass still gives all eight rows their
    ' binval value.
    Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Defaut mouvement intempestif sur un axe siege:")

    ''Trame 3154: (Défauts Mémorisées)
    Form2.TREE_OBD.Nodes.Add("Trame 3154: (Défauts Mémorisées)")
    ' Node 7 repeats the nine-byte, eight-row layout of node 6, with the same label at each
    ' position. Each FLGPM byte therefore has the same row names as the FLGPP byte with the same
    ' number.
    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM1:")
    Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Panne capteur de deplacement longitudinal siege:")
    Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Panne capteur de deplacement inclinasion siege:")
    Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Panne capteur de rehause avant:")
    Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Panne capteur de rehause arriere:")

    ' FLGPM2 is child 1 of node 7. The refresh pass writes only its raw byte, taken from position
    ' 27 of frame 3154, into this parent row.
    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM2:")
    Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Panne capteur gauche droit retro passager:")
    Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Panne capteur haute bas retro passager:")
    Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Panne capteur gauche droit retro conducteur:")
    Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Panne capteur haute bas retro conducteur:")

    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM3:")
    Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CO moteur mouvement vertical retro passager:")
    Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CO moteur mouvement horizontal retro passager:")
    Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CO moteur mouvement vertical retro conducteur:")
    Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CO moteur mouvement horizontal retro conducteur:")
    Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CC commun moteur retros:")
    Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CC moteur retro passager:")
    Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CC moteur retro conducteur:")

    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM4:")
    Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Panne touche retro passager droite:")
    Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Panne touche retro passager gauche:")
    Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Panne touche retro passager bas:")
    Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Panne touche retro passager haute:")
    Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Panne touche retro conducteur droite:")
    Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Panne touche retro conducteur gauche:")
    Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Panne touche retro conducteur bas:")
    Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Panne touche retro conducteur haute:")

    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM5:")
    Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Panne touche de reglage longitudinal vers avant:")
    Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Panne touche de reglage du dossier vers avant:")
    Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Panne touche de montee de rehause avant:")
    Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Panne touche de montee de rehause arriere:")

    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM6:")
    Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("Panne touche de reglage longitudinal vers arriere:")
    Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("Panne touche de reglage du dossier vers arriere:")
    Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("Panne touche de descente de rehause avant:")
    Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes.Add("Panne touche de descente de rehause arriere:")

    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM7:")
    Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes.Add("Panne touche MEM3 du clavier de memorisation:")
    Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes.Add("Panne touche MEM2 du clavier de memorisation:")
    Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes.Add("Panne touche MEM1 du clavier de memorisation:")
    Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes.Add("Panne touche MEM0 du clavier de memorisation:")

    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM8:")
    Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes.Add("CO moteur longitudinal:")
    Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes.Add("CO moteur dossier:")
    Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes.Add("CO moteur rehause avant:")
    Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes.Add("CO moteur rehause arriere:")

    ' FLGPM9 is the last child, index 8, read from position 48. That is the highest position read
    ' from frame 3154.
    Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM9:")
    Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
    Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("Defaut mouvement intempestif sur un axe siege:")

    ''Trame 4300: (Config)
    Form2.TREE_OBD.Nodes.Add("Trame 4300: (Config)")
    ' Fill_Fiche_16_F reads only frames 3150 to 3154, so node 8 and its eleven children keep the
    ' text set here.
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de la position longitudinal de siege:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de l'inclinasion du dossier:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de la rehause AV du siege:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de la rehause AR du siege:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de l'axe HB du retro conducteur:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de l'axe GD du retro conducteur:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de l'axe HB du retro passager:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de l'axe GD du retro passager:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de l'axe HB du retro passager en MAR:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur de l'axe GD du retro passager en MAR:")
    Form2.TREE_OBD.Nodes(8).Nodes.Add("Valeur des sens de deplacement retroviseurs:")

    'GRID FAUT PRESENT
    For y = 0 To 7 Step 1
        ' Grid_OBD_FP receives the nine present-fault bytes as rows 0 to 71, eight rows per byte.
        ' The memorised bytes follow as rows 72 to 143. The labels are copied from the children of
        ' nodes 6 and 7, which must therefore be built first.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPP3", Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPP4", Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPP5", Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPP6", Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(y).Text, "-", "&B")
    Next

    ' FLGPP7 fills rows 48 to 55 of the grid.
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPP7", Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(y).Text, "-", "&B")
    Next

    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPP8", Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(y).Text, "-", "&B")
    Next

    ' FLGPP9 fills rows 64 to 71, the last present-fault rows before the FLGPM block starts.
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPP9", Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(y).Text, "-", "&B")
    Next

    'GRID FAUT MEMORISER
    For y = 0 To 7 Step 1
        ' These rows are added to the same Grid_OBD_FP, not to a separate grid. Any change in the
        ' number of FLGPP rows above moves every FLGPM row; for example, FLGPM1 bit row 0 is now
        ' row 72.
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPM3", Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPM4", Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPM5", Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPM6", Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPM7", Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        Form2.Grid_OBD_FP.Rows.Add("FLGPM8", Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(y).Text, "-", "&B")
    Next
    For y = 0 To 7 Step 1
        ' FLGPM9 fills rows 136 to 143, the end of the grid.
        Form2.Grid_OBD_FP.Rows.Add("FLGPM9", Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(y).Text, "-", "&B")
    Next

    'GRID PARAMETRAGE
    Form2.Grid_OBD_PL.Rows.Add("01", "Valeur de la position longitudinal de siege", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("02", "Valeur de l'inclinasion du dossier", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("03", "Valeur de la rehause AV du siege", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("04", "Valeur de la rehause AR du siege", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("05", "Valeur de l'axe HB du retro conducteur", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("06", "Valeur de l'axe GD du retro conducteur", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("09", "Valeur de l'axe HB du retro passager", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("10", "Valeur de l'axe GD du retro passager", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("11", "Valeur de l'axe HB du retro passager en MAR", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("12", "Valeur de l'axe GD du retro passager en MAR", "-", "val")
    Form2.Grid_OBD_PL.Rows.Add("", "Valeur des sens de deplacement retroviseurs", "-", "val")

    'GRID OPERATION
    Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
    Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
    Form2.Grid_OBD_Op.Rows.Add("44", "Virginisation de calculateur", "-")
End Sub
''' <summary>
''' Refresh pass. All five frames are read first, then each section is updated only if its frame is
''' longer than 10 characters. A short or empty reply leaves that section showing the values from
''' the previous pass.
''' </summary>
Sub Fill_Fiche_16_F()

    ' Written again on every pass, so the box shows any later change to link_bd, such as the speed
    ' chosen by a new Init_Fiche_16.
    Form2.TextBox_Bd.Text = link_bd
    ' The five frames go into shared TRAME_ variables. key_fiche_16 reads TRAME_ID for its G70
    ' code, so G70 copies whatever the latest refresh pass left there, including a short reply.
    TRAME_ID = read_trame_id_ae3150()
    TRAME_51 = read_trame_ae3151()
    TRAME_52 = read_trame_ae3152()
    TRAME_53 = read_trame_ae3153()
    ' All five reads finish before the first display update. A section can therefore show values
    ' from this pass next to sections kept from an earlier pass.
    TRAME_54 = read_trame_ae3154()

    'trame 3150
    If (Len(TRAME_ID) > 10) Then
        ' The length test is the only guard, and Mid returns a shorter or empty string past the
        ' end. A frame of 45 characters still updates this section: Nversion at 45 gets one
        ' character, and the fields at 48 and beyond get "".
        Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
        ' Fifteen characters from position 24 cover positions 24 to 38, five three-character
        ' slots, so the separators between those bytes are part of the text shown. Nclient then
        ' starts at 39, right after this slice.
        Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "NRenault:  " & Mid(TRAME_ID, 24, 15)
        Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Nclient:  " & Mid(TRAME_ID, 39, 2)
        Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Napplication:  " & Mid(TRAME_ID, 42, 2)
        Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Nversion:  " & Mid(TRAME_ID, 45, 2)
        ' Children 1 and 4 both carry the Nclient label but read different positions, 39 and 48.
        Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Nclient:  " & Mid(TRAME_ID, 48, 2)
        Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version hard-indice majeur:  " & Mid(TRAME_ID, 51, 2)
        Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Version hard-numero de sous nivo:  " & Mid(TRAME_ID, 54, 2)
        ' Signature programme at position 57 is the last field. A frame needs at least 58
        ' characters for every field of this section to be complete.
        Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Signature programme:  " & Mid(TRAME_ID, 57, 2)
    End If

    'trame 3151
    If (Len(TRAME_51) > 10) Then
        ' The whole raw frame is added to the root label, so the root text grows with the frame
        ' length.
        Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: (Information générales) " & TRAME_51
        ' Frame 3151 uses the same spacing, one byte per field at positions 24, 27, 30 and so on
        ' up to 45.
        Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Etat calculateur:  " & Mid(TRAME_51, 24, 2)
        ' Child k reads position 24 + 3k. For example, Mois derniere intervention is child 4 and
        ' reads position 36.
        Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Defauts memorisees:  " & Mid(TRAME_51, 27, 2)
        Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Defauts presents:  " & Mid(TRAME_51, 30, 2)
        Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Jour derniere intervention:  " & Mid(TRAME_51, 33, 2)
        Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Mois derniere intervention:  " & Mid(TRAME_51, 36, 2)
        Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Annee derniere intervention:  " & Mid(TRAME_51, 39, 2)
        Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Nombre d'effacements EEPROM:  " & Mid(TRAME_51, 42, 2)
        Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "Capteur de reset a chaud:  " & Mid(TRAME_51, 45, 2)
    End If

    'trame 3152
    If (Len(TRAME_52) > 10) Then
        Form2.TREE_OBD.Nodes(5).Text = "Trame 3152: (Etats des entrées)" & TRAME_52
        ' The parent row shows the raw two-character byte, and its eight children below show
        ' per-bit values of that same slice.
        Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Etat des entrées:  " & Mid(TRAME_52, 24, 2)
        ' binval position 1 goes to the first child and position 8 to the last, matching the order
        ' the bit rows were created in Tree_Fiche_16.
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "-:" & binval(Mid(TRAME_52, 24, 2), 1)
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "-:" & binval(Mid(TRAME_52, 24, 2), 2)
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "-:" & binval(Mid(TRAME_52, 24, 2), 3)
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "-:" & binval(Mid(TRAME_52, 24, 2), 4)
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "Nivo de tension d'alimentation abnormal:" & binval(Mid(TRAME_52, 24, 2), 5)
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "Presence +APC:" & binval(Mid(TRAME_52, 24, 2), 6)
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "Contact marche arriere:" & binval(Mid(TRAME_52, 24, 2), 7)
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "Contact feullure de la porte conducteur" & binval(Mid(TRAME_52, 24, 2), 8)

        ' Same two-step pattern for the byte at position 27: the raw byte goes into the parent,
        ' and binval positions 1 to 8 go into the children.
        Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Etat des commandes 1:  " & Mid(TRAME_52, 27, 2)
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(0).Text = "Touche de descente de la rehausse arriere:" & binval(Mid(TRAME_52, 27, 2), 1)
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(1).Text = "Touche de montee de la rehausse arriere:" & binval(Mid(TRAME_52, 27, 2), 2)
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(2).Text = "Touche de descente de la rehausse avant:" & binval(Mid(TRAME_52, 27, 2), 3)
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(3).Text = "Touche de montee de la rehausse avant:" & binval(Mid(TRAME_52, 27, 2), 4)
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(4).Text = "Touche de inclinaison du dossier vers arriere:" & binval(Mid(TRAME_52, 27, 2), 5)
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(5).Text = "Touche de inclinaison du dossier vers avant:" & binval(Mid(TRAME_52, 27, 2), 6)
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(6).Text = "Touche de longitudinal du siege vers arriere:" & binval(Mid(TRAME_52, 27, 2), 7)
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(7).Text = "Touche de longitudinal du siege vers avant" & binval(Mid(TRAME_52, 27, 2), 8)

        ' The byte at position 30 feeds the mirror-key rows and is the one later kept as etain3.
        Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "Etat des commandes 2:  " & Mid(TRAME_52, 30, 2)
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(0).Text = "Touche de reglage retroviseur passager vers la gauche:" & binval(Mid(TRAME_52, 30, 2), 1)
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(1).Text = "Touche de reglage retroviseur passager vers la droite:" & binval(Mid(TRAME_52, 30, 2), 2)
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(2).Text = "Touche de reglage retroviseur passager vers le bas:" & binval(Mid(TRAME_52, 30, 2), 3)
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(3).Text = "Touche de reglage retroviseur passager vers le haut:" & binval(Mid(TRAME_52, 30, 2), 4)
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(4).Text = "Touche de reglage retroviseur conducteur vers la gauche:" & binval(Mid(TRAME_52, 30, 2), 5)
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(5).Text = "Touche de reglage retroviseur conducteur vers la droite:" & binval(Mid(TRAME_52, 30, 2), 6)
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(6).Text = "Touche de reglage retroviseur conducteur vers le bas:" & binval(Mid(TRAME_52, 30, 2), 7)
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(7).Text = "Touche de reglage retroviseur conducteur vers le haut" & binval(Mid(TRAME_52, 30, 2), 8)

        ' The byte at position 33 feeds both this node and etain4, which drives the L17 to L19
        ' indicators.
        Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "Etat des commandes 3:  " & Mid(TRAME_52, 33, 2)
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(0).Text = "-:" & binval(Mid(TRAME_52, 33, 2), 1)
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(1).Text = "-" & binval(Mid(TRAME_52, 33, 2), 2)
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(2).Text = "-" & binval(Mid(TRAME_52, 33, 2), 3)
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(3).Text = "Selecteur retroviseur en position neutre:" & binval(Mid(TRAME_52, 33, 2), 4)
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(4).Text = "Touche 3 du clavier memorisation:" & binval(Mid(TRAME_52, 33, 2), 5)
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(5).Text = "Touche 2 du clavier memorisation:" & binval(Mid(TRAME_52, 33, 2), 6)
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(6).Text = "Touche 1 du clavier memorisation:" & binval(Mid(TRAME_52, 33, 2), 7)
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(7).Text = "Touche MEMO du clavier memorisation" & binval(Mid(TRAME_52, 33, 2), 8)

        ' The four status bytes are also kept as bit strings for the indicator mapping below. When
        ' frame 3152 is too short these are not reassigned, so the indicators reuse the bits from
        ' the last good frame.
        etain1 = HexToBin(Mid(TRAME_52, 24, 2))
        ' Each etain string comes from the same slice as one tree node: etain1 from "Etat des
        ' entrées", etain2 from "Etat des commandes 1", etain3 from "Etat des commandes 2" and
        ' etain4 from "Etat des commandes 3".
        etain2 = HexToBin(Mid(TRAME_52, 27, 2))
        etain3 = HexToBin(Mid(TRAME_52, 30, 2))
        etain4 = HexToBin(Mid(TRAME_52, 33, 2))

    End If

    'trame 3153
    If (Len(TRAME_53) > 10) Then
        ' Frame 3153 starts its flag bytes at position 18, not 24 as in the other frames. Nine
        ' bytes at steps of 3 end at position 42.
        Form2.TREE_OBD.Nodes(6).Text = "Trame 3153: (Défauts Présents)" & TRAME_53
        ' Each of the nine bytes, at positions 18 to 42, is shown raw in its parent row and split
        ' by binval into eight children. A frame shorter than 43 characters still passes the
        ' length test but leaves the last bytes cut or blank.
        Form2.TREE_OBD.Nodes(6).Nodes(0).Text = "FLGPP1:  " & Mid(TRAME_53, 18, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(0).Text = "-:" & binval(Mid(TRAME_53, 18, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(1).Text = "-:" & binval(Mid(TRAME_53, 18, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(2).Text = "-:" & binval(Mid(TRAME_53, 18, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(3).Text = "-:" & binval(Mid(TRAME_53, 18, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(4).Text = "Panne capteur de deplacement longitudinal siege:" & binval(Mid(TRAME_53, 18, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(5).Text = "Panne capteur de deplacement inclinasion siege:" & binval(Mid(TRAME_53, 18, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(6).Text = "Panne capteur de rehause avant:" & binval(Mid(TRAME_53, 18, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(7).Text = "Panne capteur de rehause arriere:" & binval(Mid(TRAME_53, 18, 2), 8)

        Form2.TREE_OBD.Nodes(6).Nodes(1).Text = "FLGPP2:  " & Mid(TRAME_53, 21, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(0).Text = "-:" & binval(Mid(TRAME_53, 21, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(1).Text = "-:" & binval(Mid(TRAME_53, 21, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(2).Text = "-:" & binval(Mid(TRAME_53, 21, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(3).Text = "-:" & binval(Mid(TRAME_53, 21, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(4).Text = "Panne capteur gauche droit retro passager:" & binval(Mid(TRAME_53, 21, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(5).Text = "Panne capteur haute bas retro passager:" & binval(Mid(TRAME_53, 21, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(6).Text = "Panne capteur gauche droit retro conducteur:" & binval(Mid(TRAME_53, 21, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(7).Text = "Panne capteur haute bas retro conducteur:" & binval(Mid(TRAME_53, 21, 2), 8)

        ' FLGPP3 at position 24 is the byte with named rows at both ends, children 0 to 3 and 5 to
        ' 7.
        Form2.TREE_OBD.Nodes(6).Nodes(2).Text = "FLGPP3:  " & Mid(TRAME_53, 24, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(0).Text = "CO moteur mouvement vertical retro passager:" & binval(Mid(TRAME_53, 24, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(1).Text = "CO moteur mouvement horizontal retro passager:" & binval(Mid(TRAME_53, 24, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(2).Text = "CO moteur mouvement vertical retro conducteur:" & binval(Mid(TRAME_53, 24, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(3).Text = "CO moteur mouvement horizontal retro conducteur:" & binval(Mid(TRAME_53, 24, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(4).Text = "-:" & binval(Mid(TRAME_53, 24, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(5).Text = "CC commun moteur retros:" & binval(Mid(TRAME_53, 24, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(6).Text = "CC moteur retro passager:" & binval(Mid(TRAME_53, 24, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(7).Text = "CC moteur retro conducteur:" & binval(Mid(TRAME_53, 24, 2), 8)


        Form2.TREE_OBD.Nodes(6).Nodes(3).Text = "FLGPP4:  " & Mid(TRAME_53, 27, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(0).Text = "Panne touche retro passager droite:" & binval(Mid(TRAME_53, 27, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(1).Text = "Panne touche retro passager gauche:" & binval(Mid(TRAME_53, 27, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(2).Text = "Panne touche retro passager bas:" & binval(Mid(TRAME_53, 27, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(3).Text = "Panne touche retro passager haute:" & binval(Mid(TRAME_53, 27, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(4).Text = "Panne touche retro conducteur droite:" & binval(Mid(TRAME_53, 27, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(5).Text = "Panne touche retro conducteur gauche:" & binval(Mid(TRAME_53, 27, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(6).Text = "Panne touche retro conducteur bas:" & binval(Mid(TRAME_53, 27, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(7).Text = "Panne touche retro conducteur haute:" & binval(Mid(TRAME_53, 27, 2), 8)

        Form2.TREE_OBD.Nodes(6).Nodes(4).Text = "FLGPP5:  " & Mid(TRAME_53, 30, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(0).Text = "-:" & binval(Mid(TRAME_53, 30, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(1).Text = "-:" & binval(Mid(TRAME_53, 30, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(2).Text = "-:" & binval(Mid(TRAME_53, 30, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(3).Text = "-:" & binval(Mid(TRAME_53, 30, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(4).Text = "Panne touche de reglage longitudinal vers avant:" & binval(Mid(TRAME_53, 30, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(5).Text = "Panne touche de reglage du dossier vers avant:" & binval(Mid(TRAME_53, 30, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(6).Text = "Panne touche de montee de rehause avant:" & binval(Mid(TRAME_53, 30, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(7).Text = "Panne touche de montee de rehause arriere:" & binval(Mid(TRAME_53, 30, 2), 8)

        Form2.TREE_OBD.Nodes(6).Nodes(5).Text = "FLGPP6:  " & Mid(TRAME_53, 33, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(0).Text = "-:" & binval(Mid(TRAME_53, 33, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(1).Text = "-:" & binval(Mid(TRAME_53, 33, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(2).Text = "-:" & binval(Mid(TRAME_53, 33, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(3).Text = "-:" & binval(Mid(TRAME_53, 33, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(4).Text = "Panne touche de reglage longitudinal vers arriere:" & binval(Mid(TRAME_53, 33, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(5).Text = "Panne touche de reglage du dossier vers arriere:" & binval(Mid(TRAME_53, 33, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(6).Text = "Panne touche de descente de rehause avant:" & binval(Mid(TRAME_53, 33, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(7).Text = "Panne touche de descente de rehause arriere:" & binval(Mid(TRAME_53, 33, 2), 8)

        Form2.TREE_OBD.Nodes(6).Nodes(6).Text = "FLGPP7:  " & Mid(TRAME_53, 36, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(0).Text = "-:" & binval(Mid(TRAME_53, 36, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(1).Text = "-:" & binval(Mid(TRAME_53, 36, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(2).Text = "-:" & binval(Mid(TRAME_53, 36, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(3).Text = "-:" & binval(Mid(TRAME_53, 36, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(4).Text = "Panne touche MEM3 du clavier de memorisation:" & binval(Mid(TRAME_53, 36, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(5).Text = "Panne touche MEM2 du clavier de memorisation:" & binval(Mid(TRAME_53, 36, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(6).Text = "Panne touche MEM1 du clavier de memorisation:" & binval(Mid(TRAME_53, 36, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(7).Text = "Panne touche MEM0 du clavier de memorisation:" & binval(Mid(TRAME_53, 36, 2), 8)

        Form2.TREE_OBD.Nodes(6).Nodes(7).Text = "FLGPP8:  " & Mid(TRAME_53, 39, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(0).Text = "-:" & binval(Mid(TRAME_53, 39, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(1).Text = "-:" & binval(Mid(TRAME_53, 39, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(2).Text = "-:" & binval(Mid(TRAME_53, 39, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(3).Text = "-:" & binval(Mid(TRAME_53, 39, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(4).Text = "CO moteur longitudinal:" & binval(Mid(TRAME_53, 39, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(5).Text = "CO moteur dossier:" & binval(Mid(TRAME_53, 39, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(6).Text = "CO moteur rehause avant:" & binval(Mid(TRAME_53, 39, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(7).Text = "CO moteur rehause arriere:" & binval(Mid(TRAME_53, 39, 2), 8)

        ' FLGPP9 at position 42 is the last byte read from frame 3153.
        Form2.TREE_OBD.Nodes(6).Nodes(8).Text = "FLGPP9:  " & Mid(TRAME_53, 42, 2)
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(0).Text = "-:" & binval(Mid(TRAME_53, 42, 2), 1)
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(1).Text = "-:" & binval(Mid(TRAME_53, 42, 2), 2)
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(2).Text = "-:" & binval(Mid(TRAME_53, 42, 2), 3)
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(3).Text = "-:" & binval(Mid(TRAME_53, 42, 2), 4)
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(4).Text = "-:" & binval(Mid(TRAME_53, 42, 2), 5)
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(5).Text = "-:" & binval(Mid(TRAME_53, 42, 2), 6)
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(6).Text = "-:" & binval(Mid(TRAME_53, 42, 2), 7)
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(7).Text = "Defaut mouvement intempestif sur un axe siege:" & binval(Mid(TRAME_53, 42, 2), 8)

    End If

    'trame 3154
    If (Len(TRAME_54) > 10) Then
        Form2.TREE_OBD.Nodes(7).Text = "Trame 3154: (Défauts Mémorisées)" & TRAME_54
        ' Only the nine byte values of frame 3154 are written here, at positions 24 to 48. The
        ' child nodes of node 7 keep the text set when the tree was built.
        Form2.TREE_OBD.Nodes(7).Nodes(0).Text = "FLGPM1:  " & Mid(TRAME_54, 24, 2)
        ' FLGPMk is read from position 21 + 3k, from 24 for FLGPM1 up to 48 for FLGPM9. That is
        ' six positions later than FLGPPk in frame 3153 (24 against 18). A frame needs 49
        ' characters for FLGPM9 to be complete.
        Form2.TREE_OBD.Nodes(7).Nodes(1).Text = "FLGPM2:  " & Mid(TRAME_54, 27, 2)
        Form2.TREE_OBD.Nodes(7).Nodes(2).Text = "FLGPM3:  " & Mid(TRAME_54, 30, 2)
        Form2.TREE_OBD.Nodes(7).Nodes(3).Text = "FLGPM4:  " & Mid(TRAME_54, 33, 2)
        Form2.TREE_OBD.Nodes(7).Nodes(4).Text = "FLGPM5:  " & Mid(TRAME_54, 36, 2)
        Form2.TREE_OBD.Nodes(7).Nodes(5).Text = "FLGPM6:  " & Mid(TRAME_54, 39, 2)
        Form2.TREE_OBD.Nodes(7).Nodes(6).Text = "FLGPM7:  " & Mid(TRAME_54, 42, 2)
        Form2.TREE_OBD.Nodes(7).Nodes(7).Text = "FLGPM8:  " & Mid(TRAME_54, 45, 2)
        Form2.TREE_OBD.Nodes(7).Nodes(8).Text = "FLGPM9:  " & Mid(TRAME_54, 48, 2)
    End If

    ' Layout 16-1. Each L value is one character picked from a bit string with Mid, with position
    ' 1 being the leftmost. A position beyond the end of the string gives an empty string, not
    ' "0". Values not taken from a bit are forced to "1" or "0".
    If (Form2.ComboBox1.Text = "16-1") Then
        ' L1G and L1D are fixed at "1" in both layouts and follow no frame. This indicator block
        ' runs on every pass, even one where frame 3152 was too short.
        Form2.L1G = "1"
        Form2.L1D = "1"
        ' Example: if etain1 is "00100101", L2G takes position 6 ("1"), L2D position 5 ("0"), L3D
        ' position 7 ("0") and L4D position 8 ("1").
        Form2.L2G = Mid(etain1, 6, 1) '10 = 0 etain1 bin
        Form2.L2D = Mid(etain1, 5, 1) '10 = 0 etain1 bin
        ' L3G and every other value set to a literal "0" here ignores the frames completely,
        ' whatever etain1 to etain4 hold.
        Form2.L3G = "0"
        ' The pick order in etain1 is 6, 5, 7, 8 for L2G, L2D, L3D and L4D.
        Form2.L3D = Mid(etain1, 7, 1) '10 = 0 etain1 bin
        Form2.L4G = "0"
        Form2.L4D = Mid(etain1, 8, 1) '10 = 0 etain1 bin
        Form2.L5G = "0"
        Form2.L5D = "0"
        ' L6G and L8G read the same character, so they always show the same state.
        Form2.L6G = Mid(etain2, 4, 1) 'XXXX =  etain2 bin
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = "0"
        Form2.L8G = Mid(etain2, 4, 1) 'XXXX = etain2 bin
        Form2.L8D = "0"
        Form2.L9G = "0"
        Form2.L9D = "0"
        Form2.L10G = "0"
        Form2.L10D = "0"
        ' L11G and L11D take positions 7 and 8 of etain2, the last two characters of the "Etat des
        ' commandes 1" bit string.
        Form2.L11G = Mid(etain2, 7, 1) 'bin XX X , 0 1 = 1
        Form2.L11D = Mid(etain2, 8, 1) 'bin 0 = 0 etain2 bin
        ' In this layout position 5 of etain2 feeds L12G, L12D, L15G, L15D and L16G, so those five
        ' always agree. L16D takes position 6.
        Form2.L12G = Mid(etain2, 5, 1) 'bin 00 X = 0 etain2 bin
        Form2.L12D = Mid(etain2, 5, 1)  'bin 00 X = 0 etain2 bin
        ' L13G, L13D, L14G and L14D take positions 1 to 4 of etain2 in order. With etain2 =
        ' "10010000" they get "1", "0", "0" and "1". L14D reads the same position 4 as L6G and
        ' L8G.
        Form2.L13G = Mid(etain2, 1, 1) 'bin X = 1 0 0 = 0
        Form2.L13D = Mid(etain2, 2, 1) '00 X 0 = 0
        Form2.L14G = Mid(etain2, 3, 1) 'X = 0
        Form2.L14D = Mid(etain2, 4, 1) ' X = 0
        Form2.L15G = Mid(etain2, 5, 1) 'XXXX = 0
        Form2.L15D = Mid(etain2, 5, 1) 'XXXX = 0
        Form2.L16G = Mid(etain2, 5, 1) 'bin 00 X = 1
        Form2.L16D = Mid(etain2, 6, 1) 'bin 000 X = 0
        ' All six L17 to L19 values read position 5 of etain4, so they always switch together.
        Form2.L17G = Mid(etain4, 5, 1) 'bin 0000
        Form2.L17D = Mid(etain4, 5, 1) 'bin 0000
        Form2.L18G = Mid(etain4, 5, 1) 'bin 0000
        Form2.L18D = Mid(etain4, 5, 1) 'bin 0000
        Form2.L19G = Mid(etain4, 5, 1) 'bin 0000
        Form2.L19D = Mid(etain4, 5, 1) 'bin 0000
        ' L20G and L20D are fixed at "0" in both layouts.
        Form2.L20G = "0"
        Form2.L20D = "0"
    End If

    ' Layout 16-2 matches 16-1 except that L11 to L15 are forced to "0". If the combo shows any
    ' other text, neither block runs and every L value keeps what it had.
    If (Form2.ComboBox1.Text = "16-2") Then
        ' Because L12 and L15 are forced to "0" in this layout, position 5 of etain2 reaches only
        ' L16G here.
        Form2.L1G = "1"
        Form2.L1D = "1"
        Form2.L2G = Mid(etain1, 6, 1) '10 = 0 etain1 bin
        Form2.L2D = Mid(etain1, 5, 1) '10 = 0 etain1 bin
        Form2.L3G = "0"
        Form2.L3D = Mid(etain1, 7, 1) '10 = 0 etain1 bin
        Form2.L4G = "0"
        Form2.L4D = Mid(etain1, 8, 1) '10 = 0 etain1 bin
        Form2.L5G = "0"
        Form2.L5D = "0"
        Form2.L6G = Mid(etain2, 4, 1) 'XXXX =  etain2 bin
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = "0"
        Form2.L8G = Mid(etain2, 4, 1) 'XXXX = etain2 bin
        Form2.L8D = "0"
        Form2.L9G = "0"
        Form2.L9D = "0"
        Form2.L10G = "0"
        Form2.L10D = "0"
        Form2.L11G = "0"
        Form2.L11D = "0"
        Form2.L12G = "0"
        Form2.L12D = "0"
        Form2.L13G = "0"
        Form2.L13D = "0"
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = Mid(etain2, 5, 1) 'bin 00 X = 1
        Form2.L16D = Mid(etain2, 6, 1) 'bin 000 X = 0
        Form2.L17G = Mid(etain4, 5, 1) 'bin 0000
        Form2.L17D = Mid(etain4, 5, 1) 'bin 0000
        Form2.L18G = Mid(etain4, 5, 1) 'bin 0000
        Form2.L18D = Mid(etain4, 5, 1) 'bin 0000
        Form2.L19G = Mid(etain4, 5, 1) 'bin 0000
        Form2.L19D = Mid(etain4, 5, 1) 'bin 0000
        Form2.L20G = "0"
        Form2.L20D = "0"
    End If

End Sub
''' <summary>
''' Command dispatch for a click in Grid_OBD_Op. Only column 4 reacts, and the row index selects the
''' command, so the mapping depends on the row order set in Tree_Fiche_16. A click on any other cell
''' does nothing.
''' </summary>
Sub OUTPUT_FICHE_16(e As System.Windows.Forms.DataGridViewCellEventArgs)

    ' DataGridView gives a RowIndex of -1 for header cells, so a header click matches none of the
    ' three tests. The tests cover distinct rows, so one click writes at most one frame.
    If (e.ColumnIndex = 4) And (e.RowIndex = 0) Then
        ' Row 0, Effacement EEPROM. The row code 45 appears in the frame sent.
        write_trame("024547")
    End If
    If (e.ColumnIndex = 4) And (e.RowIndex = 1) Then
        ' Row 1, Fin de program. The row code 3F appears in the frame sent.
        write_trame("023F41")
    End If
    If (e.ColumnIndex = 4) And (e.RowIndex = 2) Then
        ' Row 2, Virginisation de calculateur.
        write_trame("0461210187")
    End If
End Sub
''' <summary>
''' Handles codes left in Form2.key_c. A handled code is replaced by a single space so the same
''' press is not acted on again on the next call.
''' </summary>
Sub key_fiche_16()
    ''---------INPUT KEY---------------------------------------------------------------------
    If (Form2.key_c = "G01*") Then
        ' Each handled code clears key_c right after the beep. The later tests in the same call
        ' then see " " and cannot match, so at most one of G01 to G04 is acted on per call.
        Beep()
        Form2.key_c = " "
        ' G01 and G02 only switch the indicator layout. The next fill pass applies it.
        Form2.ComboBox1.Text = "16-1"
    End If
    If (Form2.key_c = "G02*") Then
        Beep()
        Form2.key_c = " "
        ' Fill_Fiche_16_F compares the combo text with the exact strings "16-1" and "16-2", so
        ' these literals must stay identical to the ones tested there.
        Form2.ComboBox1.Text = "16-2"
    End If
    If (Form2.key_c = "G03*") Then
        Beep()
        Form2.key_c = " "
        ' "023133" goes out first, then a 50 ms pause, then the command with the value from cs
        ' appended after it. The G03 and G04 frames differ only in their third byte, 01 against
        ' 02.
        write_trame("023133")
        ' This 50 ms pause blocks the calling thread between the two writes, as the Sleep calls in
        ' Init_Fiche_16 do.
        Threading.Thread.Sleep(50)
        ' The same twelve-character text is passed to cs and then sent with cs's result added
        ' after it. Editing the command means changing both copies. The extra parentheses around
        ' the argument change nothing.
        write_trame("066101010101" & cs(("066101010101")))

    End If
    If (Form2.key_c = "G04*") Then
        Beep()
        Form2.key_c = " "
        write_trame("023133")
        Threading.Thread.Sleep(50)
        ' G04 builds its second frame the same way as G03, so its two literal copies must also
        ' stay identical.
        write_trame("066102010101" & cs("066102010101"))

    End If
    If (Form2.key_c = "G70*") Then
        ' G70 reads no frame of its own. It uses TRAME_ID as the last refresh pass left it, so
        ' before any pass it copies from whatever TRAME_ID held.
        Beep()
        ' Cleared first because the loop below appends to it.
        Form2.MaskedTextBox1.Text = ""
        ' Copies bytes 8 to 12 of the identification frame, at positions 24, 27, 30, 33 and 36,
        ' without separators. That gives ten hex digits, the same bytes as the NRenault field.
        For i = 8 To 12
            ' Each step adds two characters from position i * 3, from 24 for i = 8 to 36 for i =
            ' 12. If TRAME_ID is shorter than 37 characters, the last picks add one or no
            ' characters, and the box gets fewer than ten digits.
            Form2.MaskedTextBox1.Text = Form2.MaskedTextBox1.Text & Mid(TRAME_ID, i * 3, 2)
        Next
    End If

End Sub

End Module
