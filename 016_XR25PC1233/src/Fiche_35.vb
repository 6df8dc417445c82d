''' <summary>
''' Runs one diagnostic profile on Form2. It opens the session at address 6E, builds tree nodes and
''' grid rows for an identification frame (3150) and a live-data frame (3151), refreshes them from
''' those frames, and sends command frames when a grid cell is clicked or a key code arrives.
''' Init_Fiche_35 does the opening exchange. Tree_Fiche_35 must run before Fill_Fiche_35_F, because
''' Fill writes into tree nodes and grid rows by fixed index. Fill treats each frame as
''' space-separated hex text and takes single bytes by character position. It scales some bytes into
''' readings and splits the flag bytes into bit strings that set the L..G/L..D fields on Form2.
''' Shared state lives in Form2 controls and in variables such as TRAME_ID, TRAME_3151 and the
''' flg/etain bit strings.
''' </summary>
Module Fiche_35
    ''' <summary>
    ''' Builds the init word for address 6E and sends it through dialog. After a pause and wait_00,
    ''' it reads the keyword reply up to the "&gt; " prompt, then one identification frame, and
    ''' finally fills the session text boxes. The sleeps set the pacing between steps, so changing
    ''' them changes how long the other side has to answer before each read starts.
    ''' </summary>
    Public Sub Init_Fiche_35()
        ' Once re-enabled at the end of this method, Timer4A ticks every 2000 ms and Timer5A every
        ' 4000 ms.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        Form2.Timer4A.Enabled = False
        Form2.Timer5A.Enabled = False
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' word1 from init_a goes straight to dialog together with 10400 and the same 6E address.
        ' The 10400 figure also heads the TextBox_Bd text set at the end.
        word1 = init_a("6E")
        dialog(10400, "6E", word1)
        Threading.Thread.Sleep(800)
        wait_00()
        ' keywords keeps the raw reply text. It is shown in TextBox_Kw and searched below for the
        ' 7A 85 pair.
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(200)
        idcom = read_trame_id_ae3150()

        ' The timers restart only after every read above has returned, so no tick is raised while
        ' the exchange is in progress.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "6E"
        Form2.TextBox_Kw.Text = keywords
        ' The reply is space-separated hex, so each byte takes three characters. The pair is
        ' looked for at character 9 and at character 12, one byte further on, and either match
        ' selects AD 4.2. If neither matches, ComboBox_Soft keeps the text it already had.
        If Mid(keywords, 9, 5) = "7A 85" Or Mid(keywords, 12, 5) = "7A 85" Then
            Threading.Thread.Sleep(50)
            Form2.ComboBox_Soft.Text = "AD 4.2"
        End If

        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub
    ''' <summary>
    ''' Builds the display skeleton that Fill_Fiche_35_F addresses purely by position, so the order
    ''' of the Add calls is binding. Root nodes 0 to 2 are the address and keyword labels, node 3
    ''' holds the 3150 fields and node 4 the 3151 fields. Calling this twice appends duplicates
    ''' rather than replacing anything.
    ''' </summary>
    Public Sub Tree_Fiche_35()
        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 7A")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 85")
        ' Node 3 gets thirteen children, one for each field Fill writes, while Grid_OBD_ID below
        ' gets rows for the first eight only.
        Form2.TREE_OBD.Nodes.Add("Trame 3150 (identification) :")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero fournisseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero programme:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero version soft:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Shift lever position:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Position pedale:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")

        Form2.Grid_OBD_ID.Rows.Add("0", "Reference Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Numero fournisseur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Numero programme", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Numero version soft", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Numero calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "FLGPP9", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Configuration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Shift lever position", "-", "-")

        ' Children 0 to 12 of node 4 are scaled readings, and children 13 to 31 are status and
        ' flag bytes. Fill writes child n from the byte at character 36 + 3n of the 3151 text; for
        ' example, child 18 (FLGPP1) reads character 90.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Voltage:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime boite:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime turbine:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime motor:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Couple moteur:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Couple effectiv:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add(":")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Temperature d'huile:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Turbo control:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Pressure d'huile:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat0:")
        ' Each bit-field node gets eight children, one per bit of its byte. The loops further down
        ' copy these labels into Grid_OBD_FP.
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Antislip:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("Drivestyle:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Temps control:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Selected drive:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        ' FLGPP and FLGPM bytes come in pairs, 1 to 6, at children 18/19 up to 28/29, with
        ' identical label sets. Fill takes a bit's value from the P byte and uses the M byte of
        ' the same pair to decide whether Timer2 state overrides it.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("OIL PRESS:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("OIL TEMP:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("SELECTOR:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("THROTTLE CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OIL PRESS:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OIL TEMP:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("SELECTOR:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("THROTTLE CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("HEATING ELEMENTS CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("HEATING ELEMENTS CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("TORQUE WEAKENING CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("TORQUE WEAKENING CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("AIRCON CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("AIRCON CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("HEATING ELEMENTS CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("HEATING ELEMENTS CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("TORQUE WEAKENING CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("TORQUE WEAKENING CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("AIRCON CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("AIRCON CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("CALCULATOR DEFECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("CALCULATOR DEFECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("+ ELEMENTS:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("CALCULATOR DEFECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("CALCULATOR DEFECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("+ ELEMENTS:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EK4-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EK4-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EK3-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EK3-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EK2-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EK2-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EK1-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EK1-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK4-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK4-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK3-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK3-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK2-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK2-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK1-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK1-CC:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("EVS5 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("EVS5 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM6:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("EVS5 CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("EVS5 CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("EK4:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("EK3:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("EK2:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("EK1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("PG/PL:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")

        ' These twelve loops copy the eight child labels of children 18 to 29 into Grid_OBD_FP.
        ' That gives 96 rows in the order FLGPP1, FLGPM1 up to FLGPM6, so row 8k + y holds bit
        ' label y of flag byte k. The labels must already exist, which is why the loops follow the
        ' Add calls.
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes(y).Text, "-", "&B")
        Next y


        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(y).Text, "-", "&B")
        Next y

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(y).Text, "-", "&B")
        Next y

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP3", Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM3", Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(y).Text, "-", "&B")
        Next y

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP4", Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM4", Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(y).Text, "-", "&B")
        Next y

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP5", Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM5", Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(y).Text, "-", "&B")
        Next y

        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP6", Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM6", Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes(y).Text, "-", "&B")
        Next y

        ' These are eleven rows, 0 to 10. Fill writes column 2 of each by row index, so this order
        ' decides which decoded byte lands in which row.
        Form2.Grid_OBD_PL.Rows.Add("#01", "Gear selected", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Load", "-", "Nm")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Pressure d'huile", "-", "Bar")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Temperature d'huile", "-", "C")
        Form2.Grid_OBD_PL.Rows.Add("#05", "Régime boite", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#06", "Régime moteur", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#07", "Régime turbine", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#08", "Voltage", "-", "V")
        Form2.Grid_OBD_PL.Rows.Add("#11", "Control signal turbo", "-", "%")
        Form2.Grid_OBD_PL.Rows.Add("#12", "Load adapted", "-", "Nm")
        Form2.Grid_OBD_PL.Rows.Add("#13", "Ralenti signal", "-", "mS")

        ' Each row's first column matches the middle bytes of the frame OUTPUT_FICHE_35 sends for
        ' the same row index. For example, row 2 shows 400002 and sends 04 40 00 02 46.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("400002", "Config with aircon", "-")
        Form2.Grid_OBD_Op.Rows.Add("4500", "PG/PL Read", "-")
        Form2.Grid_OBD_Op.Rows.Add("610001", "Mil light", "-")
    End Sub
    ''' <summary>
    ''' Refresh pass. Each run reads a fresh 3150 frame and a fresh 3151 frame, and updates the tree
    ''' and grids only when a frame is long enough for every field it reads. It then derives the L
    ''' fields on Form2 from the flag and status bytes.
    ''' </summary>
    Public Sub Fill_Fiche_35_F()
        TRAME_ID = read_trame_id_ae3150()
        ' Fields start at character 36, three characters per byte. The last read starts at
        ' character 84 for two characters, so at least 85 characters are needed. A shorter or
        ' failed read leaves the previous values on screen.
        If Len(TRAME_ID) > 84 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150 (identification):" + TRAME_ID
            ' The reference spans 14 characters, five bytes with their separating spaces (36 to
            ' 49). The next field therefore starts at 51, keeping the step of 3.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Reference Renault:" + Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Numero fournisseur:" + Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Numero programme:" + Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Numero version soft:" + Mid(TRAME_ID, 57, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Numero calibration:" + Mid(TRAME_ID, 60, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "FLGPP9:" + Mid(TRAME_ID, 63, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Configuration" + Mid(TRAME_ID, 66, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Shift lever position:" + Mid(TRAME_ID, 69, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Position pedale:" + Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Configuration:" + Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Configuration:" + Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "Configuration:" + Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(12).Text = "Configuration:" + Mid(TRAME_ID, 84, 2)

            ' The grid repeats the first eight fields with the same offsets and order as nodes 0
            ' to 7.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 36, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 51, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 54, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 57, 2)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 60, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 63, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 66, 2)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 69, 2)
        End If
        ' The live frame is read whether or not the identification frame passed its check, because
        ' the two blocks are independent.
        TRAME_3151 = read_trame_ae3151()
        Dim etat As String = ""
        ' The last byte read, Etat2, starts at character 129 (36 + 3 × 31), so at least 130
        ' characters are needed.
        If Len(TRAME_3151) > 129 Then
            ' Each reading is one byte as two hex digits, turned into a number by CDec on the
            ' &h-prefixed text and then scaled. For example, 8C is 140, and × 0.1 gives 14.0 under
            ' the #00.0 pattern.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Voltage:" + Format(CDec("&h" + Mid(TRAME_3151, 36, 2)) * 0.1, "#00.0")
            ' Speeds are the byte × 32, so they range from 0 to 255 × 32 = 8160. For example, 1F
            ' gives 31 × 32 = 992, shown as 0992 by #0000.
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Régime boite:" + Format(CDec("&h" + Mid(TRAME_3151, 39, 2)) * 32, "#0000")
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Régime turbine:" + Format(CDec("&h" + Mid(TRAME_3151, 42, 2)) * 32, "#0000")
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Régime motor:" + Format(CDec("&h" + Mid(TRAME_3151, 45, 2)) * 32, "#0000")
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Vitesse:" + Format(CDec("&h" + Mid(TRAME_3151, 48, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "-:" + Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Couple moteur:" + Format(CDec("&h" + Mid(TRAME_3151, 54, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "Couple effectiv:" + Format(CDec("&h" + Mid(TRAME_3151, 57, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "-:" + Format(CDec("&h" + Mid(TRAME_3151, 60, 2)), "#000")
            ' Temperature is the byte minus 50. For example, 78 is 120 and gives 70, shown as
            ' 070.0, while any byte below 32 hex (50) gives a negative value.
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "Temperature d'huile:" + Format(CDec("&h" + Mid(TRAME_3151, 63, 2)) * 1 - 50, "#000.0")
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "Turbo control:" + Format(CDec("&h" + Mid(TRAME_3151, 66, 2)) * 0.4, "#000")
            ' At a step of 0.05, the #000 pattern shows whole units only. For example, 64 (100)
            ' shows as 005, and bytes 0 to 9 (at most 0.45) show as 000.
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "Pressure d'huile:" + Format(CDec("&h" + Mid(TRAME_3151, 69, 2)) * 0.05, "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "-:" + Format(CDec("&h" + Mid(TRAME_3151, 72, 2)), "#000")

            ' Status bytes are shown as raw hex here, and their bits are split further down
            ' through HexToBin.
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "Etat0:" + Mid(TRAME_3151, 75, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "Temps control:" + Format(CDec("&h" + Mid(TRAME_3151, 78, 2)) * 0.4, "#000")

            ' The two hex characters are compared as text. Only the listed single-bit values
            ' match. Any other value leaves etat empty, and the label ends at the colon.
            If Mid(TRAME_3151, 81, 2) = "00" Then etat = "3Hr.0"
            If Mid(TRAME_3151, 81, 2) = "01" Then etat = "3Hr.r"
            If Mid(TRAME_3151, 81, 2) = "02" Then etat = "3Hr.n"
            If Mid(TRAME_3151, 81, 2) = "04" Then etat = "3Hr.n"
            If Mid(TRAME_3151, 81, 2) = "08" Then etat = "3Hr.3"
            If Mid(TRAME_3151, 81, 2) = "10" Then etat = "3Hr.2"
            If Mid(TRAME_3151, 81, 2) = "20" Then etat = "3Hr.1"
            If Mid(TRAME_3151, 81, 2) = "40" Then etat = "3Hr.P"

            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "Selected drive:" + etat
            Form2.TREE_OBD.Nodes(4).Nodes(16).Text = "-:" + Mid(TRAME_3151, 84, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Text = "-:" + Mid(TRAME_3151, 87, 2)
            ' Flag bytes also appear as raw hex, each at 36 + 3n for its child index n.
            Form2.TREE_OBD.Nodes(4).Nodes(18).Text = "FLGPP1:" + Mid(TRAME_3151, 90, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Text = "FLGPM1:" + Mid(TRAME_3151, 93, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Text = "FLGPP2:" + Mid(TRAME_3151, 96, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Text = "FLGPM2:" + Mid(TRAME_3151, 99, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Text = "FLGPP3:" + Mid(TRAME_3151, 102, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Text = "FLGPM3:" + Mid(TRAME_3151, 105, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Text = "FLGPP4:" + Mid(TRAME_3151, 108, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Text = "FLGPM4:" + Mid(TRAME_3151, 111, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Text = "FLGPP5:" + Mid(TRAME_3151, 114, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Text = "FLGPM5:" + Mid(TRAME_3151, 117, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Text = "FLGPP6:" + Mid(TRAME_3151, 120, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(29).Text = "FLGPM6:" + Mid(TRAME_3151, 123, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(30).Text = "Etat1:" + Mid(TRAME_3151, 126, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(31).Text = "Etat2:" + Mid(TRAME_3151, 129, 2)

            ' The grid rows reuse bytes already decoded for the tree, each with its own scale. Row
            ' 0 takes the byte at 39 unscaled, row 4 applies the × 32 scale to the byte at 42, and
            ' row 7 repeats the voltage decode.
            Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 39, 2)), "#000")
            Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 54, 2)), "#000")
            Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 69, 2)) * 0.05, "#000")
            Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 63, 2)) * 1 - 50, "#000.0")
            Form2.Grid_OBD_PL.Rows(4).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 42, 2)) * 32, "#0000")
            Form2.Grid_OBD_PL.Rows(5).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 48, 2)) * 32, "#0000")
            Form2.Grid_OBD_PL.Rows(6).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 45, 2)) * 32, "#0000")
            Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 36, 2)) * 0.1, "#00.0")
            Form2.Grid_OBD_PL.Rows(8).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 66, 2)) * 0.4, "#000")
            Form2.Grid_OBD_PL.Rows(9).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 57, 2)), "#000")
            Form2.Grid_OBD_PL.Rows(10).Cells(2).Value = Format(CDec("&h" + Mid(TRAME_3151, 78, 2)) * 0.4, "#000")

        End If
        ' These conversions run after the length check whatever its result. Mid returns an empty
        ' string when the start lies past the end of the text, so a frame shorter than these
        ' offsets hands HexToBin empty input. Characters of the results are taken below with Mid,
        ' position 1 being the first.
        etain0 = HexToBin(Mid(TRAME_3151, 75, 2))
        etain1 = HexToBin(Mid(TRAME_3151, 126, 2))
        etain2 = HexToBin(Mid(TRAME_3151, 129, 2))

        ' The twelve flag bytes alternate P and M at a step of three characters, from 90 to 123.
        flgp1 = HexToBin(Mid(TRAME_3151, 90, 2))
        flgm1 = HexToBin(Mid(TRAME_3151, 93, 2))
        flgp2 = HexToBin(Mid(TRAME_3151, 96, 2))
        flgm2 = HexToBin(Mid(TRAME_3151, 99, 2))
        flgp3 = HexToBin(Mid(TRAME_3151, 102, 2))
        flgm3 = HexToBin(Mid(TRAME_3151, 105, 2))
        flgp4 = HexToBin(Mid(TRAME_3151, 108, 2))
        flgm4 = HexToBin(Mid(TRAME_3151, 111, 2))
        flgp5 = HexToBin(Mid(TRAME_3151, 114, 2))
        flgm5 = HexToBin(Mid(TRAME_3151, 117, 2))
        flgp6 = HexToBin(Mid(TRAME_3151, 120, 2))
        flgm6 = HexToBin(Mid(TRAME_3151, 123, 2))


        ' Each L field is set to the text 0 or 1. Some are fixed, some copy one bit-string
        ' character, and the rest follow a two-stage rule. First the FLGPP byte decides; then,
        ' when the matching FLGPM bits are set, the result is replaced by 0 while Timer2 is
        ' enabled or by 1 while it is not.
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = Mid(flgp1, 4, 1)
        Form2.L2D = Mid(flgp1, 7, 1)

        Form2.L3G = Mid(flgp1, 3, 1)
        Form2.L3D = "0"

        Form2.L4G = Mid(flgp3, 8, 1)
        ' Either of the first two characters of flgp2 being 1 gives 1. For example, a bit string
        ' starting 01 gives 1 and one starting 00 gives 0.
        If Mid(flgp2, 1, 1) = "1" Or Mid(flgp2, 2, 1) = "1" Then
            Form2.L4D = "1"
        Else
            Form2.L4D = "0"
        End If
        ' Timer2.Enabled is a Boolean compared with the string 1, which converts to True, so this
        ' branch is taken while Timer2 runs. When the M bits are clear, neither branch runs and
        ' the FLGPP result above stands.
        If (Mid(flgm2, 1, 1) = "1" Or Mid(flgm2, 2, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L4D = "0"
        ElseIf Mid(flgm2, 1, 1) = "1" Or Mid(flgm2, 2, 1) = "1" Then
            Form2.L4D = "1"
        End If

        ' Single-bit fields start from one character of flgp1 and then get the same M-byte stage,
        ' here character 7 of flgm1.
        Form2.L5G = Mid(flgp1, 7, 1)
        If Mid(flgm1, 7, 1) = "1" And Form2.Timer2.Enabled = "1" Then
            Form2.L5G = "0"
        ElseIf Mid(flgm1, 7, 1) = "1" Then
            Form2.L5G = "1"
        End If

        ' Each pair of characters in flgp2 drives one field: 1 and 2 feed L4D, 3 and 4 feed L6G,
        ' and 5 and 6 feed L5D.
        If Mid(flgp2, 5, 1) = "1" Or Mid(flgp2, 6, 1) = "1" Then
            Form2.L5D = "1"
        Else
            Form2.L5D = "0"
        End If
        If (Mid(flgm2, 5, 1) = "1" Or Mid(flgm2, 6, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L5D = "0"
        ElseIf Mid(flgm2, 5, 1) = "1" Or Mid(flgm2, 6, 1) = "1" Then
            Form2.L5D = "1"

        End If

        If Mid(flgp2, 3, 1) = "1" Or Mid(flgp2, 4, 1) = "1" Then
            Form2.L6G = "1"
        Else
            Form2.L6G = "0"
        End If
        If (Mid(flgm2, 3, 1) = "1" Or Mid(flgm2, 4, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L6G = "0"
        ElseIf Mid(flgm2, 3, 1) = "1" Or Mid(flgm2, 4, 1) = "1" Then
            Form2.L6G = "1"
        End If

        Form2.L6D = "0"

        If Mid(flgp4, 7, 1) = "1" Or Mid(flgp4, 8, 1) = "1" Then
            Form2.L7G = "1"
        Else
            Form2.L7G = "0"
        End If
        If (Mid(flgm4, 7, 1) = "1" Or Mid(flgm4, 8, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L7G = "0"
        ElseIf Mid(flgm4, 7, 1) = "1" Or Mid(flgm4, 8, 1) = "1" Then
            Form2.L7G = "1"
        End If
        ' L7D has no M-byte stage, so only flgp4 decides it.
        If Mid(flgp4, 1, 1) = "1" Or Mid(flgp4, 2, 1) = "1" Then
            Form2.L7D = "1"
        Else
            Form2.L7D = "0"
        End If

        If Mid(flgp4, 5, 1) = "1" Or Mid(flgp4, 6, 1) = "1" Then
            Form2.L8G = "1"
        Else
            Form2.L8G = "0"
        End If
        If (Mid(flgm4, 5, 1) = "1" Or Mid(flgm4, 6, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L8G = "0"
        ElseIf Mid(flgm4, 5, 1) = "1" Or Mid(flgm4, 6, 1) = "1" Then
            Form2.L8G = "1"
        End If
        ' L8D is driven from the sixth pair, characters 1 and 2 of flgp6 and flgm6.
        If Mid(flgp6, 1, 1) = "1" Or Mid(flgp6, 2, 1) = "1" Then
            Form2.L8D = "1"
        Else
            Form2.L8D = "0"
        End If
        If (Mid(flgm6, 1, 1) = "1" Or Mid(flgm6, 2, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L8D = "0"
        ElseIf Mid(flgm6, 1, 1) = "1" Or Mid(flgm6, 2, 1) = "1" Then
            Form2.L8D = "1"
        End If


        If Mid(flgp4, 3, 1) = "1" Or Mid(flgp4, 4, 1) = "1" Then
            Form2.L9G = "1"
        Else
            Form2.L9G = "0"
        End If
        If (Mid(flgm4, 3, 1) = "1" Or Mid(flgm4, 4, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L9G = "0"
        ElseIf Mid(flgm4, 3, 1) = "1" Or Mid(flgm4, 4, 1) = "1" Then
            Form2.L9G = "1"
        End If
        Form2.L9D = "0"


        ' Fields from etain0, etain1 and etain2 copy one character each, with no Timer2 stage. The
        ' same character can feed several fields; for example, character 1 of etain2 feeds L10D,
        ' L11G, L11D and L15D.
        Form2.L10G = Mid(etain2, 3, 1)
        Form2.L10D = Mid(etain2, 1, 1)

        Form2.L11G = Mid(etain2, 1, 1)
        Form2.L11D = Mid(etain2, 1, 1)

        Form2.L12G = Mid(flgp1, 5, 1)
        If Mid(flgm1, 5, 1) = "1" And Form2.Timer2.Enabled = "1" Then
            Form2.L12G = "0"
        ElseIf Mid(flgm1, 5, 1) = "1" Then
            Form2.L12G = "1"
        End If
        Form2.L12G = Mid(flgp1, 2, 1)
        If Mid(flgm1, 7, 1) = "1" And Form2.Timer2.Enabled = "1" Then
            Form2.L12G = "0"
        ElseIf Mid(flgm1, 7, 1) = "1" Then
            Form2.L12G = "1"
        End If

        ' The constant fields are rewritten on every pass along with the derived ones.
        Form2.L13G = "0"
        Form2.L13D = "0"

        Form2.L14G = Mid(etain0, 6, 1)
        Form2.L14D = Mid(etain0, 2, 1)

        Form2.L15G = Mid(etain2, 8, 1)
        Form2.L15D = Mid(etain2, 1, 1)

        Form2.L16G = Mid(etain2, 8, 1)
        Form2.L16D = "0"


        ' Characters 8 down to 5 of etain1 drive L17G, L17D, L18G and L18D, one character each.
        Form2.L17G = Mid(etain1, 8, 1)
        Form2.L17D = Mid(etain1, 7, 1)

        Form2.L18G = Mid(etain1, 6, 1)
        Form2.L18D = Mid(etain1, 5, 1)


        Form2.L19G = "0"
        Form2.L19D = "1"

        Form2.L20G = "0"
        Form2.L20D = "0"


    End Sub

    ''' <summary>
    ''' Turns a click in column 4 of Grid_OBD_Op into the command frame for that row, for rows 0 to
    ''' 4; any other cell sends nothing. Each frame follows the same layout: the first byte equals
    ''' the number of bytes after it, and the last is the low byte of the sum of all bytes before
    ''' it. For example, 04 + 61 + 00 + 01 = 66, so a new command needs both bytes worked out.
    ''' </summary>
    Public Sub OUTPUT_FICHE_35(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then write_trame("024547")
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then write_trame("023F41")
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then write_trame("0440000246")
        If e.ColumnIndex = 4 And e.RowIndex = 3 Then write_trame("03450048")
        If e.ColumnIndex = 4 And e.RowIndex = 4 Then write_trame("0461000166")
    End Sub
    ''' <summary>
    ''' Handles key codes left in Form2.key_c. Each recognised code beeps and resets key_c to a
    ''' single space, so the next call does not handle it again. G20* sends the 4500 frame of row 3,
    ''' G40* the 400002 frame of row 2, and G22* the 610001 frame of row 4.
    ''' </summary>
    Public Sub key_fiche_35()
        If Form2.key_c = "G20*" Then
            Beep()
            Form2.key_c = " "
            write_trame("03450048")
        End If
        If Form2.key_c = "G30*" Then
            Beep()
            Form2.key_c = " "

        End If
        If Form2.key_c = "G40*" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440000246")
        End If
        If Form2.key_c = "G22*" Then
            Beep()
            Form2.key_c = " "
            write_trame("0461000166")
        End If
    End Sub
End Module
