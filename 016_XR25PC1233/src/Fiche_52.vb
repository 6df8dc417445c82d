''' <summary>
''' Drives the diagnostic page for the unit at address 38. Init_Fiche_52 opens the session and
''' starts the form's timers, and Tree_Fiche_52 builds the empty tree and the command grid.
''' Fill_Fiche_52_F reads frames 3150 and 3151 and writes their fields into that tree and into the
''' form's L flag pairs. OUTPUT_FICHE_52 sends a fixed frame for a clicked grid row, and
''' key_fiche_52 acknowledges key codes. State is shared through Form2 and module-level variables
''' such as TRAME_ID, TRAME_3151 and keywords. Tree_Fiche_52 must run on an empty tree and grid
''' before Fill_Fiche_52_F or OUTPUT_FICHE_52, because both address nodes and rows by fixed index.
''' </summary>
Module Fiche_52

    ''' <summary>
    ''' Opens the session with the unit at address 38 and records its keyword reply. The handshake
    ''' steps run in sequence with short sleeps between them. The four timers are enabled only at
    ''' the end, so nothing they drive starts before the reply and the read_trame_id frame have been
    ''' read.
    ''' </summary>
    Public Sub Init_Fiche_52()
        ' Intervals are in milliseconds, so these limits are 2 s and 4 s; they are set before the
        ' timers are enabled further down.
        Form2.Timer4A.Interval = 2000 'Temps d'inactivité max
        Form2.Timer5A.Interval = 4000 '4000 fonctionne  car délai sur la ligne  OBD trop long

        ' The address string "38" is used here, in the dialog call, in TextBox_Ad and in the tree
        ' header, so all of them must change together.
        word1 = init_a("38")
        dialog(10400, "38", word1)   ' 2,(37)
        ' The 300 ms pause comes before wait_00 and the reply read; read_line_obd2 is given "> "
        ' and its result becomes keywords, shown later in TextBox_Kw.
        System.Threading.Thread.Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ") '(mots clés 2A 07)
        System.Threading.Thread.Sleep(50)
        ' read_trame_id runs after the keyword read and a 50 ms pause, still before any timer is
        ' enabled.
        read_trame_id()
        Form2.Timer4A.Enabled = True 'comptage temps OBD
        Form2.Timer5A.Enabled = True 'Comptage temps NON ENVOI
        Form2.Timer1.Enabled = True 'Lit buffer max speed wagon
        Form2.Timer2.Enabled = True 'Display mesure
        Form2.ComboBox_Soft.Text = "Ultrasonic Alarm"
        Form2.TextBox_Ad.Text = "38"
        Form2.TextBox_Kw.Text = keywords
    End Sub

    ''' <summary>
    ''' Builds the tree layout and command list that the other routines here index by position.
    ''' TREE_OBD is assumed empty on entry: the three header nodes take indexes 0 to 2, so frame
    ''' 3150 becomes Nodes(3) and frame 3151 becomes Nodes(4), the indexes Fill_Fiche_52_F writes
    ''' to. Adding or removing a top-level node above them shifts those indexes.
    ''' </summary>
    Public Sub Tree_Fiche_52()
        ' The address and keyword labels are fixed text. They do not reflect the keywords actually
        ' read in Init_Fiche_52, which appear only in TextBox_Kw.
        Form2.TREE_OBD.Nodes.Add("Addres: 38")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 2A")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 07")

        ' Identifiant
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        ' Child 0 holds the identifier text and has no children, so the four configuration values
        ' are children 1 to 4. Each configuration node gets exactly eight children, one for each
        ' position 1 to 8 that Fill_Fiche_52_F passes to binval (child k shows position k+1).
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration 1:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("Type configuration &b:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("Type configuration &B:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration 2:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("Resistance switch/ 0 1 switch:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration 3:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("No siren:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("Siren with codeline /0 Siren with lock:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration 4:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("Config 1/2 generation:")

        ' Etat des entrées
        Form2.TREE_OBD.Nodes.Add("Trame 3151: ")
        ' Frame 3151 gets six children: the input value, one fault value and four alarm state
        ' values, each with eight children in the same position order as above.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat des entrées:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("+ACC:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Standby:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Interior switch off:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Front/Rear open:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Door open:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Bonnet open:")

        'Defaut 1
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut 1:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Connection sirene:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Connection switch:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat des alarm 1:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Ultrasonic connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Siren connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Switch connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("+APC connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Ultrasonic:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Bonnet/rear:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Door:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Bonnet:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat des alarm 2:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Ultrasonic connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Siren connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Switch connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("+APC connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Ultrasonic:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Bonnet/rear:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Door:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Bonnet:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat des alarm 3:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Ultrasonic connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Siren connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Switch connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("+APC connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Ultrasonic:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Bonnet/rear:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Door:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Bonnet:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat des alarm 4:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Ultrasonic connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Siren connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Switch connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("+APC connection:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Ultrasonic:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Bonnet/rear:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Door:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("Bonnet:")

        ' The row order here is the row index that OUTPUT_FICHE_52 tests: row 0 is "45" and row 10
        ' is "6102". Inserting or reordering rows without updating that routine sends the wrong
        ' frame. The first column holds the command bytes that appear inside each frame sent
        ' there.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("400100", "Config type 1", "-")
        Form2.Grid_OBD_Op.Rows.Add("400101", "Config type 2", "-")
        Form2.Grid_OBD_Op.Rows.Add("400102", "Config type 3", "-")
        Form2.Grid_OBD_Op.Rows.Add("400103", "Config type 4", "-")
        Form2.Grid_OBD_Op.Rows.Add("4501", "Clear", "-")
        Form2.Grid_OBD_Op.Rows.Add("4502", "Clear", "-")
        Form2.Grid_OBD_Op.Rows.Add("6100", "Blinkers", "-")
        Form2.Grid_OBD_Op.Rows.Add("6101", "Siren", "-")
        Form2.Grid_OBD_Op.Rows.Add("6102", "Claxon", "-")
    End Sub

    ''' <summary>
    ''' Reads both frames into TRAME_ID and TRAME_3151, then copies their fields into the nodes
    ''' built by Tree_Fiche_52 and into the L flag pairs. The frame text is sliced with Mid$ at
    ''' fixed 1-based positions three characters apart (24, 27, 30, ...), and each slice is a
    ''' two-character value. Any change in the reply layout moves every slice.
    ''' </summary>
    Public Sub Fill_Fiche_52_F()
        TRAME_ID = read_trame_id_293150()
        TRAME_3151 = read_trame_293151()
        ' Identifiant
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            ' The 14 characters from position 24 form the identifier; the four configuration
            ' values follow at positions 39, 42, 45 and 48.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "No Renault:  " & Mid$(TRAME_ID, 24, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Configuration 1:  " & Mid$(TRAME_ID, 39, 2)
            ' Each child receives binval of the same two-character value with positions 1 to 8 in
            ' turn, matching the eight children added in Tree_Fiche_52.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(0).Text = "-:  " & binval(Mid$(TRAME_ID, 39, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(1).Text = "-:  " & binval(Mid$(TRAME_ID, 39, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(2).Text = "-:  " & binval(Mid$(TRAME_ID, 39, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(3).Text = "-:  " & binval(Mid$(TRAME_ID, 39, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(4).Text = "-:  " & binval(Mid$(TRAME_ID, 39, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(5).Text = "-:  " & binval(Mid$(TRAME_ID, 39, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(6).Text = "Type configuration &b:  " & binval(Mid$(TRAME_ID, 39, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(7).Text = "Type configuration &B:  " & binval(Mid$(TRAME_ID, 39, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Configuration 2:  " & Mid$(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(0).Text = "-:  " & binval(Mid$(TRAME_ID, 42, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(1).Text = "-:  " & binval(Mid$(TRAME_ID, 42, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(2).Text = "-:  " & binval(Mid$(TRAME_ID, 42, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(3).Text = "-:  " & binval(Mid$(TRAME_ID, 42, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(4).Text = "-:  " & binval(Mid$(TRAME_ID, 42, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(5).Text = "-:  " & binval(Mid$(TRAME_ID, 42, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(6).Text = "-:  " & binval(Mid$(TRAME_ID, 42, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(7).Text = "Resistance switch/ 0 1 switch:  " & binval(Mid$(TRAME_ID, 42, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Configuration 3:  " & Mid$(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(0).Text = "-:  " & binval(Mid$(TRAME_ID, 45, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(1).Text = "-:  " & binval(Mid$(TRAME_ID, 45, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(2).Text = "-:  " & binval(Mid$(TRAME_ID, 45, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(3).Text = "-:  " & binval(Mid$(TRAME_ID, 45, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(4).Text = "-:  " & binval(Mid$(TRAME_ID, 45, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(5).Text = "-:  " & binval(Mid$(TRAME_ID, 45, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(6).Text = "No siren:  " & binval(Mid$(TRAME_ID, 45, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(7).Text = "Siren with codeline /0 Siren with lock:  " & binval(Mid$(TRAME_ID, 45, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Configuration 4:  " & Mid$(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(0).Text = "-:  " & binval(Mid$(TRAME_ID, 48, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(1).Text = "-:  " & binval(Mid$(TRAME_ID, 48, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(2).Text = "-:  " & binval(Mid$(TRAME_ID, 48, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(3).Text = "-:  " & binval(Mid$(TRAME_ID, 48, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(4).Text = "-:  " & binval(Mid$(TRAME_ID, 48, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(5).Text = "-:  " & binval(Mid$(TRAME_ID, 48, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(6).Text = "-:  " & binval(Mid$(TRAME_ID, 48, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(7).Text = "Config 1/2 generation:  " & binval(Mid$(TRAME_ID, 48, 2), 8)
        End If

        ' Etat des entrées
        If Len(TRAME_3151) > 10 Then
            ' Fields of frame 3151 start at 24 and follow every three characters up to 39: the
            ' inputs, the fault value, then the four alarm state values.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: " & TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Etat des entrées:  " & Mid$(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(0).Text = "+APC:  " & binval(Mid$(TRAME_3151, 24, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(1).Text = "+ACC:  " & binval(Mid$(TRAME_3151, 24, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(2).Text = "Standby:  " & binval(Mid$(TRAME_3151, 24, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(3).Text = "Interior switch off:" & binval(Mid$(TRAME_3151, 24, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(4).Text = "-:  " & binval(Mid$(TRAME_3151, 24, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(5).Text = "Front/Rear open:  " & binval(Mid$(TRAME_3151, 24, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(6).Text = "Door open:  " & binval(Mid$(TRAME_3151, 24, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(7).Text = "Bonnet open:  " & binval(Mid$(TRAME_3151, 24, 2), 8)

            'Defaut 1
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Defaut 1:  " & Mid$(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(0).Text = "-:  " & binval(Mid$(TRAME_3151, 27, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(1).Text = "-:  " & binval(Mid$(TRAME_3151, 27, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(2).Text = "Connection sirene:  " & binval(Mid$(TRAME_3151, 27, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(3).Text = "Connection switch:" & binval(Mid$(TRAME_3151, 27, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(4).Text = "-:  " & binval(Mid$(TRAME_3151, 27, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(5).Text = "-:  " & binval(Mid$(TRAME_3151, 27, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(6).Text = "-:  " & binval(Mid$(TRAME_3151, 27, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(7).Text = "-:  " & binval(Mid$(TRAME_3151, 27, 2), 8)

            'Defaut 2
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Etat des alarm 1:  " & Mid$(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(0).Text = "Ultrasonic connection:  " & binval(Mid$(TRAME_3151, 30, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(1).Text = "Siren connection:  " & binval(Mid$(TRAME_3151, 30, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(2).Text = "Switch connection:  " & binval(Mid$(TRAME_3151, 30, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(3).Text = "+APC connection:" & binval(Mid$(TRAME_3151, 30, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(4).Text = "Ultrasonic:  " & binval(Mid$(TRAME_3151, 30, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(5).Text = "Bonnet/rear:  " & binval(Mid$(TRAME_3151, 30, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(6).Text = "Door:  " & binval(Mid$(TRAME_3151, 30, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(7).Text = "Bonnet:  " & binval(Mid$(TRAME_3151, 30, 2), 8)


            'Defaut 3
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Etat des alarm 2:  " & Mid$(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(0).Text = "Ultrasonic connection:  " & binval(Mid$(TRAME_3151, 33, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(1).Text = "Siren connection:  " & binval(Mid$(TRAME_3151, 33, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(2).Text = "Switch connection:  " & binval(Mid$(TRAME_3151, 33, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(3).Text = "+APC connection:" & binval(Mid$(TRAME_3151, 33, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(4).Text = "Ultrasonic:  " & binval(Mid$(TRAME_3151, 33, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(5).Text = "Bonnet/rear:  " & binval(Mid$(TRAME_3151, 33, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(6).Text = "Door:  " & binval(Mid$(TRAME_3151, 33, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(7).Text = "Bonnet:  " & binval(Mid$(TRAME_3151, 33, 2), 8)

            'Defaut 4
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Etat des alarm 3:  " & Mid$(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(0).Text = "Ultrasonic connection:  " & binval(Mid$(TRAME_3151, 36, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(1).Text = "Siren connection:  " & binval(Mid$(TRAME_3151, 36, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(2).Text = "Switch connection:  " & binval(Mid$(TRAME_3151, 36, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(3).Text = "+APC connection:" & binval(Mid$(TRAME_3151, 36, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(4).Text = "Ultrasonic:  " & binval(Mid$(TRAME_3151, 36, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(5).Text = "Bonnet/rear:  " & binval(Mid$(TRAME_3151, 36, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(6).Text = "Door:  " & binval(Mid$(TRAME_3151, 36, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(7).Text = "Bonnet:  " & binval(Mid$(TRAME_3151, 36, 2), 8)

            'Defaut 5
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Etat des alarm 4:  " & Mid$(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(0).Text = "Ultrasonic connection:  " & binval(Mid$(TRAME_3151, 39, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(1).Text = "Siren connection:  " & binval(Mid$(TRAME_3151, 39, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(2).Text = "Switch connection:  " & binval(Mid$(TRAME_3151, 39, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(3).Text = "+APC connection:" & binval(Mid$(TRAME_3151, 39, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(4).Text = "Ultrasonic:  " & binval(Mid$(TRAME_3151, 39, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(5).Text = "Bonnet/rear:  " & binval(Mid$(TRAME_3151, 39, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(6).Text = "Door:  " & binval(Mid$(TRAME_3151, 39, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(7).Text = "Bonnet:  " & binval(Mid$(TRAME_3151, 39, 2), 8)
        End If

        ' The L flag pairs are set outside both length guards, so they are refreshed on every call
        ' even when a frame was too short; in that case Mid$ returns a shorter or empty string
        ' rather than failing. Each pair takes one position of a value or a fixed "0"/"1", and the
        ' order does not follow the bit order: for example, L3G uses position 2 of the value at 30
        ' while L3D uses position 7.
        Form2.L1G = binval(Mid$(TRAME_3151, 27, 2), 4)
        Form2.L1D = "1"
        Form2.L2G = binval(Mid$(TRAME_3151, 27, 2), 3)
        Form2.L2D = "0"
        Form2.L3G = binval(Mid$(TRAME_3151, 30, 2), 2)
        Form2.L3D = binval(Mid$(TRAME_3151, 30, 2), 7)
        Form2.L4G = binval(Mid$(TRAME_3151, 30, 2), 8)
        Form2.L4D = binval(Mid$(TRAME_3151, 30, 2), 5)
        Form2.L5G = binval(Mid$(TRAME_3151, 30, 2), 1)
        Form2.L5D = binval(Mid$(TRAME_3151, 30, 2), 6)
        Form2.L6G = binval(Mid$(TRAME_3151, 30, 2), 4)
        Form2.L6D = binval(Mid$(TRAME_3151, 30, 2), 3)
        ' From L7 on, the pairs draw on the input value at position 24 of frame 3151.
        Form2.L7G = binval(Mid$(TRAME_3151, 24, 2), 1)
        Form2.L7D = binval(Mid$(TRAME_3151, 24, 2), 2)

        Form2.L8G = binval(Mid$(TRAME_3151, 24, 2), 4)
        Form2.L8D = "0"
        Form2.L9G = binval(Mid$(TRAME_3151, 24, 2), 6)
        Form2.L9D = binval(Mid$(TRAME_3151, 24, 2), 7)
        Form2.L10G = binval(Mid$(TRAME_3151, 24, 2), 8)
        Form2.L10D = "0"
        Form2.L11G = binval(Mid$(TRAME_3151, 24, 2), 5)
        Form2.L11D = "0"
        Form2.L12G = binval(Mid$(TRAME_3151, 24, 2), 3)
        Form2.L12D = "0"
        ' L13 has no source in either frame; both halves are set to "0".
        Form2.L13G = "0"
        Form2.L13D = "0"
        ' L14G, L14D, L15G and L15D act as a one-of-four selector on the configuration value at
        ' 39. "00" sets L14G, "01" sets L15G, "02" sets L15D and "03" sets L14D to "1", leaving
        ' the other three at "0". Any other value, or an empty slice from a short frame, leaves
        ' all four at "0".
        If Mid$(TRAME_ID, 39, 2) = "00" Then Form2.L14G = "1" Else Form2.L14G = "0"
        If Mid$(TRAME_ID, 39, 2) = "03" Then Form2.L14D = "1" Else Form2.L14D = "0"
        If Mid$(TRAME_ID, 39, 2) = "01" Then Form2.L15G = "1" Else Form2.L15G = "0"
        If Mid$(TRAME_ID, 39, 2) = "02" Then Form2.L15D = "1" Else Form2.L15D = "0"
        ' L16G copies position 8 of the value at 42, and L17G is "1" exactly when that position
        ' reads "0", so the two show opposite states whenever binval returns "0" or "1".
        Form2.L16G = binval(Mid$(TRAME_ID, 42, 2), 8)
        Form2.L16D = "0"
        If binval(Mid$(TRAME_ID, 42, 2), 8) = "0" Then Form2.L17G = "1" Else Form2.L17G = "0"
        Form2.L17D = "0"
        ' For the configuration value at 45, "01" sets L18G, "00" sets L19G and "02" sets L19D;
        ' any other value leaves all three at "0".
        If Mid$(TRAME_ID, 45, 2) = "01" Then Form2.L18G = "1" Else Form2.L18G = "0"
        Form2.L18D = "0"
        If Mid$(TRAME_ID, 45, 2) = "00" Then Form2.L19G = "1" Else Form2.L19G = "0"
        If Mid$(TRAME_ID, 45, 2) = "02" Then Form2.L19D = "1" Else Form2.L19D = "0"
        ' Same pairing as L16G/L17G, on position 8 of the value at 48: L20G copies it and L20D is
        ' "1" only when it reads "0".
        Form2.L20G = binval(Mid$(TRAME_ID, 48, 2), 8)
        If binval(Mid$(TRAME_ID, 48, 2), 8) = "0" Then Form2.L20D = "1" Else Form2.L20D = "0"
    End Sub

    ''' <summary>
    ''' Handles a click in the command grid: only column 4 acts, and the row index picks one fixed
    ''' frame, following the row order added in Tree_Fiche_52. Each frame is a leading byte, the
    ''' row's command bytes and a trailing byte. In every frame here, the leading byte counts the
    ''' bytes after it and the trailing byte equals the low byte of the sum of all bytes before it.
    ''' For row 2, 04+40+01+00 = 45, giving "0440010045". A new row needs a frame built the same
    ''' way. Clicks in other columns, or on rows beyond 10, send nothing.
    ''' </summary>
    Public Sub OUTPUT_FICHE_52(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Only the row number differs between these conditions, so at most one frame is sent per
        ' click even though And evaluates both sides.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then write_trame("024547") ' effacement eeprom
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then write_trame("023F41") 'End program

        If e.ColumnIndex = 4 And e.RowIndex = 2 Then write_trame("0440010045") ' Config type 1
        If e.ColumnIndex = 4 And e.RowIndex = 3 Then write_trame("0440010146") ' Config type 2
        If e.ColumnIndex = 4 And e.RowIndex = 4 Then write_trame("0440010247") ' Config type 3 
        If e.ColumnIndex = 4 And e.RowIndex = 5 Then write_trame("0440010348") ' Config type 4
        ' Rows 6 and 7 are both labelled Clear in the grid but send different values after 45, 01
        ' and 02.
        If e.ColumnIndex = 4 And e.RowIndex = 6 Then write_trame("03450149") ' clear stored alarms
        If e.ColumnIndex = 4 And e.RowIndex = 7 Then write_trame("0345024A") ' clear stored alarms
        ' Rows 8 to 10 send 61 followed by 00, 01 or 02; for example, 03+61+01 = 65 gives
        ' "03610165".
        If e.ColumnIndex = 4 And e.RowIndex = 8 Then write_trame("03610064") ' Blinkers    
        If e.ColumnIndex = 4 And e.RowIndex = 9 Then write_trame("03610165") ' Siren        
        If e.ColumnIndex = 4 And e.RowIndex = 10 Then write_trame("03610266") ' claxon

    End Sub

    ''' <summary>
    ''' Acknowledges a fixed set of key codes held in Form2.key_c: a matching code triggers Beep and
    ''' is replaced by a single space, which marks it as consumed. The tests run one after another
    ''' on the value as already reset, so at most one beep happens per call. Codes not listed here
    ''' are left in key_c unchanged.
    ''' </summary>
    Public Sub key_fiche_52()
        If Form2.key_c = "G03*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G04*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G05*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G06*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G23*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G24*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G25*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G26*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G20*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G21*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G22*" Then
            Beep()
            Form2.key_c = " "
        End If
        ' The G30 codes carry a second field between asterisks, and each of the values 1 to 4 is
        ' matched as a whole string, so a code such as "G30*5*" is not acknowledged.
        If Form2.key_c = "G30*1*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G30*2*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G30*3*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G30*4*" Then
            Beep()
            Form2.key_c = " "
        End If
    End Sub

End Module
