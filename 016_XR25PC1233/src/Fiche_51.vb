''' <summary>
''' Drives a diagnostic session with the unit at address 7A and shows what it reports in Form2's
''' tree view. Init_Fiche_51 opens the link, reads the keyword line and the ID frame, then starts
''' Form2's timers and fills the header text boxes. Tree_Fiche_51 builds a fixed tree of labelled
''' nodes. Fill_Fiche_51_F and Fill_Fiche_51_S find those nodes purely by numeric index, so the tree
''' must be built first and its order kept. Fill_Fiche_51_S also copies digits into Form2's L fields
''' for the mode named in ComboBox1, which key_fiche_51 sets from key codes.
''' </summary>
Module Fiche_51
    ''' <summary>
    ''' Opens the session in a fixed order: initialise and send with dialog, pause, wait, read the
    ''' keyword line, then read the ID frame. Only after all of that does it turn the timers back
    ''' on.
    ''' </summary>
    Sub Init_Fiche_51()
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timers 1 and 2 stay disabled for the whole handshake and ID read, and are re-enabled at
        ' the end with 4A and 5A.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' The value from init_a for address "7A" is passed straight to dialog along with the
        ' numeric argument and the address.
        word1 = init_a("7A")
        dialog(10400, "7A", word1)
        Threading.Thread.Sleep(300)
        wait_00()
        ' The line read here is kept in the shared keywords variable and shown in TextBox_Kw once
        ' the session is up.
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)


        ' The ID frame is read before any timer is re-enabled, so this read is finished before any
        ' of the four timers restarts.
        read_trame_id_0151()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' Header fields are filled only after the link and ID read are done; the address box
        ' repeats the "7A" used in the handshake.
        Form2.ComboBox_Soft.Text = "Bosch MSA15"
        Form2.TextBox_Ad.Text = "7A"
        Form2.TextBox_Kw.Text = keywords


    End Sub
    ''' <summary>
    ''' Builds the whole tree once, in a fixed order. Top-level indices are 0–2 for the header
    ''' labels, 3 for frame 2180, and 4 to 16 for frames 21A0 to 21B2. The fill procedures write to
    ''' Nodes(n) and Nodes(n).Nodes(m) by position, so adding, removing or reordering any node here
    ''' shifts every later index they use.
    ''' </summary>
    Sub Tree_Fiche_51()
        ' Nodes are only ever added, so calling this twice on a tree that is not empty appends a
        ' second copy, and the index-based updates keep hitting the first one.
        Form2.TREE_OBD.Nodes.Add("Addres: 7A")
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")

        ' Children of node 3 (frame 2180) are added in index order: 0 is ECU through 7 is
        ' Calibration sys, then the two Config groups at 8 and 9.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration nr:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration sys:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Config:")
        ' Nodes(8) is the Config node created just above, so its eight sub-entries must be added
        ' before the second Config at index 9 exists.
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type regulation:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type injection:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type alimentation:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Type EGR:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("Nb cylindres:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Config:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Numero de calib:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Numero de calib:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Direction:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Regulation vitess:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Verlog:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Climatisation:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Boite:")
        ' From here on each frame header is appended as the next top-level index. 21A0 is index 4,
        ' and each later frame is one higher, up to 21B2 at index 16.
        Form2.TREE_OBD.Nodes.Add("Trame 21A0:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Nbpanne:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Flgpm a:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Type a:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat a:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Occurence a:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. a1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. a2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. a3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. a4:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. a5:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Flgpm b:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Type b:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat b:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Occurence b:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. b1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. b2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. b3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. b4:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Cond env. b5:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A5:")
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
        Form2.TREE_OBD.Nodes.Add("Trame 21A6:")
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
        Form2.TREE_OBD.Nodes.Add("Trame 21A7:")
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
        ' Trame 21A8 lands at top-level index 8. Its ten children, 0 to 9, are the slots
        ' Fill_Fiche_51_F writes decoded values into.
        Form2.TREE_OBD.Nodes.Add("Trame 21A8:")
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
        Form2.TREE_OBD.Nodes.Add("Trame 21A9:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Regime moteur:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Regime de consigne pour la regulation ralenti:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Tension d'alimentation du capteur pedale:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Tension du potentiometre pedale:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Entrees digitales:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AA:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Correction apv sur le regime de ralenti:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AB:")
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
        Form2.TREE_OBD.Nodes.Add("Trame 21AC:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("Consigne:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AD:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Regime moteur 2:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("Regime moteur 2:")
        Form2.TREE_OBD.Nodes.Add("Trame 21B0:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("mrmM_:")
        Form2.TREE_OBD.Nodes.Add("Trame 21B1:")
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
        Form2.TREE_OBD.Nodes.Add("Trame 21B2:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("-:")
    End Sub
    ''' <summary>
    ''' Reads frames A8, A9 and AA and turns single bytes of their text into scaled readings shown
    ''' under tree nodes 8, 9 and 10. Each frame is decoded only when its text is long enough. Mid
    ''' positions are 1-based, and the offsets used differ by multiples of three, so each
    ''' two-character slice is taken as one hex byte and converted with CDec("&amp;h" &amp; …).
    ''' </summary>
    Sub Fill_Fiche_51_F()
        TRAME_A8 = read_trame_A8()
        TRAME_A9 = read_trame_A9()
        TRAME_AA = read_trame_AA()
        ' Length above 69 means at least 70 characters, enough for the last slice read, two
        ' characters starting at position 69.
        If Len(TRAME_A8) > 69 Then
            ' Linear scale 3.7 per count plus 103. For example, a byte "0A" (10) gives 37 + 103 =
            ' 140, formatted "#0000" as "0140".
            key_01 = Format((CDec("&h" & Mid(TRAME_A8, 45, 2)) * 3.7) + 103, "#0000")
            ' Scale 0.625 per count minus 40. For example, a byte "80" (128) gives 80 − 40 = 40,
            ' shown as "040". Zero gives −40, so the result can be negative.
            key_02 = Format((CDec("&h" & Mid(TRAME_A8, 51, 2)) * 0.625) - 40, "#000")
            key_03 = Format((CDec("&h" & Mid(TRAME_A8, 54, 2)) * 0.625) - 40, "#000")
            ' Scale 0.0312 per count plus 8, shown with one decimal. For example, a byte "80"
            ' (128) gives 3.9936 + 8 = 11.9936, formatted "#00.0" as "12.0".
            key_04 = Format((CDec("&h" & Mid(TRAME_A8, 42, 2)) * 0.0312) + 8, "#00.0")
            ' A negative slope, so larger bytes give smaller results. A byte "00" gives 1043, and
            ' "0A" (10) gives 1043 − 37 = 1006.
            key_16 = Format((CDec("&h" & Mid(TRAME_A8, 69, 2)) * -3.7) + 1043, "#0000")
            ' Unscaled bytes: the hex value is shown as a plain decimal, for example "3C" becomes
            ' "060".
            key_18 = Format(CDec("&h" & Mid(TRAME_A8, 48, 2)), "#000")
            key_19 = Format(CDec("&h" & Mid(TRAME_A8, 63, 2)), "#000")
            key_20 = Format(CDec("&h" & Mid(TRAME_A8, 45, 2)), "#000")
            Form2.TREE_OBD.Nodes(8).Text = "Trame 21A8:" & read_trame_A8()
            Form2.TREE_OBD.Nodes(8).Nodes(0).Text = "Temperature d'eau: (°C)   " & key_02
            Form2.TREE_OBD.Nodes(8).Nodes(1).Text = "Temperature d'air: (°C)   " & key_03
            Form2.TREE_OBD.Nodes(8).Nodes(2).Text = "Temperature carburant: (°C)   " & key_01
            Form2.TREE_OBD.Nodes(8).Nodes(3).Text = "Debit d'air frais:   " & key_19
            Form2.TREE_OBD.Nodes(8).Nodes(4).Text = "Debit carburant:   " & key_20
            Form2.TREE_OBD.Nodes(8).Nodes(5).Text = "Pression atmospherique:   " & key_16
            Form2.TREE_OBD.Nodes(8).Nodes(6).Text = "Vitesse vehicule:   " & key_18
            Form2.TREE_OBD.Nodes(8).Nodes(7).Text = "Tension batterie mesuree:   " & key_04
            ' The raw two hex characters are shown as they are, with no conversion.
            Form2.TREE_OBD.Nodes(8).Nodes(8).Text = "Cle de calibration 1:   " & Mid(TRAME_A8, 45, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(9).Text = "Cle de calibration 2:   " & Mid(TRAME_A8, 45, 2)
        End If
        ' Same decoding as frame A8 with the same offsets and scales, but applied to the A9 text.
        ' A length above 50 is the only check made before slicing.
        If Len(TRAME_A9) > 50 Then
            key_06 = Format((CDec("&h" & Mid(TRAME_A9, 45, 2)) * 3.7) + 103, "#0000")
            key_10 = Format((CDec("&h" & Mid(TRAME_A9, 51, 2)) * 0.625) - 40, "#000")
            key_17 = Format((CDec("&h" & Mid(TRAME_A9, 54, 2)) * 0.625) - 40, "#000")
            ' The 0.0312 scale result goes to child index 1 and the 3.7 scale result to index 0.
            ' The node order set in Tree_Fiche_51 decides which label each reading gets.
            key_35 = Format((CDec("&h" & Mid(TRAME_A9, 42, 2)) * 0.0312) + 8, "#00.0")
            Form2.TREE_OBD.Nodes(9).Text = "Trame 21A9:" & read_trame_A9()
            Form2.TREE_OBD.Nodes(9).Nodes(0).Text = "Regime moteur:   " & key_06
            Form2.TREE_OBD.Nodes(9).Nodes(1).Text = "Regime de consigne pour la regulation ralenti:    " & key_35
            Form2.TREE_OBD.Nodes(9).Nodes(2).Text = "Tension d'alimentation du capteur pedale   " & key_10
            Form2.TREE_OBD.Nodes(9).Nodes(3).Text = "Tension du potentiometre pedale   " & key_17
            Form2.TREE_OBD.Nodes(9).Nodes(4).Text = "Entrees digitales:   "
            Form2.TREE_OBD.Nodes(9).Nodes(5).Text = "Etat:    "
        End If
        ' Length above 48 covers the last single-byte slice, which starts at position 48.
        If Len(TRAME_AA) > 48 Then
            Form2.TREE_OBD.Nodes(10).Text = "Trame 21AA:" & read_trame_AA()
            ' Two one-byte fields are joined into a single four-digit hex number before
            ' conversion, so the field at 36 is the high byte. For example, "01" and "F4" make
            ' &h01F4 = 500, shown as "0500".
            Form2.TREE_OBD.Nodes(10).Nodes(0).Text = "Correction apv sur le regime de ralenti:   " & Format(CDec("&h" & Mid(TRAME_AA, 36, 2) & Mid(TRAME_AA, 39, 2)), "#0000")
            ' key_12 and key_50 are shared variables that this procedure does not assign, so these
            ' two lines show whatever value they already hold.
            Form2.TREE_OBD.Nodes(10).Nodes(1).Text = "Etat:   " & key_12
            ' Single bytes shown as plain decimals, for example "FF" becomes "255".
            Form2.TREE_OBD.Nodes(10).Nodes(2).Text = "Etat:   " & Format(CDec("&h" & Mid(TRAME_AA, 45, 2)), "#000")
            Form2.TREE_OBD.Nodes(10).Nodes(3).Text = "Etat:   " & Format(CDec("&h" & Mid(TRAME_AA, 48, 2)), "#000")
            Form2.TREE_OBD.Nodes(10).Nodes(4).Text = "Etat:   " & key_50
        End If


    End Sub
    ''' <summary>
    ''' Reads the ID frame and the raw 21A0–21AD frames, writes them into the tree headers, then
    ''' fills Form2's L fields for the mode shown in ComboBox1. Frames shorter than the length
    ''' checks are skipped, and their node keeps its earlier text.
    ''' </summary>
    Sub Fill_Fiche_51_S()
        ' The local strings are all two characters long. So Mid at position 1 gives "0", position
        ' 2 gives "0", and position 3 or beyond gives an empty string. Most of the L fields set
        ' below from these locals therefore get empty text.
        Dim temp_eau As String = "00"
        Dim temp_air As String = "00"
        Dim temp_carb As String = "00"
        Dim debit_air As String = "00"
        Dim debit_carb As String = "00"
        Dim press_atm As String = "00"
        Dim rapport_rg As String = "00"
        ' The frames are stored in shared TRAME_ variables rather than locals, so their latest
        ' values stay visible outside this procedure.
        TRAME_ID = read_trame_id()
        TRAME_21A0 = read_trame_A0()
        TRAME_21A5 = read_trame_A5()
        TRAME_21A6 = read_trame_A6()
        TRAME_21A7 = read_trame_A7()

        TRAME_21AA = read_trame_AA()
        TRAME_21AB = read_trame_Ab()
        TRAME_21AC = read_trame_AC()
        TRAME_21AD = read_trame_AD()


        ' The ID text is sliced at fixed 1-based offsets up to position 94. Mid past the end
        ' returns a shorter or empty string instead of failing, so an ID of 51 to 94 characters
        ' leaves the later labels partly or fully blank.
        If Len(TRAME_ID) > 50 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180:" & TRAME_ID
            ' The ECU label takes 14 characters from position 36, which takes in the slices used
            ' for Supplier (48) and the start of Hardware (51) as well.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:" & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Supplier:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Hardware:" & Mid(TRAME_ID, 51, 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Program:" & Mid(TRAME_ID, 63, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Version:" & Mid(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Calibration:" & Mid(TRAME_ID, 84, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Calibration nr:" & Mid(TRAME_ID, 90, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration sys:" & Mid(TRAME_ID, 93, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Config:" & Mid(TRAME_ID, 93, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "ECU:" & Mid(TRAME_ID, 93, 2)
        End If

        ' For these frames only the header text changes. A length of 10 or less leaves the header
        ' as it was, including the bare label from Tree_Fiche_51.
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


        ' Mode "51-1" is set by key_fiche_51 on key "G01*". The two If blocks compare against
        ' different literals, so at most one runs, and any other ComboBox1 text leaves the L
        ' fields untouched.
        If Form2.ComboBox1.Text = "51-1" Then
            Form2.L1G = "0"
            Form2.L1D = "1"
            ' rapport_rg is the two-character "00", so position 3 gives an empty string here.
            Form2.L2G = Mid(rapport_rg, 3, 1)
            Form2.L2D = Mid(temp_carb, 5, 1)
            Form2.L3G = Mid(temp_eau, 6, 1)
            Form2.L3D = Mid(debit_carb, 1, 1)
            Form2.L4G = Mid(temp_eau, 5, 1)
            Form2.L4D = Mid(temp_carb, 1, 1)
            Form2.L5G = Mid(temp_eau, 3, 1)
            Form2.L5D = "0"
            Form2.L6G = Mid(temp_eau, 6, 1)
            Form2.L6D = Mid(temp_eau, 4, 1)
            Form2.L7G = Mid(temp_eau, 8, 1)
            Form2.L7D = "0"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = Mid(temp_eau, 7, 1)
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
        End If
        ' Mode "51-2" is set on key "G02*". It fills the same fields as "51-1", but L2G, L3G and
        ' L4G, and L4D, are fixed at "0" instead of being sliced.
        If Form2.ComboBox1.Text = "51-2" Then
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = Mid(temp_carb, 5, 1)
            Form2.L3G = "0"
            Form2.L3D = Mid(debit_carb, 1, 1)
            Form2.L4G = "0"
            Form2.L4D = "0"
            Form2.L5G = Mid(temp_eau, 3, 1)

            Form2.L5D = "0"
            Form2.L6G = Mid(temp_eau, 6, 1)
            Form2.L6D = Mid(temp_eau, 4, 1)


            Form2.L7G = Mid(temp_eau, 8, 1)
            Form2.L7D = "0"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"

            Form2.L10G = "0"
            Form2.L10D = "0"

            Form2.L11G = "0"
            Form2.L11D = Mid(temp_eau, 7, 1)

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


        End If


    End Sub

    '**************** ENGINE  *****************
    Sub key_fiche_51()
        If Form2.key_c = "G01*" Then
            Beep()
            ' key_c is cleared to a single space after it is handled, so on the next call it
            ' matches neither code and the selection and beep are not repeated.
            Form2.key_c = " "
            Form2.ComboBox1.Text = "51-1"
        End If
        ' This is checked after the first block has already cleared key_c, so at most one of the
        ' two codes is acted on per call.
        If Form2.key_c = "G02*" Then
            Beep()
            Form2.key_c = " "
            Form2.ComboBox1.Text = "51-2"
        End If

    End Sub

End Module
