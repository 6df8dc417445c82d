''' <summary>
''' Talks to a diagnostic unit at address "6E" and shows what it reports in the Form2 tree view and
''' grids. Init_Fiche_26 opens the link at 10400 baud and shows the address and reply, with the
''' form's timers paused during the handshake. Tree_Fiche_26 builds a fixed layout of nodes and grid
''' rows. Fill_Fiche_26_F reads frames 3150 and 3151 and writes decoded values into those nodes by
''' index, so Tree_Fiche_26 must have run first. Fill_Fiche_26_F also turns status bits into Form2's
''' L*G/L*D values and matches a reference byte against a small vehicle table.
''' </summary>
Module Fiche_26

    ''' <summary>
    ''' Opens the session at address "6E", reads the reply into the shared keywords variable and
    ''' shows the link settings on Form2.
    ''' </summary>
    Public Sub Init_Fiche_26()
        ' Timer4A and Timer5A get their intervals in milliseconds (2 s and 4 s) before they are
        ' turned back on below.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' All four timers are stopped while the handshake runs, so none of their tick handlers can
        ' fire until the reply has been read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' The value init_a builds for address "6E" goes to dialog along with the 10400 baud rate.
        word1 = init_a("6E")
        dialog(10400, "6E", word1)
        ' The fixed 300 ms and 200 ms pauses around wait_00 give the unit time to answer before
        ' the reply line is read.
        Threading.Thread.Sleep(300)
        wait_00()
        Threading.Thread.Sleep(200)
        ' The text read with the "> " argument is kept in keywords and shown in TextBox_Kw below.
        keywords = read_line_obd2("> ")
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' The address and "10400,N,8,1" shown here are fixed strings. Only the keywords box
        ' reflects what was actually received.
        Form2.TextBox_Ad.Text = "6E"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub

    ''' <summary>
    ''' Builds the tree and grid layout that Fill_Fiche_26_F later fills by position. Root nodes 0–2
    ''' are fixed labels, node 3 holds frame 3150 and node 4 holds frame 3151, so adding or
    ''' reordering anything here shifts every index Fill uses.
    ''' </summary>
    Public Sub Tree_Fiche_26()
        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 57")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 85")
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        ' Children 0–5 of node 3 are the single-value fields, which Fill_Fiche_26_F writes with
        ' Mid positions 24, 27, 30, 33, 36 and 39.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Régime moteur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Throttle pos bruto:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Throttle pos trans:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Gear:")
        Form2.Grid_OBD_PL.Rows.Add("-", "Régime moteur", "-", "RPM")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Throttle pos bruto", "-", "val")
        Form2.Grid_OBD_PL.Rows.Add("#12", "Throttle pos trans", "-", "val")
        Form2.Grid_OBD_PL.Rows.Add("#01", "Gear", "-", "-")

        ' Child 6 of node 3 holds eight bit rows, in the same order as binval bit numbers 1 to 8
        ' in Fill_Fiche_26_F.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Etat 1:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Engine not running:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Throttle PG 9L:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Throttle PG 10R:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("Throttle PG 10L:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("EV2:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("EV1:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("AIRCON SUPPLY INTERRUPT:")

        ' Child 7 is FLGPM1. Its eight rows match bits 1–8 of the byte at Mid position 45.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("EV2 CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("EV2 CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("EV1 CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("EV1 CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("AIRCON CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("AIRCON CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")

        ' Child 8 is FLGPM2, read from Mid position 48.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("CALCULATOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("SELECTOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("INJECTION-BVA:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("THROTTLE-INJECTION:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("SPEED:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("SPEED:")


        ' Child 9 is FLGPP2 (position 51), added before FLGPP1 at child 10 (position 54). The tree
        ' follows frame order, not name order.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("CALCULATOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("SELECTOR:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("THROTTLE:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("INJECTION-BVA:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("THROTTLE-INJECTION:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("SPEED:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("SPEED:")


        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("EV2 CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("EV2 CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("EV1 CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("EV1 CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("AIRCON CO:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("AIRCON CC:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("-:")

        ' These rows copy the child texts, so they must come after the children above are added.
        ' The grid order (FLGPP1, FLGPM1, FLGPP2, FLGPM2) differs from the tree order; each loop
        ' gives 8 rows, 32 in all.
        For y = 0 To 7 Step 1
            Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 Step 1
            Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 Step 1
            Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(y).Text, "-", "&B")
        Next y
        For y = 0 To 7 Step 1
            Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(y).Text, "-", "&B")
        Next y

        ' The only identification grid row.
        Form2.Grid_OBD_ID.Rows.Add("0", "Reference Renault", "-", "-")

        ' Adds eight rows, one for each child of "Etat 1" (node 3, child 6).
        For y = 0 To 7 Step 1
            Form2.Grid_OBD_ET.Rows.Add("Etat 1", Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(y).Text, "-", "&B")
        Next y

        ' Node 4 has seven placeholder children, but Fill_Fiche_26_F writes only children 0–4.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")

        ' Each operation row holds a code string, a label (or "-") and a "-" in the third column.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("610011", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610000", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610111", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610100", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610211", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610200", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("4001", "Date d'intervention YY MM AA", "-")
        Form2.Grid_OBD_Op.Rows.Add("61FF00", "-", "-")
    End Sub
    ''' <summary>
    ''' Decodes frames 3150 and 3151 into the nodes Tree_Fiche_26 created, sets the L*G/L*D values
    ''' from status bits, and looks up a vehicle entry from the reference byte.
    ''' </summary>
    Public Sub Fill_Fiche_26_F()
        ' Stays "00" unless frame 3150 passes the length check. In that case, "000" below matches
        ' no entry and all four labels stay "-".
        Dim ref_calcu As String = "00"
        Dim MOTOR, VEHICULE, BSI, INJECTION As String

        MOTOR = "-"
        VEHICULE = "-"
        BSI = "-"
        INJECTION = "-"

        ' Frame text is read as two-character hex fields spaced three characters apart, starting
        ' at position 24 (24, 27, 30, …).
        TRAME_ID = read_trame_id_293150()

        ' Only the tree labels and ref_calcu depend on this check. The HexToBin calls further down
        ' use TRAME_ID whatever its length.
        If Len(TRAME_ID) > 20 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            ' The hex byte is multiplied by 32. For example, "1F" is 31, 31 × 32 = 992, and
            ' "#0000" shows it as "0992".
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Régime moteur:  " & Format(CDec("&h" & Mid(TRAME_ID, 24, 2)) * 32, "#0000")
            ' The reference is shown in decimal with three digits. For example, "8C" becomes
            ' "140", the same form the vehicle table at the end compares against.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Reference Renault:  " & Format(CDec("&h" & Mid(TRAME_ID, 27, 2)), "#000")
            ' Both throttle fields are also scaled by 32. For example, "0A" gives 10 × 32 = 320,
            ' shown as "320".
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Throttle pos bruto:  " & Format(CDec("&h" & Mid(TRAME_ID, 30, 2)) * 32, "#000")
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Throttle pos trans:  " & Format(CDec("&h" & Mid(TRAME_ID, 33, 2)) * 32, "#000")
            ' These two fields are shown as raw hex text, without conversion.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "-:  " & Mid(TRAME_ID, 36, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Gear:  " & Mid(TRAME_ID, 39, 2)

            ' The parent shows the raw hex byte. Each child shows binval of the same byte for bit
            ' numbers 1 to 8, in the order the children were added.
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Etat1:" & Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(0).Text = "Engine not running:  " & binval(Mid(TRAME_ID, 42, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(1).Text = "-:  " & binval(Mid(TRAME_ID, 42, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(2).Text = "Throttle PG 9L:  " & binval(Mid(TRAME_ID, 42, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(3).Text = "Throttle PG 10R:  " & binval(Mid(TRAME_ID, 42, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(4).Text = "Throttle PG 10L:  " & binval(Mid(TRAME_ID, 42, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(5).Text = "EV2:  " & binval(Mid(TRAME_ID, 42, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(6).Text = "EV1:  " & binval(Mid(TRAME_ID, 42, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(7).Text = "AIRCON SUPPLY INTERRUPT:  " & binval(Mid(TRAME_ID, 42, 2), 8)

            ' FLGPM1, FLGPM2, FLGPP2 and FLGPP1 follow the same pattern, using the bytes at
            ' positions 45, 48, 51 and 54.
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "FLGPM1:" & Mid(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(0).Text = "EV2 CO:  " & binval(Mid(TRAME_ID, 45, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(1).Text = "EV2 CC:  " & binval(Mid(TRAME_ID, 45, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(2).Text = "EV1 CO:  " & binval(Mid(TRAME_ID, 45, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(3).Text = "EV1 CC:  " & binval(Mid(TRAME_ID, 45, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(4).Text = "AIRCON CO:  " & binval(Mid(TRAME_ID, 45, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(5).Text = "AIRCON CC:  " & binval(Mid(TRAME_ID, 45, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(6).Text = "-:  " & binval(Mid(TRAME_ID, 45, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(7).Text = "-:  " & binval(Mid(TRAME_ID, 45, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "FLGPM2:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(0).Text = "CALCULATOR:  " & binval(Mid(TRAME_ID, 48, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(1).Text = "-:  " & binval(Mid(TRAME_ID, 48, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(2).Text = "SELECTOR:  " & binval(Mid(TRAME_ID, 48, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(3).Text = "THROTTLE:  " & binval(Mid(TRAME_ID, 48, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(4).Text = "INJECTION-BVA:  " & binval(Mid(TRAME_ID, 48, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(5).Text = "THROTTLE-INJECTION:  " & binval(Mid(TRAME_ID, 48, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(6).Text = "SPEED:  " & binval(Mid(TRAME_ID, 48, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(7).Text = "SPEED:  " & binval(Mid(TRAME_ID, 48, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "FLGPP2:" & Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(0).Text = "CALCULATOR:  " & binval(Mid(TRAME_ID, 51, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(1).Text = "-:  " & binval(Mid(TRAME_ID, 51, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(2).Text = "SELECTOR:  " & binval(Mid(TRAME_ID, 51, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(3).Text = "THROTTLE:  " & binval(Mid(TRAME_ID, 51, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(4).Text = "INJECTION-BVA:  " & binval(Mid(TRAME_ID, 51, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(5).Text = "THROTTLE-INJECTION:  " & binval(Mid(TRAME_ID, 51, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(6).Text = "SPEED:  " & binval(Mid(TRAME_ID, 51, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(7).Text = "SPEED:  " & binval(Mid(TRAME_ID, 51, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "FLGPP1:" & Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(0).Text = "EV2 CO:  " & binval(Mid(TRAME_ID, 54, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(1).Text = "EV2 CC:  " & binval(Mid(TRAME_ID, 54, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(2).Text = "EV1 CO:  " & binval(Mid(TRAME_ID, 54, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(3).Text = "EV1 CC:  " & binval(Mid(TRAME_ID, 54, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(4).Text = "AIRCON CO:  " & binval(Mid(TRAME_ID, 54, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(5).Text = "AIRCON CC:  " & binval(Mid(TRAME_ID, 54, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(6).Text = "-:  " & binval(Mid(TRAME_ID, 54, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(7).Text = "-:  " & binval(Mid(TRAME_ID, 54, 2), 8)
            ' The reference byte is saved for the vehicle lookup at the end. This happens only
            ' when the frame passed the length check.
            ref_calcu = Mid(TRAME_ID, 27, 2)

        End If
        ' Frame 3151 uses a lower length threshold. It fills only the first five children of node
        ' 4, as raw hex.
        TRAME_3151 = read_trame_293151()
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: " & TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "-:  " & Mid(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "-:  " & Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "-:  " & Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "-:  " & Mid(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "-:  " & Mid(TRAME_3151, 36, 2)
        End If
        ' Each flag byte becomes a string from HexToBin. The indicator lines below pick single
        ' characters from it at positions 1–8.
        etain1 = HexToBin(Mid(TRAME_ID, 42, 2))
        ' etain2 is a copy of etain1, so L9D reads the same byte as the other Etat 1 indicators.
        etain2 = etain1
        flgpm1 = HexToBin(Mid(TRAME_ID, 45, 2))
        flgpm2 = HexToBin(Mid(TRAME_ID, 48, 2))
        flgpp2 = HexToBin(Mid(TRAME_ID, 51, 2))
        flgpp1 = HexToBin(Mid(TRAME_ID, 54, 2))

        ' Each G/D pair is one indicator. Some sides copy a single flag character, some are fixed
        ' at "0" or "1", and some combine two characters.
        Form2.L1G = Mid(flgpp2, 1, 1)
        Form2.L1D = "1"
        Form2.L2G = Mid(flgpp2, 3, 1)
        Form2.L2D = "0"
        Form2.L3G = Mid(flgpp2, 5, 1)
        Form2.L3D = "0"
        Form2.L4G = Mid(flgpp2, 6, 1)
        Form2.L4D = "0"
        Form2.L5G = Mid(flgpp2, 4, 1)
        Form2.L5D = "0"
        Form2.L6G = Mid(flgpp2, 7, 1)
        Form2.L6D = "0"

        Form2.L7G = "0"
        ' L7D is "1" when character 5 or 6 of flgpp1 is "1". For example, "00001000" sets it and
        ' "00000000" clears it.
        If Mid(flgpp1, 5, 1) = "1" Or Mid(flgpp1, 6, 1) = "1" Then Form2.L7D = "1" Else Form2.L7D = "0"

        ' L8G combines characters 3 and 4 of flgpp1, and L8D combines characters 1 and 2. Either
        ' character being "1" is enough.
        If Mid(flgpp1, 3, 1) = "1" Or Mid(flgpp1, 4, 1) = "1" Then Form2.L8G = "1" Else Form2.L8G = "0"
        If Mid(flgpp1, 1, 1) = "1" Or Mid(flgpp1, 2, 1) = "1" Then Form2.L8D = "1" Else Form2.L8D = "0"

        ' From here on, indicators L9–L17 take single characters of Etat 1, and the positions are
        ' not in order (3, 2, 5, 4, 1, 8, 7, 6).
        Form2.L9G = Mid(etain1, 3, 1)
        Form2.L9D = Mid(etain2, 2, 1)

        Form2.L10G = Mid(etain1, 5, 1)
        Form2.L10D = Mid(etain1, 4, 1)

        ' The indicators set to "0" here and below are fixed and do not depend on any frame byte.
        Form2.L11G = "0"
        Form2.L11D = "0"

        Form2.L12G = "0"
        Form2.L12D = Mid(etain1, 1, 1)

        Form2.L13G = "0"
        Form2.L13D = Mid(etain1, 8, 1)

        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"

        Form2.L17G = Mid(etain1, 7, 1)
        Form2.L17D = Mid(etain1, 6, 1)

        Form2.L18G = "0"
        Form2.L18D = "0"
        Form2.L19G = "0"
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"

        ' Each block compares the reference byte in three-digit decimal. For example, "8C" gives
        ' "140" and matches this first block. The values tested are all different, so at most one
        ' block applies even though they are separate If statements.
        If Format(CDec("&H" & ref_calcu), "#000") = "140" Then
            MOTOR = "Renault 19"
            BSI = "X53A"
            VEHICULE = "E7J"
            INJECTION = "MB1"
        End If

        ' "8B" gives 139, and this block sets the Clio entry.
        If Format(CDec("&H" & ref_calcu), "#000") = "139" Then
            MOTOR = "Renault Clio"
            BSI = "X573"
            VEHICULE = "E6J-713"
            INJECTION = "MB1-024/029/030"
        End If
        ' Codes 142 and 145 set identical values.
        If Format(CDec("&H" & ref_calcu), "#000") = "142" Then
            MOTOR = "Renault Clio"
            BSI = "X57B-X57T-X57J"
            VEHICULE = "E7J"
            INJECTION = "MB1"
        End If
        If Format(CDec("&H" & ref_calcu), "#000") = "145" Then
            MOTOR = "Renault Clio"
            BSI = "X57B-X57T-X57J"
            VEHICULE = "E7J"
            INJECTION = "MB1"
        End If
        ' Code 141 sets the Express entry.
        If Format(CDec("&H" & ref_calcu), "#000") = "141" Then
            MOTOR = "Renault Express"
            BSI = "F40S-F40U-F40V"
            VEHICULE = "E7J"
            INJECTION = "MB1"
        End If
        ' Code 143 is the only entry with engine value "D7F".
        If Format(CDec("&H" & ref_calcu), "#000") = "143" Then
            MOTOR = "Renault Twingo"
            BSI = "C066/C067"
            VEHICULE = "D7F"
            INJECTION = "MB1"
        End If

    End Sub
End Module
