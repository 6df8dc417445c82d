''' <summary>
''' Opens a dialog with the unit at address "7A", lays out the label tree for its frames, and copies
''' bits from one hex byte of TRAME_3151 into Form2's paired L fields. The three routines share no
''' parameters. They work only through Form2's controls and fields and through shared variables such
''' as word1, keywords, idcom, txbyte, etain1 and TRAME_3151. Init_Fiche_36 leaves Timer1, Timer2,
''' Timer4A and Timer5A enabled when it returns. Tree_Fiche_36 addresses nodes by fixed position, so
''' TREE_OBD must be empty when it runs.
''' </summary>
Module Fiche_36

    Sub Init_Fiche_36()

        '------------------------
        'exemple de chargement d'une fiche
        'attention pour OBD2: cochez la case en dessous du timer qui a le focus pour le mettre en route
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000

        'n'executez pas les fonctions du timer clignotant par defaut si vous utlisez un timer pour la dialog KW
        Form2.Timer1.Enabled = False

        ' Timer1 and Timer2 both stay disabled for the whole exchange below and are switched back
        ' on together with the A timers.
        Form2.Timer2.Enabled = False

        ' The value built from the address is kept in word1 and passed straight to dialog, so both
        ' calls must use the same address, which is also the "7A" shown in TextBox_Ad at the end.
        word1 = init_a("7A")

        ' The fixed sleeps after this call set the pacing of the exchange before anything is read.
        dialog(10400, "7A", word1)

        Threading.Thread.Sleep(300)

        ' The first line is read only after wait_00 returns.
        Call wait_00()

        System.Threading.Thread.Sleep(100)

        ' The first line read up to the "> " marker is kept unparsed in keywords and is only shown
        ' later in TextBox_Kw.
        keywords = read_line_obd2("> ")
        System.Threading.Thread.Sleep(50)

        'demande trame ID complement 
        txbyte = &H70
        ' Sends the single byte held in txbyte through FT_Handle; the count of 1 matches that one
        ' byte.
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
        System.Threading.Thread.Sleep(50)
        ' The log text is appended to, never reset, so it grows with each call of this routine.
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf & " T KW2\ 0x70"
        ' This read consumes input up to the "> " marker and its result is dropped; the ID is
        ' taken by read_trame_id on the next step.
        read_line_obd2("> ")
        System.Threading.Thread.Sleep(50)
        idcom = read_trame_id()
        'attention pour OBD2: cochez la case en dessous du timer qui a le focus pour le mettre en route
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        ' Timer1 and Timer2 are restored only after idcom has been read, so they were off for the
        ' whole handshake.
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' The address and keyword boxes are filled last, after all four timers are already
        ' enabled.
        Form2.TextBox_Ad.Text = "7A" '"7A", 8A" ...
        Form2.TextBox_Kw.Text = keywords


    End Sub

    ''' <summary>
    ''' Builds the fixed label tree: one top-level node per frame, field labels beneath, and grouped
    ''' flags at a third level under 21A0 and 21AC. Each Nodes(n) index counts the top-level nodes
    ''' added before it, so the order of Add calls must not change; for example Nodes(8) is the
    ''' fifth frame after 21A0, which is 21A9.
    ''' </summary>
    Sub Tree_Fiche_36()

        ' Trame 2180 becomes Nodes(0) only because it is the first node added.
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")

        Form2.TREE_OBD.Nodes(0).Nodes.Add("ECU:")  'n
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Diag:")  'n
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Supplier:")  'n
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Hardware:")  'n
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Program:")  'n
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Version:")  'n
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Calibration:")  'n
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Nombre cylindres:")  'n
        Form2.TREE_OBD.Nodes(0).Nodes.Add("Type EGR:")  'n

        ' 2181 and 2182 get no children but take indices 1 and 2, which puts 21A0 at index 3.
        Form2.TREE_OBD.Nodes.Add("Trame 2181:")
        Form2.TREE_OBD.Nodes.Add("Trame 2182:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A0:")

        ' Each group under 21A0 is added just before its children, so Nodes(3).Nodes(k) is the
        ' k-th group, from 0 for the first permanent group to 5 for the third fugitive group.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Pannes permanente 1:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("APC:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("VBR:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("MAP:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("THROTTLE:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("ECT:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("IAT:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("CLIQ:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("PMH:")  'n

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Pannes fugitive 1:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("APC:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("VBR:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("MAP:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("THROTTLE:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("ECT:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("IAT:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("CLIQ:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("PMH:")  'n

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Pannes permanente 2:")
        ' PMH appears twice as two separate nodes, which keeps eight children, positions 0 to 7,
        ' in every 21A0 group.
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("VS:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PMH:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PMH:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("ABS ROUE:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("CODE:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("CLIM:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("BVA:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("ABS:")  'n

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Pannes fugitive 2:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("VS:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("PMH:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("PMH:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("ABS ROUE:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("CODE:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("CLIM:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("BVA:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("ABS:")  'n

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Pannes permanente 3:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("LAMBDA 1:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("LAMBDA 2:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("EGR:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("CLIM PRES:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("MASS:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("MAP:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("GPL:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-")  'n

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Pannes fugitive 3:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("LAMBDA 1:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("LAMBDA 2:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("EGR:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("CLIM PRES:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("MASS:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("MAP:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("GPL:")  'n
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-")  'n

        ' 21A5 to 21A8 get no children and only shift the index, so 21A9 lands at index 8 and
        ' receives the thirteen labels below.
        Form2.TREE_OBD.Nodes.Add("Trame 21A5:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A6:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A7:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A8:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A9:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("RPM:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("VBAT:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("MAP:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("THROTTLE:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("ECT:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("IAT:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("LAMBDA 1:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("LAMBDA 2:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("VS:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("STAT:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("AAP:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("CLIQ:")  'n
        Form2.TREE_OBD.Nodes(8).Nodes.Add("AVC:")  'n

        ' From here each frame is filled right after it is added, so 21AA is index 9 and 21AB is
        ' index 10.
        Form2.TREE_OBD.Nodes.Add("Trame 21AA:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("RPM:")  'n
        Form2.TREE_OBD.Nodes(9).Nodes.Add("RR:")  'n
        Form2.TREE_OBD.Nodes(9).Nodes.Add("RR OFS:")  'n
        Form2.TREE_OBD.Nodes(9).Nodes.Add("RR GAIN:")  'n
        Form2.TREE_OBD.Nodes(9).Nodes.Add("INJ MS:")  'n
        Form2.TREE_OBD.Nodes(9).Nodes.Add("AVC:")  'n
        Form2.TREE_OBD.Nodes(9).Nodes.Add("EGR:")  'n
        Form2.TREE_OBD.Nodes(9).Nodes.Add("RCO CAN:")  'n
        Form2.TREE_OBD.Nodes(9).Nodes.Add("CONS:")  'n

        Form2.TREE_OBD.Nodes.Add("Trame 21AB:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RPM:")  'n
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RR RPM:")  'n
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RCO RR:")  'n
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RR:")  'n
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RR TH:")  'n
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RR :")  'n
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RR :")  'n
        Form2.TREE_OBD.Nodes(10).Nodes.Add("RR :")  'n

        Form2.TREE_OBD.Nodes.Add("Trame 21AC:")
        ' FLGMTS1 and FLGMTS2 receive child flags; FLGMTS3 and FLGMTS4 are added as empty leaves.
        Form2.TREE_OBD.Nodes(11).Nodes.Add("FLGMTS1:")

        Form2.TREE_OBD.Nodes(11).Nodes(0).Nodes.Add("INJ1:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(0).Nodes.Add("INJ2:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(0).Nodes.Add("INJ3:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(0).Nodes.Add("INJ4:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(0).Nodes.Add("INJ1+4:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(0).Nodes.Add("INJ2+3:")  'n

        Form2.TREE_OBD.Nodes(11).Nodes.Add("FLGMTS2:")
        Form2.TREE_OBD.Nodes(11).Nodes(1).Nodes.Add("RELAY ACT:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(1).Nodes.Add("FUEL PUMP:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(1).Nodes.Add("-:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(1).Nodes.Add("COOLING FAN 1:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(1).Nodes.Add("COOLING FAN 2:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(1).Nodes.Add("CLIM:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(1).Nodes.Add("MIL:")  'n
        Form2.TREE_OBD.Nodes(11).Nodes(1).Nodes.Add("ENGING TEMP:")  'n

        Form2.TREE_OBD.Nodes(11).Nodes.Add("FLGMTS3:")
        Form2.TREE_OBD.Nodes(11).Nodes.Add("FLGMTS4:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AD:")
        Form2.TREE_OBD.Nodes(12).Nodes.Add("ETAOBD1:")  'n
        Form2.TREE_OBD.Nodes(12).Nodes.Add("ETAOBD2:")  'n
        Form2.TREE_OBD.Nodes(12).Nodes.Add("ETAOBD3:")  'n
        Form2.TREE_OBD.Nodes(12).Nodes.Add("ETAOBD4:")  'n
        Form2.TREE_OBD.Nodes(12).Nodes.Add("FLGPPF1:")  'n
        Form2.TREE_OBD.Nodes(12).Nodes.Add("FLGPVF1:")  'n
        Form2.TREE_OBD.Nodes(12).Nodes.Add("FLGOBF1:")  'n
        Form2.TREE_OBD.Nodes(12).Nodes.Add("FLGMILF1:")  'n

        Form2.TREE_OBD.Nodes.Add("Trame 21AE:")
        Form2.TREE_OBD.Nodes(13).Nodes.Add("CFGENV1:")  'n
        Form2.TREE_OBD.Nodes(13).Nodes.Add("TYPENV1:")  'n
        Form2.TREE_OBD.Nodes(13).Nodes.Add("CFGLOG1:")  'n
        Form2.TREE_OBD.Nodes(13).Nodes.Add("CFGOBD1:")  'n
        Form2.TREE_OBD.Nodes(13).Nodes.Add("CFGENV2:")  'n
        Form2.TREE_OBD.Nodes(13).Nodes.Add("TYPENV2:")  'n

        Form2.TREE_OBD.Nodes.Add("Trame 21AF:")
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPVE1:")  'n
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPOBE1:")  'n
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPMILE1:")  'n
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPVE2:")  'n
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPOBE2:")  'n
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPMILE2:")  'n
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPVE3:")  'n
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPOBE3:")  'n
        Form2.TREE_OBD.Nodes(14).Nodes.Add("FLGPMILE3:")  'n
        ' 21BD has no children but takes index 15, so 21C6 and 21C7 become 16 and 17.
        Form2.TREE_OBD.Nodes.Add("Trame 21BD:")

        Form2.TREE_OBD.Nodes.Add("Trame 21C6:")
        Form2.TREE_OBD.Nodes(16).Nodes.Add("NO PMH OK:")  'n
        Form2.TREE_OBD.Nodes(16).Nodes.Add("NO NON DETR. CYL:")  'n
        Form2.TREE_OBD.Nodes(16).Nodes.Add("NO PMH NOT OK:")  'n
        Form2.TREE_OBD.Nodes(16).Nodes.Add("NO DETR. POS CYL:")  'n
        Form2.TREE_OBD.Nodes(16).Nodes.Add("NO DETR. NEG CYL:")  'n

        Form2.TREE_OBD.Nodes.Add("Trame 21C7:")
        Form2.TREE_OBD.Nodes(17).Nodes.Add("NO PMH OK:")  'n
        Form2.TREE_OBD.Nodes(17).Nodes.Add("NO PMH NOT OK:")  'n
        Form2.TREE_OBD.Nodes(17).Nodes.Add("NO DETR. POS CYL:")  'n
        Form2.TREE_OBD.Nodes(17).Nodes.Add("NO DETR. NEG CYL:")  'n

    End Sub

    ''' <summary>
    ''' Converts hex pairs from TRAME_3151 and writes the paired G and D fields L1 to L20 of Form2.
    ''' Fields not tied to the data get the literal "0" or "1".
    ''' </summary>
    Sub Fill_Fiche_36_F()


        ' Mid is 1-based, so this reads characters 24 and 25. The next two slices start three
        ' characters further on, at 27 and 30, skipping one character between pairs.
        etain1 = HexToBin(Mid(TRAME_3151, 24, 2))
        flgp1 = HexToBin(Mid(TRAME_3151, 27, 2))
        flgp2 = HexToBin(Mid(TRAME_3151, 30, 2))
        ' etain2 holds the same string as etain1, and every data-driven field below reads from it.
        etain2 = etain1

        ' L1 is fixed to "0" and "1" whatever the frame contains.
        Form2.L1G = "0" 'B1-B0
        Form2.L1D = "1"
        ' Mid(etain2, 1, 2) always takes the first two characters, so every non-constant field
        ' gets the same value; if etain2 held "10110000", each such field would receive "10".
        Form2.L2G = Mid(etain2, 1, 2) 'B3-B2
        Form2.L2D = "0"
        Form2.L3G = Mid(etain2, 1, 2) 'B5-B4
        Form2.L3D = "0"
        Form2.L4G = Mid(etain2, 1, 2) 'B7-B6
        Form2.L4D = "0"
        Form2.L5G = Mid(etain2, 1, 2) 'B9-B8
        Form2.L5D = "0"
        Form2.L6G = Mid(etain2, 1, 2) 'B11-B10
        Form2.L6D = "0"
        ' From L7 the pattern changes: G is a constant and D carries the data value, while L8 to
        ' L10 fill both halves from it.
        Form2.L7G = "0" 'B13-B12
        Form2.L7D = Mid(etain2, 1, 2)
        Form2.L8G = Mid(etain2, 1, 2) 'B15-B14
        Form2.L8D = Mid(etain2, 1, 2)
        Form2.L9G = Mid(etain2, 1, 2) 'B17-B16
        Form2.L9D = Mid(etain2, 1, 2)
        Form2.L10G = Mid(etain2, 1, 2) 'B19-B18
        Form2.L10D = Mid(etain2, 1, 2)
        ' L11 to L13 keep G at "0" and set D from the data. L14 to L16 and L18 to L20 are "0" in
        ' both halves, and only L17 takes the data value in both.
        Form2.L11G = "0"
        Form2.L11D = Mid(etain2, 1, 2)
        Form2.L12G = "0"
        Form2.L12D = Mid(etain2, 1, 2)
        Form2.L13G = "0"
        Form2.L13D = Mid(etain2, 1, 2)
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = Mid(etain2, 1, 2)
        Form2.L17D = Mid(etain2, 1, 2)
        Form2.L18G = "0"
        Form2.L18D = "0"
        Form2.L19G = "0"
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"


    End Sub

End Module
