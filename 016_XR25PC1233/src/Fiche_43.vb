''' <summary>
''' Runs a diagnostic session with the unit at address 7A and shows the results in Form2's TREE_OBD
''' tree, using the module-level frame, key and keyword variables and Form2's controls as shared
''' state. Init_Fiche_43 opens the exchange, checks the keyword reply for D0 8F, and on a match
''' sends one extra byte and reads the identification frame before turning Form2's timers back on.
''' Tree_Fiche_43 must build the tree before either fill sub runs, because both fill subs address
''' nodes by fixed index. Fill_Fiche_43_F turns fields of the A8, A9 and AA frames into scaled
''' values. Fill_Fiche_43_S shows the identification frame field by field, shows the other frames
''' raw in their headers, and sets Form2's L fields.
''' </summary>
Module Fiche_43
    Public Sub Init_Fiche_43()
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Stopping Timer1 and Timer2 keeps their Tick events from firing between the writes and
        ' reads below. All four timers are enabled again at the end, whether or not the keyword
        ' check matches.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False


        ' The word from init_a is passed to dialog together with the address and 10400. Nothing
        ' here checks the result of that exchange; only the keyword line read afterwards decides
        ' the next step.
        word1 = init_a("7A")
        dialog(10400, "7A", word1)



        Threading.Thread.Sleep(300)

        wait_00()
        ' keywords keeps whatever read_line_obd2 returns. It is tested just below and shown in
        ' TextBox_Kw at the end, even when the test fails.
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)



        ' Mid is 1-based, so this accepts the five characters "D0 8F" starting at column 9 or at
        ' column 12, three columns later. An empty or shorter reply matches neither, and the sub
        ' goes straight to re-enabling the timers.
        If Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F" Then
            Threading.Thread.Sleep(50)
            txbyte = &H70
            ' Writes exactly one byte, 0x70, through FT_Handle. The line appended to
            ' TextBox_Dialog logs that byte as sent.
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            Threading.Thread.Sleep(100)
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf & " T " & "KW2\ " & "0x70"

            ' The return value of this read is discarded. The call only runs the exchange forward
            ' before the identification frame is requested.
            read_line_obd2("> ")
            Form2.ComboBox_Soft.Text = "DCU 3R"

            Threading.Thread.Sleep(50)
            ' idcom is assigned only when the keywords match; otherwise it keeps the value it held
            ' before this call.
            idcom = read_trame_id()
        End If

        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        Form2.TextBox_Ad.Text = "7A"
        Form2.TextBox_Kw.Text = keywords

    End Sub
    ''' <summary>
    ''' The fill subs write to Nodes(i) and Nodes(i).Nodes(j) by position, so the index in each
    ''' trailing comment is a contract. Adding, removing or reordering an Add call shifts every
    ''' later index. Calling this twice without clearing the tree appends a second set at index 17
    ''' and beyond, while the fills keep writing to the first set.
    ''' </summary>
    Public Sub Tree_Fiche_43() 'construction du treeview pour l'affichage des valeurs et des etats
        Form2.TREE_OBD.Nodes.Add("Addres: 7A") '0
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0") '1
        Form2.TREE_OBD.Nodes.Add("Keyword1: 8F") '2
        Form2.TREE_OBD.Nodes.Add("Trame 2180:") '3
        ' Fill_Fiche_43_S replaces all nine children of node 3 with its own label text, so these
        ' labels show only until the first fill.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration nr:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration sys:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A0:") '4
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Code:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPF1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGMD1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPF2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGMD2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPF3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGMD3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPF4:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGMD4:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A5:") '5
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("fboS:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A6:") '6
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("fboS:")


        Form2.TREE_OBD.Nodes.Add("Trame 21A7:") '7
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("fboS:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A8:") '8
        ' These ten children line up one for one with the writes to Nodes(8).Nodes(0) through
        ' Nodes(9) in Fill_Fiche_43_F.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Temperature d'eau:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Temperature d'air:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Temperature carburant:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Debit d'air frais:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Debit carburant:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Pression atmospherique:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Vitesse vehicule:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Tension batterie mesuree:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Cle de calibration 1:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Cle de calibration 2:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A9:") '9
        ' The six children are written as Nodes(9).Nodes(0) through Nodes(5) by Fill_Fiche_43_F,
        ' so their count and order must stay the same.
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Regime moteur:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Regime de consigne pour la regulation ralenti:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Tension d'alimentation du capteur pedale:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Tension du potentiometre pedale:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Entrees digitales:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Etat:")


        Form2.TREE_OBD.Nodes.Add("Trame 21AA:") '10
        ' The five children match Nodes(10).Nodes(0) through Nodes(4) in Fill_Fiche_43_F.
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Correction apv sur le regime de ralenti:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Etat:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AB:") '11
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("Commande:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AC:") '12
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Consigne:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Add("Trame 21AD:") '13
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Regime moteur 2:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Regime moteur 2:")

        Form2.TREE_OBD.Nodes.Add("Trame 21B0:") '14
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")

        Form2.TREE_OBD.Nodes.Add("Trame 21B1:") '15
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(15).Nodes.Add("-:")


        Form2.TREE_OBD.Nodes.Add("Trame 21B2:") '16
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
    End Sub
    ''' <summary>
    ''' Each of the three frames is decoded only when it is longer than its own threshold, so a
    ''' short or empty read leaves that part of the tree showing earlier values. The highest A8
    ''' read, Mid(TRAME_A8, 69, 2), needs 70 characters, which is exactly what Len &gt; 69
    ''' guarantees.
    ''' </summary>
    Public Sub Fill_Fiche_43_F()
        TRAME_A8 = read_trame_A8()
        TRAME_A9 = read_trame_A9()
        TRAME_AA = read_trame_AA()


        If Len(TRAME_A8) > 69 Then
            ' Each field is two hex characters turned into a number by CDec("&h" & field), then
            ' scaled and formatted. For example, "10" gives 16, 16 * 3.7 + 103 = 162.2, and
            ' "#0000" shows it as "0162".
            key_01 = Format((CDec("&h" & Mid(TRAME_A8, 45, 2)) * 3.7) + 103, "#0000")
            ' "FF" gives 255 * 0.625 - 40 = 119.375, shown as "119". "00" gives -40, which "#000"
            ' shows as "-040".
            key_02 = Format((CDec("&h" & Mid(TRAME_A8, 51, 2)) * 0.625) - 40, "#000")
            key_03 = Format((CDec("&h" & Mid(TRAME_A8, 54, 2)) * 0.625) - 40, "#000")
            ' "80" gives 128 * 0.0312 + 8 = 11.9936, which "#00.0" rounds to "12.0".
            key_04 = Format((CDec("&h" & Mid(TRAME_A8, 42, 2)) * 0.0312) + 8, "#00.0")
            ' The negative factor makes the result fall as the field grows. "00" gives 1043 and
            ' "0A" gives 1043 - 37 = 1006.
            key_16 = Format((CDec("&h" & Mid(TRAME_A8, 69, 2)) * -3.7) + 1043, "#0000")
            ' The three keys from here on are the unscaled decimal value of their field, padded to
            ' three digits, so "05" shows as "005". key_20 reads the same column 45 as key_01.
            key_18 = Format(CDec("&h" & Mid(TRAME_A8, 48, 2)), "#000")
            key_19 = Format(CDec("&h" & Mid(TRAME_A8, 63, 2)), "#000")
            key_20 = Format(CDec("&h" & Mid(TRAME_A8, 45, 2)), "#000")

            ' The header text comes from a second call to read_trame_A8, not from TRAME_A8, so it
            ' can differ from the frame whose fields were just decoded.
            Form2.TREE_OBD.Nodes(8).Text = "Trame 21A8:" & read_trame_A8()
            Form2.TREE_OBD.Nodes(8).Nodes(0).Text = "Temperature d'eau: (°C)   " & Adress_call.key_02
            Form2.TREE_OBD.Nodes(8).Nodes(1).Text = "Temperature d'air: (°C)   " & Adress_call.key_03
            Form2.TREE_OBD.Nodes(8).Nodes(2).Text = "Temperature carburant: (°C)   " & Adress_call.key_01
            Form2.TREE_OBD.Nodes(8).Nodes(3).Text = "Debit d'air frais:   " & Adress_call.key_19
            Form2.TREE_OBD.Nodes(8).Nodes(4).Text = "Debit carburant:   " & Adress_call.key_20
            Form2.TREE_OBD.Nodes(8).Nodes(5).Text = "Pression atmospherique:   " & Adress_call.key_16
            Form2.TREE_OBD.Nodes(8).Nodes(6).Text = "Vitesse vehicule:   " & Adress_call.key_18
            Form2.TREE_OBD.Nodes(8).Nodes(7).Text = "Tension batterie mesuree:   " & Adress_call.key_04
            ' Shows the two raw hex characters from column 45 with no conversion.
            Form2.TREE_OBD.Nodes(8).Nodes(8).Text = "Cle de calibration 1:   " & Mid(TRAME_A8, 45, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Text = "Cle de calibration 2:   " & Mid(TRAME_A8, 45, 2)
        End If
        If Len(TRAME_A9) > 50 Then
            ' These read the same columns with the same scales as key_01, key_02, key_03 and key_04
            ' above. When both blocks run, the pairs take their values from different frames.
            key_06 = Format((CDec("&h" & Mid(TRAME_A9, 45, 2)) * 3.7) + 103, "#0000")
            key_10 = Format((CDec("&h" & Mid(TRAME_A9, 51, 2)) * 0.625) - 40, "#000")
            key_17 = Format((CDec("&h" & Mid(TRAME_A9, 54, 2)) * 0.625) - 40, "#000")
            key_35 = Format((CDec("&h" & Mid(TRAME_A9, 42, 2)) * 0.0312) + 8, "#00.0")


            ' Like the A8 header, this header shows a fresh read_trame_A9 result rather than
            ' TRAME_A9.
            Form2.TREE_OBD.Nodes(9).Text = "Trame 21A9:" & read_trame_A9()
            Form2.TREE_OBD.Nodes(9).Nodes(0).Text = "Regime moteur:   " & Adress_call.key_06
            Form2.TREE_OBD.Nodes(9).Nodes(1).Text = "Regime de consigne pour la regulation ralenti:    " & Adress_call.key_35
            Form2.TREE_OBD.Nodes(9).Nodes(2).Text = "Tension d'alimentation du capteur pedale   " & Adress_call.key_10
            Form2.TREE_OBD.Nodes(9).Nodes(3).Text = "Tension du potentiometre pedale   " & Adress_call.key_17
            ' Nodes 4 and 5 get a label with no value, which clears anything shown there before.
            Form2.TREE_OBD.Nodes(9).Nodes(4).Text = "Entrees digitales:   "
            Form2.TREE_OBD.Nodes(9).Nodes(5).Text = "Etat:    "

        End If
        ' The 21AA frame is checked against its own threshold (48), which differs from those of
        ' the A8 (69) and A9 (50) frames.
        If Len(TRAME_AA) > 48 Then
            ' Fill_Fiche_43_S also writes Nodes(10).Text from its own read_trame_AA call, so the
            ' header shows whichever sub ran last.
            Form2.TREE_OBD.Nodes(10).Text = "Trame 21AA:" & read_trame_AA()
            ' Columns 36 and 39 are joined high part first into one four-digit hex number. For
            ' example, "01" and "F4" give "01F4" = 500, shown as "0500".
            Form2.TREE_OBD.Nodes(10).Nodes(0).Text = "Correction apv sur le regime de ralenti:   " & Format(CDec("&h" & Mid(TRAME_AA, 36, 2) & Mid(TRAME_AA, 39, 2)), "#0000")
            ' key_12 and key_50 are shown with whatever values they currently hold; nothing in
            ' this sub assigns them.
            Form2.TREE_OBD.Nodes(10).Nodes(1).Text = "Etat:   " & key_12
            Form2.TREE_OBD.Nodes(10).Nodes(2).Text = "Etat:   " & Format(CDec("&h" & Mid(TRAME_AA, 45, 2)), "#000")
            Form2.TREE_OBD.Nodes(10).Nodes(3).Text = "Etat:   " & Format(CDec("&h" & Mid(TRAME_AA, 48, 2)), "#000")
            Form2.TREE_OBD.Nodes(10).Nodes(4).Text = "Etat:   " & key_50

        End If
    End Sub

    ''' <summary>
    ''' All nine frames are read up front, before any node is written. Only the 2180 frame is split
    ''' into child fields; the others only replace their header text, and only when longer than 10
    ''' characters. The sub ends by setting Form2's L1G to L20D fields.
    ''' </summary>
    Public Sub Fill_Fiche_43_S()
        Dim L2G, L1G, L1D, L4G As String
        ' All seven locals start as "00" and are not changed later, so every Mid that sets the L
        ' fields at the end reads from a two-character string.
        Dim L3G As String = "00"
        L1G = "00"
        Dim L2D As String = "00"
        L1D = "00"
        Dim L3D As String = "00"
        L4G = "00"
        L2G = "00"

        ' TRAME_ID is read fresh on every call, separately from the idcom read in Init_Fiche_43.
        TRAME_ID = read_trame_id()
        TRAME_21A0 = read_trame_A0()
        TRAME_21A5 = read_trame_A5()
        TRAME_21A6 = read_trame_A6()
        TRAME_21A7 = read_trame_A7()
        TRAME_21AA = read_trame_AA()
        TRAME_21AB = read_trame_Ab()
        TRAME_21AC = read_trame_AC()
        TRAME_21AD = read_trame_AD()

        ' The fields taken reach column 94 (Mid(TRAME_ID, 93, 2)) while the guard is only 50
        ' characters. Mid returns a shorter or empty string instead of failing, so a frame of 51
        ' to 93 characters fills the later children partly or not at all.
        If Len(TRAME_ID) > 50 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180:" & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:" & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Supplier:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Hardware:" & Mid(TRAME_ID, 51, 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Program:" & Mid(TRAME_ID, 63, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Version:" & Mid(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Calibration:" & Mid(TRAME_ID, 84, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Calibration nr:" & Mid(TRAME_ID, 90, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration sys:" & Mid(TRAME_ID, 93, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Config:" & Mid(TRAME_ID, 93, 2)

        End If

        ' For these frames only the header changes; their children keep the placeholder labels set
        ' by Tree_Fiche_43.
        If Len(TRAME_21A0) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 21A0:" & TRAME_21A0
        End If
        If Len(TRAME_21A5) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 21A5:" & TRAME_21A5
        End If
        If Len(TRAME_21A6) > 10 Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 21A6:" & TRAME_21A6
        End If
        If Len(TRAME_21A7) > 10 Then
            Form2.TREE_OBD.Nodes(7).Text = "Trame 21A7:" & TRAME_21A7
        End If
        If Len(TRAME_21AA) > 10 Then
            Form2.TREE_OBD.Nodes(10).Text = "Trame 21AA:" & TRAME_21AA
        End If
        If Len(TRAME_21AB) > 10 Then
            Form2.TREE_OBD.Nodes(11).Text = "Trame 21AB:" & TRAME_21AB
        End If
        If Len(TRAME_21AC) > 10 Then
            Form2.TREE_OBD.Nodes(12).Text = "Trame 21AC:" & TRAME_21AC
        End If
        If Len(TRAME_21AD) > 10 Then
            Form2.TREE_OBD.Nodes(13).Text = "Trame 21AD:" & TRAME_21AD
        End If

        ' Tracing the values: Mid("00", 1, 1) gives "0", while any start position of 3 or more is
        ' past the end of "00" and gives a zero-length string. The fields not taken from the
        ' locals are set to the fixed text "0", except L1D, which is "1".
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = Mid(L2G, 3, 1)
        Form2.L2D = Mid(L2D, 5, 1)
        Form2.L3G = Mid(L3G, 6, 1)
        Form2.L3D = Mid(L3D, 1, 1)
        Form2.L4G = Mid(L3G, 5, 1)
        Form2.L4D = Mid(L2D, 1, 1)
        Form2.L5G = Mid(L3G, 3, 1)
        Form2.L5D = "0"
        Form2.L6G = Mid(L3G, 6, 1)
        Form2.L6D = Mid(L3G, 4, 1)
        Form2.L7G = Mid(L3G, 8, 1)
        Form2.L7D = "0"
        Form2.L8G = "0"
        Form2.L8D = "0"
        Form2.L9G = "0"
        Form2.L9D = "0"
        Form2.L10G = "0"
        Form2.L10D = "0"
        Form2.L11G = "0"
        Form2.L11D = Mid(L3G, 7, 1)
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
        Form2.L19G = "0"
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"
    End Sub

End Module
