''' <summary>
''' Drives one diagnostic page for the unit at address 6E. Init_Fiche_63 opens the link with a
''' 10400-baud handshake. Tree_Fiche_63 builds the labels in TREE_OBD and the rows in the ID and
''' operation grids. Fill_Fiche_63_F reads frames through Adress_call and writes slices of them into
''' those labels, and OUTPUT_FICHE_63 sends a fixed frame when a particular grid cell is clicked.
''' Fill_Fiche_63_F reaches every node and row by literal index, so it depends on Tree_Fiche_63
''' having run first on an empty tree and grids, and on the exact order of its Add calls. All shared
''' state lives in Form2's controls and fields and in Adress_call's members.
''' </summary>
Module Fiche_63
    Sub Init_Fiche_63()
        ' Interval is in milliseconds, so Timer4A is set to 2 seconds and Timer5A to 4 seconds;
        ' neither is enabled until the handshake below has finished.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 are switched off before any port traffic and switched back on only
        ' after the identification frame has been read, so they are not running while the
        ' handshake is in progress.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' word1 holds whatever init_a builds for address 6E, and dialog then receives the baud
        ' rate, the same address and that value, so the address must be changed in all three
        ' places together.
        Adress_call.word1 = Adress_call.init_a("6E")
        Adress_call.dialog(10400, "6E", Adress_call.word1)
        ' The fixed pauses in this method (300, 50 and 100 ms) set the spacing between handshake
        ' steps; shortening them changes when each read starts relative to the replies on the
        ' line.
        Threading.Thread.Sleep(300)
        Adress_call.wait_00()
        ' The text read up to the "> " prompt is kept in keywords and is later shown unchanged in
        ' TextBox_Kw.
        Adress_call.keywords = Adress_call.read_line_obd2("> ") 'receive 20 
        Threading.Thread.Sleep(50)
        ' The acknowledgement goes out only after the keyword line has been read, as a single byte
        ' through the FTDI handle.
        Adress_call.txbyte = &H70 'send ack 0x70
        FT_Write_Bytes(FT_Handle, Adress_call.txbyte, 1, 1)
        Threading.Thread.Sleep(100)
        ' Appends a new line to the dialog box rather than replacing its text, so the log grows
        ' with every session.
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf & " T KW2\ 0x70"
        ' The return value is discarded; the read stays in the sequence so it comes before the
        ' identification request.
        Adress_call.read_line_obd2("> ") 'receive 28 full kw1 and kw2
        ' idcom gets the frame returned by read_trame_id_6E2180; Fill_Fiche_63_F calls the same
        ' reader again and stores the result in TRAME_ID rather than reusing idcom.
        Adress_call.idcom = Adress_call.read_trame_id_6E2180()

        ' All four timers are started only once the whole exchange, including the identification
        ' read, has returned.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' The baud text shown here matches the rate passed to dialog above; the keywords box shows
        ' the raw received line.
        Form2.TextBox_Ad.Text = "6E" : Form2.TextBox_Kw.Text = Adress_call.keywords : Form2.TextBox_Bd.Text = "10400,N,8,1"


    End Sub


    ''' <summary>
    ''' Builds the fixed skeleton that Fill_Fiche_63_F later overwrites by position. Nodes.Add and
    ''' Rows.Add append, so each top-level index is the order of the Add calls: 0 to 2 are header
    ''' lines, 3 is frame 2180, 4 is 2190, 5 is 21A1, 6 to 16 are 21A2 to 21AC, and so on up to 34
    ''' for 21CC. Running this twice without clearing the controls appends a second set, while the
    ''' literal indices still point at the first.
    ''' </summary>
    Sub Tree_Fiche_63()

        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        ' These keyword labels are fixed text; the keywords actually received appear only in
        ' TextBox_Kw.
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' Nodes(3) is the 2180 node only because exactly three top-level nodes were added before
        ' it; the same counting gives Nodes(4), Nodes(5) and each later literal index.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU no:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Code diagnostic:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier no:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Renault no:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Project:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Structure Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Version Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice Version Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No BVA:")

        ' Each row holds an index, a label and two "-" placeholders; Fill_Fiche_63_F writes only
        ' cell 2, so the last cell keeps its "-".
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU no", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Code diagnostic", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Supplier no", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Renault no", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Project", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Indice Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "No Structure Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "No Version Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("9", "Indice Version Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("10", "No BVA", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 2190:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("YEAR:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("MONTH:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("DAY:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A1:")
        ' The 21A1 node gets 24 direct children whose positions Fill_Fiche_63_F relies on:
        ' children 10, 11 and 12 each carry eight flag sub-nodes, and child 23 carries the ESP
        ' group.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Gearbox State:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vehicule Speed:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Regime moteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Turbine Rev:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Oil Temperature:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Torque Turbine calculated:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Torque Engine:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Torque Turbine measured:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Position Pedal:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Position Pedal:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Sortie:")

        ' Nodes(10) exists at this point because "Flags Sortie:" was just added as the eleventh
        ' child; sub-nodes can only be added after their parent.
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Estompage actif:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Climatisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Demande de retro:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Alimentation EVS:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Huile veille:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Temperature huile extreme:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Systeme:")

        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Regime turbine max:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Anticalage:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Emballement turbine:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Alimentation EVS:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Pontage phase 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Pontage phasw 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("-:")
        ' Two children share the "Flags Systeme:" label (positions 11 and 12), as do the two
        ' "Position Pedal:" and two "Pressure:" entries, so they are told apart only by index.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Systeme:")

        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Freinage o:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Detection roue glisante:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Info pied leger:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Fontion anti a-acoup:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Detection blocage de roue:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Mode manuel:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Mode neige:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Pressure:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Oil Pressure:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Pressure:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temporisation 1:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temporisation 2:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temporisation 3:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Correction 1-2:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Correction 3-4:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Correction:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags:")

        ' Position 23 follows from the count of children added so far: 13 to 15 are the pressure
        ' entries, 16 to 18 the temporisations, 19, 20 and 22 the corrections and 21 the program
        ' entry.
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("Neige ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("Montants ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("Descendants ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A2:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A3:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A4:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A5:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A6:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A7:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A8:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A9:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AA:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AB:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("Gearbox State:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AC:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("Gearbox State:")

        ' 21AD, 21AE and 21AF get no children; they sit at positions 17, 18 and 19, which
        ' Fill_Fiche_63_F resets to bare labels on each call.
        Form2.TREE_OBD.Nodes.Add("Trame 21AD:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AE:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AF:")

        Form2.TREE_OBD.Nodes.Add("Trame 21B1:")
        ' Nodes(20) is 21B1 because 21AF ended at position 19; Fill_Fiche_63_F writes nothing to
        ' 21B1 or any node after it.
        Form2.TREE_OBD.Nodes(20).Nodes.Add("YEAR:")
        Form2.TREE_OBD.Nodes(20).Nodes.Add("MONTH:")
        Form2.TREE_OBD.Nodes(20).Nodes.Add("DAY:")


        Form2.TREE_OBD.Nodes.Add("Trame 21B2:")

        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        Form2.TREE_OBD.Nodes(22).Nodes.Add("YEAR:")
        Form2.TREE_OBD.Nodes(22).Nodes.Add("MONTH:")
        Form2.TREE_OBD.Nodes(22).Nodes.Add("DAY:")


        Form2.TREE_OBD.Nodes.Add("Trame 21C1:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C2:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C3:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C4:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C5:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C6:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C7:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C8:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C9:")

        Form2.TREE_OBD.Nodes.Add("Trame 21CA:")
        ' The nine nodes 21C1 to 21C9 occupy positions 23 to 31, which puts 21CA at 32 and 21CB at
        ' 33.
        Form2.TREE_OBD.Nodes(32).Nodes.Add("YEAR:")
        Form2.TREE_OBD.Nodes(32).Nodes.Add("MONTH:")
        Form2.TREE_OBD.Nodes(32).Nodes.Add("DAY:")


        Form2.TREE_OBD.Nodes.Add("Trame 21CB:")
        Form2.TREE_OBD.Nodes(33).Nodes.Add("OIL COUNTER:")
        
        Form2.TREE_OBD.Nodes.Add("Trame 21CC:")

        ' Operation rows are added in this order, so "Effacement EEPROM" is row 0 and "Fin de
        ' program" is row 1 of Grid_OBD_Op.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")


    End Sub

    ''' <summary>
    ''' Refreshes the page. Each block calls one reader on Adress_call, stores the result in the
    ''' matching Adress_call field, and updates the display only when the string is long enough, so
    ''' a short or empty reply leaves the previous text in place. The frame fields stay in
    ''' Adress_call after the call. The final group sets each of Form2's fields L1G to L20D, either
    ''' to a constant or to one bit of a stored frame.
    ''' </summary>
    Sub Fill_Fiche_63_F()


        Adress_call.TRAME_ID = Adress_call.read_trame_id_6E2180()
        ' Slicing needs more than 80 characters. Mid is 1-based and returns a shorter or empty
        ' string, without failing, when a slice runs past the end. For example, an 87-character
        ' reply gives "No BVA" a single character, from position 87, and an 86-character reply
        ' gives it nothing.
        If (Len(Adress_call.TRAME_ID) > 80) Then
            Form2.TREE_OBD.Nodes(3).Text = ("Trame 2180: " & Adress_call.TRAME_ID)
            ' Mid(TRAME_ID, 36, 14) takes characters 36 to 49 inclusive; each tree node and its
            ' grid row use the same start and length.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU no:" + Mid(Adress_call.TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Code diagnostic:" + Mid(Adress_call.TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier no:" + Mid(Adress_call.TRAME_ID, 51, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Renault no:" + Mid(Adress_call.TRAME_ID, 57, 14)
            ' From here the two-character slices start three characters apart (72, 75, 78, 81, 84,
            ' 87), each taking the same offset in successive three-character groups of the reply.
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version program:" + Mid(Adress_call.TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Indice Version:" + Mid(Adress_call.TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "No Structure Calibration:" + Mid(Adress_call.TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "No Version Calibration:" + Mid(Adress_call.TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Indice Version Calibration:" + Mid(Adress_call.TRAME_ID, 84, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "No BVA:" + Mid(Adress_call.TRAME_ID, 87, 2)
            ' The grid repeats the tree values in cell 2, and each row number equals the child
            ' index used for the same field above.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(Adress_call.TRAME_ID, 36, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(Adress_call.TRAME_ID, 48, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(Adress_call.TRAME_ID, 51, 8)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(Adress_call.TRAME_ID, 57, 14)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(Adress_call.TRAME_ID, 72, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(Adress_call.TRAME_ID, 75, 2)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(Adress_call.TRAME_ID, 78, 2)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(Adress_call.TRAME_ID, 81, 2)
            Form2.Grid_OBD_ID.Rows(9).Cells(2).Value = Mid(Adress_call.TRAME_ID, 84, 2)
            Form2.Grid_OBD_ID.Rows(10).Cells(2).Value = Mid(Adress_call.TRAME_ID, 87, 2)
        End If
        Adress_call.TRAME_2190 = Adress_call.read_trame_6E2190()
        ' A 2190 reply only needs more than 10 characters. The raw string goes on the parent node,
        ' and the three children are reset to bare labels on each successful read.
        If (Len(Adress_call.TRAME_2190) > 10) Then
            Form2.TREE_OBD.Nodes(4).Text = ("Trame 2190:" + Adress_call.TRAME_2190)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = ("YEAR:")
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = ("MONTH:")
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = ("DAY:")
        End If

        Adress_call.TRAME_21A1 = Adress_call.read_trame_6E21A1()
        ' Slices here reach position 55 (start 42, length 14). For a reply of 11 to 54 characters,
        ' Mid returns only the part that exists, possibly an empty string, without raising an
        ' error.
        If (Len(Adress_call.TRAME_21A1) > 10) Then
            Form2.TREE_OBD.Nodes(5).Text = ("Trame 21A1:" & Adress_call.TRAME_21A1)

            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Gearbox State:" + Mid(Adress_call.TRAME_21A1, 36, 14)       '36 ; 14 (mid deb long)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Vehicule Speed:" + Mid(Adress_call.TRAME_21A1, 39, 14)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "Regime moteur:" + Mid(Adress_call.TRAME_21A1, 42, 14)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = ("Turbine Rev:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = ("Oil Temperature:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = ("Torque Turbine calculated:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = ("Torque Engine:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = ("Torque Turbine measured:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(8).Text = ("Position Pedal:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(9).Text = ("Position Pedal:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(10).Text = ("Flags Sortie:" + Mid(Adress_call.TRAME_21A1, 42, 14))

            ' Each child under a flag node shows its own bit, 1 (most significant) to 8, of the
            ' two-character slice at 36, which every flag node takes.
            Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes(0).Text = "Estompage actif:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes(1).Text = "Climatisation:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes(2).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes(3).Text = "Demande de retro:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes(4).Text = "Alimentation EVS:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes(5).Text = "Huile veille:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes(6).Text = "Temperature huile extreme:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes(7).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 8)
            Form2.TREE_OBD.Nodes(5).Nodes(11).Text = ("Flags Systeme:" + Mid(Adress_call.TRAME_21A1, 42, 14))

            Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes(0).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes(1).Text = "Regime turbine max:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes(2).Text = "Anticalage:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes(3).Text = "Emballement turbine:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes(4).Text = "Alimentation EVS:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes(5).Text = "Pontage phase 2:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes(6).Text = "Pontage phasw 1:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes(7).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 8)

            ' Child 12 is the second node labelled "Flags Systeme:"; its children 0 to 7 are
            ' filled with bit positions 1 to 8 in that order.
            Form2.TREE_OBD.Nodes(5).Nodes(12).Text = ("Flags Systeme:" + Mid(Adress_call.TRAME_21A1, 42, 14))

            Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes(0).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes(1).Text = "Freinage o:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes(2).Text = "Detection roue glisante:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes(3).Text = "Info pied leger:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes(4).Text = "Fontion anti a-acoup:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes(5).Text = "Detection blocage de roue:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes(6).Text = "Mode manuel:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes(7).Text = "Mode neige:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(13).Text = "Pressure:" + Mid(Adress_call.TRAME_21A1, 42, 14)
            Form2.TREE_OBD.Nodes(5).Nodes(14).Text = "Oil Pressure:" + Mid(Adress_call.TRAME_21A1, 42, 14)
            Form2.TREE_OBD.Nodes(5).Nodes(15).Text = ("Pressure:" + Mid(Adress_call.TRAME_21A1, 42, 14))

            Form2.TREE_OBD.Nodes(5).Nodes(16).Text = ("Temporisation 1:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(17).Text = ("Temporisation 2:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(18).Text = ("Temporisation 3:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(19).Text = ("Correction 1-2:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(20).Text = ("Correction 3-4:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(21).Text = ("Program:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(22).Text = ("Correction:" + Mid(Adress_call.TRAME_21A1, 42, 14))
            Form2.TREE_OBD.Nodes(5).Nodes(23).Text = ("Flags:" + Mid(Adress_call.TRAME_21A1, 42, 14))

            ' The ESP group under child 23 uses the same numbering as the other flag groups, with
            ' bit n going to sub-node n-1.
            Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes(0).Text = "ESP:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes(1).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes(2).Text = "Neige ESP:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes(3).Text = "Montants ESP:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes(4).Text = "Descendants ESP:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes(5).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes(6).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes(7).Text = "-:" + Adress_call.binval(Mid(Adress_call.TRAME_21A1, 36, 2), 8)

        End If

        ' Frames 21A2 to 21AB all follow one pattern: read, store in the matching TRAME field,
        ' then replace the parent label only when the reply exceeds 10 characters. Their "Gearbox
        ' State:" children are not updated here.
        Adress_call.TRAME_21A2 = Adress_call.read_trame_6E21A2()
        If (Len(Adress_call.TRAME_21A2) > 10) Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 21A2:" + Adress_call.TRAME_21A2
        End If

        Adress_call.TRAME_21A3 = Adress_call.read_trame_6E21A3()
        If (Len(Adress_call.TRAME_21A3) > 10) Then
            Form2.TREE_OBD.Nodes(7).Text = "Trame 21A3:" + Adress_call.TRAME_21A3
        End If

        Adress_call.TRAME_21A4 = Adress_call.read_trame_6E21A4()
        If (Len(Adress_call.TRAME_21A4) > 10) Then
            Form2.TREE_OBD.Nodes(8).Text = "Trame 21A4:" + Adress_call.TRAME_21A4
        End If

        Adress_call.TRAME_21A5 = Adress_call.read_trame_6E21A5()
        If (Len(Adress_call.TRAME_21A5) > 10) Then
            Form2.TREE_OBD.Nodes(9).Text = "Trame 21A5:" + Adress_call.TRAME_21A5
        End If

        Adress_call.TRAME_21A6 = Adress_call.read_trame_6E21A6()
        If (Len(Adress_call.TRAME_21A6) > 10) Then
            Form2.TREE_OBD.Nodes(10).Text = "Trame 21A6:" + Adress_call.TRAME_21A6
        End If

        Adress_call.TRAME_21A7 = Adress_call.read_trame_6E21A7()
        If (Len(Adress_call.TRAME_21A7) > 10) Then
            Form2.TREE_OBD.Nodes(11).Text = "Trame 21A7:" + Adress_call.TRAME_21A7
        End If

        Adress_call.TRAME_21A8 = Adress_call.read_trame_6E21A8()
        If (Len(Adress_call.TRAME_21A8) > 10) Then
            Form2.TREE_OBD.Nodes(12).Text = "Trame 21A8:" + Adress_call.TRAME_21A8
        End If

        Adress_call.TRAME_21A9 = Adress_call.read_trame_6E21A9()
        If (Len(Adress_call.TRAME_21A9) > 10) Then
            Form2.TREE_OBD.Nodes(13).Text = "Trame 21A9:" + Adress_call.TRAME_21A9
        End If

        Adress_call.TRAME_21AA = Adress_call.read_trame_6E21AA()
        If (Len(Adress_call.TRAME_21AA) > 10) Then
            Form2.TREE_OBD.Nodes(14).Text = "Trame 21AA:" + Adress_call.TRAME_21AA
        End If

        Adress_call.TRAME_21AB = Adress_call.read_trame_6E21AB()
        If (Len(Adress_call.TRAME_21AB) > 10) Then
            Form2.TREE_OBD.Nodes(15).Text = "Trame 21AB:" + Adress_call.TRAME_21AB
        End If

        ' 21AC to 21AF are not read; their labels are reset on every call, which removes any text
        ' written to them earlier.
        Form2.TREE_OBD.Nodes(16).Text = "Trame 21AC:"
        Form2.TREE_OBD.Nodes(17).Text = "Trame 21AD:"
        Form2.TREE_OBD.Nodes(18).Text = "Trame 21AE:"
        Form2.TREE_OBD.Nodes(19).Text = "Trame 21AF:"


        ' Every L field is assigned on each call. TRAME_3152, TRAME_3153 and TRAME_3154 are not
        ' read in this method, so the bits taken from them come from whatever those fields hold
        ' when it runs.
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' L2G is set to "1" when this test passes and to "0" otherwise, so it is assigned on
        ' every call like the other fields.
        If Adress_call.binval(Mid(Adress_call.TRAME_3154, 24, 2), 7) = "0" Then
            Form2.L2G = "1"
        Else
            Form2.L2G = "0"
        End If
        ' L2D takes the bit that L2G tested. When that bit is "0", L2G is "1" and L2D is "0"; for
        ' any other result L2G is "0" and L2D holds that result.
        Form2.L2D = Adress_call.binval(Mid(Adress_call.TRAME_3154, 24, 2), 7)
        Form2.L3G = "0"
        ' The slice at 24 of TRAME_3154 covers characters 24 and 25; L3D takes its bit 8, where
        ' L2D took bit 7.
        Form2.L3D = Adress_call.binval(Mid(Adress_call.TRAME_3154, 24, 2), 8)

        Form2.L4G = "0"
        Form2.L4D = "0"
        ' TRAME_3153 is sampled through three two-character slices starting at 24, 27 and 30; each
        ' assignment names its slice start and the bit number passed to binval.
        Form2.L5G = Adress_call.binval(Mid(Adress_call.TRAME_3153, 27, 2), 8)
        Form2.L5D = Adress_call.binval(Mid(Adress_call.TRAME_3152, 24, 3), 1)

        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = Adress_call.binval(Mid(Adress_call.TRAME_3153, 27, 2), 7)
        Form2.L8G = Adress_call.binval(Mid(Adress_call.TRAME_3153, 27, 2), 5)
        Form2.L8D = Adress_call.binval(Mid(Adress_call.TRAME_3153, 27, 2), 4)


        Form2.L9G = "0"
        ' L9D reads the same slice and bit as L2D.
        Form2.L9D = Adress_call.binval(Mid(Adress_call.TRAME_3154, 24, 2), 7)
        Form2.L10G = "0"
        Form2.L10D = Adress_call.binval(Mid(Adress_call.TRAME_3153, 24, 2), 2)
        Form2.L11G = "0"
        Form2.L11D = Adress_call.binval(Mid(Adress_call.TRAME_3153, 27, 2), 2)
        Form2.L12G = "0"
        Form2.L12D = Adress_call.binval(Mid(Adress_call.TRAME_3153, 24, 2), 8)
        Form2.L13G = "0"
        Form2.L13D = Adress_call.binval(Mid(Adress_call.TRAME_3153, 24, 2), 5)
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"

        Form2.L17G = "0"
        Form2.L17D = Adress_call.binval(Mid(Adress_call.TRAME_3153, 24, 2), 6)
        ' L18G and L19G take bits 5 and 6 of the slice at 30, while their D partners are fixed at
        ' "0".
        Form2.L18G = Adress_call.binval(Mid(Adress_call.TRAME_3153, 30, 2), 5)
        Form2.L18D = "0"
        Form2.L19G = Adress_call.binval(Mid(Adress_call.TRAME_3153, 30, 2), 6)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = Adress_call.binval(Mid(Adress_call.TRAME_3153, 30, 2), 2)

    End Sub
    ''' <summary>
    ''' Handles a grid cell click by passing a fixed frame string to write_trame. Only a click in
    ''' column 4 on row 0 or row 1 sends anything; a header click (row index -1) or any other cell
    ''' does nothing. "And" evaluates both comparisons, which has no effect here since neither has
    ''' side effects.
    ''' </summary>
    Sub OUTPUT_FICHE_63(e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547")
        End If
        ' The two checks are independent, but one click can match at most one of them because
        ' their row indices differ.
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41")
        End If

    End Sub
End Module
