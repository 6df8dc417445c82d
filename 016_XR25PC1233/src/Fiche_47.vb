''' <summary>
''' Talks to one engine control unit at address 7A over a 10400-baud serial link and shows what it
''' reports on Form2. Init_Fiche_47 runs the handshake and reads the keyword reply to pick a
''' software family, then builds that family's display. For Motronic 4.4.2 the display is built by
''' Tree_Fiche_47_442, which lays out the tree nodes and the rows of the output-command grid.
''' Fill_Fiche_47_F is one polling pass: it reads frames 3150 to 3153, writes their fields into tree
''' nodes by fixed index, keeps the decoded flag and status bytes in variables declared outside this
''' module's routines, and sets the indicator lights from them in the layout chosen in ComboBox1.
''' OUTPUT_FICHE_47 turns grid cell clicks into commands, and key_fiche_47 turns one text code left
''' in Form2.key_c into a layout choice or a command. Tree_Fiche_47_442 must run on an empty tree
''' and grid first, because the fill and output routines address its nodes and rows by position.
''' </summary>
Module Fiche_47
    ''' <summary>
    ''' Handshakes with the unit at address 7A and picks the software family from the keyword bytes
    ''' in the reply. It then builds the tree for that family and restarts the polling timers. If no
    ''' known keyword pair is found, no tree is built, but the timers still restart and the address,
    ''' keywords and port settings are still shown.
    ''' </summary>
    Sub Init_Fiche_47()
        '*****************************Condition Fiche_4*********************
        Form2.Timer4A.Interval = 2000
        ' Timer5A gets twice the interval of Timer4A, so it fires at half the rate. Both intervals
        ' are set here, before either timer is enabled at the end of this routine, so the first
        ' ticks after the handshake already use them.
        Form2.Timer5A.Interval = 4000
        ' All four timers are stopped before the handshake so no timer-driven read or write
        ' reaches the serial port during the init exchange. They are restarted together at the end
        ' of this routine.
        Form2.Timer1.Enabled = False
        ' Timer2 matters beyond scheduling: Fill_Fiche_47_F tests Timer2.Enabled when it decides
        ' how a light with its FLGPM position set is shown. While it is off, that test takes its
        ' other branch.
        Form2.Timer2.Enabled = False
        '****************************************
        Adress_call.word1 = Adress_call.init_a("7A")
        ' dialog receives the baud rate 10400, the address and the value from init_a. The same
        ' rate is shown in TextBox_Bd at the end of this routine and again at the start of each
        ' polling pass.
        Adress_call.dialog(10400, "7A", Adress_call.word1)
        ' Gives the unit time to answer the init before its reply is read.
        Threading.Thread.Sleep(300)
        ' wait_00 runs after the pause and before the keyword read, so the reply is read only once
        ' it has returned.
        Adress_call.wait_00()
        ' keywords keeps the raw reply text. It is tested below by character position and shown in
        ' TextBox_Kw at the end.
        Adress_call.keywords = Adress_call.read_line_obd2("> ")
        ' After the keyword read there is a further 50 ms pause, and each family branch below
        ' pauses again before its own exchange with the unit. Every write to the port in this
        ' routine is separated from the next read by such a pause.
        Threading.Thread.Sleep(50)
        ' Bytes in the reply text are three characters apart (two hex digits and a space), so a
        ' 5-character slice such as "26 07" is two bytes. Each pair is accepted at position 9 or
        ' one byte later at 12. The three family tests are separate Ifs, not ElseIf.
        If Mid(Adress_call.keywords, 9, 5) = "26 07" Or Mid(Adress_call.keywords, 12, 5) = "26 07" Then '****Motronic 1.7**
            ' Fill_Fiche_47_F later compares ComboBox_Soft with "Motronic 1.7" and "Motronic 7.0"
            ' to decide whether to re-read an identity frame on each pass. The names set here must
            ' therefore match those comparisons character for character.
            Form2.ComboBox_Soft.Text = "Motronic 1.7"
            Threading.Thread.Sleep(50)
            ' For this family the identity frame 3150 is read before the tree is built.
            ' Fill_Fiche_47_F reads it again on every poll.
            Adress_call.read_trame_id_7A3150()
            ' The tree for this family is built by Fiche_47_17, not by Tree_Fiche_47_442.
            ' Fill_Fiche_47_F still writes its fixed node positions on every pass, whatever family
            ' was picked here.
            Fiche_47_17.Tree_Fiche_47_17()
        End If
        ' Motronic 4.4.2 uses the tree built in this module.
        If Mid(Adress_call.keywords, 9, 5) = "B6 02" Or Mid(Adress_call.keywords, 12, 5) = "B6 02" Then '****Motronic 4.4.2**
            Form2.ComboBox_Soft.Text = "Motronic 4.4.2"
            Threading.Thread.Sleep(50)
            ' The value returned by read_trame_id_7A3150 is not kept here, and the nodes do not
            ' exist yet. The "Trame 3150:" node therefore first gets the frame text on the first
            ' call of Fill_Fiche_47_F.
            Adress_call.read_trame_id_7A3150()
            ' Tree_Fiche_47_442 only appends to TREE_OBD and Grid_OBD_Op and never clears them.
            ' The node and row positions that the fill and output routines rely on hold only if
            ' both controls were empty before this call.
            Tree_Fiche_47_442()
        End If
        ' For 7.0 the tree is built before the exchange with the unit, unlike the other two
        ' families.
        If Mid(Adress_call.keywords, 9, 5) = "D0 8F" Or Mid(Adress_call.keywords, 12, 5) = "D0 8F" Then '****Motronic 7.0**
            '***********treview*********************
            Fiche_47_70.Tree_Fiche_47_70()
            '**************************************************
            Form2.ComboBox_Soft.Text = "Motronic 7.0"
            Threading.Thread.Sleep(50)
            ' 0x70 is the bitwise complement of the second keyword 0x8F. In the ISO 9141-2 / ISO
            ' 14230 slow init the tester answers the unit's keywords by sending back the inverted
            ' second keyword. The dialog text box logs that byte.
            Adress_call.txbyte = &H70
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            Threading.Thread.Sleep(50)
            ' The log line is appended only after FT_Write_Bytes has returned and the pause has
            ' passed, so the dialog box shows the byte once it has been handed to the port.
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf + " T KW2\ 0x70"
            ' The reply text is not kept. This call only takes the answer off the port before the
            ' identity frame is requested.
            Adress_call.read_line_obd2("> ")
            ' This family's identity frame comes from read_trame_id, not from
            ' read_trame_id_7A3150. Fill_Fiche_47_F uses the same call on each pass for Motronic
            ' 7.0 and labels the result "Trame 2180:".
            Threading.Thread.Sleep(50)
            Adress_call.read_trame_id()
            '**************************************************
        End If
        ' The timers restart whether or not a family matched.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        ' Timer2 is enabled last. From here on, the Timer2.Enabled test in the light logic of
        ' Fill_Fiche_47_F sees it running.
        Form2.Timer2.Enabled = True
        ' "10400,N,8,1" means 10400 baud, no parity, 8 data bits, 1 stop bit, matching the rate
        ' passed to dialog above.
        Form2.TextBox_Ad.Text = "7A"
        ' keywords is shown exactly as read. If no family matched, this box holds the reply that
        ' failed all three tests, which is the text to check against the slices at positions 9 and
        ' 12.
        Form2.TextBox_Kw.Text = Adress_call.keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub
    ''' <summary>
    ''' Builds the tree and output grid for Motronic 4.4.2. Fill_Fiche_47_F writes into these nodes
    ''' by fixed index, so adding, removing or reordering any node here moves data under the wrong
    ''' labels. Root layout: 0 address, 1 and 2 keywords, 3 frame 3150, 4 frame 3151, 5 frame 3152,
    ''' 6 frame 3153.
    ''' </summary>
    Sub Tree_Fiche_47_442()
        ' The address and keyword nodes carry fixed text for this family, not the reply read in
        ' Init_Fiche_47.
        Form2.TREE_OBD.Nodes().Add("Addres: 7A")
        Form2.TREE_OBD.Nodes().Add("Keyword1: B6")
        ' Root node 2 is also where the Motronic 1.7 and 7.0 branches at the end of
        ' Fill_Fiche_47_F write an identity frame. When ComboBox_Soft is "Motronic 4.4.2", neither
        ' branch runs, so this node keeps the text set here.
        Form2.TREE_OBD.Nodes().Add("Keyword1: 02")
        '****Trame ID mesure***********************
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' The eight children of 3150 are filled in this order: Software, Day, Year, Month, the
        ' five-byte number, Program, Version, Calibration. This is the order of the fields in the
        ' frame, not calendar order.
        Form2.TREE_OBD.Nodes().Item(3).Nodes.Add("Software:")
        Form2.TREE_OBD.Nodes().Item(3).Nodes.Add("Day:")
        ' Year is child 2 and Month is child 3 because the fill code reads Year at character 30
        ' and Month at 33. Swapping these two labels without changing the fill code would show
        ' each value under the other's name.
        Form2.TREE_OBD.Nodes().Item(3).Nodes.Add("Year:")
        Form2.TREE_OBD.Nodes().Item(3).Nodes.Add("Month:")
        ' The fill code replaces this whole label on every accepted pass with its own text
        ' "Renault No:" followed by the ten joined digits. The label written here is shown only
        ' until the first frame 3150 passes its length test.
        Form2.TREE_OBD.Nodes().Item(3).Nodes.Add("Renault No.:")
        Form2.TREE_OBD.Nodes().Item(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes().Item(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes().Item(3).Nodes.Add("Calibration:")
        '****Trame DF reglage***********************
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        ' Child 0 is RDEF. FLGPP n sits at child 2n-1 and FLGPM n at child 2n for n = 1 to 12, so
        ' each FLGPM node directly follows its FLGPP partner. Every flag node gets exactly eight
        ' children, one per bit, because the fill code writes children 0 to 7 of each.
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("RDEF:")
        ' FLGPP1 becomes child 1 only because RDEF was added first. Every Nodes().Item(n) call
        ' below, here and in the fill code, counts on that order.
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP1:")
        ' Each child's position among its eight siblings is the bit position the fill code passes
        ' to binval: the first child added is position 1 and the eighth is position 8. The fill
        ' code rewrites each child's text with its own copy of the label, so changing a label only
        ' here lasts until the first accepted frame 3151.
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes.Add("ADAPT RR:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes.Add("VIT:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes.Add("CAM:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes.Add("MAP:")
        ' FLGPM1 is child 2 and repeats FLGPP1's labels in the same order. In the 47-1 light
        ' layout each FLGPM position overrides the FLGPP light at that same position, so both
        ' lists have to stay aligned.
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes.Add("ADAPT RR:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes.Add("VIT:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes.Add("CAM:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes.Add("P/N:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes.Add("CLIQ:")
        ' Repeated labels such as the two CLIQ entries are separate bit positions (3 and 4) that
        ' happen to share a name.
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes.Add("P/N:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes.Add("INJ-AIRCON:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes.Add("INJ-AIRCON:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes.Add("INJ-FRONT WINDOW:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes.Add("MAIN RELAY:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes.Add("INJ-AIRCON:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes.Add("INJ-AIRCON:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes.Add("INJ-FRONT WINDOW:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes.Add("MAIN RELAY:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP6:")
        ' In the injector bytes each injector takes two neighbouring positions: 1 and 2 for INJ1,
        ' 3 and 4 for INJ2, 5 and 6 for INJ3, 7 and 8 for INJ4. FLGPP7 and FLGPM7 continue with
        ' INJ5 at positions 1 and 2.
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes.Add("INJ1 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes.Add("INJ1 CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes.Add("INJ2 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes.Add("INJ2 CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes.Add("INJ3 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes.Add("INJ3 CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes.Add("INJ4 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes.Add("INJ4 CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM6:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes.Add("INJ1 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes.Add("INJ1 CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes.Add("INJ2 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes.Add("INJ2 CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes.Add("INJ3 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes.Add("INJ3 CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes.Add("INJ4 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes.Add("INJ4 CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes.Add("INJ5 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes.Add("INJ5 CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes.Add("IGNITION CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM7:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes.Add("INJ5 CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes.Add("INJ5 CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes.Add("IGNITION CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP8:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes.Add("-:")
        ' FLGPP8 and FLGPM8 name two pairs, at positions 3 and 4 and at positions 5 and 6.
        ' Positions 1, 2, 7 and 8 carry no name.
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes.Add("REG RAL CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes.Add("REG RAL CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes.Add("FUEL PUMP CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes.Add("FUEL PUMP CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM8:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes.Add("REG RAL CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes.Add("REG RAL CO0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes.Add("FUEL PUMP CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes.Add("FUEL PUMP CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP9:")
        ' FLGPP9 and FLGPM9 name three pairs, at positions 1 and 2, 3 and 4, and 7 and 8.
        ' Positions 5 and 6 have no name.
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes.Add("PERC CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes.Add("PERC CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes.Add("LIGHT CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes.Add("LIGHT CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes.Add("COOLING FAN SLOW CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes.Add("COOLING FAN SLOW CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM9:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes.Add("PERC CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes.Add("PERC CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes.Add("LIGHT CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes.Add("LIGHT CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes.Add("COOLING FAN SLOW CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes.Add("COOLING FAN SLOW CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP10:")
        ' FLGPP10 and FLGPM10 name only their lower four positions, as two pairs. Positions 5 to 8
        ' are unnamed but still decoded on every pass.
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes.Add("COOLING FAN FAST CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes.Add("COOLING FAN FAST CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes.Add("COOLANT LIGHT CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes.Add("COOLANT LIGHT CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM10:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes.Add("COOLING FAN FAST CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes.Add("COOLING FAN FAST CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes.Add("COOLANT LIGHT CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes.Add("COOLANT LIGHT CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP11:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes.Add("INJ-BVA CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes.Add("INJ-BVA CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM11:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes.Add("INJ-BVA CC1:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes.Add("INJ-BVA CC0:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPP12:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes.Add("-:")
        ' FLGPM12 is child 24, the last of the 25 children under "Trame 3151:" (RDEF plus 24 flag
        ' bytes). Its byte sits at character 96, the highest position the fill code reads from
        ' this frame.
        Form2.TREE_OBD.Nodes().Item(4).Nodes.Add("FLGPM12:")
        ' Only position 1 of FLGPM12 carries a name. FLGPP12 above has none at all.
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes.Add("CALCULATOR:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes.Add("-:")
        '**************Trame 3152***************************************
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Child 0 is RDEF, children 1 to 6 are the six ETAIN status bytes with eight bit children
        ' each, and children 7 to 28 are the measurements. The fill code writes children up to
        ' index 28, so this frame needs all 29 children.
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("RDEF:")
        ' ETAIN1 to ETAIN6 are the status bytes the 47-2 light layout reads through etain1 to
        ' etain6. The positions of these bit labels line up with the positions it copies: for
        ' example, PL is position 1 of ETAIN1, which is copied to L2D.
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes.Add("PL:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes.Add("RPM high:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes.Add("Aircon cooling:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes.Add("Front heating:")
        ' Position 4 of ETAIN2, labelled +APC, is the bit that L4D copies in the 47-2 layout.
        ' Position 1, Flywheel signal, goes to L3G.
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("ETAIN2:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes.Add("Flywheel signal:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes.Add("-:")
        ' ETAIN3 and ETAIN6 have no named bits, and no position of either feeds a light in either
        ' layout. They are still decoded into eight children on every pass.
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("ETAIN3:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes.Add("-:")
        ' ETAIN4 feeds more lights than any other status byte. Its positions 1, 5, 6 and 7 (Fuel
        ' pump, Compressor, Aircon high, Aircon slow) go to L7G, L10D, L8D and L8G in the 47-2
        ' layout.
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("ETAIN4:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes.Add("Fuel pump:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes.Add("Compressor:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes.Add("Aircon high:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes.Add("Aircon slow:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("ETAIN5:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes.Add("Heating lambda sonde:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes.Add("Coolant light:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes.Add("Injection light:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("ETAIN6:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes.Add("-:")
        ' From here on, child k is filled from the frame byte at character 24 + 3k. RPM (k = 7)
        ' reads position 45 and the last node (k = 28) reads 108, so these labels must stay in
        ' frame byte order.
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Air flow:")
        ' Children 13, 14 and 15 take characters 63, 66 and 69 in that order. Throttle angle sits
        ' between the two gas angles here because its byte sits between theirs in the frame.
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Low gas angle:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Throttle angle:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Full gas angle:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Adaption stat control:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Avance:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Purge canister:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("-:")
        ' Exhaust temperature and Oxygen sensor are children 23 and 24 and take characters 93 and
        ' 96. They come after the four unnamed bytes at 81 to 90, which fill children 19 to 22.
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Exhaust temperature:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Oxygen sensor:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Adaption Load:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Adaption Ralenti:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("Fuel mix adaption:")
        Form2.TREE_OBD.Nodes().Item(5).Nodes.Add("-:")
        '**************Trame 3153***************************************
        Form2.TREE_OBD.Nodes.Add("Trame 3153:")
        ' Only the header text of this node is updated by Fill_Fiche_47_F. Its children keep the
        ' labels set here.
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("RDEF:")
        ' No child of this node is written anywhere in this module, so the order and count of the
        ' children below are not tied to any byte position. Only the root index 6 of this node
        ' matters to the fill code.
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(1).Nodes.Add("PL:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(1).Nodes.Add("RPM high:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(1).Nodes.Add("Aircon cooling:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(1).Nodes.Add("Front heating:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("ETAIN2:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(2).Nodes.Add("Flywheel signal:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(2).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("ETAIN3:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("ETAIN4:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(4).Nodes.Add("Fuel pump:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(4).Nodes.Add("Compressor:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(4).Nodes.Add("Aircon high:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(4).Nodes.Add("Aircon slow:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("ETAIN5:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(5).Nodes.Add("Heating lambda sonde:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(5).Nodes.Add("Coolant light:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(5).Nodes.Add("Injection light:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("ETAIN6:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("Air flow:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("Throttle angle:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("Exhaust temperature:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("Oxygen sensor:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes().Item(6).Nodes.Add("-:")
        '*************************OUTPUTS************************************
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("46", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("46FF", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61000A", "Fuel pump", "-")
        Form2.Grid_OBD_Op.Rows.Add("61020A", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61030A", "Regulation ralenti", "-")
        Form2.Grid_OBD_Op.Rows.Add("61060A", "Vapour system", "-")
        Form2.Grid_OBD_Op.Rows.Add("610B05", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61080A", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611A03", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611B03", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610B0A", "Mil light", "-")
        Form2.Grid_OBD_Op.Rows.Add("611E05", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611F0A", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611703", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611803", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611903", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61200A ", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400210", "Increment regime", "-")
        Form2.Grid_OBD_Op.Rows.Add("400220", "Decrement regime", "-")
        Form2.Grid_OBD_Op.Rows.Add("400300", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400301", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400400", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400401", "-", "-")
    End Sub
    ''' <summary>
    ''' One polling pass. It reads frames 3150 to 3153 in turn, then fills the tree, the measurement
    ''' text fields and the indicator lights. A frame whose text is 20 characters or shorter (3152:
    ''' shorter than 106, which its last converted byte at 105 needs) is treated as absent, and its
    ''' nodes keep the text from the previous pass.
    ''' </summary>
    Sub Fill_Fiche_47_F()
        Form2.TextBox_Bd.Text = "10400,N,8,1"
        ' All four frames are read, one after the other, before anything is displayed. The tree,
        ' the text fields and the lights below therefore all come from this pass's replies, except
        ' for any frame that fails its length test, whose nodes and stored bytes stay from an
        ' earlier pass.
        TRAME_3150 = read_trame_id_7A3150()
        ' Each read runs whether or not the one before returned a usable frame, because each frame
        ' is judged separately below.
        TRAME_3151 = read_trame_7A_3151()
        TRAME_3152 = read_trame_7A_3152()
        TRAME_3153 = read_trame_7A_3153()
        ' The box is cleared first so it shows only this pass's frames.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3150 + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3151 + vbCrLf
        ' TRAME_3153 is not added to this box. Its text appears only in the header of root node 6.
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_3152 + vbCrLf
        '*********************************************************************************************
        '********************************TRAME ID 3150******************************************
        If Len(TRAME_3150) > 20 Then
            ' The header text is replaced, not appended to, so it always holds the latest accepted
            ' frame. A rejected frame leaves the previous one shown.
            Form2.TREE_OBD.Nodes().Item(3).Text = "Trame 3150:" + TRAME_3150
            ' Each field is the two characters at 24 + 3k for byte k after the start, shown with
            ' no conversion: 24 for Software, then 27, 30 and 33. After the five number bytes at
            ' 36 to 48 come Program, Version and Calibration at 51, 54 and 57.
            Form2.TREE_OBD.Nodes().Item(3).Nodes().Item(0).Text = "Software:   " + Mid(TRAME_3150, 24, 2)
            Form2.TREE_OBD.Nodes().Item(3).Nodes().Item(1).Text = "Day:   " + Mid(TRAME_3150, 27, 2)
            Form2.TREE_OBD.Nodes().Item(3).Nodes().Item(2).Text = "Year:   " + Mid(TRAME_3150, 30, 2)
            Form2.TREE_OBD.Nodes().Item(3).Nodes().Item(3).Text = "Month:   " + Mid(TRAME_3150, 33, 2)
            ' The number is five consecutive bytes joined without separators, so it shows as ten
            ' hex digits. For example, fields 77 01 23 45 67 give "7701234567".
            renaultno1 = Mid(TRAME_3150, 36, 2)
            renaultno2 = Mid(TRAME_3150, 39, 2)
            renaultno3 = Mid(TRAME_3150, 42, 2)
            renaultno4 = Mid(TRAME_3150, 45, 2)
            renaultno5 = Mid(TRAME_3150, 48, 2)
            ' renaultno1 to renaultno5 and renaultno are not declared in this routine. They keep
            ' the last accepted values until the next frame 3150 passes its length test.
            renaultno = renaultno1 + renaultno2 + renaultno3 + renaultno4 + renaultno5
            Form2.TREE_OBD.Nodes().Item(3).Nodes().Item(4).Text = "Renault No:   " + renaultno
            Form2.TREE_OBD.Nodes().Item(3).Nodes().Item(5).Text = "Program:   " + Mid(TRAME_3150, 51, 2)
            Form2.TREE_OBD.Nodes().Item(3).Nodes().Item(6).Text = "Version:   " + Mid(TRAME_3150, 54, 2)
            Form2.TREE_OBD.Nodes().Item(3).Nodes().Item(7).Text = "Calibration:   " + Mid(TRAME_3150, 57, 2)
        End If
        ' In this frame child 0 (RDEF) is not written. The first flag byte, at character 27, goes
        ' to child 1, and the last, at 96, to child 24.
        If Len(TRAME_3151) > 20 Then
            '*********************************************************************************************
            Form2.TREE_OBD.Nodes().Item(4).Text = "Trame 3151:  " + TRAME_3151
            ' Each flag byte is shown twice: the node text carries its two hex digits, and its
            ' eight children each show one bit through binval, with positions 1 to 8 in child
            ' order.
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Text = "FLGPP1:" + Mid(TRAME_3151, 27, 2)
            ' FLGPP n starts at character 27 + 6(n - 1) and FLGPM n three characters later. For n
            ' = 2 that gives 33 and 36, and for n = 12 it gives 93 and 96, the two last bytes
            ' read.
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes().Item(0).Text = "ADAPT RR:  " + binval(Mid(TRAME_3151, 27, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes().Item(1).Text = "POS:  " + binval(Mid(TRAME_3151, 27, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes().Item(2).Text = "PMH:  " + binval(Mid(TRAME_3151, 27, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes().Item(3).Text = "ECT:  " + binval(Mid(TRAME_3151, 27, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 27, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes().Item(5).Text = "VIT:  " + binval(Mid(TRAME_3151, 27, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes().Item(6).Text = "CAM:  " + binval(Mid(TRAME_3151, 27, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(1).Nodes().Item(7).Text = "MAP:  " + binval(Mid(TRAME_3151, 27, 2), 8)

            ' Every FLGPM byte sits three characters after its FLGPP partner and is decoded with
            ' the same bit labels.
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Text = "FLGPM1:" + Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes().Item(0).Text = "ADAPT RR:  " + binval(Mid(TRAME_3151, 30, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes().Item(1).Text = "POS:  " + binval(Mid(TRAME_3151, 30, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes().Item(2).Text = "PMH:  " + binval(Mid(TRAME_3151, 30, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes().Item(3).Text = "ECT:  " + binval(Mid(TRAME_3151, 30, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 30, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes().Item(5).Text = "VIT:  " + binval(Mid(TRAME_3151, 30, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes().Item(6).Text = "CAM:  " + binval(Mid(TRAME_3151, 30, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(2).Nodes().Item(7).Text = "MAP:  " + binval(Mid(TRAME_3151, 30, 2), 8)

            ' Positions 1, 2, 7 and 8 of this byte reach the lights again, through flgp2 and flgm2
            ' below, for L3D, L7D and L3G in the 47-1 layout.
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Text = "FLGPP2:" + Mid(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes().Item(0).Text = "LAMBDA:  " + binval(Mid(TRAME_3151, 33, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes().Item(1).Text = "P/N:  " + binval(Mid(TRAME_3151, 33, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes().Item(2).Text = "CLIQ:  " + binval(Mid(TRAME_3151, 33, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes().Item(3).Text = "CLIQ:  " + binval(Mid(TRAME_3151, 33, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 33, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 33, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 33, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(3).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 33, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Text = "FLGPM2:" + Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes().Item(0).Text = "LAMBDA:  " + binval(Mid(TRAME_3151, 36, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes().Item(1).Text = "P/N:  " + binval(Mid(TRAME_3151, 36, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes().Item(2).Text = "CLIQ:  " + binval(Mid(TRAME_3151, 36, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes().Item(3).Text = "CLIQ:  " + binval(Mid(TRAME_3151, 36, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 36, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 36, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 36, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(4).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 36, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Text = "FLGPP3:" + Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes().Item(0).Text = "INJ-AIRCON:  " + binval(Mid(TRAME_3151, 39, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes().Item(1).Text = "INJ-AIRCON:  " + binval(Mid(TRAME_3151, 39, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes().Item(2).Text = "INJ-FRONT WINDOW:  " + binval(Mid(TRAME_3151, 39, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes().Item(3).Text = "MAIN RELAY:  " + binval(Mid(TRAME_3151, 39, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes().Item(4).Text = "PMH:  " + binval(Mid(TRAME_3151, 39, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 39, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 39, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(5).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 39, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Text = "FLGPM3:" + Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes().Item(0).Text = "INJ-AIRCON:  " + binval(Mid(TRAME_3151, 42, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes().Item(1).Text = "INJ-AIRCON:  " + binval(Mid(TRAME_3151, 42, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes().Item(2).Text = "INJ-FRONT WINDOW:  " + binval(Mid(TRAME_3151, 42, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes().Item(3).Text = "MAIN RELAY:  " + binval(Mid(TRAME_3151, 42, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes().Item(4).Text = "PMH:  " + binval(Mid(TRAME_3151, 42, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 42, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 42, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(6).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 42, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Text = "FLGPP4:" + Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3151, 45, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3151, 45, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 45, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 45, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 45, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 45, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 45, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(7).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 45, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Text = "FLGPM4:" + Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3151, 48, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3151, 48, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 48, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 48, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 48, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 48, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 48, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(8).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 48, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Text = "FLGPP5:" + Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3151, 51, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3151, 51, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 51, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 51, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 51, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 51, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 51, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(9).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 51, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Text = "FLGPM5:" + Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3151, 54, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3151, 54, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 54, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 54, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 54, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 54, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 54, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(10).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 54, 2), 8)

            ' FLGPP6/FLGPM6 hold the bits for injectors 1 to 4, and FLGPP7/FLGPM7 carry injector 5
            ' and ignition.
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Text = "FLGPP6:" + Mid(TRAME_3151, 57, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes().Item(0).Text = "INJ1 CC1:  " + binval(Mid(TRAME_3151, 57, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes().Item(1).Text = "INJ1 CO0:  " + binval(Mid(TRAME_3151, 57, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes().Item(2).Text = "INJ2 CC1:  " + binval(Mid(TRAME_3151, 57, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes().Item(3).Text = "INJ2 CO0:  " + binval(Mid(TRAME_3151, 57, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes().Item(4).Text = "INJ3 CC1:  " + binval(Mid(TRAME_3151, 57, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes().Item(5).Text = "INJ3 CO0:  " + binval(Mid(TRAME_3151, 57, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes().Item(6).Text = "INJ4 CC1:  " + binval(Mid(TRAME_3151, 57, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(11).Nodes().Item(7).Text = "INJ4 CO0:  " + binval(Mid(TRAME_3151, 57, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Text = "FLGPM6:" + Mid(TRAME_3151, 60, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes().Item(0).Text = "INJ1 CC1:  " + binval(Mid(TRAME_3151, 60, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes().Item(1).Text = "INJ1 CO0:  " + binval(Mid(TRAME_3151, 60, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes().Item(2).Text = "INJ2 CC1:  " + binval(Mid(TRAME_3151, 60, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes().Item(3).Text = "INJ2 CO0:  " + binval(Mid(TRAME_3151, 60, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes().Item(4).Text = "INJ3 CC1:  " + binval(Mid(TRAME_3151, 60, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes().Item(5).Text = "INJ3 CO0:  " + binval(Mid(TRAME_3151, 60, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes().Item(6).Text = "INJ4 CC1:  " + binval(Mid(TRAME_3151, 60, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(12).Nodes().Item(7).Text = "INJ4 CO0:  " + binval(Mid(TRAME_3151, 60, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Text = "FLGPP7:" + Mid(TRAME_3151, 63, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes().Item(0).Text = "INJ5 CC1:  " + binval(Mid(TRAME_3151, 63, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes().Item(1).Text = "INJ5 CO0:  " + binval(Mid(TRAME_3151, 63, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 63, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 63, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 63, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 63, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes().Item(6).Text = "IGNITION CC1:  " + binval(Mid(TRAME_3151, 63, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(13).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 63, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Text = "FLGPM7:" + Mid(TRAME_3151, 66, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes().Item(0).Text = "INJ5 CC1:  " + binval(Mid(TRAME_3151, 66, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes().Item(1).Text = "INJ5 CO0:  " + binval(Mid(TRAME_3151, 66, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 66, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 66, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 66, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 66, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes().Item(6).Text = "IGNITION CC1:  " + binval(Mid(TRAME_3151, 66, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(14).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 66, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Text = "FLGPP8:" + Mid(TRAME_3151, 69, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3151, 69, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3151, 69, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 69, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 69, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 69, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 69, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 69, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(15).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 69, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Text = "FLGPM8:" + Mid(TRAME_3151, 72, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3151, 72, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3151, 72, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 72, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 72, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 72, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 72, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 72, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(16).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 72, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Text = "FLGPP9:" + Mid(TRAME_3151, 75, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes().Item(0).Text = "PERC CC1:  " + binval(Mid(TRAME_3151, 75, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes().Item(1).Text = "PERC CC0:  " + binval(Mid(TRAME_3151, 75, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes().Item(2).Text = "LIGHT CC1:  " + binval(Mid(TRAME_3151, 75, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes().Item(3).Text = "LIGHT CC0:  " + binval(Mid(TRAME_3151, 75, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 75, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 75, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes().Item(6).Text = "COOLING FAN SLOW CC1:  " + binval(Mid(TRAME_3151, 75, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(17).Nodes().Item(7).Text = "COOLING FAN SLOW CC0:  " + binval(Mid(TRAME_3151, 75, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Text = "FLGPM9:" + Mid(TRAME_3151, 78, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes().Item(0).Text = "PERC CC1:  " + binval(Mid(TRAME_3151, 78, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes().Item(1).Text = "PERC CC0:  " + binval(Mid(TRAME_3151, 78, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes().Item(2).Text = "LIGHT CC1:  " + binval(Mid(TRAME_3151, 78, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes().Item(3).Text = "LIGHT CC0:  " + binval(Mid(TRAME_3151, 78, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 78, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 78, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes().Item(6).Text = "COOLING FAN SLOW CC1:  " + binval(Mid(TRAME_3151, 78, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(18).Nodes().Item(7).Text = "COOLING FAN SLOW CC0:  " + binval(Mid(TRAME_3151, 78, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Text = "FLGPP10:" + Mid(TRAME_3151, 81, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes().Item(0).Text = "COOLING FAN FAST CC1:  " + binval(Mid(TRAME_3151, 81, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes().Item(1).Text = "COOLING FAN FAST CC0:  " + binval(Mid(TRAME_3151, 81, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes().Item(2).Text = "COOLANT LIGHT CC1:  " + binval(Mid(TRAME_3151, 81, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes().Item(3).Text = "COOLANT LIGHT CC0:  " + binval(Mid(TRAME_3151, 81, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 81, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 81, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 81, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(19).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 81, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Text = "FLGPM10:" + Mid(TRAME_3151, 84, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes().Item(0).Text = "COOLING FAN FAST CC1:  " + binval(Mid(TRAME_3151, 84, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes().Item(1).Text = "COOLING FAN FAST CC0:  " + binval(Mid(TRAME_3151, 84, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes().Item(2).Text = "COOLANT LIGHT CC1:  " + binval(Mid(TRAME_3151, 84, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes().Item(3).Text = "COOLANT LIGHT CC0:  " + binval(Mid(TRAME_3151, 84, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 84, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 84, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 84, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(20).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 84, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Text = "FLGPP11:" + Mid(TRAME_3151, 87, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes().Item(0).Text = "INJ-BVA CC1:  " + binval(Mid(TRAME_3151, 87, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes().Item(1).Text = "INJ-BVA CC0:  " + binval(Mid(TRAME_3151, 87, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 87, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 87, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 87, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 87, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 87, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(21).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 87, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Text = "FLGPM11:" + Mid(TRAME_3151, 90, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes().Item(0).Text = "INJ-BVA CC1:  " + binval(Mid(TRAME_3151, 90, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes().Item(1).Text = "INJ-BVA CC0:  " + binval(Mid(TRAME_3151, 90, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 90, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 90, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 90, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 90, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 90, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(22).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 90, 2), 8)

            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Text = "FLGPP12:" + Mid(TRAME_3151, 93, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3151, 93, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3151, 93, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 93, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 93, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 93, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 93, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 93, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(23).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 93, 2), 8)

            ' Character 96 is the last position read from this frame. A frame shorter than 97
            ' characters still passes the length test over 20, but Mid then gives this node and
            ' its children a shorter or empty byte text.
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Text = "FLGPM12:" + Mid(TRAME_3151, 96, 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes().Item(0).Text = "CALCULATOR:  " + binval(Mid(TRAME_3151, 96, 2), 1)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3151, 96, 2), 2)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3151, 96, 2), 3)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3151, 96, 2), 4)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3151, 96, 2), 5)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3151, 96, 2), 6)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3151, 96, 2), 7)
            Form2.TREE_OBD.Nodes().Item(4).Nodes().Item(24).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3151, 96, 2), 8)

            '*************Parametre de simulation***********************************************
            flgp1 = HexToBin(Mid(TRAME_3151, 27, 2))
            ' The same 24 bytes are converted a second time with HexToBin into flgp1 to flgp12 and
            ' flgm1 to flgm12, which are declared outside this routine. The light logic reads
            ' single characters of these strings with Mid. When a later frame 3151 fails its
            ' length test, the lights keep using the values stored here.
            flgm1 = HexToBin(Mid(TRAME_3151, 30, 2))
            flgp2 = HexToBin(Mid(TRAME_3151, 33, 2))
            flgm2 = HexToBin(Mid(TRAME_3151, 36, 2))
            flgp3 = HexToBin(Mid(TRAME_3151, 39, 2))
            flgm3 = HexToBin(Mid(TRAME_3151, 42, 2))
            flgp4 = HexToBin(Mid(TRAME_3151, 45, 2))
            flgm4 = HexToBin(Mid(TRAME_3151, 48, 2))
            flgp5 = HexToBin(Mid(TRAME_3151, 51, 2))
            flgm5 = HexToBin(Mid(TRAME_3151, 54, 2))
            flgp6 = HexToBin(Mid(TRAME_3151, 57, 2))
            flgm6 = HexToBin(Mid(TRAME_3151, 60, 2))
            flgp7 = HexToBin(Mid(TRAME_3151, 63, 2))
            flgm7 = HexToBin(Mid(TRAME_3151, 66, 2))
            flgp8 = HexToBin(Mid(TRAME_3151, 69, 2))
            flgm8 = HexToBin(Mid(TRAME_3151, 72, 2))
            flgp9 = HexToBin(Mid(TRAME_3151, 75, 2))
            flgm9 = HexToBin(Mid(TRAME_3151, 78, 2))
            flgp10 = HexToBin(Mid(TRAME_3151, 81, 2))
            flgm10 = HexToBin(Mid(TRAME_3151, 84, 2))
            flgp11 = HexToBin(Mid(TRAME_3151, 87, 2))
            flgm11 = HexToBin(Mid(TRAME_3151, 90, 2))
            flgp12 = HexToBin(Mid(TRAME_3151, 93, 2))
            flgm12 = HexToBin(Mid(TRAME_3151, 96, 2))
        End If
        '*****************************Trame 3152***************************************
        If Len(TRAME_3152) >= 106 Then
            '***********************etat des interrupteurs commandes***************
            Form2.TREE_OBD.Nodes().Item(5).Text = "Trame 3152:  " + TRAME_3152
            ' In this frame RDEF at character 24 is written, unlike in frame 3151.
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(0).Text = "RDEF:" + Mid(TRAME_3152, 24, 2)
            ' ETAIN n sits at character 24 + 3n, from 27 for ETAIN1 to 42 for ETAIN6, directly
            ' after RDEF at 24.
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Text = "ETAIN1:  " + Mid(TRAME_3152, 27, 2)
            ' PL, RPM high, Aircon cooling and Front heating are positions 1, 6, 7 and 8 of
            ' ETAIN1. The 47-2 layout copies these same positions into L2D, L9D, L10G and L12G.
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes().Item(0).Text = "PL:  " + binval(Mid(TRAME_3152, 27, 2), 1)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3152, 27, 2), 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3152, 27, 2), 3)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3152, 27, 2), 4)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3152, 27, 2), 5)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes().Item(5).Text = "RPM high:  " + binval(Mid(TRAME_3152, 27, 2), 6)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes().Item(6).Text = "Aircon cooling:  " + binval(Mid(TRAME_3152, 27, 2), 7)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(1).Nodes().Item(7).Text = "Front heating:  " + binval(Mid(TRAME_3152, 27, 2), 8)

            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Text = "ETAIN2:  " + Mid(TRAME_3152, 30, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes().Item(0).Text = "Flywheel signal:  " + binval(Mid(TRAME_3152, 30, 2), 1)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3152, 30, 2), 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3152, 30, 2), 3)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes().Item(3).Text = "+APC:  " + binval(Mid(TRAME_3152, 30, 2), 4)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3152, 30, 2), 5)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3152, 30, 2), 6)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3152, 30, 2), 7)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(2).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3152, 30, 2), 8)

            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Text = "ETAIN3:  " + Mid(TRAME_3152, 33, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3152, 33, 2), 1)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3152, 33, 2), 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3152, 33, 2), 3)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3152, 33, 2), 4)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3152, 33, 2), 5)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3152, 33, 2), 6)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3152, 33, 2), 7)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(3).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3152, 33, 2), 8)

            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Text = "ETAIN4:  " + Mid(TRAME_3152, 36, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes().Item(0).Text = "Fuel pump:  " + binval(Mid(TRAME_3152, 36, 2), 1)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3152, 36, 2), 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3152, 36, 2), 3)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3152, 36, 2), 4)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes().Item(4).Text = "Compressor:  " + binval(Mid(TRAME_3152, 36, 2), 5)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes().Item(5).Text = "Aircon high:  " + binval(Mid(TRAME_3152, 36, 2), 6)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes().Item(6).Text = "Aircon slow:  " + binval(Mid(TRAME_3152, 36, 2), 7)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(4).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3152, 36, 2), 8)

            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Text = "ETAIN5:  " + Mid(TRAME_3152, 39, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes().Item(0).Text = "Heating lambda sonde:  " + binval(Mid(TRAME_3152, 39, 2), 1)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3152, 39, 2), 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3152, 39, 2), 3)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3152, 39, 2), 4)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3152, 39, 2), 5)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes().Item(5).Text = "Coolant light:  " + binval(Mid(TRAME_3152, 39, 2), 6)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3152, 39, 2), 7)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(5).Nodes().Item(7).Text = "Injection light:  " + binval(Mid(TRAME_3152, 39, 2), 8)

            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Text = "ETAIN6:  " + Mid(TRAME_3152, 42, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes().Item(0).Text = "-:  " + binval(Mid(TRAME_3152, 42, 2), 1)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes().Item(1).Text = "-:  " + binval(Mid(TRAME_3152, 42, 2), 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes().Item(2).Text = "-:  " + binval(Mid(TRAME_3152, 42, 2), 3)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes().Item(3).Text = "-:  " + binval(Mid(TRAME_3152, 42, 2), 4)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes().Item(4).Text = "-:  " + binval(Mid(TRAME_3152, 42, 2), 5)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes().Item(5).Text = "-:  " + binval(Mid(TRAME_3152, 42, 2), 6)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes().Item(6).Text = "-:  " + binval(Mid(TRAME_3152, 42, 2), 7)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(6).Nodes().Item(7).Text = "-:  " + binval(Mid(TRAME_3152, 42, 2), 8)

            '**********************Parameters************************
            etain1 = HexToBin(Mid(TRAME_3152, 27, 2))
            ' etain1 to etain6 are declared outside this routine and are read by the 47-2 light
            ' layout. They are replaced only when frame 3152 passes its length test of 106
            ' characters, so lights may show status bytes from an earlier pass.
            etain2 = HexToBin(Mid(TRAME_3152, 30, 2))
            etain3 = HexToBin(Mid(TRAME_3152, 33, 2))
            etain4 = HexToBin(Mid(TRAME_3152, 36, 2))
            etain5 = HexToBin(Mid(TRAME_3152, 39, 2))
            etain6 = HexToBin(Mid(TRAME_3152, 42, 2))
            '******************************************************************************************
            '*****************************Variable Parameters*****************************************
            '******************************************************************************************
            Form2.txt_key_02 = Format(CDec("&h" + Mid(TRAME_3152, 54, 2)) - 80, "#000")                  '****ECT**
            ' IAT uses the same offset of 80 as ECT.
            Form2.txt_key_03 = Format(CDec("&h" + Mid(TRAME_3152, 57, 2)) - 80, "#000")                  '****IAT***
            ' 0.07 V per step. 0xC8 = 200 gives 14.0 V, and the top value 0xFF gives 17.85, shown
            ' with one decimal.
            Form2.txt_key_04 = Format(CDec("&h" + Mid(TRAME_3152, 48, 2)) * 0.07, "#00.0")               '****Bat V volts***
            ' 5.51 mV per step. 0x50 = 80 gives 440.8, shown as "441".
            Form2.txt_key_05 = Format(CDec("&h" + Mid(TRAME_3152, 96, 2)) * 5.51, "#000")                '*****Sonde O2***
            ' 30 RPM per step, so the range is 0 to 7650. 0x1C = 28 gives 840, shown as "0840".
            Form2.txt_key_06 = Format(CDec("&h" + Mid(TRAME_3152, 45, 2)) * 30, "#0000")                 '****RPM***
            ' 4 °C per step with an offset of -48. 0xC8 = 200 gives 752 °C.
            Form2.txt_key_07 = Format(CDec("&h" + Mid(TRAME_3152, 93, 2)) * 4 - 48, "#0000")             '****Egtemp**
            ' Angle scale is raw / 2.45 - 5, so 0x62 = 98 gives 35. Low gas, throttle and full gas
            ' angle all use it.
            Form2.txt_key_08 = Format(CDec("&h" + Mid(TRAME_3152, 63, 2)) / 2.45 - 5, "#000")            '****fai**
            ' wot reads the byte at 69, the Full gas angle position, with the same angle scale.
            ' The highest raw value, 0xFF = 255, gives 255 / 2.45 - 5 ≈ 99.1, shown as "099".
            Form2.txt_key_09 = Format(CDec("&h" + Mid(TRAME_3152, 69, 2)) / 2.45 - 5, "#000")            '***wot***
            ' txt_key_12 and txt_key_15 are the raw byte in decimal with no scaling. txt_key_15
            ' reads the same byte as the Avance node, which shows it as hex instead.
            Form2.txt_key_12 = Format(CDec("&h" + Mid(TRAME_3152, 87, 2)), "#000")                       '****Niker***
            ' The Avance node shows this byte as hex, so 0x1E appears there as "1E" and here as
            ' "030".
            Form2.txt_key_15 = Format(CDec("&h" + Mid(TRAME_3152, 75, 2)), "#000")                       '******Ad pre***
            ' txt_key_17 reads character 66, the Throttle angle position. Raw 0 gives -5, which
            ' the "#000" format shows as "-005".
            Form2.txt_key_17 = Format(CDec("&h" + Mid(TRAME_3152, 66, 2)) / 2.45 - 5, "#000")           '****Wath**
            ' Speed is the raw byte with no scaling.
            Form2.txt_key_18 = Format(CDec("&h" + Mid(TRAME_3152, 51, 2)), "#000")                      ' **Vitesse**
            ' 1.5 per step. 0x40 = 64 gives 96.
            Form2.txt_key_19 = Format(CDec("&h" + Mid(TRAME_3152, 60, 2)) * 1.5, "#000")                ' **Air flow**
            ' Scale is raw / 2.51 - 51. 0xA0 = 160 gives 12.7, and raw 128 gives about zero.
            Form2.txt_key_21 = Format((CDec("&h" + Mid(TRAME_3152, 72, 2))) / 2.51 - 51, "#00.0")         ' **Adaption stat control**
            ' 0.3 % per step. 0x64 = 100 gives 30, shown as "030".
            Form2.txt_key_23 = Format(CDec("&h" + Mid(TRAME_3152, 78, 2)) * 0.3, "#000")                ' *****Webs canist*
            ' Reads position 105, the byte just before the last field shown (108).
            Form2.txt_key_35 = Format(CDec("&h" + Mid(TRAME_3152, 105, 2)), "#000")                      ' **** ajustement melange carburant
            '******************************************************************************************
            '*****************************Variable Parameters*****************************************
            '******************************************************************************************
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(7).Text = "RPM: (RPM)   " + Form2.txt_key_06
            ' VBAT is the only value in this group shown with a decimal place, for example "14.0"
            ' or, for raw 0x64 = 100, "07.0". All the other measurements are whole numbers padded
            ' to three or four digits.
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(8).Text = "VBAT: (V)   " + Form2.txt_key_04
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(9).Text = "VITESSE: (km/h)   " + Form2.txt_key_18
            ' ECT shows txt_key_02, the raw byte minus 80. Raw 0x78 = 120 gives "040", and raw
            ' 0x28 = 40 gives -40, shown as "-040".
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(10).Text = "ECT: (°C)   " + Form2.txt_key_02
            ' IAT uses the same conversion as ECT. Raw 0x46 = 70 gives -10, shown as "-010".
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(11).Text = "IAT: (°C)   " + Form2.txt_key_03
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(12).Text = "Air flow: (kg/u)   " + Form2.txt_key_19
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(13).Text = "Low gas angle: (°d)   " + Form2.txt_key_08
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(14).Text = "Throttle angle: (°d)   " + Form2.txt_key_17
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(15).Text = "Full gas angle: (°d)   " + Form2.txt_key_09
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(16).Text = "Adaption stat control:    " + Form2.txt_key_21
            ' Avance and the unlabelled nodes show the raw hex digits with no conversion.
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(17).Text = "Avance" + Mid(TRAME_3152, 75, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(18).Text = "Purge canister: (%)    " + Form2.txt_key_23
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(19).Text = "-" + Mid(TRAME_3152, 81, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(20).Text = "-" + Mid(TRAME_3152, 84, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(21).Text = "-" + Mid(TRAME_3152, 87, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(22).Text = "-" + Mid(TRAME_3152, 90, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(23).Text = "Exhaust temperature: (°C)" + Form2.txt_key_07
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(24).Text = "Oxygen sensor: (mV) " + Form2.txt_key_05
            ' Adaption Load and Adaption Ralenti show the raw hex at characters 99 and 102. Fuel
            ' mix adaption, at 105, shows txt_key_35, which is that byte in decimal; for example
            ' 0x80 appears as "128".
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(25).Text = "Adaption Load" + Mid(TRAME_3152, 99, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(26).Text = "Adaption Ralenti" + Mid(TRAME_3152, 102, 2)
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(27).Text = "Fuel mix adaption" + Form2.txt_key_35
            ' Child 28 reads character 108, past the 106 characters the length test asks for. For
            ' a frame of exactly 106 characters Mid returns an empty string here, so this child
            ' shows only "-".
            Form2.TREE_OBD.Nodes().Item(5).Nodes().Item(28).Text = "-" + Mid(TRAME_3152, 108, 2)
        End If
        '**********************************Trame 3153**************************************
        If Len(TRAME_3153) > 20 Then
            ' Only the raw frame is shown for 3153. None of its child nodes are written.
            Form2.TREE_OBD.Nodes().Item(6).Text = "Trame 3153:  " + TRAME_3153
        End If
        '*****************************RELAY***********************************************
        If Form2.ComboBox1.Text = "47-1" Then
            ' L1G and L1D are fixed at "0" and "1" in both layouts.
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            ' L3G is "1" when either bit is set, and "0" when neither is.
            If Mid(flgp2, 7, 1) = "1" Or Mid(flgp2, 8, 1) = "1" Then Form2.L3G = "1" Else Form2.L3G = "0"
            ' Each light from here starts from a position of an FLGPP string, and the FLGPM string
            ' at the same position then overrides it. Each If ... Else If is one statement, so its
            ' Else part runs only when the first condition is false. With the FLGPM position set,
            ' the light becomes "0" while Timer2.Enabled compares equal to "1", and "1" otherwise.
            ' With it clear, the FLGPP value stands.
            Form2.L3D = Mid(flgp2, 1, 1)
            ' Example, while Timer2.Enabled compares equal to "1": flgp2 position 1 = "0" and
            ' flgm2 position 1 = "1" give L3D = "0". While it does not compare equal, the same
            ' bits give "1". With flgm2 position 1 = "0", L3D keeps flgp2's value.
            If Mid(flgm2, 1, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L3D = "0" Else If Mid(flgm2, 1, 1) = "1" Then Form2.L3D = "1"
            ' L4G, L4D, L5G, L6D, L7G and L13G all come from FLGPP1 and FLGPM1 (characters 27 and
            ' 30), at positions 4, 6, 8, 2, 7 and 1. Those are the positions that the ECT, VIT,
            ' MAP, POS, CAM and ADAPT RR children pass to binval.
            Form2.L4G = Mid(flgp1, 4, 1)
            If Mid(flgm1, 4, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L4G = "0" Else If Mid(flgm1, 4, 1) = "1" Then Form2.L4G = "1"
            Form2.L4D = Mid(flgp1, 6, 1)
            If Mid(flgm1, 6, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L4D = "0" Else If Mid(flgm1, 6, 1) = "1" Then Form2.L4D = "1"
            Form2.L5G = Mid(flgp1, 8, 1)
            If Mid(flgm1, 8, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L5G = "0" Else If Mid(flgm1, 8, 1) = "1" Then Form2.L5G = "1"
            ' Lights with no source flag in this layout are written "0" on every pass, which also
            ' clears anything the 47-2 layout turned on.
            Form2.L5D = "0"
            Form2.L6G = "0"
            Form2.L6D = Mid(flgp1, 2, 1)
            If Mid(flgm1, 2, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L6D = "0" Else If Mid(flgm1, 2, 1) = "1" Then Form2.L6D = "1"
            Form2.L7G = Mid(flgp1, 7, 1)
            If Mid(flgm1, 7, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L7G = "0" Else If Mid(flgm1, 7, 1) = "1" Then Form2.L7G = "1"
            ' L7D reads position 2 of FLGPP2 and FLGPM2, the position the P/N child passes to
            ' binval. L3D above reads position 1, the LAMBDA position.
            Form2.L7D = Mid(flgp2, 2, 1)
            If Mid(flgm2, 2, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L7D = "0" Else If Mid(flgm2, 2, 1) = "1" Then Form2.L7D = "1"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = "0"
            Form2.L12G = "0"
            Form2.L12D = "0"
            ' L13G follows position 1 of FLGPP1 and FLGPM1 with the same override rule.
            Form2.L13G = Mid(flgp1, 1, 1)
            If Mid(flgm1, 1, 1) = "1" And Form2.Timer2.Enabled = "1" Then Form2.L13G = "0" Else If Mid(flgm1, 1, 1) = "1" Then Form2.L13G = "1"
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
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            Form2.L20D = "0"
        End If
        '**************etain1 etain2*******************************************************************************
        If Form2.ComboBox1.Text = "47-2" Then
            ' In the 47-2 layout the lights copy ETAIN positions 1 to 8 from frame 3152 directly,
            ' with no override step.
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            ' L2D copies position 1 of etain1, the position the PL child passes to binval. A
            ' change in that bit reaches the light only on a pass where frame 3152 is 106
            ' characters or longer.
            Form2.L2D = Mid(etain1, 1, 1)
            Form2.L3G = Mid(etain2, 1, 1)
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = Mid(etain2, 4, 1)
            ' L5G and L5D take positions 6 and 8 of ETAIN5, the positions the Coolant light and
            ' Injection light children pass to binval.
            Form2.L5G = Mid(etain5, 6, 1)
            Form2.L5D = Mid(etain5, 8, 1)
            Form2.L6G = "0"
            Form2.L6D = "0"
            Form2.L7G = Mid(etain4, 1, 1)
            Form2.L7D = "0"
            ' L8G and L8D take positions 7 and 6 of ETAIN4, the Aircon slow and Aircon high
            ' positions, so the G light here comes from the higher position number.
            Form2.L8G = Mid(etain4, 7, 1)
            Form2.L8D = Mid(etain4, 6, 1)
            Form2.L9G = "0"
            ' L9D, L10G and L12G take positions 6, 7 and 8 of ETAIN1 (RPM high, Aircon cooling,
            ' Front heating in the tree).
            Form2.L9D = Mid(etain1, 6, 1)
            Form2.L10G = Mid(etain1, 7, 1)
            ' L10D takes ETAIN4 position 5 (Compressor), and L11D below takes ETAIN5 position 1
            ' (Heating lambda sonde).
            Form2.L10D = Mid(etain4, 5, 1)
            Form2.L11G = "0"
            Form2.L11D = Mid(etain5, 1, 1)
            Form2.L12G = Mid(etain1, 8, 1)
            Form2.L12D = "0"
            ' L13G to L20D are written "0" on every pass in this layout. This also clears L13G if
            ' the 47-1 layout had set it from FLGPP1.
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
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            Form2.L20D = "0"
        End If
        '***********************************************Moteur Manual 1.7************************************
        If (Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2") And Form2.ComboBox_Soft.Text = "Motronic 1.7" Then
            Form2.TextBox_Bd.Text = "10400,N,8,1"
            ' Frame 3150 is read a second time in the same pass, and the result replaces the value
            ' read at the start of the pass in TRAME_3150.
            TRAME_3150 = read_trame_id_7A3150()
            If Len(TRAME_3150) > 20 Then Form2.TREE_OBD.Nodes().Item(2).Text = "Trame 3150:" + TRAME_3150
        End If
        '***********************************************Moteur Manual 7.0************************************
        If (Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2") And Form2.ComboBox_Soft.Text = "Motronic 7.0" Then
            Form2.TextBox_Bd.Text = "10400,N,8,1"
            ' read_trame_id is the call Init_Fiche_47 uses for Motronic 7.0. Its result is kept in
            ' TRAME_ID and shown under the label "Trame 2180:".
            TRAME_ID = read_trame_id()
            If Len(TRAME_ID) > 20 Then Form2.TREE_OBD.Nodes().Item(2).Text = "Trame 2180:" + TRAME_ID
        End If
    End Sub
    '************************OPERATION_DIAG_STR*********************** 
    Sub OUTPUT_FICHE_47(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Only a click in column 4 of row 0 or row 1 sends anything, and any other cell does
        ' nothing. Rows 0 and 1 are the "45" and "3F" rows added by Tree_Fiche_47_442. In both
        ' strings the last byte equals the sum of the two before it: 0x02 + 0x45 = 0x47 and 0x02 +
        ' 0x3F = 0x41.
        If (e.ColumnIndex = 4 And e.RowIndex = 0) Then write_trame("024547") '****Effacement EEPROM
        If (e.ColumnIndex = 4 And e.RowIndex = 1) Then write_trame("023F41") '****Fin de program
    End Sub
    ''' <summary>
    ''' Runs one command from Form2.key_c. A match beeps and sets key_c to " " before sending, so
    ''' the command does not run again on the next call and no later test in this routine can match.
    ''' </summary>
    Sub key_fiche_47()
        ' Only the exact text is matched. A code with extra characters runs nothing and stays in
        ' key_c unchanged.
        If Form2.key_c = "G01*" Then
            Beep()
            Form2.key_c = " "
            ' Setting ComboBox1 only chooses the light layout. The lights change on the next
            ' Fill_Fiche_47_F pass, not here.
            Form2.ComboBox1.Text = "47-1"
        End If
        If Form2.key_c = "G02*" Then
            Beep()
            Form2.key_c = " "
            Form2.ComboBox1.Text = "47-2"
        End If
        If Form2.key_c = "G10*" Then
            Beep()
            Form2.key_c = " "
            ' The second argument to SENDKEY equals the number of space-separated bytes in the
            ' string: 3 here, 1 for "45".
            SENDKEY("61 00 01", 3)
        End If
        If Form2.key_c = "G11*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 01 01", 3)
        End If
        ' The G number and the middle byte sent do not follow one numbering: G14 sends 03, G16
        ' sends 06, G23 sends 05, G24 sends 21 and G31 sends 10. Each pairing has to be read from
        ' its own block.
        If Form2.key_c = "G12*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 02 01", 3)
        End If
        If Form2.key_c = "G14*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 03 01", 3)
        End If
        If Form2.key_c = "G16*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 06 01", 3)
        End If
        If Form2.key_c = "G17*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 07 01", 3)
        End If
        ' This code has a different form from the others and matches only the exact text "G21*1*".
        If Form2.key_c = "G21*1*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 11 01", 3)
        End If
        If Form2.key_c = "G22*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 12 01", 3)
        End If
        If Form2.key_c = "G23*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 05 01", 3)
        End If
        If Form2.key_c = "G24*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 21 01", 3)
        End If
        If Form2.key_c = "G31*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 10 01", 3)
        End If
        If Form2.key_c = "G60*" Then
            Beep()
            Form2.key_c = " "
            ' G60 sends the single byte "45", the same code as grid row 0, but through SENDKEY
            ' with a count of 1 rather than through write_trame.
            SENDKEY("45", 1)
        End If
        ' G70 is consumed with a beep but sends nothing.
        If Form2.key_c = "G70" Then
            Beep()
            Form2.key_c = " "
        End If
    End Sub


End Module
