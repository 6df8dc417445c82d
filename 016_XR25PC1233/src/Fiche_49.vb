''' <summary>
''' Runs one diagnostic session on address 2C, in four parts. Init_Fiche_49 performs the handshake
''' and picks the variant. Fill_Fiche_49_F reads the 3150, 3151 and 3152 frames and cuts them at
''' fixed character positions. OUTPUT_FICHE_49 sends one of three command frames when an output
''' button is clicked. Tree_Fiche_49 has to run before Fill_Fiche_49_F and OUTPUT_FICHE_49, because
''' it creates the tree nodes and grid rows they address by index, including the Grid_OBD_FP labels
''' Fill reuses to rebuild bit lines. State passes through Form2's controls and fields and shared
''' variables such as keywords, idcom and the three frame strings; each Fill call overwrites the
''' same nodes and cells rather than adding new ones.
''' </summary>
Module Fiche_49
    ''' <summary>
    ''' Opens the session with address 2C and retries until an identification reply of at least 30
    ''' characters is read, for at most 20 attempts. It then shows the keyword line and reply in the
    ''' dialog box and picks the variant from the keyword bytes.
    ''' </summary>
    Public Sub Init_Fiche_49()
        ' i counts finished attempts and is compared with 20 at the end of each pass. If every
        ' reply stays short, idcom still holds the last short reply after the loop, and it is
        ' shown in the dialog box as is.
        Dim i As Integer = 0
        ' WinForms Timer intervals are in milliseconds, so these are 2000 ms and 4000 ms. Both
        ' timers are switched on after the loop, together with Timer1 and Timer2.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timers 1 and 2 stay off for the whole handshake loop and are switched back on once a
        ' long enough identification reply has been read or the attempts have run out.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        idcom = "00"
        ' idcom starts as "00" (length 2), so the body runs at least once. The loop repeats until
        ' an identification reply of 30 or more characters arrives, for at most 20 attempts.
        While Len(idcom) < 30
            ' init_a's result for address 2C is kept in word1 and handed straight to dialog along
            ' with 10400 and the same address. 10400 is also the figure Fill writes into
            ' TextBox_Bd.
            word1 = init_a("2C")
            dialog(10400, "2C", word1)
            ' The fixed sleeps in one pass add up to 500 + 50 + 100 + 50 = 700 ms. Twenty failed
            ' attempts therefore spend at least 14 s sleeping, on top of the time the reads
            ' themselves take.
            Threading.Thread.Sleep(500)
            wait_00()
            Threading.Thread.Sleep(50)
            ' keywords keeps the first line read up to the "> " marker, and the line read next is
            ' discarded. Only the pass that ends the loop leaves its keyword line, so the variant
            ' check after the loop sees the last attempt's line.
            keywords = read_line_obd2("> ")
            Threading.Thread.Sleep(100)
            read_line_obd2("> ")
            Threading.Thread.Sleep(50)
            ' Two identification reads are made per pass. The first result is discarded, and only
            ' the second is stored in idcom and measured against 30 characters.
            read_trame_id_2C3150()
            idcom = read_trame_id_2C3150()
            i = i + 1
            ' Exit While leaves before the length test runs again, so the 20th pass ends the loop
            ' whatever idcom holds.
            If i = 20 Then Exit While
        End While
        ' The timers come back on in every case, whether the handshake succeeded or gave up after
        ' 20 attempts.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox7.Text = "1.AB"
        ' Each variant is matched as a five-character pair: two two-character values and a
        ' separator. The pair may sit at position 12 or one three-character slot later at 15. The
        ' four tests run independently, so the last matching test wins. Example: "76 86" at 12 and
        ' "62 07" at 15 ends as "AC6 PH2". A line shorter than 12 characters makes Mid return an
        ' empty string, so nothing matches and ComboBox_Soft keeps its earlier text.
        If Mid(keywords, 12, 5) = "76 86" Or Mid(keywords, 15, 5) = "76 86" Then Form2.ComboBox_Soft.Text = "AC4"
        If Mid(keywords, 12, 5) = "61 07" Or Mid(keywords, 15, 5) = "61 07" Then Form2.ComboBox_Soft.Text = "AC4 PH2"
        If Mid(keywords, 12, 5) = "43 07" Or Mid(keywords, 15, 5) = "43 07" Then Form2.ComboBox_Soft.Text = "AC6"
        If Mid(keywords, 12, 5) = "62 07" Or Mid(keywords, 15, 5) = "62 07" Then Form2.ComboBox_Soft.Text = "AC6 PH2"
        ' The dialog box is appended to, not replaced. Each Init adds the keyword line and then
        ' the identification reply, each on a new line, below whatever was already there.
        Form2.TextBox_Ad.Text = "2C"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + keywords
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + idcom
    End Sub
    ''' <summary>
    ''' Builds the fixed set of labels that Fill_Fiche_49_F later overwrites by index: six top-level
    ''' nodes, the rows of five grids and a button column on the output grid. Every later lookup,
    ''' such as Nodes(3).Nodes(11) or Grid_OBD_FP row 112, relies on the exact order of the Add
    ''' calls here and on the tree and grids being empty at the start. Inserting or removing one Add
    ''' shifts every index after it.
    ''' </summary>
    Public Sub Tree_Fiche_49()
        ' Nodes 0 to 2 are fixed labels. Fill never updates them, so they keep these texts
        ' whatever keyword line Init actually read.
        Form2.TREE_OBD.Nodes.Add("Addres: 2C")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 43")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 07")
        ' Node 3 gets 14 children (0 to 13), in the same order as the 14 fields Fill cuts from the
        ' 3150 reply. Children 6 and 11 each get eight bit children.
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Selection mode diagnostique:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Selection salve 1:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero fournisseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version electronique et logiciele:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration du systeme:")
        ' The eight bit children are added in the order Fill pairs them with binval indexes 1 to
        ' 8: child 0 goes with index 1 and child 7 with index 8.
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Airbag lateral passager:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Airbag lateral conducteur:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Satellite passager:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Satellite conducteur:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Passager avant:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Airbag frontal passager:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Airbag frontal conducteur:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Pretensioneurs avant:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Type vehicule hote:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Your EEPROM:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Mois EEPROM:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Anneé EEPROM:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Etat du systeme:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("EEPROM Modifee:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Boitier verouille apres crash:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Boitier verouille sur demande:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Voyant allume au moment du choc:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Pannes fugitives memorisees:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Pannes permanentes memorisees:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nombre de effacement de EEPROM:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nombre de parametres de mise a feu:")

        ' Node 4 gets 16 children. Children 0 and 1 are single values, and children 2 to 15 are
        ' status bytes with eight bit children each. Children 9 to 15 largely repeat the label
        ' groups of children 2 to 8.
        Form2.TREE_OBD.Nodes.Add("Trame 3151: (Defaut)")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Selection du mode diagnostique:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Selection de salve no 2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts permanents des lignes airbags fronteux:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager co:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal passager cc:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur co:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Airbag frontal conducteur cc:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts permanents des lignes airbags lateral:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager co:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral passager cc:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur co:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Airbag lateral conducteur cc:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts permanents des lignes prentensioneurs:")
        ' Placeholder labels such as "-:" still take a bit slot. Each group therefore always has
        ' exactly eight children, and the child index stays aligned with the bit index Fill passes
        ' to binval.
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs co:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Pretensionneurs cc:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts permanents internes:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Anomalie electronique interne:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Trop de micro coupures:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Tension hors gamme:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts permanents systeme DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Erreur communication DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 3:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 2:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Defaut capteur 1:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Defaut alimentation DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Defaut boitier DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts permanents configuration:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Configuré satellite passager sans airbag lateral passager:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Configuré satellite conducteur sans airbag lateral conducteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Satellite passager sur boitier configuré sans:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Satellite conducteur sur boitier configuré sans:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Configuré avec DPP sans airbag passager:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("DPP sur boitier configuré sans DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("Configuration des allumeurs:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts permanents satellites avant:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Ligne PWM pertubée coté passager:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Pas de communication avec satellite passager:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Defaut boitier satellite passager:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Ligne PWM pertubée cotée conducteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Pas de communication avec satellite conducteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("Defaut boitier satellite conducteur:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes airbags fronteux:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager co:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal passager cc:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur co:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("Airbag frontal conducteur cc:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes airbags lateral:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager co:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral passager cc:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur co:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("Airbag lateral conducteur cc:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts fugitives des lignes prentensioneurs:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc0:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc1:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs co:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("Pretensionneurs cc:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts fugitives internes:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Anomalie electronique interne:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Trop de micro coupures:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Tension hors gamme:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts fugitives systeme DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Erreur communication DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 3:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 2:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Defaut capteur 1:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Defaut alimentation DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Defaut DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Interprétation du systeme DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("Siege enfant mal positioné:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("Faible charge détectée:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("Siege enfant dos a la route:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("Siege vide:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("Siege enfant face a la route:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("Passager présant:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat defauts fugitives satellites avant:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("Ligne PWM pertubée coté passager:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("Pas de communication avec satellite passager:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("Defaut boitier satellite passager:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("Ligne PWM pertubée cotée conducteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("Pas de communication avec satellite conducteur:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("Defaut boitier satellite conducteur:")

        ' Node 5 gets 24 children. Children 2 to 4 are bytes with eight bit children each, and
        ' children 5 to 23 are 19 single values that Fill shows as formatted numbers.
        Form2.TREE_OBD.Nodes.Add("Trame 3152: (Defaut internes)")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Selection du mode diagnostique:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Selection de salve no 3:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat defauts internes calculateur no 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Defaut chien de garde extern:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Defaut EEPROM:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Defaut RAM:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Defaut C condensateur systeme:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Defaut Vc energie systeme:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat defauts internes calculateur no 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Defaut transistor pretensionneur passager:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Defaut transistor pretensionneur conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Defaut transistor airbag passager:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Defaut transistor airbag conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des capteurs:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Arming sensor hors gamma ou defaillant:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Accellerometer hors gamma ou defaillant:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        ' Children 5 to 23 have no children of their own. Fill replaces each text with the label
        ' plus a number, and the Grid_OBD_PL loop below reads exactly this range.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension reserve d'energie airbag + pretensionneur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Capacite condensateur reserve d'energie airbag + pretensionneur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Impendance airbag conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 12V airbag conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 0V airbag conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Impendance airbag passager:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 12V airbag passager:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 0V airbag passager:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Impendance airbag lateral conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 12V airbag lateral conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 0V airbag lateral conducteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Impendance airbag lateral passager:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 12V airbag lateral passager:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 0V airbag lateral passager:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 12V pretensioneur passager:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuites au 0V pretensioneur passager:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Consommation temoin d'álerte:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Fuite temoin d'álerte:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension d'alimenation +APC:")

        ' Grid_OBD_PL gets one row per node 5 to 23, numbered 1 to 19 in column 0 (i - 4). Column
        ' 2 shows "-" until a long enough 3152 reply is read.
        Dim i As Integer
        For i = 5 To 23
            Form2.Grid_OBD_PL.Rows.Add(i - 4, Form2.TREE_OBD.Nodes(5).Nodes(i).Text, "-", "-")
        Next
        ' Grid_OBD_FP is built in 17 blocks of eight rows, 136 rows in all. Rows 0 to 55 are for
        ' node 4 children 2 to 8, rows 56 to 111 for children 9 to 15, and rows 112 to 135 for
        ' node 5 children 2 to 4. Block k starts at row 8k, the offset Fill adds to y. Column 1
        ' holds the bit label that Fill reuses to rebuild node text, so these labels must stay in
        ' step with the tree.
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP3", Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP4", Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP5", Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP6", Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP7", Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM3", Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM4", Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM5", Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM6", Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM7", Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(i).Text, "-", "binary")
        Next
        ' These three blocks come from the 3152 node and follow the fourteen 3151 blocks, so they
        ' start at row 112 with the codes FLGPP8 to FLGPP10.
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP8", Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP9", Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP10", Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(i).Text, "-", "binary")
        Next
        ' Grid_OBD_ID rows 0 to 13 mirror node 3 children 0 to 13 and are numbered 1 to 14. Fill
        ' writes row r's column 2 from the same slice as child r.
        For i = 1 To 14
            Form2.Grid_OBD_ID.Rows.Add(i, Form2.TREE_OBD.Nodes(3).Nodes(i - 1).Text, "-", "-")
        Next
        ' Grid_OBD_ET gets 16 rows: 0 to 7 for the bits of node 3 child 6 and 8 to 15 for child
        ' 11. Str puts a leading space before a non-negative number, so the codes read "conf 0" to
        ' "conf 7" and "etat 0" to "etat 7".
        For i = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("conf" & Str(i), Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(i).Text, "-", "binary")
        Next
        For i = 0 To 7
            Form2.Grid_OBD_ET.Rows.Add("etat" & Str(i), Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(i).Text, "-", "binary")
        Next

        ' The button column is appended after the grid's existing columns. OUTPUT_FICHE_49 acts
        ' only on clicks at column index 4, so the button has to land at that index for any
        ' command to be sent.
        Dim Col_Btn As New DataGridViewButtonColumn
        Col_Btn.Name = "Output"

        Form2.Grid_OBD_Op.Columns.Add(Col_Btn)

        ' Row order is a contract with OUTPUT_FICHE_49. Row 0 sends the first fixed frame and row
        ' 1 the second. Row 2 sends the date frame, with the date read from its column 2, which
        ' starts as "-" and so sends nothing until six hex digits are typed in.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("4052DDMMYY", "Service data programming DD-MM-YY", "-")

    End Sub
    ''' <summary>
    ''' Reads the three frames in turn and updates the tree and grids. The 3150 and 3151 blocks run
    ''' only when their reply is longer than 10 characters, and the 3152 block only when its reply
    ''' reaches its last field. Otherwise the values from the previous fill stay on screen.
    ''' </summary>
    Public Sub Fill_Fiche_49_F()
        ' This is the same 10400 passed to dialog in Init, followed by N, 8 and 1 in the usual
        ' comm-settings form. It is rewritten on every call.
        Form2.TextBox_Bd.Text = "10400,N,8,1"
        ' TRAME_ID is refreshed on each call. The 3151 block also reads it for L17G to L19G, even
        ' when the 3150 block below is skipped for being too short.
        TRAME_ID = read_trame_id_2C3150()
        ' Only the length is tested. The last field ends at character 70, so a reply of 11 to 69
        ' characters passes the test with some fields past its end. For those fields Mid returns a
        ' shorter or empty string instead of failing.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " + TRAME_ID
            ' Fields are two characters long and start at 18, 21, 24 and so on, a step of three:
            ' each slot is a two-character value plus one separator. Example: the config byte at
            ' 48 covers characters 48 and 49, and the next field starts at 51.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Mode:   " + Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Selection Salve 1:   " + Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Numero fournisseur:   " + Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Version logiciele et electronique:   " + Mid(TRAME_ID, 27, 2)
            ' No Renault is the one wide field. Its 15 characters from position 30 cover five
            ' slots (30 + 15 = 45), so the index field starts at 45 instead of 33.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "No Renault:   " + Mid(TRAME_ID, 30, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Indice No Renault:   " + Mid(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Configuration du systeme:   " + Mid(TRAME_ID, 48, 2)
            ' These bit lines are rebuilt from fixed strings, while the 3151 and 3152 blocks take
            ' their labels from Grid_OBD_FP column 1. Renaming one of these bits therefore needs
            ' the same change here and in Tree_Fiche_49.
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(0).Text = "Airbag lateral passager:" + binval(Mid(TRAME_ID, 48, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(1).Text = "Airbag lateral conducteur:" + binval(Mid(TRAME_ID, 48, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(2).Text = "Satellite passager:" + binval(Mid(TRAME_ID, 48, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(3).Text = "Satellite conducteur:" + binval(Mid(TRAME_ID, 48, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(4).Text = "Passager avant:" + binval(Mid(TRAME_ID, 48, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(5).Text = "Airbag frontal passager:" + binval(Mid(TRAME_ID, 48, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(6).Text = "Airbag frontal conducteur:" + binval(Mid(TRAME_ID, 48, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(7).Text = "Pretensioneurs avant:" + binval(Mid(TRAME_ID, 48, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Type vehicule hote:   " + Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Your EEPROM:   " + Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Mois EEPROM:   " + Mid(TRAME_ID, 57, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Anneé EEPROM:   " + Mid(TRAME_ID, 60, 2)
            ' The status byte at 63 feeds both this header and the eight bit lines below, the same
            ' way the config byte at 48 does above.
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "Etat du systeme:   " + Mid(TRAME_ID, 63, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(0).Text = "---:" + binval(Mid(TRAME_ID, 63, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(1).Text = "EEPROM Modifee:" + binval(Mid(TRAME_ID, 63, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(2).Text = "---:" + binval(Mid(TRAME_ID, 63, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(3).Text = "Boitier verouille apres crash:" + binval(Mid(TRAME_ID, 63, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(4).Text = "Boitier verouille sur demande:" + binval(Mid(TRAME_ID, 63, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(5).Text = "Voyant allume au moment du choc:" + binval(Mid(TRAME_ID, 63, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(6).Text = "Pannes fugitives memorisees:" + binval(Mid(TRAME_ID, 63, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(7).Text = "Pannes permanentes memorisees:" + binval(Mid(TRAME_ID, 63, 2), 8)
            Form2.TREE_OBD.Nodes(3).Nodes(12).Text = "Nombre de effacement de EEPROM:   " + Mid(TRAME_ID, 66, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(13).Text = "Nombre de parametres de mise a feu:   " + Mid(TRAME_ID, 69, 2)
            ' Grid_OBD_ID row r takes the same slice as node 3 child r, so both views show
            ' identical raw text. The row indexes depend on the row order set in Tree_Fiche_49.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 18, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 21, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 24, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 27, 2)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 30, 15)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 45, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 48, 2)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 51, 2)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(TRAME_ID, 54, 2)
            Form2.Grid_OBD_ID.Rows(9).Cells(2).Value = Mid(TRAME_ID, 57, 2)
            Form2.Grid_OBD_ID.Rows(10).Cells(2).Value = Mid(TRAME_ID, 60, 2)
            Form2.Grid_OBD_ID.Rows(11).Cells(2).Value = Mid(TRAME_ID, 63, 2)
            Form2.Grid_OBD_ID.Rows(12).Cells(2).Value = Mid(TRAME_ID, 66, 2)
            Form2.Grid_OBD_ID.Rows(13).Cells(2).Value = Mid(TRAME_ID, 69, 2)
            ' Row y gets binval index y + 1, so row 0 pairs with index 1 and row 7 with index 8.
            ' This is the same pairing the tree lines use for the config byte.
            For y = 0 To 7
                Form2.Grid_OBD_ET.Rows(y).Cells(2).Value = binval(Mid(TRAME_ID, 48, 2), y + 1)
            Next


            ' The status byte at 63 fills rows 8 to 15, the second half of Grid_OBD_ET.
            For y = 0 To 7
                Form2.Grid_OBD_ET.Rows(y + 8).Cells(2).Value = binval(Mid(TRAME_ID, 63, 2), y + 1)
            Next
        End If

        ' The 3151 reply uses the same layout: two-character fields every three characters from
        ' 18, ending with the field at 63.
        TRAME_3151 = read_trame_2C_3151()
        ' As with 3150, only the length is checked. A reply of 11 to 63 characters passes, and the
        ' fields past its end come out of Mid shorter or empty.
        If Len(TRAME_3151) > 10 Then

            ' The header shows the whole raw reply after its label, so the full frame can be read
            ' in the tree.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: (Defaut) " + TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Selection du mode diagnostique:   " + Mid(TRAME_3151, 18, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Selection Salve 2:   " + Mid(TRAME_3151, 21, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Etat defauts permanents des lignes airbags fronteux:    " + Mid(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Etat defauts permanents des lignes airbags lateral:    " + Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Etat defauts permanents des lignes prentensioneurs:    " + Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Etat defauts permanents internes:    " + Mid(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Etat defauts permanents systeme DPP:    " + Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "Etat defauts permanents configuration:    " + Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "Etat defauts permanents satellites avant:    " + Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "Etat defauts fugitives des lignes airbags fronteux:    " + Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "Etat defauts fugitives des lignes airbags lateral:    " + Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "Etat defauts fugitives des lignes prentensioneurs:    " + Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "Etat defauts fugitives internes:    " + Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "Etat defauts fugitives systeme DPP:    " + Mid(TRAME_3151, 57, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "Etat defauts fugitives configuration:    " + Mid(TRAME_3151, 60, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "Etat defauts fugitives satellites avant:    " + Mid(TRAME_3151, 63, 2)

            ' Each bit line is the Grid_OBD_FP column 1 label plus binval's result for index y +
            ' 1. The grid row is 8 × (child index - 2) + y, so child 2 uses rows 0 to 7 and child
            ' 9 uses rows 56 to 63. Because the label comes from the grid rather than from the
            ' node's own text, repeated fills replace the value instead of appending to it.
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y).Cells(1).Value + binval(Mid(TRAME_3151, 24, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 8).Cells(1).Value + binval(Mid(TRAME_3151, 27, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 16).Cells(1).Value + binval(Mid(TRAME_3151, 30, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 24).Cells(1).Value + binval(Mid(TRAME_3151, 33, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 32).Cells(1).Value + binval(Mid(TRAME_3151, 36, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 40).Cells(1).Value + binval(Mid(TRAME_3151, 39, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 48).Cells(1).Value + binval(Mid(TRAME_3151, 42, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 56).Cells(1).Value + binval(Mid(TRAME_3151, 45, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 64).Cells(1).Value + binval(Mid(TRAME_3151, 48, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 72).Cells(1).Value + binval(Mid(TRAME_3151, 51, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 80).Cells(1).Value + binval(Mid(TRAME_3151, 54, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 88).Cells(1).Value + binval(Mid(TRAME_3151, 57, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 96).Cells(1).Value + binval(Mid(TRAME_3151, 60, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 104).Cells(1).Value + binval(Mid(TRAME_3151, 63, 2), y + 1)
            Next
            ' Column 2 of the same rows gets the bare bit values, so the tree and the grid show
            ' the same bit for each label. Start row and field move in step: block k uses row 8k
            ' and field 24 + 3k, from row 0 with field 24 to row 104 with field 63.
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 0).Cells(2).Value = binval(Mid(TRAME_3151, 24, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 8).Cells(2).Value = binval(Mid(TRAME_3151, 27, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 16).Cells(2).Value = binval(Mid(TRAME_3151, 30, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 24).Cells(2).Value = binval(Mid(TRAME_3151, 33, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 32).Cells(2).Value = binval(Mid(TRAME_3151, 36, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 40).Cells(2).Value = binval(Mid(TRAME_3151, 39, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 48).Cells(2).Value = binval(Mid(TRAME_3151, 42, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 56).Cells(2).Value = binval(Mid(TRAME_3151, 45, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 64).Cells(2).Value = binval(Mid(TRAME_3151, 48, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 72).Cells(2).Value = binval(Mid(TRAME_3151, 51, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 80).Cells(2).Value = binval(Mid(TRAME_3151, 54, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 88).Cells(2).Value = binval(Mid(TRAME_3151, 57, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 96).Cells(2).Value = binval(Mid(TRAME_3151, 60, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 104).Cells(2).Value = binval(Mid(TRAME_3151, 63, 2), y + 1)
            Next

            ' The Form2 L fields are set in G and D pairs. Most take fixed "1" or "0" strings. L5
            ' and L6 take binval indexes 7, 5, 3 and 1 of the field at 24, L8 and L9 take the same
            ' indexes of the field at 30, and L10 takes indexes 1 and 2 of the field at 24.
            Form2.L1G = "1"
            Form2.L1D = "1"
            Form2.L2G = "1"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"
            Form2.L5G = binval(Mid(TRAME_3151, 24, 2), 7)
            Form2.L5D = binval(Mid(TRAME_3151, 24, 2), 5)
            Form2.L6G = binval(Mid(TRAME_3151, 24, 2), 3)
            Form2.L6D = binval(Mid(TRAME_3151, 24, 2), 1)
            Form2.L7G = "0"
            Form2.L7D = "0"
            Form2.L8G = binval(Mid(TRAME_3151, 30, 2), 7)
            Form2.L8D = binval(Mid(TRAME_3151, 30, 2), 5)
            Form2.L9G = binval(Mid(TRAME_3151, 30, 2), 3)
            Form2.L9D = binval(Mid(TRAME_3151, 30, 2), 1)
            Form2.L10G = binval(Mid(TRAME_3151, 24, 2), 1)
            Form2.L10D = binval(Mid(TRAME_3151, 24, 2), 2)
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
            Form2.L16G = "0"
            Form2.L16D = "0"
            ' L17G, L18G and L19G read the config byte from TRAME_ID, not from this reply, at
            ' binval indexes 6, 8 and 7. They use what TRAME_ID held after this call's read, even
            ' if the 3150 block was skipped.
            Form2.L17G = binval(Mid(TRAME_ID, 48, 2), 6)
            Form2.L17D = "0"
            Form2.L18G = binval(Mid(TRAME_ID, 48, 2), 8)
            Form2.L18D = "0"
            Form2.L19G = binval(Mid(TRAME_ID, 48, 2), 7)
            Form2.L19D = "0"

            Form2.L20G = "0"
            Form2.L20D = "0"

        End If

        ' Fields from 33 to 87 are one-byte values read as hexadecimal, one every three
        ' characters. The last field needs characters 87 and 88, so a reply of at least 88
        ' characters is required; that is what the > 87 test checks.
        TRAME_3152 = read_trame_2C_3152()
        If Len(TRAME_3152) > 87 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152: (Defaut internes) " + TRAME_3152
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Selection du mode diagnostique:   " + Mid(TRAME_3152, 18, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Selection Salve 3:   " + Mid(TRAME_3152, 21, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "Etat defauts internes calculateur no 1:    " + Mid(TRAME_3152, 24, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "Etat defauts internes calculateur no 2:    " + Mid(TRAME_3152, 27, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "Etat des capteurs:    " + Mid(TRAME_3152, 30, 2)
            ' "&h" in front of the two characters makes CDec read the field as hexadecimal, and
            ' some fields are then scaled. "#000" rounds to a whole number and pads it to three
            ' digits. Example: "FF" is 255, and 255 × 0.157 = 40.035 shows as "040". A field that
            ' is not valid hexadecimal makes the conversion throw, which ends the method before
            ' TextBox_Frame is updated.
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "Tension reserve d'energie airbag + pretensionneur:    " + Format(CDbl(CDec("&h" + Mid(TRAME_3152, 33, 2))) * 0.157, "#000")
            ' Scale 8.68: "10" is 16, and 16 × 8.68 = 138.88 shows as "139".
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "Capacite condensateur reserve d'energie airbag + pretensionneur:    " + Format(CDbl(CDec("&h" + Mid(TRAME_3152, 36, 2))) * 8.68, "#000")
            ' The impedance fields at 39, 48, 57 and 66 share the 0.195 factor. Example: "40" is
            ' 64, and 64 × 0.195 = 12.48 shows as "012".
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "Impendance airbag conducteur:    " + Format(CDbl(CDec("&h" + Mid(TRAME_3152, 39, 2))) * 0.195, "#000")
            ' Fields formatted without a factor show the raw byte value: "0A" becomes 10 and shows
            ' as "010".
            Form2.TREE_OBD.Nodes(5).Nodes(8).Text = "Fuites au 12V airbag conducteur:    " + Format(CDec("&h" + Mid(TRAME_3152, 42, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(9).Text = "Fuites au 0V airbag conducteur:    " + Format(CDec("&h" + Mid(TRAME_3152, 45, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(10).Text = "Impendance airbag passager:    " + Format(CDbl(CDec("&h" + Mid(TRAME_3152, 48, 2))) * 0.195, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(11).Text = "Fuites au 12V airbag passager:    " + Format(CDec("&h" + Mid(TRAME_3152, 51, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(12).Text = "Fuites au 0V airbag passager:    " + Format(CDec("&h" + Mid(TRAME_3152, 54, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(13).Text = "Impendance airbag lateral conducteur:    " + Format(CDbl(CDec("&h" + Mid(TRAME_3152, 57, 2))) * 0.195, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(14).Text = "Fuites au 12V airbag lateral conducteur:    " + Format(CDec("&h" + Mid(TRAME_3152, 60, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(15).Text = "Fuites au 0V airbag lateral conducteur:    " + Format(CDec("&h" + Mid(TRAME_3152, 63, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(16).Text = "Impendance airbag lateral passager:    " + Format(CDbl(CDec("&h" + Mid(TRAME_3152, 66, 2))) * 0.195, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(17).Text = "Fuites au 12V airbag lateral passager:    " + Format(CDec("&h" + Mid(TRAME_3152, 69, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(18).Text = "Fuites au 0V airbag lateral passager:    " + Format(CDec("&h" + Mid(TRAME_3152, 72, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(19).Text = "Fuites au 12V pretensioneurs:    " + Format(CDec("&h" + Mid(TRAME_3152, 75, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(20).Text = "Fuites au 0V pretensioneurs:    " + Format(CDec("&h" + Mid(TRAME_3152, 78, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(21).Text = "Consommation temoin d'álerte:    " + Format(CDec("&h" + Mid(TRAME_3152, 81, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(22).Text = "Fuite temoin d'álerte:    " + Format(CDec("&h" + Mid(TRAME_3152, 84, 2)), "#000")
            ' Scale 0.0784: "B4" is 180, and 180 × 0.0784 = 14.112 shows as "014".
            Form2.TREE_OBD.Nodes(5).Nodes(23).Text = "Tension d'alimenation +APC:    " + Format(CDbl(CDec("&h" + Mid(TRAME_3152, 87, 2))) * 0.0784, "#000")
            For y = 5 To 23
                ' The grid takes the text after the last space of each node text, which is the
                ' "#000" value. Row y-5 maps nodes 5 to 23 onto rows 0 to 18.
                Form2.Grid_OBD_PL.Rows(y - 5).Cells(2).Value = Mid(Form2.TREE_OBD.Nodes(5).Nodes(y).Text, InStrRev(Form2.TREE_OBD.Nodes(5).Nodes(y).Text, " ") + 1)
            Next

            ' The bit lines of node 5 children 2 to 4 take their labels from Grid_OBD_FP rows 112
            ' to 135, the three blocks Tree_Fiche_49 added last.
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 112).Cells(1).Value + binval(Mid(TRAME_3152, 24, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 120).Cells(1).Value + binval(Mid(TRAME_3152, 27, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(y).Text = Form2.Grid_OBD_FP.Rows(y + 128).Cells(1).Value + binval(Mid(TRAME_3152, 30, 2), y + 1)
            Next

            ' Column 2 of rows 112 to 135 gets the bits of the fields at 24, 27 and 30, matching
            ' the node lines just above.
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 112).Cells(2).Value = binval(Mid(TRAME_3152, 24, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 120).Cells(2).Value = binval(Mid(TRAME_3152, 27, 2), y + 1)
            Next
            For y = 0 To 7
                Form2.Grid_OBD_FP.Rows(y + 128).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), y + 1)
            Next


        End If

        ' The frame box is cleared and rebuilt from all three raw replies on every call, each
        ' followed by a line break. This happens whether or not their blocks ran, so a reply too
        ' short to parse still shows up here.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text += TRAME_ID & vbCrLf
        Form2.TextBox_Frame.Text += TRAME_3151 & vbCrLf
        Form2.TextBox_Frame.Text += TRAME_3152 & vbCrLf

    End Sub
    ''' <summary>
    ''' Handles a cell click on the output grid. Only column index 4 in rows 0 to 2 does anything,
    ''' and every other cell is ignored. Each branch sends one frame through write_trame, and
    ''' nothing is read back here.
    ''' </summary>
    Public Sub OUTPUT_FICHE_49(e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' Rows 0 and 1 send their fixed frames exactly as written, with nothing taken from the
        ' grid.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41")
        End If
        ' Row 2 builds its frame from the date typed into column 2: the fixed prefix, the six
        ' characters, then cs of prefix plus characters appended at the end.
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            Dim dateText As String = ""
            ' The whole cell value is taken as the date text. Any spaces or dashes typed into it
            ' fail the check below, and nothing is sent.
            dateText = Form2.Grid_OBD_Op.Rows(2).Cells(2).Value
            ' An empty cell gives Nothing, whose Len is 0, so the check below fails and nothing is
            ' sent.
            Dim dateVal As Integer
            ' Exactly six hexadecimal digits pass, so "311299" is accepted while "31122" and
            ' "31-12-99" are not. Letters A to F also pass, as in "3A1299". Six hex digits are at
            ' most FFFFFF, so TryParse cannot overflow an Integer. dateVal is only filled by the
            ' parse; the frame is built from the text.
            If Len(dateText) = 6 AndAlso Integer.TryParse(dateText, Globalization.NumberStyles.AllowHexSpecifier, Nothing, dateVal) Then
                ' Example: "311299" sends "064052311299" followed by cs's result for that same
                ' string. The prefix here matches the "4052DDMMYY" code shown in row 2 of the
                ' output grid.
                write_trame("064052" + dateText & cs("064052" & dateText))
            End If
        End If

    End Sub

End Module
