' Talks to a control unit at address 6E. Init_Fiche_44 runs the connection handshake and keeps the
' keyword reply. Tree_Fiche_44 builds a fixed TREE_OBD layout and fills the operation grid.
' Fill_Fiche_44_F reads the 3150 and 3151 frames and writes decoded values into that tree and into
' the Form2 L*G/L*D fields. Fill_Fiche_44_F reaches nodes only by numeric index, so it depends on
' Tree_Fiche_44 having built the tree in exactly this order on an empty TREE_OBD. State passes
' through variables not declared in this module (word1, keywords, txbyte, TRAME_ID, TRAME_3151)
' and through Form2 controls and timers, which Init_Fiche_44 stops for the handshake and restarts
' after it.
Imports System.Threading ' pour les temporisations 

Module Fiche_44


    '******************************************************
    '********** INITIALISATION **************************************************
    '******************************************************
    '**************************INITIALISATION DU CVM**********************
    Sub Init_Fiche_44()
        ' Interval is in milliseconds, so these give periods of 2 s and 4 s. Enabled is set to
        ' True for both timers only at the end of this sub, after the keyword exchange.
        Form2.Timer4A.Interval = 2000 ' je repasse les timer4 et 5 à leurs valeurs initiales 
        Form2.Timer5A.Interval = 4000

        ' Timer1 and Timer2 are switched off before any traffic to the unit and switched back on
        ' only after the keyword exchange, so they are not enabled while the handshake runs.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        '***********ADRESSE AVEC COMMUTATION DE VITESSE SUR 10400*************
        word1 = init_a("6E")
        ' init_a builds word1 from the address string, and dialog receives it together with the
        ' 10400 speed. Both calls use the same "6E" that TextBox_Ad shows at the end of this sub.
        dialog(10400, "6E", word1)
        ' The 300 ms pause and wait_00 both finish before read_line_obd2 starts collecting the
        ' reply.
        Thread.Sleep(300)
        wait_00()
        ' keywords holds the raw reply up to the "> " prompt. It stays in the shared variable and
        ' is shown in TextBox_Kw at the end, whether or not it matches the test below.
        keywords = read_line_obd2("> ")
        Thread.Sleep(50)
        ' Mid is 1-based, so these test characters 9 to 13 and 12 to 16 against the text "5D 86".
        ' A reply with the pair at neither place skips the whole block, and so does a short or
        ' empty reply, for which Mid returns a shorter string. ComboBox_Soft then stays unchanged
        ' and no extra byte is sent.
        If Mid(keywords, 9, 5) = "5D 86" Or Mid(keywords, 12, 5) = "5D 86" Then ' la KW det la boite
            Thread.Sleep(50)
            Form2.ComboBox_Soft.Text = "AISIN WARNER"
            ' &H79 is the bitwise complement of &H86, the second byte of the matched pair (0x86
            ' Xor 0xFF = 0x79). It is written as a single byte through FT_Write_Bytes on
            ' FT_Handle, which has to be open already when this runs.
            txbyte = &H79
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            Thread.Sleep(100)

            ' Each match adds one line to TextBox_Dialog after a line break. Nothing here trims
            ' the text box.
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbNewLine & " T KW2\ 0x70"
            ' The return value is discarded, so keywords still holds the first reply. This read
            ' only waits for input up to the prompt before the timers start again.
            read_line_obd2("> ")
        End If

        ' The four timers are re-enabled on both paths, including when the keyword test failed.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        Form2.TextBox_Ad.Text = "6E"
        ' TextBox_Kw gets the whole raw reply, not just the matched pair.
        Form2.TextBox_Kw.Text = keywords
    End Sub
    '*******************************************************
    '********* TREE ************************************************
    '*******************************************************
    Sub Tree_Fiche_44()
        ' Nodes are appended without clearing TREE_OBD, yet this sub and Fill_Fiche_44_F address
        ' the two frame roots as Nodes(3) and Nodes(4). The tree must therefore be empty on entry,
        ' so that these five roots land at indexes 0 to 4.
        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 5D")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")
        ' Root 3 gets seven children. Fill_Fiche_44_F replaces the text of children 0 to 5 with
        ' its own labels, so the seventh, "Calibration:", keeps this placeholder.
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")

        ' Root 4's children are added in the order Fill_Fiche_44_F indexes them: 0 to 11 are
        ' single values, 12 and 13 the two Etat bytes, 14 Selected drive, 15 to 18 raw bytes, and
        ' 19 to 28 the FLGPP/FLGPM bytes, 29 children in all. Inserting or removing one here
        ' shifts every later index used there.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Voltage:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime boite:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime turbine:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Régime moteur:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Throttle:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add(":")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Oil pressure:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        ' Nodes(12) names Etat1 only because exactly twelve children come before it. Each
        ' bit-group node gets eight children, one per binval index 1 to 8 used in Fill_Fiche_44_F.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Antislip:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("Drivestyle:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Selected drive:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")

        ' From index 19 to 28 the FLGPP nodes sit on odd indexes and the FLGPM nodes on even ones.
        ' This matches the frame positions 93, 96 and onward to 120, which are read in that order.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("Speed differences:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("Signal throttle defaut:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("Signal throttle co-1:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("Signal throttle cc-0:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("RPM transmission:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("RPM transmission:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("Driving speed:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("Driving speed:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("Speed differences:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("Signal throttle defaut:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("Signal throttle co-1:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("Signal throttle cc-0:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("RPM transmission:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("RPM transmission:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("Driving speed:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("Driving speed:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("Selector:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("Oil temperature:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("Oil temperature:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("Oil temperature:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("Selector winter:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("Torque+RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("Torque+RPM:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("Selector:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("Oil temperature:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("Oil temperature:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("Oil temperature:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("Selector winter:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("Torque+RPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("Torque+RPM:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("GEAR DOWN CONTACT:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("P/N CC.1:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("P/N CO.0:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("Torque weakening:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("GEAR DOWN CONTACT:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("P/N CC.1:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("P/N CO.0:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("Torque weakening:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK2:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK2 CO-1:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK1 CC-0:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes.Add("EK1 CO-1:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EK2 CC-0:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EK2 CO-1:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EK1 CC-0:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes.Add("EK1 CO-1:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("EK connected:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("EK-MOD CC-1:")
        Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes.Add("EK-MOD CO-0:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("EK connected:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("EK-MOD CC-1:")
        Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes.Add("EK-MOD CO-0:")

        ' Grid_OBD_Op gets twelve rows of code, label and a third column. Like the tree, rows are
        ' only appended, so a second call to this sub duplicates all of them.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("4500", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("4501", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610100", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610101", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610200", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610201", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610300", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610301", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610400", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610401", "-", "-")

    End Sub
    '*****************************************************
    '********** LECTURE EN CONTINU *******************************************
    '*****************************************************
    Sub Fill_Fiche_44_F()
        ' etat is local and reset to "-" on each call. A Selected drive value that matches none of
        ' the codes below therefore never keeps an earlier reading's letter.
        Dim etat As String = "-"

        ' Both frames are read into shared variables, replacing the previous reading. Each frame
        ' is decoded into the tree only when its own length check passes; otherwise the tree keeps
        ' the texts from the last reading that passed.
        TRAME_ID = read_trame_id_ae3150()
        ' Fields are two characters wide and start three characters apart, at 1-based positions
        ' 36, 39 and so on up to 51. For example, the first field is characters 36 and 37, and the
        ' next starts at 39, after one separator character.
        If Len(TRAME_ID) > 84 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150 (identification):" & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Reference Renault:" & Mid(TRAME_ID, 36, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Numero fournisseur:" & Mid(TRAME_ID, 39, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Numero programme:" & Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Numero version soft:" & Mid(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Numero calibration:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "FLGPP9:" & Mid(TRAME_ID, 51, 2)
        End If

        TRAME_3151 = read_trame_ae3151()
        ' Only a length above 10 is checked here, while the reads below reach characters 120 and
        ' 121. Mid returns a shorter or empty string past the end, and each hex conversion below
        ' expects a full two-character field.
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151 :" & TRAME_3151
            ' Prefixing "&h" makes CDec parse the field as hexadecimal before the scale is
            ' applied. For example, "7D" = 125 gives 12.5, printed "12.5" by "#00.0", and "05" = 5
            ' gives 0.5, printed "00.5".
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Voltage:" & Format(CDec("&h" & Mid(TRAME_3151, 36, 2)) * 0.1, "#00.0")
            ' Gearbox speed is the byte times 8, so it ranges from 0 to 2040. For example, "64" =
            ' 100 gives 800, shown as "0800" because "#0000" pads to four digits.
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Régime boite:" & Format(CDec("&h" & Mid(TRAME_3151, 39, 2)) * 8, "#0000")
            ' Turbine and engine speeds are the byte times 32, from 0 to 8160. For example, "1E" =
            ' 30 gives 960, shown as "0960".
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Régime turbine:" & Format(CDec("&h" & Mid(TRAME_3151, 42, 2)) * 32, "#0000")
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Régime moteur:" & Format(CDec("&h" & Mid(TRAME_3151, 45, 2)) * 32, "#0000")
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "-:" & Format(CDec("&h" & Mid(TRAME_3151, 48, 2)), "#000")
            ' Throttle is the byte times 0.4, from 0 to 102. "FF" = 255 gives 102.0, shown as
            ' "102", and "80" = 128 gives 51.2, which "#000" rounds to "051".
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Throttle:" & Format(CDec("&h" & Mid(TRAME_3151, 51, 2)) * 0.4, "#000")
            ' Children 6 to 9 show the two raw characters with no conversion.
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "-:" & Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "-:" & Mid(TRAME_3151, 57, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "-:" & Mid(TRAME_3151, 60, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "-:" & Mid(TRAME_3151, 63, 2)
            ' Oil pressure is the byte minus 50, so it can be negative. "5A" = 90 gives "040", and
            ' "00" gives "-050".
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "Oil pressure:" & Format(CDec("&h" & Mid(TRAME_3151, 66, 2)) - 50, "#000")
            ' The byte at 69 becomes value times 2 minus 100, ranging from -100 to 410. For
            ' example, "32" = 50 gives 0, shown as "000".
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "-:" & Format(CDec("&h" & Mid(TRAME_3151, 69, 2)) * 2 - 100, "#000")
            ' The Etat1 node shows the raw byte. Its eight children replace the labels
            ' Tree_Fiche_44 set with Brake, Gear down, Anti-slip, Sport and four dashes, one per
            ' binval index 1 to 8 of the same field.
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "Etat1:" & Mid(TRAME_3151, 72, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(0).Text = "Brake:  " & binval(Mid(TRAME_3151, 72, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(1).Text = "Gear down:  " & binval(Mid(TRAME_3151, 72, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(2).Text = "Anti-slip:  " & binval(Mid(TRAME_3151, 72, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(3).Text = "Sport:  " & binval(Mid(TRAME_3151, 72, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes(7).Text = "-:  " & binval(Mid(TRAME_3151, 72, 2), 8)

            ' Etat2 uses the same scheme. Its indexes 6, 7 and 8 are the EK-LOCKUP, EK2 and EK1
            ' bits, which L18D, L19G and L18G reuse further down.
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "Etat2:" & Mid(TRAME_3151, 75, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 75, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(5).Text = "EK-LOCKUP:  " & binval(Mid(TRAME_3151, 75, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(6).Text = "EK2:  " & binval(Mid(TRAME_3151, 75, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes(7).Text = "EK1:  " & binval(Mid(TRAME_3151, 75, 2), 8)

            ' The field is compared as exact text: "01" gives P, "02" gives P3, "04" gives N, "08"
            ' gives P.r and "10" gives P.P. Any other value, including a combination such as "03",
            ' leaves "-". The raw field is appended in every case, so "04" shows as "Selected
            ' drive:N 04".
            If Mid(TRAME_3151, 78, 2) = "01" Then etat = "P"
            If Mid(TRAME_3151, 78, 2) = "02" Then etat = "P3"
            If Mid(TRAME_3151, 78, 2) = "04" Then etat = "N"
            If Mid(TRAME_3151, 78, 2) = "08" Then etat = "P.r"
            If Mid(TRAME_3151, 78, 2) = "10" Then etat = "P.P"

            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "Selected drive:" & etat & " " & Mid(TRAME_3151, 78, 2)
            ' Children 15 to 18 show the raw fields at 81, 84, 87 and 90 unconverted.
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "-:" & Mid(TRAME_3151, 81, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Text = "-:" & Mid(TRAME_3151, 84, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Text = "-:" & Mid(TRAME_3151, 87, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(18).Text = "-:" & Mid(TRAME_3151, 90, 2)

            ' Ten flag bytes follow, three characters apart, alternating between FLGPP (93, 99,
            ' 105, 111, 117) and FLGPM (96, 102, 108, 114, 120). Only the FLGPP bytes are reused
            ' by the L fields below; the FLGPM bytes are displayed only.
            Form2.TREE_OBD.Nodes(4).Nodes(19).Text = "FLGPP1:" & Mid(TRAME_3151, 93, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(0).Text = "Speed differences:  " & binval(Mid(TRAME_3151, 93, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(1).Text = "Signal throttle defaut:  " & binval(Mid(TRAME_3151, 93, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(2).Text = "Signal throttle co-1:  " & binval(Mid(TRAME_3151, 93, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(3).Text = "Signal throttle cc-0:  " & binval(Mid(TRAME_3151, 93, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(4).Text = "RPM transmission:  " & binval(Mid(TRAME_3151, 93, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(5).Text = "RPM transmission:  " & binval(Mid(TRAME_3151, 93, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(6).Text = "Driving speed:  " & binval(Mid(TRAME_3151, 93, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes(7).Text = "Driving speed:  " & binval(Mid(TRAME_3151, 93, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(20).Text = "FLGPM1:" & Mid(TRAME_3151, 96, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(0).Text = "Speed differences:  " & binval(Mid(TRAME_3151, 96, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(1).Text = "Signal throttle defaut:  " & binval(Mid(TRAME_3151, 96, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(2).Text = "Signal throttle co-1:  " & binval(Mid(TRAME_3151, 96, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(3).Text = "Signal throttle cc-0:  " & binval(Mid(TRAME_3151, 96, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(4).Text = "RPM transmission:  " & binval(Mid(TRAME_3151, 96, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(5).Text = "RPM transmission:  " & binval(Mid(TRAME_3151, 96, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(6).Text = "Driving speed:  " & binval(Mid(TRAME_3151, 96, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes(7).Text = "Driving speed:  " & binval(Mid(TRAME_3151, 96, 2), 8)

            ' FLGPP2 at 99 supplies the bits that L2G, L4D and L6G read later, so the labels here
            ' give their meaning in the tree.
            Form2.TREE_OBD.Nodes(4).Nodes(21).Text = "FLGPP2:" & Mid(TRAME_3151, 99, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(0).Text = "Selector:  " & binval(Mid(TRAME_3151, 99, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(1).Text = "Oil temperature:  " & binval(Mid(TRAME_3151, 99, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(2).Text = "Oil temperature:  " & binval(Mid(TRAME_3151, 99, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(3).Text = "Oil temperature:  " & binval(Mid(TRAME_3151, 99, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(4).Text = "Selector winter:  " & binval(Mid(TRAME_3151, 99, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(5).Text = "Torque+RPM:  " & binval(Mid(TRAME_3151, 99, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 99, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes(7).Text = "Torque+RPM:  " & binval(Mid(TRAME_3151, 99, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(22).Text = "FLGPM2:" & Mid(TRAME_3151, 102, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(0).Text = "Selector:  " & binval(Mid(TRAME_3151, 102, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(1).Text = "Oil temperature:  " & binval(Mid(TRAME_3151, 102, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(2).Text = "Oil temperature:  " & binval(Mid(TRAME_3151, 102, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(3).Text = "Oil temperature:  " & binval(Mid(TRAME_3151, 102, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(4).Text = "Selector winter:  " & binval(Mid(TRAME_3151, 102, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(5).Text = "Torque+RPM:  " & binval(Mid(TRAME_3151, 102, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 102, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes(7).Text = "Torque+RPM:  " & binval(Mid(TRAME_3151, 102, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(23).Text = "FLGPP3:" & Mid(TRAME_3151, 105, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3151, 105, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 105, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(2).Text = "+APC:  " & binval(Mid(TRAME_3151, 105, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 105, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(4).Text = "GEAR DOWN CONTACT:  " & binval(Mid(TRAME_3151, 105, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(5).Text = "P/N CC.1:  " & binval(Mid(TRAME_3151, 105, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(6).Text = "P/N CO.0:  " & binval(Mid(TRAME_3151, 105, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes(7).Text = "Torque weakening:  " & binval(Mid(TRAME_3151, 105, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(24).Text = "FLGPM3:" & Mid(TRAME_3151, 108, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3151, 108, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 108, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(2).Text = "+APC:  " & binval(Mid(TRAME_3151, 108, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 108, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(4).Text = "GEAR DOWN CONTACT:  " & binval(Mid(TRAME_3151, 108, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(5).Text = "P/N CC.1:  " & binval(Mid(TRAME_3151, 108, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(6).Text = "P/N CO.0:  " & binval(Mid(TRAME_3151, 108, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes(7).Text = "Torque weakening:  " & binval(Mid(TRAME_3151, 108, 2), 8)


            ' FLGPP4 at 111 feeds L7G, L7D and L8G below; its labels here replace those
            ' Tree_Fiche_44 set, for example index 2 becomes "EK2:".
            Form2.TREE_OBD.Nodes(4).Nodes(25).Text = "FLGPP4:" & Mid(TRAME_3151, 111, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3151, 111, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(1).Text = "EK2:  " & binval(Mid(TRAME_3151, 111, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 111, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(3).Text = "EK2 CO-1:  " & binval(Mid(TRAME_3151, 111, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 111, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(5).Text = "EK1 CC-0:  " & binval(Mid(TRAME_3151, 111, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 111, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(25).Nodes(7).Text = "EK1 CO-1:  " & binval(Mid(TRAME_3151, 111, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(26).Text = "FLGPM4:" & Mid(TRAME_3151, 114, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(0).Text = "-:  " & binval(Mid(TRAME_3151, 114, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(1).Text = "EK2:  " & binval(Mid(TRAME_3151, 114, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 114, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(3).Text = "EK2 CO-1:  " & binval(Mid(TRAME_3151, 114, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 114, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(5).Text = "EK1 CC-0:  " & binval(Mid(TRAME_3151, 114, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(6).Text = "-:  " & binval(Mid(TRAME_3151, 114, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(26).Nodes(7).Text = "EK1 CO-1:  " & binval(Mid(TRAME_3151, 114, 2), 8)


            ' The FLGPP5 and FLGPM5 labels set here differ from those Tree_Fiche_44 gave. For
            ' example, index 1 becomes "EK-MOD CO-0:", and L8D reads that same index.
            Form2.TREE_OBD.Nodes(4).Nodes(27).Text = "FLGPP5:" & Mid(TRAME_3151, 117, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(0).Text = "EK-MOD CO-0:  " & binval(Mid(TRAME_3151, 117, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 117, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 117, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 117, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 117, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 117, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(6).Text = "EK-MOD CC-1:  " & binval(Mid(TRAME_3151, 117, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(27).Nodes(7).Text = "EK-MOD CO-0:  " & binval(Mid(TRAME_3151, 117, 2), 8)


            Form2.TREE_OBD.Nodes(4).Nodes(28).Text = "FLGPM5:" & Mid(TRAME_3151, 120, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(0).Text = "EK-MOD CO-0:  " & binval(Mid(TRAME_3151, 120, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(1).Text = "-:  " & binval(Mid(TRAME_3151, 120, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(2).Text = "-:  " & binval(Mid(TRAME_3151, 120, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(3).Text = "-:  " & binval(Mid(TRAME_3151, 120, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(4).Text = "-:  " & binval(Mid(TRAME_3151, 120, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(5).Text = "-:  " & binval(Mid(TRAME_3151, 120, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(6).Text = "EK-MOD CC-1:  " & binval(Mid(TRAME_3151, 120, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(28).Nodes(7).Text = "EK-MOD CO-0:  " & binval(Mid(TRAME_3151, 120, 2), 8)
        End If
        ' cablage: 1 trame 3151 ussue du calcultaeur 
        Form2.L1G = "0"
        ' The L fields are set after the If, so they are rewritten on every call, even when
        ' TRAME_3151 failed its length check. Each holds "0", "1" or a binval result. They come in
        ' G/D pairs for rows 1 to 20, and several are fixed constants.
        Form2.L1D = "1"
        ' L2G is "1" when any of FLGPP2 indexes 2, 3 or 4 is "1", the three bits labelled Oil
        ' temperature in the tree; otherwise it is "0".
        If binval(Mid(TRAME_3151, 99, 2), 2) = "1" Or binval(Mid(TRAME_3151, 99, 2), 3) = "1" Or binval(Mid(TRAME_3151, 99, 2), 4) = "1" Then
            Form2.L2G = "1"
        Else
            Form2.L2G = "0"
        End If
        ' L2D combines FLGPP1 indexes 7 and 8 (Driving speed) with index 4 (Signal throttle cc-0).
        If binval(Mid(TRAME_3151, 93, 2), 7) = "1" Or binval(Mid(TRAME_3151, 93, 2), 8) = "1" Or binval(Mid(TRAME_3151, 93, 2), 4) = "1" Then
            Form2.L2D = "1"
        Else
            Form2.L2D = "0"
        End If
        ' L3G copies FLGPP3 index 5 (GEAR DOWN CONTACT). L3D below is "1" when either RPM
        ' transmission bit, FLGPP1 index 5 or 6, is set.
        Form2.L3G = binval(Mid(TRAME_3151, 105, 2), 5)
        If binval(Mid(TRAME_3151, 93, 2), 5) = "1" Or binval(Mid(TRAME_3151, 93, 2), 6) = "1" Then
            Form2.L3D = "1"
        Else
            Form2.L3D = "0"
        End If
        ' L4G is FLGPP3 index 3 (+APC), and L4D is FLGPP2 index 5 (Selector winter).
        Form2.L4G = binval(Mid(TRAME_3151, 105, 2), 3)
        Form2.L4D = binval(Mid(TRAME_3151, 99, 2), 5)
        ' L5G is set from FLGPP1 indexes 2 to 4, the three throttle signal bits.
        If binval(Mid(TRAME_3151, 93, 2), 2) = "1" Or binval(Mid(TRAME_3151, 93, 2), 3) = "1" Or binval(Mid(TRAME_3151, 93, 2), 4) = "1" Then
            Form2.L5G = "1"
        Else
            Form2.L5G = "0"
        End If
        Form2.L5D = binval(Mid(TRAME_3151, 105, 3), 8)

        ' L6G combines both Torque+RPM bits of FLGPP2 (indexes 6 and 8) with FLGPP1 index 4. That
        ' index also feeds L2D and L5G, so one set bit there turns all three to "1".
        If binval(Mid(TRAME_3151, 99, 2), 6) = "1" Or binval(Mid(TRAME_3151, 99, 2), 8) = "1" Or binval(Mid(TRAME_3151, 93, 2), 4) = "1" Then
            Form2.L6G = "1"
        Else
            Form2.L6G = "0"
        End If
        Form2.L6D = "0"

        ' L7G uses FLGPP4 indexes 6 and 8 (EK1 CC-0 and EK1 CO-1), and L7D copies index 7.
        If binval(Mid(TRAME_3151, 111, 2), 6) = "1" Or binval(Mid(TRAME_3151, 111, 2), 8) = "1" Then
            Form2.L7G = "1"
        Else
            Form2.L7G = "0"
        End If
        Form2.L7D = binval(Mid(TRAME_3151, 111, 2), 7)

        ' L8G uses FLGPP4 indexes 2 and 5, and L8D copies FLGPP5 index 1.
        If binval(Mid(TRAME_3151, 111, 2), 2) = "1" Or binval(Mid(TRAME_3151, 111, 2), 5) = "1" Then
            Form2.L8G = "1"
        Else
            Form2.L8G = "0"
        End If
        Form2.L8D = binval(Mid(TRAME_3151, 117, 2), 1)

        ' L9G takes index 1 of the field at 66, the byte shown above as Oil pressure. L9D takes
        ' FLGPP1 index 1 (Speed differences).
        Form2.L9G = binval(Mid(TRAME_3151, 66, 2), 1)
        Form2.L9D = binval(Mid(TRAME_3151, 93, 2), 1)
        ' L10G and L14G both read index 5 of the field at position 24, which lies before the area
        ' decoded into the tree, so the two always show the same value.
        Form2.L10G = binval(Mid(TRAME_3151, 24, 2), 5)
        ' L10D is "1" when either P/N bit, FLGPP3 index 6 or 7, is set.
        If binval(Mid(TRAME_3151, 105, 2), 6) = "1" Or binval(Mid(TRAME_3151, 105, 2), 7) = "1" Then
            Form2.L10D = "1"
        Else
            Form2.L10D = "0"
        End If
        ' Rows 11, 12, 13 and 15 copy Etat1 indexes 4, 1, 2 and 3 (Sport, Brake, Gear down and
        ' Anti-slip as labelled in the tree). Their D sides are fixed to "0".
        Form2.L11G = binval(Mid(TRAME_3151, 72, 2), 4)
        Form2.L11D = "0"
        Form2.L12G = binval(Mid(TRAME_3151, 72, 2), 1)
        Form2.L12D = "0"
        Form2.L13G = binval(Mid(TRAME_3151, 72, 2), 2)
        Form2.L13D = "0"
        Form2.L14G = binval(Mid(TRAME_3151, 24, 2), 5)
        Form2.L14D = "0"
        Form2.L15G = binval(Mid(TRAME_3151, 72, 2), 3)
        Form2.L15D = "0"
        ' Rows 16, 17 and 20 are "0" on both sides whatever the frame contains.
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = "0"
        ' Rows 18 and 19 come from Etat2: L18G is index 8 (EK1), L18D is index 6 (EK-LOCKUP) and
        ' L19G is index 7 (EK2).
        Form2.L18G = binval(Mid(TRAME_3151, 75, 2), 8)
        Form2.L18D = binval(Mid(TRAME_3151, 75, 2), 6)
        Form2.L19G = binval(Mid(TRAME_3151, 75, 2), 7)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"


    End Sub


End Module
