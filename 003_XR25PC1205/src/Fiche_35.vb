''' <summary>
''' Runs one diagnostic profile for a unit at address 6E. Init_Fiche_35 opens the session,
''' Tree_Fiche_35 builds the display skeleton, and Fill_Fiche_35_F reads two frames and writes
''' decoded values into that skeleton. All three work through controls on Form2 and through shared
''' variables declared elsewhere (word1, keywords, idcom, TRAME_ID, TRAME_3151). Fill_Fiche_35_F
''' must run after Tree_Fiche_35 has filled an empty TREE_OBD and empty grids, because it finds
''' nodes and rows by fixed index rather than by label. Init_Fiche_35 keeps Form2's four timers off
''' during the handshake and turns them on again once the keyword reply and identification frame
''' have been read.
''' </summary>
Module Fiche_35
    Public Sub Init_Fiche_35()

        ' Intervals are in milliseconds, so Timer4A is set to 2 s and Timer5A to 4 s. They are set
        ' here, while the timers are off, and take effect when the timers are enabled at the end
        ' of the handshake.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' All four timers stay disabled for the whole sequence of dialog, waits and reads below,
        ' and are enabled only after the identification frame has been read.
        Form2.Timer4A.Enabled = False
        Form2.Timer5A.Enabled = False
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' word1 is built by init_a from the address "6E" and sent by dialog with 10400. The same
        ' figure appears in the "10400,N,8,1" text written to TextBox_Bd below.
        word1 = init_a("6E")
        dialog(10400, "6E", word1)
        ' The 800 ms pause and wait_00 come before the reply is read up to the "> " prompt. That
        ' reply text is kept in keywords and shown in TextBox_Kw.
        Threading.Thread.Sleep(800)
        wait_00()
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(200)
        ' The identification frame is read once here into idcom. Fill_Fiche_35_F reads the same
        ' frame again into TRAME_ID on each call.
        idcom = read_trame_id_ae3150()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "6E"
        Form2.TextBox_Kw.Text = keywords
        ' The bytes "7A 85" are accepted at character 9 or at character 12 of the reply, so a
        ' reply whose prefix is one "XX " group longer still matches. The software combo is set to
        ' "AD 4.2" only on a match; otherwise it keeps whatever text it had.
        If Mid(keywords, 9, 5) = "7A 85" Or Mid(keywords, 12, 5) = "7A 85" Then
            System.Threading.Thread.Sleep(50)
            Form2.ComboBox_Soft.Text = "AD 4.2"
        End If
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub
    ''' <summary>
    ''' Builds the fixed tree and grid layout that Fill_Fiche_35_F later overwrites by index. It
    ''' adds rows and nodes without clearing first, so calling it twice duplicates them and shifts
    ''' nothing into the expected positions.
    ''' </summary>
    Public Sub Tree_Fiche_35()
        'Ajout des infos fiches dans le treeview!
        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 7A")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 85")
        Form2.TREE_OBD.Nodes.Add("Trame 3150 (identification) :")
        ' Node 3 gets 13 children, indices 0 to 12, one for each field Fill_Fiche_35_F reads from
        ' TRAME_ID. The repeated "Configuration:" labels are told apart only by their position.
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

        ' Grid_OBD_ID gets eight rows matching the first eight 3150 fields. Column 2 holds the "-"
        ' placeholder that Fill_Fiche_35_F replaces.
        Form2.Grid_OBD_ID.Rows.Add("0", "Reference Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Numero fournisseur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Numero programme", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Numero version soft", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Numero calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "FLGPP9", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Configuration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Shift lever position", "-", "-")

        ' Node 4 ends up with 32 children. Indices 0 to 17 are measured values and indices 18 to
        ' 31 are status bytes, the ones that get per-bit children below.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Voltage:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime moteur:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime turbine:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime boite:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Engine load:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Turbo control:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Load control:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Temperature d'huile:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Couple moteur:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Couple effectiv:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Position pedale:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Selector guide:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Pressure d'huile:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        ' Each status node from index 18 to 31 gets eight children, one per bit label.
        ' Fill_Fiche_35_F only rewrites the parent's text with the raw hex byte and leaves these
        ' children as static labels.
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("OIL TEMP:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("OIL PRESS:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OIL TEMP:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OIL PRESS:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("+ACC ELEMENTS:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("PG/PL:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("+ACC ELEMENTS:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("PG/PL:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EK1-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EK1-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EK2-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EK2-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EK3-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EK3-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EK4-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("EK4-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EK1-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EK1-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EK2-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EK2-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EK3-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EK3-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EK4-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EK4-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EVS5-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EVS5-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EVS5-CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EVS5-CC:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat9:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EK1:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EK2:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EK3:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EK4:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat10:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("SPEED:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("SELECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("PRESS:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat11:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat12:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(29).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat13:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("PARK:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("LOW GEAR:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(30).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat14:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(31).Nodes.Add("-:")

        ' Row order here differs from the tree order, so Fill_Fiche_35_F maps each row to its own
        ' frame offset explicitly rather than walking the tree fields.
        Form2.Grid_OBD_PL.Rows.Add("#01", "Vitesse", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Load", "-", "%")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Pressure d'huile", "-", "Bar")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Temperature d'huile", "-", "C")
        Form2.Grid_OBD_PL.Rows.Add("#05", "Régime boite", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#06", "Régime moteur", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#07", "Régime turbine", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#08", "Voltage", "-", "V")

    End Sub
    ''' <summary>
    ''' Reads both frames afresh on every call and overwrites the text of the tree and grids. A
    ''' frame that fails its length check is skipped, leaving the previously shown values in place.
    ''' </summary>
    Public Sub Fill_Fiche_35_F()
        'read_insideID (referene renault...)
        TRAME_ID = read_trame_id_ae3150()
        ' A length of at least 85 guarantees that the last field, characters 84 to 85, is
        ' complete. Any shorter reply updates nothing from this frame.
        If Len(TRAME_ID) > 84 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150 (identification):" & TRAME_ID
            ' Fields are taken at three-character steps, two characters each, which fits hex bytes
            ' separated by spaces. The reference spans 14 characters from 36, which is five such
            ' bytes together with their separators.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Reference Renault:" & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Numero fournisseur:" & Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Numero programme:" & Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Numero version soft:" & Mid(TRAME_ID, 57, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Numero calibration:" & Mid(TRAME_ID, 60, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "FLGPP9:" & Mid(TRAME_ID, 63, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Configuration" & Mid(TRAME_ID, 66, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Shift lever position:" & Mid(TRAME_ID, 69, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Position pedale:" & Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Configuration:" & Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Configuration:" & Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "Configuration:" & Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(12).Text = "Configuration:" & Mid(TRAME_ID, 84, 2)
            ' The grid repeats only the first eight identification fields, as raw text with no
            ' conversion.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 36, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 51, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 54, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 57, 2)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 60, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 63, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 66, 2)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 69, 2)
        End If
        TRAME_3151 = read_trame_ae3151()
        ' A length of at least 130 guarantees that the last field, characters 129 to 130, is
        ' complete. This means every hex conversion below receives two digits.
        If Len(TRAME_3151) > 129 Then
            ' Each two-digit field is parsed as hex and then scaled. For example, "80" is 128, and
            ' 128 * 0.0312 + 8 = 11.9936, which "#00.0" shows as "12.0".
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Voltage:" & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 36, 2))) * 0.0312 + 8, "#00.0")
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Vitesse:" & Format(CDec("&h" & Mid(TRAME_3151, 39, 2)), "#000")
            ' All three speed fields use a factor of 32. For example, "1F" is 31, giving 992,
            ' which "#0000" pads to "0992". The largest byte, "FF", gives 8160.
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Régime moteur:" & Format(CDec("&h" & Mid(TRAME_3151, 42, 2)) * 32, "#0000")
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Régime turbine:" & Format(CDec("&h" & Mid(TRAME_3151, 45, 2)) * 32, "#0000")
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Régime boite:" & Format(CDec("&h" & Mid(TRAME_3151, 48, 2)) * 32, "#0000")
            ' Unlabelled fields are shown as the raw hex characters with no conversion.
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "-:" & Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Engine load:" & Format(CDec("&h" & Mid(TRAME_3151, 54, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "Turbo control:" & Format(CDec("&h" & Mid(TRAME_3151, 57, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "Load control:" & Format(CDec("&h" & Mid(TRAME_3151, 60, 2)), "#000")
            ' Offset of -50 can go negative. For example, "5A" is 90, giving 40, shown as "040.0".
            ' "00" gives -50, shown as "-050.0".
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "Temperature d'huile:" & Format(CDec("&h" & Mid(TRAME_3151, 63, 2)) * 1 - 50, "#000.0")
            ' Both torque fields map a byte to value * 2 - 100. For example, "64" is 100, giving
            ' 100, and "00" gives -100, so the range is -100 to 410.
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "Couple moteur:" & Format(CDec("&h" & Mid(TRAME_3151, 66, 2)) * 2 - 100, "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "Couple effectiv:" & Format(CDec("&h" & Mid(TRAME_3151, 69, 2)) * 2 - 100, "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "-:" & Mid(TRAME_3151, 72, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "Position pedale:" & Format(CDec("&h" & Mid(TRAME_3151, 75, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "Selector guide:" & Mid(TRAME_3151, 78, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "-:" & Mid(TRAME_3151, 81, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Text = "-:" & Mid(TRAME_3151, 84, 2)
            ' The "#000" format drops the fraction after rounding. For example, "C8" is 200,
            ' giving 10.0 and shown as "010", while "1F" is 31, giving 1.55 and shown as "002".
            Form2.TREE_OBD.Nodes(4).Nodes(17).Text = "Pressure d'huile:" & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 87, 2))) * 0.05, "#000")
            ' Each status byte is shown as its raw hex pair. The bit children added in
            ' Tree_Fiche_35 are not updated here.
            Form2.TREE_OBD.Nodes(4).Nodes(18).Text = "FLGPP1:" & Mid(TRAME_3151, 90, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Text = "FLGPM1:" & Mid(TRAME_3151, 93, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Text = "FLGPP2:" & Mid(TRAME_3151, 96, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Text = "FLGPM2:" & Mid(TRAME_3151, 99, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Text = "FLGPP3:" & Mid(TRAME_3151, 102, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Text = "FLGPM3:" & Mid(TRAME_3151, 105, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Text = "FLGPP4:" & Mid(TRAME_3151, 108, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Text = "FLGPM4:" & Mid(TRAME_3151, 111, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Text = "Etat9:" & Mid(TRAME_3151, 114, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Text = "Etat10:" & Mid(TRAME_3151, 117, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Text = "Etat11:" & Mid(TRAME_3151, 120, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(29).Text = "Etat12:" & Mid(TRAME_3151, 123, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(30).Text = "Etat13:" & Mid(TRAME_3151, 126, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(31).Text = "Etat14:" & Mid(TRAME_3151, 129, 2)

            ' The grid recomputes the same conversions as the tree. The exception is oil
            ' temperature, which uses "#000" here instead of "#000.0", so "5A" shows as "040"
            ' rather than "040.0".
            Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = Format(CDec("&h" & Mid(TRAME_3151, 39, 2)), "#000") 'Speed
            Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = Format(CDec("&h" & Mid(TRAME_3151, 54, 2)), "#000") 'Load
            Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = Format(CDbl(CDec("&h" & Mid(TRAME_3151, 87, 2))) * 0.05, "#000") 'pressure
            Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = Format(CDec("&h" & Mid(TRAME_3151, 63, 2)) * 1 - 50, "#000") 'temp oil
            Form2.Grid_OBD_PL.Rows(4).Cells(2).Value = Format(CDec("&h" & Mid(TRAME_3151, 48, 2)) * 32, "#0000") 'rpm box
            Form2.Grid_OBD_PL.Rows(5).Cells(2).Value = Format(CDec("&h" & Mid(TRAME_3151, 42, 2)) * 32, "#0000") 'rpm engine
            Form2.Grid_OBD_PL.Rows(6).Cells(2).Value = Format(CDec("&h" & Mid(TRAME_3151, 45, 2)) * 32, "#0000") 'rpm turbo
            Form2.Grid_OBD_PL.Rows(7).Cells(2).Value = Format(CDbl(CDec("&h" & Mid(TRAME_3151, 36, 2))) * 0.0312 + 8, "#00.0") 'Voltage

            ' These two Form2 values are set only inside the branch where TRAME_3151 passed its
            ' length check, so a short frame leaves them unchanged.
            Form2.L1G = "0"
            Form2.L1D = "1"
        End If


    End Sub

End Module
