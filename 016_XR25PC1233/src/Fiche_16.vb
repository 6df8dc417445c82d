''' <summary>
''' Drives the diagnostic page for the control unit at address "2A": Init_Fiche_16 opens the serial
''' session, Tree_Fiche_16 lays out the tree and grids, and Fill_Fiche_16_F reads response frames
''' and writes decoded fields back into them. Fill finds its nodes by fixed position, so Tree must
''' have built them on an empty TREE_OBD before Fill runs. Fill also keeps the decoded bits in
''' shared variables (etain1–4, flgpp1–9, flgpm1–9) and turns them into the L-indicator values for
''' panel "16-1" or "16-2". OUTPUT_FICHE_16 and key_fiche_16 send frames in reaction to grid clicks
''' and to key codes held in Form2.key_c.
''' </summary>
Module Fiche_16

    ''' <summary>
    ''' Runs the connection handshake chosen by the vehicle name in ComboBox_Entry, then shows the
    ''' address and keywords and reads the identification frame into idcom. The serial settings
    ''' shown in TextBox_Bd differ only in baud rate: 9600 for "Safrane", 10400 for the other three
    ''' names. When the name matches none of the four, no handshake runs, yet the timers are still
    ''' restarted and TextBox_Kw receives whatever keywords already held.
    ''' </summary>
    Public Sub Init_Fiche_16()
        ' Intervals are in milliseconds, so once enabled at the end of this method Timer4A ticks
        ' every 2 s and Timer5A every 4 s.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay off for the whole handshake and are switched back on only after
        ' it, together with Timer4A and Timer5A.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        If Form2.ComboBox_Entry.Text = "Safrane" Then
            ' The handshake steps run in a fixed order: init_a yields word1, which dialog then
            ' needs together with the baud rate and the same address; wait_00 and a 400 ms pause
            ' come before the reply is read with the "> " prompt and kept as the keyword string.
            ' Thread.Sleep blocks the calling thread for that pause.
            word1 = init_a("2A") : dialog(9600, "2A", word1) : wait_00() : Threading.Thread.Sleep(400)
            keywords = read_line_obd2("> ") : Form2.TextBox_Bd.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox_Entry.Text = "Safrane ph2" Then
            ' Same sequence as the "Safrane" branch but at 10400 baud; the Laguna branch below is
            ' identical to this one, so all three non-"Safrane" names set up the line the same
            ' way.
            word1 = init_a("2A") : dialog(10400, "2A", word1) : wait_00() : Threading.Thread.Sleep(400)
            keywords = read_line_obd2("> ") : Form2.TextBox_Bd.Text = "10400,N,8,1"
        End If
        ' Or evaluates both comparisons every time; since both are plain string tests the outcome
        ' is the same as OrElse would give.
        If Form2.ComboBox_Entry.Text = "Laguna 1" Or Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then
            word1 = init_a("2A") : dialog(10400, "2A", word1) : wait_00() : Threading.Thread.Sleep(400)
            keywords = read_line_obd2("> ") : Form2.TextBox_Bd.Text = "10400,N,8,1"
        End If
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' The address shown is fixed at "2A" whichever branch ran.
        Form2.TextBox_Ad.Text = "2A"
        ' keywords holds the raw text returned by read_line_obd2, shown unchanged.
        Form2.TextBox_Kw.Text = keywords
        ' idcom is filled by read_trame_id_2A3150 for every entry, including names that skipped
        ' the handshake.
        idcom = read_trame_id_2A3150()
    End Sub

    ''' <summary>
    ''' Builds the fixed layout that Fill_Fiche_16_F later rewrites: root nodes 0–2 carry address
    ''' and keyword labels, and roots 3 to 8 stand for frames 3150, 3151, 3152, 3153, 3154 and 4300
    ''' in that order, each with label-only children. The grids get matching rows with "-"
    ''' placeholders. Because Nodes.Add appends, the root indices assumed here and in Fill hold only
    ''' if TREE_OBD starts empty; a second call without clearing would shift every index and
    ''' duplicate the grid rows.
    ''' </summary>
    Public Sub Tree_Fiche_16()
        ' Roots 0–2 are static: no code in this file rewrites them.
        Form2.TREE_OBD.Nodes.Add("Addres: 2A")
        Form2.TREE_OBD.Nodes.Add("Keyword1: C8")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")
        ' Becomes root 3; Fill rewrites its text and children 0 to 6 by position from TRAME_ID,
        ' leaving child 7 with its label.
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        ' Children are added in the order Fill expects: child n here is rewritten by Fill through
        ' Nodes(3).Nodes(n).
        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Napplication:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nversion:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version hard-indice majeur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version hard-numero de sous nivo:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")
        ' Grid_OBD_ID row numbers 0–7 follow the same order as the children above; the two
        ' trailing columns start as "-" and nothing in this file fills them.
        Form2.Grid_OBD_ID.Rows.Add("0", "NRenault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Nclient", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Napplication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Nversion", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Nclient", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version hard-indice majeur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Version hard-numero de sous nivo", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Signature programme", "-", "-")

        ' Root 4; its first child gets two grandchildren, which Fill fills from bits 7 and 8 of
        ' the same status byte shown on that child.
        Form2.TREE_OBD.Nodes.Add("Trame 3151: (Information générales)")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat calculateur:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Defauts memorisees:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Defauts presents:")
        ' Children 1–5 of root 4 match the bytes Fill reads at columns 39, 42, 45, 48 and 51 of
        ' TRAME_51.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Jour derniere intervention:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Mois derniere intervention:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Annee derniere intervention:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Compteur de reset a chaud:")
        ' Rows 8–15 continue the numbering of Grid_OBD_ID after the identification rows, listing
        ' the status byte and its two bits before the remaining fields.
        Form2.Grid_OBD_ID.Rows.Add("8", "Etat calculateur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("9", "Defauts memorisees", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("10", "Defauts presents", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("11", "Jour derniere intervention", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("12", "Mois derniere intervention", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("13", "Annee derniere intervention", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("14", "Nombre d'effacements EEPROM", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("15", "Capteur de reset a chaud", "-", "-")

        ' Root 5 holds four status bytes; each of its four children gets exactly eight
        ' grandchildren, one per bit, which the loops further down depend on.
        Form2.TREE_OBD.Nodes.Add("Trame 3152: (Etats des entrées)")
        ' Child 0 holds the byte at column 36 of TRAME_52; children 1, 2 and 3 follow at columns
        ' 39, 42 and 45.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des entrées:")
        ' Entries labelled "-:" stand for bits with no name; they still take a slot so that
        ' grandchild y lines up with binval(..., y + 1) in Fill.
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Nivo de tension d'alimentation abnormal:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Presence +APC:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Contact marche arriere:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Contact feullure de la porte conducteur:")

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

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 3:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Selecteur retroviseur en position neutre:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Touche 3 du clavier memorisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Touche 2 du clavier memorisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Touche 1 du clavier memorisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Touche MEMO du clavier memorisation:")

        ' The four loops copy the grandchild labels of root 5 into Grid_OBD_ET, 32 rows in all, so
        ' the label text lives in one place; they must run after the grandchildren exist,
        ' otherwise Nodes(y) would be out of range. The first column tags the source byte
        ' ETAT1–ETAT4 and the last column starts as "&B".
        For y = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT1", Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT2", Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT3", Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("ETAT4", Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(y).Text, "-", "&B")
        Next y

        ' Root 6 holds nine fault bytes FLGPP1–FLGPP9, built with the same eight-grandchildren
        ' rule as root 5; root 7 below repeats the same label set for FLGPM1–FLGPM9.
        Form2.TREE_OBD.Nodes.Add("Trame 3153: (Défauts Présents)")
        ' FLGPP child n is read by Fill from column 36 + 3n of TRAME_53, so FLGPP1 sits at 36 and
        ' FLGPP9 at 36 + 3 × 8 = 60.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Panne capteur de deplacement longitudinal siege:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Panne capteur de deplacement inclinasion siege:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Panne capteur de rehause avant:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Panne capteur de rehause arriere:")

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
        ' Unlike most bytes here, FLGPP3 names its first four bits; its only placeholder is child
        ' 4.
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CO moteur mouvement vertical retro passager:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CO moteur mouvement horizontal retro passager:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CO moteur mouvement vertical retro conducteur:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CO moteur mouvement horizontal retro conducteur:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CC commun moteur retros:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CC moteur retro passager:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("CC moteur retro conducteur:")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP4:")
        ' FLGPP4 has no placeholder at all: all eight bits carry a label.
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro passager droite:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro passager gauche:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro passager bas:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro passager haute:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro conducteur droite:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro conducteur gauche:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro conducteur bas:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("Panne touche retro conducteur haute:")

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

        ' FLGPP9 names only its last bit; Fill reads that bit as binval(..., 8) and panel "16-2"
        ' uses the matching eighth digit of flgpp9.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes.Add("Defaut mouvement intempestif sur un axe siege:")

        ' Root 7 mirrors root 6 child for child; Fill reads it from TRAME_54 at the same columns,
        ' which lets panel "16-2" pair present and stored bits by position.
        Form2.TREE_OBD.Nodes.Add("Trame 3154: (Défauts Mémorisées)")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Panne capteur de deplacement longitudinal siege:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Panne capteur de deplacement inclinasion siege:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Panne capteur de rehause avant:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("Panne capteur de rehause arriere:")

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

        Form2.TREE_OBD.Nodes(7).Nodes.Add("FLGPM9:")
        Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes.Add("Defaut mouvement intempestif sur un axe siege:")

        ' Root 8 has eleven children; Fill writes them from TRAME_4300, the first eight through
        ' the txt_key fields and the last three straight from raw bytes.
        Form2.TREE_OBD.Nodes.Add("Trame 4300: (Config)")
        ' Child order here differs from the txt_key numbering: in Fill, child 1 shows txt_key_04
        ' and child 2 shows txt_key_02.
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

        ' Eighteen loops add 144 rows to Grid_OBD_FP, present-fault bytes first, then stored ones;
        ' like the ET loops they read labels from the tree, so they must follow the construction
        ' of roots 6 and 7.
        For y = 0 To 7 ' FLGPP1
            Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPP2
            Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPP3
            Form2.Grid_OBD_FP.Rows.Add("FLGPP3", Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPP4
            Form2.Grid_OBD_FP.Rows.Add("FLGPP4", Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPP5
            Form2.Grid_OBD_FP.Rows.Add("FLGPP5", Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPP6
            Form2.Grid_OBD_FP.Rows.Add("FLGPP6", Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPP7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP7", Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPP8
            Form2.Grid_OBD_FP.Rows.Add("FLGPP8", Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPP9
            Form2.Grid_OBD_FP.Rows.Add("FLGPP9", Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(y).Text, "-", "&B")
        Next y

        For y = 0 To 7 ' FLGPM1
            Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPM2
            Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPM3
            Form2.Grid_OBD_FP.Rows.Add("FLGPM3", Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPM4
            Form2.Grid_OBD_FP.Rows.Add("FLGPM4", Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPM5
            Form2.Grid_OBD_FP.Rows.Add("FLGPM5", Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPM6
            Form2.Grid_OBD_FP.Rows.Add("FLGPM6", Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPM7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM7", Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPM8
            Form2.Grid_OBD_FP.Rows.Add("FLGPM8", Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 ' FLGPM9
            Form2.Grid_OBD_FP.Rows.Add("FLGPM9", Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(y).Text, "-", "&B")
        Next y

        ' The first column of Grid_OBD_PL uses the same two-digit codes that Fill matches in
        ' Form2.key_c ("#01" to "#12") to pick a value for MaskedTextBox1; codes 07 and 08 have no
        ' row.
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
        ' The empty first cell means no key_c code selects this value for MaskedTextBox1.
        Form2.Grid_OBD_PL.Rows.Add("", "Valeur des sens de deplacement retroviseurs", "-", "val")

        ' Grid_OBD_Op gets four rows, at indices 0 to 3, each with a code, a description and a "-"
        ' placeholder.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Virginisation de calculateur", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000000000", "Service data programming DD-MM-YY", "-")

    End Sub

    ''' <summary>
    ''' Reads each frame that applies to the selected vehicle and, for every frame that passes its
    ''' length test, rewrites the matching root of the tree. Bytes are picked with Mid at a
    ''' three-character stride starting at column 36, two hex digits plus one separator per byte, so
    ''' byte k sits at 36 + 3k. The same bytes are kept as binary-digit strings in shared variables,
    ''' and the last part turns those into L-indicator values for the panel chosen in ComboBox1.
    ''' </summary>
    Public Sub Fill_Fiche_16_F()
        ' Only "Safrane" reads identification through read_trame_id_ae0650; the other three names
        ' use read_trame_id_ae3150. An unknown name leaves TRAME_ID as it was, so the block below
        ' may redraw from an older frame.
        If Form2.ComboBox_Entry.Text = "Safrane" Then TRAME_ID = read_trame_id_ae0650()
        If Form2.ComboBox_Entry.Text = "Safrane ph2" Then TRAME_ID = read_trame_id_ae3150()
        If Form2.ComboBox_Entry.Text = "Laguna 1" Then TRAME_ID = read_trame_id_ae3150()
        If Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then TRAME_ID = read_trame_id_ae3150()
        ' The length test is coarse: a frame of 11 to 72 characters passes it, and Mid past the
        ' end of a string yields a short or empty piece rather than an error, so short frames just
        ' show blank fields.
        If Len(TRAME_ID) > 10 Then
            ' The full frame text is appended to the root label, so the raw response stays visible
            ' next to the decoded children.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " + TRAME_ID
            ' Columns 36–50 cover five bytes and their separators, so the shown text keeps the
            ' spacing of the frame; the next field starts at column 51.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "NRenault:  " + Mid(TRAME_ID, 36, 15)
            ' Nclient, Napplication and Nversion are single bytes at columns 51, 54 and 57.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Nclient:  " + Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Napplication:  " + Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Nversion:  " + Mid(TRAME_ID, 57, 2)
            ' The byte at column 60 is skipped: the hardware fields start at byte 9, column 36 + 3
            ' × 9 = 63.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Version hard-indice majeur:  " + Mid(TRAME_ID, 63, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version hard-numero de sous nivo:  " + Mid(TRAME_ID, 66, 2)
            ' Five characters from column 69 span two bytes and the separator between them, e.g.
            ' "12 34".
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Signature programme:  " + Mid(TRAME_ID, 69, 5)
        End If

        ' No branch here handles "Safrane", so for that name TRAME_51 keeps its previous value;
        ' the same holds for TRAME_52, TRAME_53 and TRAME_54 below.
        If Form2.ComboBox_Entry.Text = "Safrane ph2" Then TRAME_51 = read_trame_ae3151()
        If Form2.ComboBox_Entry.Text = "Laguna 1" Then TRAME_51 = read_trame_ae3151()
        If Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then TRAME_51 = read_trame_ae3151()
        ' The threshold is 20 here and for TRAME_52 but 10 for the other frames.
        If Len(TRAME_51) > 20 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: (Information générales) " + TRAME_51
            ' The status byte is shown raw here and bit by bit on the two grandchildren below.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Etat calculateur:  " + Mid(TRAME_51, 36, 2)
            ' Both grandchildren come from the byte at column 36, the one shown on their parent;
            ' binval is asked for bit 7 and bit 8 of it.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(0).Text = "Defauts memorisees:  " + binval(Mid(TRAME_51, 36, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(1).Text = "Defauts presents:  " + binval(Mid(TRAME_51, 36, 2), 8)
            ' Day, month and year are shown as the raw two-character text of the bytes at columns
            ' 39, 42 and 45, with no conversion.
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Jour derniere intervention:  " + Mid(TRAME_51, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Mois derniere intervention:  " + Mid(TRAME_51, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Annee derniere intervention:  " + Mid(TRAME_51, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Nombre d'effacements EEPROM:  " + Mid(TRAME_51, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Compteur de reset a chaud:  " + Mid(TRAME_51, 51, 2)
        End If

        If Form2.ComboBox_Entry.Text = "Safrane ph2" Then TRAME_52 = read_trame_ae3152()
        If Form2.ComboBox_Entry.Text = "Laguna 1" Then TRAME_52 = read_trame_ae3152()
        If Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then TRAME_52 = read_trame_ae3152()
        If Len(TRAME_52) > 20 Then
            ' Each of the four status bytes below is shown as raw text on its child and split into
            ' eight bits on its grandchildren, grandchild y fed by binval(byte, y + 1).
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152: (Etats des entrées)" + TRAME_52
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Etat des entrées:  " + Mid(TRAME_52, 36, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "-:" + binval(Mid(TRAME_52, 36, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "-:" + binval(Mid(TRAME_52, 36, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "-:" + binval(Mid(TRAME_52, 36, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "-:" + binval(Mid(TRAME_52, 36, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "Nivo de tension d'alimentation abnormal:" + binval(Mid(TRAME_52, 36, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "Presence +APC:" + binval(Mid(TRAME_52, 36, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "Contact marche arriere:" + binval(Mid(TRAME_52, 36, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "Contact feullure de la porte conducteur" + binval(Mid(TRAME_52, 36, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Etat des commandes 1:  " + Mid(TRAME_52, 39, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(0).Text = "Touche de descente de la rehausse arriere:" + binval(Mid(TRAME_52, 39, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(1).Text = "Touche de montee de la rehausse arriere:" + binval(Mid(TRAME_52, 39, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(2).Text = "Touche de descente de la rehausse avant:" + binval(Mid(TRAME_52, 39, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(3).Text = "Touche de montee de la rehausse avant:" + binval(Mid(TRAME_52, 39, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(4).Text = "Touche de inclinaison du dossier vers arriere:" + binval(Mid(TRAME_52, 39, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(5).Text = "Touche de inclinaison du dossier vers avant:" + binval(Mid(TRAME_52, 39, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(6).Text = "Touche de longitudinal du siege vers arriere:" + binval(Mid(TRAME_52, 39, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(7).Text = "Touche de longitudinal du siege vers avant" + binval(Mid(TRAME_52, 39, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "Etat des commandes 2:  " + Mid(TRAME_52, 42, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(0).Text = "Touche de reglage retroviseur passager vers la gauche:" + binval(Mid(TRAME_52, 42, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(1).Text = "Touche de reglage retroviseur passager vers la droite:" + binval(Mid(TRAME_52, 42, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(2).Text = "Touche de reglage retroviseur passager vers le bas:" + binval(Mid(TRAME_52, 42, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(3).Text = "Touche de reglage retroviseur passager vers le haut:" + binval(Mid(TRAME_52, 42, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(4).Text = "Touche de reglage retroviseur conducteur vers la gauche:" + binval(Mid(TRAME_52, 42, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(5).Text = "Touche de reglage retroviseur conducteur vers la droite:" + binval(Mid(TRAME_52, 42, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(6).Text = "Touche de reglage retroviseur conducteur vers le bas:" + binval(Mid(TRAME_52, 42, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(7).Text = "Touche de reglage retroviseur conducteur vers le haut" + binval(Mid(TRAME_52, 42, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "Etat des commandes 3:  " + Mid(TRAME_52, 45, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(0).Text = "-:" + binval(Mid(TRAME_52, 45, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(1).Text = "-" + binval(Mid(TRAME_52, 45, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(2).Text = "-" + binval(Mid(TRAME_52, 45, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(3).Text = "Selecteur retroviseur en position neutre:" + binval(Mid(TRAME_52, 45, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(4).Text = "Touche 3 du clavier memorisation:" + binval(Mid(TRAME_52, 45, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(5).Text = "Touche 2 du clavier memorisation:" + binval(Mid(TRAME_52, 45, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(6).Text = "Touche 1 du clavier memorisation:" + binval(Mid(TRAME_52, 45, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(7).Text = "Touche MEMO du clavier memorisation" + binval(Mid(TRAME_52, 45, 2), 8)

            ' These four binary-digit strings are what panel "16-1" reads; they are not declared
            ' in this method, so when TRAME_52 fails the length test they keep the values from the
            ' last successful read.
            etain1 = HexToBin(Mid(TRAME_52, 36, 2))
            etain2 = HexToBin(Mid(TRAME_52, 39, 2))
            etain3 = HexToBin(Mid(TRAME_52, 42, 2))
            etain4 = HexToBin(Mid(TRAME_52, 45, 2))
        End If


        ' TRAME_53 and TRAME_54 share one layout of nine bytes at columns 36 to 60, the present
        ' faults and the stored faults respectively.
        If Form2.ComboBox_Entry.Text = "Safrane ph2" Then TRAME_53 = read_trame_ae3153()
        If Form2.ComboBox_Entry.Text = "Laguna 1" Then TRAME_53 = read_trame_ae3153()
        If Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then TRAME_53 = read_trame_ae3153()
        ' A frame needs at least 61 characters for FLGPP9 to be read in full; shorter frames that
        ' still pass this test leave the later bytes blank.
        If Len(TRAME_53) > 10 Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 3153: (Défauts Présents)" + TRAME_53
            ' Pattern for all nine bytes: raw byte text on the FLGPP child, one bit per grandchild
            ' below it.
            Form2.TREE_OBD.Nodes(6).Nodes(0).Text = "FLGPP1:  " + Mid(TRAME_53, 36, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(0).Text = "-:" + binval(Mid(TRAME_53, 36, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(1).Text = "-:" + binval(Mid(TRAME_53, 36, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(2).Text = "-:" + binval(Mid(TRAME_53, 36, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(3).Text = "-:" + binval(Mid(TRAME_53, 36, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(4).Text = "Panne capteur de deplacement longitudinal siege:" + binval(Mid(TRAME_53, 36, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(5).Text = "Panne capteur de deplacement inclinasion siege:" + binval(Mid(TRAME_53, 36, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(6).Text = "Panne capteur de rehause avant:" + binval(Mid(TRAME_53, 36, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(7).Text = "Panne capteur de rehause arriere:" + binval(Mid(TRAME_53, 36, 2), 8)

            Form2.TREE_OBD.Nodes(6).Nodes(1).Text = "FLGPP2:  " + Mid(TRAME_53, 39, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(0).Text = "-:" + binval(Mid(TRAME_53, 39, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(1).Text = "-:" + binval(Mid(TRAME_53, 39, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(2).Text = "-:" + binval(Mid(TRAME_53, 39, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(3).Text = "-:" + binval(Mid(TRAME_53, 39, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(4).Text = "Panne capteur gauche droite retro passager :" + binval(Mid(TRAME_53, 39, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(5).Text = "Panne capteur haute basse retro passager:" + binval(Mid(TRAME_53, 39, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(6).Text = "Panne capteur gauche droite retro conducteur:" + binval(Mid(TRAME_53, 39, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(7).Text = "Panne capteur haute basse retro conducteur:" + binval(Mid(TRAME_53, 39, 2), 8)

            Form2.TREE_OBD.Nodes(6).Nodes(2).Text = "FLGPP3:  " + Mid(TRAME_53, 42, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(0).Text = "CO moteur mouvement vertical retro passager:" + binval(Mid(TRAME_53, 42, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(1).Text = "CO moteur mouvement horizontal retro passager:" + binval(Mid(TRAME_53, 42, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(2).Text = "CO moteur mouvement vertical retro conducteur:" + binval(Mid(TRAME_53, 42, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(3).Text = "CO moteur mouvement horizontal retro conducteur:" + binval(Mid(TRAME_53, 42, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(4).Text = "-:" + binval(Mid(TRAME_53, 42, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(5).Text = "CC commun retros:" + binval(Mid(TRAME_53, 42, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(6).Text = "CC moteur retro passager:" + binval(Mid(TRAME_53, 42, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(7).Text = "CC moteur retro conducteur:" + binval(Mid(TRAME_53, 42, 2), 8)

            Form2.TREE_OBD.Nodes(6).Nodes(3).Text = "FLGPP4:  " + Mid(TRAME_53, 45, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(0).Text = "Panne touche retro passager droite:" + binval(Mid(TRAME_53, 45, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(1).Text = "Panne touche retro passager gauche:" + binval(Mid(TRAME_53, 45, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(2).Text = "Panne touche retro passager bas:" + binval(Mid(TRAME_53, 45, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(3).Text = "Panne touche retro passager haute:" + binval(Mid(TRAME_53, 45, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(4).Text = "Panne touche retro conducteur droite:" + binval(Mid(TRAME_53, 45, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(5).Text = "Panne touche retro conducteur gauche:" + binval(Mid(TRAME_53, 45, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(6).Text = "Panne touche retro conducteur bas:" + binval(Mid(TRAME_53, 45, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(7).Text = "Panne touche retro conducteur haute:" + binval(Mid(TRAME_53, 45, 2), 8)

            Form2.TREE_OBD.Nodes(6).Nodes(4).Text = "FLGPP5:  " + Mid(TRAME_53, 48, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(0).Text = "-:" + binval(Mid(TRAME_53, 48, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(1).Text = "-:" + binval(Mid(TRAME_53, 48, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(2).Text = "-:" + binval(Mid(TRAME_53, 48, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(3).Text = "-:" + binval(Mid(TRAME_53, 48, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(4).Text = "Panne touche de reglage longitudinal vers avant:" + binval(Mid(TRAME_53, 48, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(5).Text = "Panne touche de reglage du dossier vers avant:" + binval(Mid(TRAME_53, 48, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(6).Text = "Panne touche de montee de rehause avant:" + binval(Mid(TRAME_53, 48, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(4).Nodes(7).Text = "Panne touche de montee de rehause arriere:" + binval(Mid(TRAME_53, 48, 2), 8)

            Form2.TREE_OBD.Nodes(6).Nodes(5).Text = "FLGPP6:  " + Mid(TRAME_53, 51, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(0).Text = "-:" + binval(Mid(TRAME_53, 51, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(1).Text = "-:" + binval(Mid(TRAME_53, 51, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(2).Text = "-:" + binval(Mid(TRAME_53, 51, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(3).Text = "-:" + binval(Mid(TRAME_53, 51, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(4).Text = "Panne touche de reglage longitudinal vers arriere:" + binval(Mid(TRAME_53, 51, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(5).Text = "Panne touche de reglage du dossier vers arriere:" + binval(Mid(TRAME_53, 51, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(6).Text = "Panne touche de descente de rehause avant:" + binval(Mid(TRAME_53, 51, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Nodes(7).Text = "Panne touche de descente de rehause arriere:" + binval(Mid(TRAME_53, 51, 2), 8)

            Form2.TREE_OBD.Nodes(6).Nodes(6).Text = "FLGPP7:  " + Mid(TRAME_53, 54, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(0).Text = "-:" + binval(Mid(TRAME_53, 54, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(1).Text = "-:" + binval(Mid(TRAME_53, 54, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(2).Text = "-:" + binval(Mid(TRAME_53, 54, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(3).Text = "-:" + binval(Mid(TRAME_53, 54, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(4).Text = "Panne touche MEM3 du clavier de memorisation:" + binval(Mid(TRAME_53, 54, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(5).Text = "Panne touche MEM2 du clavier de memorisation:" + binval(Mid(TRAME_53, 54, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(6).Text = "Panne touche MEM1 du clavier de memorisation:" + binval(Mid(TRAME_53, 54, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Nodes(7).Text = "Panne touche MEM0 du clavier de memorisation:" + binval(Mid(TRAME_53, 54, 2), 8)

            Form2.TREE_OBD.Nodes(6).Nodes(7).Text = "FLGPP8:  " + Mid(TRAME_53, 57, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(0).Text = "-:" + binval(Mid(TRAME_53, 57, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(1).Text = "-:" + binval(Mid(TRAME_53, 57, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(2).Text = "-:" + binval(Mid(TRAME_53, 57, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(3).Text = "-:" + binval(Mid(TRAME_53, 57, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(4).Text = "CO moteur longitudinal:" + binval(Mid(TRAME_53, 57, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(5).Text = "CO moteur dossier:" + binval(Mid(TRAME_53, 57, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(6).Text = "CO moteur rehause avant:" + binval(Mid(TRAME_53, 57, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Nodes(7).Text = "CO moteur rehause arriere:" + binval(Mid(TRAME_53, 57, 2), 8)

            Form2.TREE_OBD.Nodes(6).Nodes(8).Text = "FLGPP9:  " + Mid(TRAME_53, 60, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(0).Text = "-:" + binval(Mid(TRAME_53, 60, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(1).Text = "-:" + binval(Mid(TRAME_53, 60, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(2).Text = "-:" + binval(Mid(TRAME_53, 60, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(3).Text = "-:" + binval(Mid(TRAME_53, 60, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(4).Text = "-:" + binval(Mid(TRAME_53, 60, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(5).Text = "-:" + binval(Mid(TRAME_53, 60, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(6).Text = "-:" + binval(Mid(TRAME_53, 60, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(8).Nodes(7).Text = "Defaut mouvement intempestif sur un axe siege:" + binval(Mid(TRAME_53, 60, 2), 8)

            ' flgpp1–flgpp9 feed panel "16-2" as present-fault bits; like etain1–4 they stay
            ' unchanged when the length test fails.
            flgpp1 = HexToBin(Mid(TRAME_53, 36, 2))
            flgpp2 = HexToBin(Mid(TRAME_53, 39, 2))
            flgpp3 = HexToBin(Mid(TRAME_53, 42, 2))
            flgpp4 = HexToBin(Mid(TRAME_53, 45, 2))
            flgpp5 = HexToBin(Mid(TRAME_53, 48, 2))
            flgpp6 = HexToBin(Mid(TRAME_53, 51, 2))
            flgpp7 = HexToBin(Mid(TRAME_53, 54, 2))
            flgpp8 = HexToBin(Mid(TRAME_53, 57, 2))
            flgpp9 = HexToBin(Mid(TRAME_53, 60, 2))
        End If

        If Form2.ComboBox_Entry.Text = "Safrane ph2" Then TRAME_54 = read_trame_ae3154()
        If Form2.ComboBox_Entry.Text = "Laguna 1" Then TRAME_54 = read_trame_ae3154()
        If Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then TRAME_54 = read_trame_ae3154()
        ' Stored-fault frame, decoded exactly like TRAME_53 into root 7 and flgpm1–flgpm9.
        If Len(TRAME_54) > 10 Then
            Form2.TREE_OBD.Nodes(7).Text = "Trame 3154: (Défauts Mémorisées)" + TRAME_54
            Form2.TREE_OBD.Nodes(7).Nodes(0).Text = "FLGPM1:  " + Mid(TRAME_54, 36, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(0).Text = "-:" + binval(Mid(TRAME_54, 36, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(1).Text = "-:" + binval(Mid(TRAME_54, 36, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(2).Text = "-:" + binval(Mid(TRAME_54, 36, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(3).Text = "-:" + binval(Mid(TRAME_54, 36, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(4).Text = "Panne capteur de deplacement longitudinal siege:" + binval(Mid(TRAME_54, 36, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(5).Text = "Panne capteur de deplacement inclinasion siege:" + binval(Mid(TRAME_54, 36, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(6).Text = "Panne capteur de rehause avant:" + binval(Mid(TRAME_54, 36, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes(7).Text = "Panne capteur de rehause arriere:" + binval(Mid(TRAME_54, 36, 2), 8)

            Form2.TREE_OBD.Nodes(7).Nodes(1).Text = "FLGPM2:  " + Mid(TRAME_54, 39, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(0).Text = "-:" + binval(Mid(TRAME_54, 39, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(1).Text = "-:" + binval(Mid(TRAME_54, 39, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(2).Text = "-:" + binval(Mid(TRAME_54, 39, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(3).Text = "-:" + binval(Mid(TRAME_54, 39, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(4).Text = "Panne capteur gauche droite retro passager :" + binval(Mid(TRAME_54, 39, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(5).Text = "Panne capteur haute basse retro passager:" + binval(Mid(TRAME_54, 39, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(6).Text = "Panne capteur gauche droite retro conducteur:" + binval(Mid(TRAME_54, 39, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes(7).Text = "Panne capteur haute basse retro conducteur:" + binval(Mid(TRAME_54, 39, 2), 8)

            Form2.TREE_OBD.Nodes(7).Nodes(2).Text = "FLGPM3:  " + Mid(TRAME_54, 42, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(0).Text = "CO moteur mouvement vertical retro passager:" + binval(Mid(TRAME_54, 42, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(1).Text = "CO moteur mouvement horizontal retro passager:" + binval(Mid(TRAME_54, 42, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(2).Text = "CO moteur mouvement vertical retro conducteur:" + binval(Mid(TRAME_54, 42, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(3).Text = "CO moteur mouvement horizontal retro conducteur:" + binval(Mid(TRAME_54, 42, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(4).Text = "-:" + binval(Mid(TRAME_54, 42, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(5).Text = "CC commun retros:" + binval(Mid(TRAME_54, 42, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(6).Text = "CC moteur retro passager:" + binval(Mid(TRAME_54, 42, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes(7).Text = "CC moteur retro conducteur:" + binval(Mid(TRAME_54, 42, 2), 8)

            Form2.TREE_OBD.Nodes(7).Nodes(3).Text = "FLGPM4:  " + Mid(TRAME_54, 45, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(0).Text = "Panne touche retro passager droite:" + binval(Mid(TRAME_54, 45, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(1).Text = "Panne touche retro passager gauche:" + binval(Mid(TRAME_54, 45, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(2).Text = "Panne touche retro passager bas:" + binval(Mid(TRAME_54, 45, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(3).Text = "Panne touche retro passager haute:" + binval(Mid(TRAME_54, 45, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(4).Text = "Panne touche retro conducteur droite:" + binval(Mid(TRAME_54, 45, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(5).Text = "Panne touche retro conducteur gauche:" + binval(Mid(TRAME_54, 45, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(6).Text = "Panne touche retro conducteur bas:" + binval(Mid(TRAME_54, 45, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes(7).Text = "Panne touche retro conducteur haute:" + binval(Mid(TRAME_54, 45, 2), 8)

            Form2.TREE_OBD.Nodes(7).Nodes(4).Text = "FLGPM5:  " + Mid(TRAME_54, 48, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(0).Text = "-:" + binval(Mid(TRAME_54, 48, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(1).Text = "-:" + binval(Mid(TRAME_54, 48, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(2).Text = "-:" + binval(Mid(TRAME_54, 48, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(3).Text = "-:" + binval(Mid(TRAME_54, 48, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(4).Text = "Panne touche de reglage longitudinal vers avant:" + binval(Mid(TRAME_54, 48, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(5).Text = "Panne touche de reglage du dossier vers avant:" + binval(Mid(TRAME_54, 48, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(6).Text = "Panne touche de montee de rehause avant:" + binval(Mid(TRAME_54, 48, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes(7).Text = "Panne touche de montee de rehause arriere:" + binval(Mid(TRAME_54, 48, 2), 8)

            Form2.TREE_OBD.Nodes(7).Nodes(5).Text = "FLGPM6:  " + Mid(TRAME_54, 51, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(0).Text = "-:" + binval(Mid(TRAME_54, 51, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(1).Text = "-:" + binval(Mid(TRAME_54, 51, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(2).Text = "-:" + binval(Mid(TRAME_54, 51, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(3).Text = "-:" + binval(Mid(TRAME_54, 51, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(4).Text = "Panne touche de reglage longitudinal vers arriere:" + binval(Mid(TRAME_54, 51, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(5).Text = "Panne touche de reglage du dossier vers arriere:" + binval(Mid(TRAME_54, 51, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(6).Text = "Panne touche de descente de rehause avant:" + binval(Mid(TRAME_54, 51, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(5).Nodes(7).Text = "Panne touche de descente de rehause arriere:" + binval(Mid(TRAME_54, 51, 2), 8)

            Form2.TREE_OBD.Nodes(7).Nodes(6).Text = "FLGPM7:  " + Mid(TRAME_54, 54, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(0).Text = "-:" + binval(Mid(TRAME_54, 54, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(1).Text = "-:" + binval(Mid(TRAME_54, 54, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(2).Text = "-:" + binval(Mid(TRAME_54, 54, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(3).Text = "-:" + binval(Mid(TRAME_54, 54, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(4).Text = "Panne touche MEM3 du clavier de memorisation:" + binval(Mid(TRAME_54, 54, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(5).Text = "Panne touche MEM2 du clavier de memorisation:" + binval(Mid(TRAME_54, 54, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(6).Text = "Panne touche MEM1 du clavier de memorisation:" + binval(Mid(TRAME_54, 54, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(6).Nodes(7).Text = "Panne touche MEM0 du clavier de memorisation:" + binval(Mid(TRAME_54, 54, 2), 8)

            Form2.TREE_OBD.Nodes(7).Nodes(7).Text = "FLGPM8:  " + Mid(TRAME_54, 57, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(0).Text = "-:" + binval(Mid(TRAME_54, 57, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(1).Text = "-:" + binval(Mid(TRAME_54, 57, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(2).Text = "-:" + binval(Mid(TRAME_54, 57, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(3).Text = "-:" + binval(Mid(TRAME_54, 57, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(4).Text = "CO moteur longitudinal:" + binval(Mid(TRAME_54, 57, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(5).Text = "CO moteur dossier:" + binval(Mid(TRAME_54, 57, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(6).Text = "CO moteur rehause avant:" + binval(Mid(TRAME_54, 57, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(7).Nodes(7).Text = "CO moteur rehause arriere:" + binval(Mid(TRAME_54, 57, 2), 8)

            Form2.TREE_OBD.Nodes(7).Nodes(8).Text = "FLGPM9:  " + Mid(TRAME_54, 60, 2)
            Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(0).Text = "-:" + binval(Mid(TRAME_54, 60, 2), 1)
            Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(1).Text = "-:" + binval(Mid(TRAME_54, 60, 2), 2)
            Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(2).Text = "-:" + binval(Mid(TRAME_54, 60, 2), 3)
            Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(3).Text = "-:" + binval(Mid(TRAME_54, 60, 2), 4)
            Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(4).Text = "-:" + binval(Mid(TRAME_54, 60, 2), 5)
            Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(5).Text = "-:" + binval(Mid(TRAME_54, 60, 2), 6)
            Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(6).Text = "-:" + binval(Mid(TRAME_54, 60, 2), 7)
            Form2.TREE_OBD.Nodes(7).Nodes(8).Nodes(7).Text = "Defaut mouvement intempestif sur un axe siege:" + binval(Mid(TRAME_54, 60, 2), 8)

            ' flgpm1–flgpm9 are the stored-fault strings that panel "16-2" compares with flgpp
            ' digits at the same positions.
            flgpm1 = HexToBin(Mid(TRAME_54, 36, 2))
            flgpm2 = HexToBin(Mid(TRAME_54, 39, 2))
            flgpm3 = HexToBin(Mid(TRAME_54, 42, 2))
            flgpm4 = HexToBin(Mid(TRAME_54, 45, 2))
            flgpm5 = HexToBin(Mid(TRAME_54, 48, 2))
            flgpm6 = HexToBin(Mid(TRAME_54, 51, 2))
            flgpm7 = HexToBin(Mid(TRAME_54, 54, 2))
            flgpm8 = HexToBin(Mid(TRAME_54, 57, 2))
            flgpm9 = HexToBin(Mid(TRAME_54, 60, 2))


        End If

        ' Only the two Laguna names read frame 4300; for both Safrane names TRAME_4300 keeps its
        ' previous value, so the config block may still run on an older frame.
        If Form2.ComboBox_Entry.Text = "Laguna 1" Then TRAME_4300 = read_trame_ae4300()
        If Form2.ComboBox_Entry.Text = "Laguna 1 ph2" Then TRAME_4300 = read_trame_ae4300()


        '*****************************************************************************************************************
        If Len(TRAME_4300) > 10 Then
            ' Two adjacent bytes form one 16-bit value, scaled by 1/64000 and formatted with at
            ' least three digits, e.g. bytes "FA" and "00" give &HFA00 = 64000, 64000 / 64000 = 1,
            ' shown as "001".
            Form2.txt_key_01 = Format(CDec("&h" + Mid(TRAME_4300, 36, 2) + Mid(TRAME_4300, 39, 2)) / 64000, "#000")
            ' Same scaling but padded to five digits, so 64000 shows as "00001". The byte pairs
            ' are not in key order: key 02 reads columns 48/51, key 04 reads 42/45 and key 05
            ' reads 54/57.
            Form2.txt_key_02 = Format(CDec("&h" + Mid(TRAME_4300, 48, 2) + Mid(TRAME_4300, 51, 2)) / 64000, "#00000")
            ' Keys 03 and 06 are fixed at "1" rather than read from the frame.
            Form2.txt_key_03 = "1"
            Form2.txt_key_04 = Format(CDec("&h" + Mid(TRAME_4300, 42, 2) + Mid(TRAME_4300, 45, 2)) / 64000, "#00000")
            Form2.txt_key_05 = Format(CDec("&h" + Mid(TRAME_4300, 54, 2) + Mid(TRAME_4300, 57, 2)) / 64000, "#00000")
            Form2.txt_key_06 = "1"

            ' Mirror-axis values are single bytes scaled by 1/256, e.g. "FF" = 255 gives 255 / 256
            ' ≈ 0.996, which the format rounds to "001".
            Form2.txt_key_09 = Format(CDec("&h" + Mid(TRAME_4300, 60, 2)) / 256, "#000")
            Form2.txt_key_10 = Format(CDec("&h" + Mid(TRAME_4300, 63, 2)) / 256, "#000")
            Form2.txt_key_11 = Format(CDec("&h" + Mid(TRAME_4300, 66, 2)) / 256, "#000")
            Form2.txt_key_12 = Format(CDec("&h" + Mid(TRAME_4300, 69, 2)) / 256, "#000")

            ' The tree shows the txt_key values, so they must be computed before this point.
            Form2.TREE_OBD.Nodes(8).Text = "Trame 4300: (Config)" + TRAME_4300
            Form2.TREE_OBD.Nodes(8).Nodes(0).Text = "Valeur de la position longitudinal de siege:  " + Form2.txt_key_01
            Form2.TREE_OBD.Nodes(8).Nodes(1).Text = "Valeur de l'inclinasion du dossier:" + Form2.txt_key_04
            Form2.TREE_OBD.Nodes(8).Nodes(2).Text = "Valeur de la rehause AV du siege:" + Form2.txt_key_02
            Form2.TREE_OBD.Nodes(8).Nodes(3).Text = "Valeur de la rehause AR du siege:" + Form2.txt_key_05
            Form2.TREE_OBD.Nodes(8).Nodes(4).Text = "Valeur de l'axe HB du retro conducteur:" + Form2.txt_key_09
            Form2.TREE_OBD.Nodes(8).Nodes(5).Text = "Valeur de l'axe GD du retro conducteur:" + Form2.txt_key_10
            Form2.TREE_OBD.Nodes(8).Nodes(6).Text = "Valeur de l'axe HB du retro passager:" + Form2.txt_key_11
            Form2.TREE_OBD.Nodes(8).Nodes(7).Text = "Valeur de l'axe GD du retro passager:" + Form2.txt_key_12
            ' The last three children use the raw byte without scaling: "0A" = 10 is shown as
            ' "010".
            Form2.TREE_OBD.Nodes(8).Nodes(8).Text = "Valeur de l'axe HB du retro passager en MAR:" + Format(CDec("&h" + Mid(TRAME_4300, 72, 2)), "#000")
            Form2.TREE_OBD.Nodes(8).Nodes(9).Text = "Valeur de l'axe GD du retro passager en MAR:" + Format(CDec("&h" + Mid(TRAME_4300, 75, 2)), "#000")
            Form2.TREE_OBD.Nodes(8).Nodes(10).Text = "Valeur des sens de deplacement retroviseurs:" + Format(CDec("&h" + Mid(TRAME_4300, 78, 2)), "#000")


            ' Copies the value selected by Form2.key_c into MaskedTextBox1; at most one test can
            ' match, and any other code leaves the box unchanged. This happens only when the 4300
            ' block runs.
            If Form2.key_c = "#01" Then Form2.MaskedTextBox1.Text = Form2.txt_key_01
            If Form2.key_c = "#02" Then Form2.MaskedTextBox1.Text = Form2.txt_key_02
            If Form2.key_c = "#03" Then Form2.MaskedTextBox1.Text = Form2.txt_key_03
            If Form2.key_c = "#04" Then Form2.MaskedTextBox1.Text = Form2.txt_key_04
            If Form2.key_c = "#05" Then Form2.MaskedTextBox1.Text = Form2.txt_key_05
            If Form2.key_c = "#06" Then Form2.MaskedTextBox1.Text = Form2.txt_key_06
            If Form2.key_c = "#09" Then Form2.MaskedTextBox1.Text = Form2.txt_key_09
            If Form2.key_c = "#10" Then Form2.MaskedTextBox1.Text = Form2.txt_key_10
            If Form2.key_c = "#11" Then Form2.MaskedTextBox1.Text = Form2.txt_key_11
            If Form2.key_c = "#12" Then Form2.MaskedTextBox1.Text = Form2.txt_key_12

        End If
        '*****************************************************************************************************************

        If Form2.ComboBox1.Text = "16-1" Then

            ' Panel "16-1" reads only etain1–etain4; each G/D pair takes either a constant or a
            ' single binary digit picked with Mid, so every value is a one-character string.
            Form2.L1G = "1" : Form2.L1D = "1"
            ' Digits are 1-based: Mid(etain1, 6, 1) is the sixth character of the string, and this
            ' pair reads positions 6 and 5 in that order.
            Form2.L2G = Mid(etain1, 6, 1) : Form2.L2D = Mid(etain1, 5, 1)
            ' Some positions ignore the frame: L1 is "1" on both sides, and L5 and L20 are "0" on
            ' both sides.
            Form2.L3G = "0" : Form2.L3D = Mid(etain1, 7, 1)
            Form2.L4G = "0" : Form2.L4D = Mid(etain1, 8, 1)
            Form2.L5G = "0" : Form2.L5D = "0"
            ' Digit 4 of etain2 gives L6G and digit 4 of etain4 gives L8G; their D sides are held
            ' at "0".
            Form2.L6G = Mid(etain2, 4, 1) : Form2.L6D = "0"
            ' L7G is "1" when any of the first four digits of etain3 is "1", and L7D likewise for
            ' the last four, e.g. etain3 = "00100000" gives L7G = "1" and L7D = "0".
            If Mid(etain3, 1, 4) <> "0000" Then Form2.L7G = "1" Else Form2.L7G = "0"
            If Mid(etain3, 5, 4) <> "0000" Then Form2.L7D = "1" Else Form2.L7D = "0"
            Form2.L8G = Mid(etain4, 4, 1) : Form2.L8D = "0"
            ' L9G and L9D are each assigned twice; the second pair, testing digits 2/6 and 3/7,
            ' sets the final values, e.g. etain3 = "01000000" ends with L9G = "1" and L9D = "0".
            If Mid(etain3, 3, 1) = "1" Or Mid(etain3, 7, 1) = "1" Then Form2.L9G = "1" Else Form2.L9G = "0"
            If Mid(etain3, 4, 1) = "1" Or Mid(etain3, 8, 1) = "1" Then Form2.L9D = "1" Else Form2.L9D = "0"
            If Mid(etain3, 2, 1) = "1" Or Mid(etain3, 6, 1) = "1" Then Form2.L9G = "1" Else Form2.L9G = "0"
            If Mid(etain3, 3, 1) = "1" Or Mid(etain3, 7, 1) = "1" Then Form2.L9D = "1" Else Form2.L9D = "0"
            ' L12 and L15 put the same digit 5 of etain2 on both sides, and L16G reads that digit
            ' as well.
            Form2.L11G = Mid(etain2, 7, 1) : Form2.L11D = Mid(etain2, 8, 1)
            Form2.L12G = Mid(etain2, 5, 1) : Form2.L12D = Mid(etain2, 5, 1)
            ' L13 and L14 take digits 1–4 of etain2 in order: G = 1, D = 2, then G = 3, D = 4.
            Form2.L13G = Mid(etain2, 1, 1) : Form2.L13D = Mid(etain2, 2, 1)
            Form2.L14G = Mid(etain2, 3, 1) : Form2.L14D = Mid(etain2, 4, 1)
            Form2.L15G = Mid(etain2, 5, 1) : Form2.L15D = Mid(etain2, 5, 1)
            Form2.L16G = Mid(etain2, 5, 1) : Form2.L16D = Mid(etain2, 6, 1)
            ' L17G to L19G take digits 7, 6 and 5 of etain4, while all three D values read digit
            ' 8.
            Form2.L17G = Mid(etain4, 7, 1) : Form2.L17D = Mid(etain4, 8, 1)
            Form2.L18G = Mid(etain4, 6, 1) : Form2.L18D = Mid(etain4, 8, 1)
            Form2.L19G = Mid(etain4, 5, 1) : Form2.L19D = Mid(etain4, 8, 1)
            Form2.L20G = "0" : Form2.L20D = "0"
        End If


        ' Panel "16-2" combines present-fault bits (flgpp) with stored-fault bits (flgpm): a G
        ' line first takes the present bit, then, if the matching stored bit is "1", is set to "0"
        ' when the Timer2.Enabled test against "1" succeeds and to "1" otherwise. When the stored
        ' bit is "0" the present bit stays.
        If Form2.ComboBox1.Text = "16-2" Then

            ' L1 is "1" on both sides as in panel "16-1"; the constant "0" entries in this block
            ' hold those indicators at "0".
            Form2.L1G = "1" : Form2.L1D = "1"
            ' L2D shows digit 5 of flgpp2 directly, with no stored-fault override.
            Form2.L2G = "0" : Form2.L2D = Mid(flgpp2, 5, 1)

            ' e.g. flgpp8 digit 5 = "0" and flgpm8 digit 5 = "1": L3G starts as "0", then the next
            ' line sets "0" or "1" according to the Timer2 test; with flgpm8 digit 5 = "0" it
            ' keeps the present value.
            Form2.L3G = Mid(flgpp8, 5, 1)
            If Mid(flgpm8, 5, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L3G = "0" Else If Mid(flgpm8, 5, 1) = "1" Then Form2.L3G = "1"
            ' L3D to L6D have no present bit: each is "1" when flgpm5 or flgpm6 has a "1" at the
            ' same position, then the next line applies the Timer2 override to that result.
            If Mid(flgpm5, 5, 1) = "1" Or Mid(flgpm6, 5, 1) = "1" Then Form2.L3D = "1" Else Form2.L3D = "0"
            ' e.g. flgpm5 = "00001000" and flgpm6 = "00000000": digit 5 of flgpm5 is "1", so L3D
            ' becomes "1" above and is then set to "0" or "1" here according to the Timer2 test.
            If (Mid(flgpm5, 5, 1) = "1" Or Mid(flgpm6, 5, 1) = "1") And Form2.Timer2.Enabled = "1" Then Form2.L3D = "0" Else If Mid(flgpm5, 5, 1) = "1" Or Mid(flgpm6, 5, 1) = "1" Then Form2.L3D = "1"

            Form2.L4G = Mid(flgpp8, 6, 1)
            If Mid(flgpm8, 6, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L4G = "0" Else If Mid(flgpm8, 6, 1) = "1" Then Form2.L4G = "1"
            If Mid(flgpm5, 6, 1) = "1" Or Mid(flgpm6, 6, 1) = "1" Then Form2.L4D = "1" Else Form2.L4D = "0"
            If (Mid(flgpm5, 6, 1) = "1" Or Mid(flgpm6, 6, 1) = "1") And Form2.Timer2.Enabled = "1" Then Form2.L4D = "0" Else If Mid(flgpm5, 6, 1) = "1" Or Mid(flgpm6, 6, 1) = "1" Then Form2.L4D = "1"

            ' The present bit for L5G is digit 8 and for L6G digit 7, so digit positions do not
            ' follow L order.
            Form2.L5G = Mid(flgpp8, 8, 1)
            If Mid(flgpm8, 8, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L5G = "0" Else If Mid(flgpm8, 8, 1) = "1" Then Form2.L5G = "1"
            If Mid(flgpm5, 8, 1) = "1" Or Mid(flgpm6, 8, 1) = "1" Then Form2.L5D = "1" Else Form2.L5D = "0"
            If (Mid(flgpm5, 8, 1) = "1" Or Mid(flgpm6, 8, 1) = "1") And Form2.Timer2.Enabled = "1" Then Form2.L5D = "0" Else If Mid(flgpm5, 8, 1) = "1" Or Mid(flgpm6, 8, 1) = "1" Then Form2.L5D = "1"

            Form2.L6G = Mid(flgpp8, 7, 1)
            If Mid(flgpm8, 7, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L6G = "0" Else If Mid(flgpm8, 7, 1) = "1" Then Form2.L6G = "1"
            If Mid(flgpm5, 7, 1) = "1" Or Mid(flgpm6, 7, 1) = "1" Then Form2.L6D = "1" Else Form2.L6D = "0"
            If (Mid(flgpm5, 7, 1) = "1" Or Mid(flgpm6, 7, 1) = "1") And Form2.Timer2.Enabled = "1" Then Form2.L6D = "0" Else If Mid(flgpm5, 7, 1) = "1" Or Mid(flgpm6, 7, 1) = "1" Then Form2.L6D = "1"

            ' L7D shows digit 8 of flgpp9 only; no stored counterpart is consulted.
            Form2.L7G = "0" : Form2.L7D = Mid(flgpp9, 8, 1)

            Form2.L8G = "0" : Form2.L8D = "0"
            ' Digit 7 of flgpp2 also feeds L12D, L13G, L13D, L19D and L4G, which is reassigned
            ' from it after its own override, so this is the value L4G keeps.
            Form2.L9G = Mid(flgpp2, 7, 1) : Form2.L9D = "0"
            Form2.L10G = "0" : Form2.L10D = "0"
            Form2.L11G = "0" : Form2.L11D = "0"
            Form2.L4G = Mid(flgpp2, 7, 1)

            ' L12G gets no present value first; when digit 7 of flgpm2 is "0" it keeps whatever it
            ' held from an earlier call.
            If Mid(flgpm2, 7, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L12G = "0" Else If Mid(flgpm2, 7, 1) = "1" Then Form2.L12G = "1"

            Form2.L12D = Mid(flgpp2, 7, 1)
            Form2.L13G = Mid(flgpp2, 7, 1) : Form2.L13D = Mid(flgpp2, 7, 1)

            Form2.L14G = "0" : Form2.L14D = "0"
            Form2.L15G = "0" : Form2.L15D = "0"


            ' From L16 to L20 the G side follows flgpp3/flgpm3 and the D side flgpp2/flgpm2,
            ' except L16D, which also reads flgpp3/flgpm3; each uses the same stored-bit override.
            Form2.L16G = Mid(flgpp3, 7, 1)
            If Mid(flgpm3, 7, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L16G = "0" Else If Mid(flgpm3, 7, 1) = "1" Then Form2.L16G = "1"
            Form2.L16D = Mid(flgpp3, 8, 1)
            If Mid(flgpm3, 8, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L16D = "0" Else If Mid(flgpm3, 8, 1) = "1" Then Form2.L16D = "1"
            Form2.L17G = Mid(flgpp3, 1, 1)
            If Mid(flgpm3, 1, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L17G = "0" Else If Mid(flgpm3, 1, 1) = "1" Then Form2.L17G = "1"

            Form2.L17D = Mid(flgpp2, 5, 1)
            If Mid(flgpm2, 5, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L17D = "0" Else If Mid(flgpm2, 5, 1) = "1" Then Form2.L17D = "1"

            Form2.L18G = Mid(flgpp3, 2, 1)
            If Mid(flgpm3, 2, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L18G = "0" Else If Mid(flgpm3, 2, 1) = "1" Then Form2.L18G = "1"
            Form2.L18D = Mid(flgpp2, 6, 1)
            If Mid(flgpm2, 6, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L18D = "0" Else If Mid(flgpm2, 6, 1) = "1" Then Form2.L18D = "1"
            Form2.L19G = Mid(flgpp3, 3, 1)
            If Mid(flgpm3, 3, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L19G = "0" Else If Mid(flgpm3, 3, 1) = "1" Then Form2.L19G = "1"
            Form2.L19D = Mid(flgpp2, 7, 1)
            If Mid(flgpm2, 7, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L19D = "0" Else If Mid(flgpm2, 7, 1) = "1" Then Form2.L19D = "1"
            Form2.L20G = Mid(flgpp3, 4, 1)
            If Mid(flgpm3, 4, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L20G = "0" Else If Mid(flgpm3, 4, 1) = "1" Then Form2.L20G = "1"
            Form2.L20D = Mid(flgpp2, 8, 1)
            If Mid(flgpm2, 8, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L20D = "0" Else If Mid(flgpm2, 8, 1) = "1" Then Form2.L20D = "1"
        End If

    End Sub

    ''' <summary>
    ''' Handles a grid cell event: only column 4 of rows 0 to 3 sends a frame, one fixed frame per
    ''' row, and every other cell does nothing. The index tests use And, so both run every time; the
    ''' row tests exclude one another, so at most one branch matches per event.
    ''' </summary>
    Public Sub OUTPUT_FICHE_16(ByVal e As DataGridViewCellEventArgs)
        '*************************OBD_OUT***********************************************
        Dim lineobd_1 As String
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547") ' read ID
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41") ' read FLGE
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            write_trame("024446") ' read ET
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 3 Then
            ' The empty assignment is replaced at once by the cell value; the frame sent is
            ' "064000" followed by that text, then the result of cs on the same combined string.
            lineobd_1 = ""
            lineobd_1 = Form2.Grid_OBD_Op.Rows(22).Cells(2).Value
            write_trame("064000" + lineobd_1 + cs("064000" + lineobd_1))
        End If

    End Sub

    ''' <summary>
    ''' Acts on the key code left in Form2.key_c: G01* and G02* switch the panel that Fill computes,
    ''' G03* and G04* send a pair of frames, and G70* rebuilds MaskedTextBox1 from TRAME_ID. Every
    ''' branch except G70* clears key_c to a single space after beeping, so its action runs once per
    ''' code; since each If is tested in turn, clearing also stops a later branch from matching the
    ''' same code.
    ''' </summary>
    Public Sub key_fiche_16()
        If Form2.key_c = "G01*" Then
            Beep()
            Form2.key_c = " "
            ' Selecting "16-1" makes the next Fill_Fiche_16_F run compute the etain-based
            ' indicator values.
            Form2.ComboBox1.Text = "16-1"
        End If
        If Form2.key_c = "G02*" Then
            Beep()
            Form2.key_c = " "
            ' Same as G01* for panel "16-2", which uses the flgpp and flgpm strings.
            Form2.ComboBox1.Text = "16-2"
        End If


        If Form2.key_c = "G03*" Then
            Beep()
            Form2.key_c = " "
            ' The two frames go out in this order with a 50 ms pause between them; G04* differs
            ' from G03* only in two characters of the second frame.
            write_trame("023133")
            Threading.Thread.Sleep(50)
            ' The argument to cs repeats the frame body, so changing one requires changing the
            ' other.
            write_trame("066101010101" + cs("066101010101"))
        End If
        If Form2.key_c = "G04*" Then
            Beep()
            Form2.key_c = " "
            write_trame("023133")
            Threading.Thread.Sleep(50)
            write_trame("066102010101" + cs("066102010101"))
        End If

        ' key_c is not cleared in this branch, so every call while it still holds "G70*" beeps and
        ' rebuilds the box again.
        If Form2.key_c = "G70*" Then

            Beep()
            ' The box is cleared first so the loop builds its text from scratch.
            Form2.MaskedTextBox1.Text = ""
            ' Takes two characters at columns 24, 27, 30, 33 and 36 (i × 3 for i = 8 to 12), five
            ' bytes giving a ten-character string; the last is the same byte that starts the
            ' NRenault field in Fill.
            For i = 8 To 12
                Form2.MaskedTextBox1.Text = Form2.MaskedTextBox1.Text + Mid(TRAME_ID, i * 3, 2)
            Next i

        End If
    End Sub

End Module
