' Runs the diagnostic session with the unit at address 2C at 10400 baud and shows its replies in
' Form2. Init_Fiche_48 wakes the unit and retries until the identification reply is long enough.
' Tree_Fiche_48 builds the label tree, and Fill_Fiche_48_F reads frames 3150, 3151 and 3152 and
' writes their byte fields into that tree, the lamp flags and the raw frame box. Fill_Fiche_48_F
' reaches nodes by position only, so Tree_Fiche_48 must have built the tree, starting from an
' empty TREE_OBD, before Fill_Fiche_48_F runs. All three routines share Form2 controls and the
' module-level frame variables.
Imports System.Threading

Module Fiche_48

    ''' <summary>
    ''' Opens the session: it pauses Timer1 and Timer2, repeats the wake-up and read sequence, then
    ''' restores the timers and fills the connection fields of Form2.
    ''' </summary>
    Public Sub Init_Fiche_48() 'Initialise the communication
        ' Counts completed passes of the retry loop so that it can stop at 20.
        Dim i As Integer = 0
        '--------------------------------------------------------------------------------------
        'Initialise the communication
        '--------------------------------------------------------------------------------------
        Form2.Timer4A.Interval = 4000
        Form2.Timer5A.Interval = 2000
        ' Timer1 and Timer2 are stopped here and restarted once a full identification reply has
        ' been read or the attempts have run out, at the end of this routine.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' Seeds idcom with two characters, so the length test below fails at once and the loop
        ' body always runs at least once.
        idcom = "00"
        ' The whole wake-up and read sequence repeats until the identification reply is at least
        ' 30 characters long, for at most 20 attempts.
        While Len(idcom) < 30
            ' The result of init_a for address 2C is passed straight to dialog together with the
            ' same address and the 10400 baud rate.
            word1 = init_a("2C")
            dialog(10400, "2C", word1)
            ' The sleeps in a pass add up to 500 + 50 + 100 + 50 = 700 ms, so 20 failed passes
            ' block the calling thread for at least 14 seconds, plus the time spent in the reads.
            Thread.Sleep(500)
            wait_00()
            Thread.Sleep(50)
            ' Only this first line read is kept as the keyword reply; on each pass it replaces the
            ' value from the previous pass.
            keywords = read_line_obd2("> ")
            Thread.Sleep(100)
            ' Reads and discards a second line up to the prompt before the identification request.
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The result of this first identification read is thrown away; only the second read,
            ' just below, is tested against the 30-character limit.
            read_trame_id_2C3150()
            idcom = read_trame_id_2C3150()
            i = i + 1
            ' Leaves after the 20th pass even if idcom is still shorter than 30 characters.
            If i = 20 Then Exit While

        End While
        ' All four timers are switched on whether or not the loop got a full reply.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' TextBox7 always gets the same fixed text, whatever the unit answered.
        Form2.TextBox7.Text = "2.AB"
        ' The five-character pattern is tested at two positions of the keyword reply, 12 and 15,
        ' and a match at either one is enough; with no match the combo box keeps its current text.
        If (Mid(keywords, 12, 5) = "D0 8F" Or (Mid(keywords, 15, 5) = "D0 8F")) Then Form2.ComboBox_Soft.Text = "Bosch"
        Form2.TextBox_Ad.Text = "2C"
        ' Shows keywords exactly as read on the last pass of the loop.
        Form2.TextBox_Kw.Text = keywords
    End Sub

    ''' <summary>
    ''' Builds the fixed label tree, and the order of the Add calls sets every index that
    ''' Fill_Fiche_48_F uses: root 0 to 2 for address and keywords, 3 for frame 3150, 4 for frame
    ''' 3151 and 5 for frame 3152.
    ''' </summary>
    Public Sub Tree_Fiche_48()
        ' These three root labels are constants and are not taken from the reply read in
        ' Init_Fiche_48.
        Form2.TREE_OBD.Nodes.Add("Addres: 2C")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 43")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 07")
        ' Root index 3 holds the identification fields; the trailing comments give each child's
        ' index, which Fill_Fiche_48_F addresses directly.
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Selection mode diagnostique:")       '0
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Selection salve 1:")       '1
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero fournisseur:")       '2
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version electronique et logiciele:")       '3
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")       '4
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice No Renault:")       '5
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration du systeme:")       '6
        ' Child 6 holds eight sub-entries, one label per slot of the configuration field.
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Airbag lateral passager:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Airbag lateral conducteur:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Satellite passager:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Satellite conducteur:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Passager avant:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Airbag frontal passager:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Airbag frontal conducteur:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Pretensioneurs avant:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Type vehicule hote:")       '7
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Your EEPROM:")       '8
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Mois EEPROM:")       '9
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Anneé EEPROM:")       '10
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Etat du systeme:")       '11
        ' Child 11 holds eight sub-entries, and "---:" marks slots that have no label.
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("EEPROM Modifee:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Boitier verouille apres crash:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Boitier verouille sur demande:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Voyant allume au moment du choc:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Pannes fugitives memorisees:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("Pannes permanentes memorisees:")

        ' These become children 12 and 13 of root 3; Fill_Fiche_48_F does not write to them.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nombre de effacement de EEPROM:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nombre de parametres de mise a feu:")

        '====================================================================================================
        Form2.TREE_OBD.Nodes.Add("Trame 3151: (Defaut)")
        ' Root index 4; children 2 to 15 each hold eight sub-entries, and Fill_Fiche_48_F writes
        ' children 1 to 15 from frame 3151.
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
        ' The "-:" entries fill slots that have no label, so every group keeps eight entries in a
        ' fixed order.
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

        ' Child 14 of root 4 lists seat-occupancy states rather than faults, but it follows the
        ' same eight-entry pattern.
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
        '-----------------------------------------------------------------------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 3152: (Defaut internes)")
        ' Root index 5; Fill_Fiche_48_F writes only this root's text, so these children keep their
        ' static labels.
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
        ' Only two of the eight sensor slots carry labels; the other six are placeholders.
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Arming sensor hors gamma ou defaillant:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Accellerometer hors gamma ou defaillant:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")


    End Sub

    ''' <summary>
    ''' Reads the three frames again and spreads their fields over the tree, the lamp flags and the
    ''' raw frame box, each step depending on the node indices built by Tree_Fiche_48.
    ''' </summary>
    Public Sub Fill_Fiche_48_F() 'fill the panels on the window
        '--------------------------------------------------------------------------------------
        'fill the panels on the window
        '--------------------------------------------------------------------------------------
        Form2.TextBox_Bd.Text = "10400,N,8,1"
        ' Reads a fresh identification frame here instead of reusing idcom from Init_Fiche_48.
        TRAME_ID = read_trame_id_2C3150()
        ' A reply of 11 characters passes this test even though the fields go up to position 61;
        ' Mid returns an empty string when the start is past the end, so those labels then show
        ' nothing after the caption.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " + TRAME_ID
            ' Mid is 1-based: start 18 with length 5 takes characters 18 to 22, and the next field
            ' starts at 24, so fields are spaced by one separator character.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Selection Salve 1:   " + Mid(TRAME_ID, 18, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Numero fournisseur:   " + Mid(TRAME_ID, 24, 2)
            ' Children 3, 4 and 5 are written twice in this block, and the later writes decide the
            ' result: child 3 keeps character 27, child 4 ends up with characters 30 to 44, and
            ' child 5 with characters 45 and 46.
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Version electronique:   " + Mid(TRAME_ID, 27, 1)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Version electronique:   " + Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version electronique:   " + Mid(TRAME_ID, 28, 1)
            ' Fifteen characters from position 30 end at 44, which is where the index field that
            ' follows begins, one character later at 45.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "No Renault:   " + Mid(TRAME_ID, 30, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Indice No Renault:   " + Mid(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Configuration du systeme:   " + Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Type vehicule hote:   " + Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Your EEPROM:   " + Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Mois EEPROM:   " + Mid(TRAME_ID, 57, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Annee EEPROM:   " + Mid(TRAME_ID, 60, 2)
        End If
        ' Frame 3151 goes under root index 4 and is shown only when it is longer than 10
        ' characters.
        TRAME_3151 = read_trame_2C_3151()
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: (Defaut M) " + TRAME_3151
            ' Starts at 21, three characters before the first fault field at 24, keeping the same
            ' spacing.
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Selection Salve 2:   " + Mid(TRAME_3151, 21, 2)
            ' Fault bytes are read every three characters, from 24 up to 63. That is (63 - 24) / 3
            ' + 1 = 14 fields, one per line from here to index 15. Moving one offset without
            ' moving the rest shifts the byte shown.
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
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "Interprétation du systeme DPP:    " + Mid(TRAME_3151, 60, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "Etat defauts fugitives satellites avant:    " + Mid(TRAME_3151, 63, 2)
        End If
        ' Frame 3152 is shown only as raw text on root 5; none of its fields are split out.
        TRAME_3152 = read_trame_2C_3152()
        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152: (Defaut P) " + TRAME_3152
        End If
        '--------------------------------------------------------------------------------
        ' The lamps take their bits from this unit's frames 3151 and 3150, read above.
        Form2.L1G = "1"
        Form2.L1D = "1"
        Form2.L2G = "1"
        Form2.L2D = "0"
        Form2.L3G = "0"
        Form2.L3D = "0"
        Form2.L4G = "0"
        Form2.L4D = "0"
        Form2.L5G = "0"
        Form2.L5D = "0"
        ' These lines lie outside the length checks above, so binval receives whatever Mid
        ' returns, including an empty string for a short or empty frame.
        Form2.L6G = binval(Mid(TRAME_3151, 24, 2), 3)
        ' L6D and L10G are given the same byte from position 24 and the same bit argument 1, so
        ' they always match.
        Form2.L6D = binval(Mid(TRAME_3151, 24, 2), 1)
        Form2.L7G = "0"
        Form2.L7D = "0"
        ' The byte at position 30 is the permanent pretensioner field; L8G takes bit argument 7
        ' and L9G bit argument 3.
        Form2.L8G = binval(Mid(TRAME_3151, 30, 2), 7)
        Form2.L8D = "0"
        Form2.L9G = binval(Mid(TRAME_3151, 30, 2), 3)
        Form2.L9D = "0"
        Form2.L10G = binval(Mid(TRAME_3151, 24, 2), 1)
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
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = "0"
        Form2.L18G = "0"
        Form2.L18D = "0"
        ' Uses the identification frame at position 48, which is the same byte that
        ' Fill_Fiche_48_F shows as "Configuration du systeme".
        Form2.L19G = binval(Mid(TRAME_ID, 48, 2), 7)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"

        '-------------------------------------------------------------
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_ID + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3151 + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3152 + vbCrLf
    End Sub


End Module
