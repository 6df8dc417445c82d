' Sets up one ECU profile on Form2. Init_Fiche_29 opens the link at address F1 and shows the
' keywords that come back. Tree_Fiche_29 builds the TREE_OBD layout and the identification and
' operation grids. Fill_Fiche_29_F reads frames 3150 to 3157 and writes their fields into that
' layout. Fill finds every tree node by a fixed index, so it works only after Tree_Fiche_29 has
' built the tree from empty, and any node added, removed or moved in one method must be matched in
' the other.
Option Strict Off
Option Explicit On
Module Fiche_29

    ''' <summary>
    ''' The steps run in a fixed order: init_a, dialog, a 300 ms pause, wait_00, then the keyword
    ''' read. Only after that are the timers started and the text fields filled.
    ''' </summary>
    Public Sub Init_Fiche_29()

        ' Intervals are in milliseconds, so Timer4A ticks every 2 s and Timer5A every 4 s once
        ' they are enabled below.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 are stopped before the handshake and restarted only after the keyword
        ' line has been read, together with Timer4A and Timer5A, so no tick of theirs runs in
        ' between.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' Word1 keeps what init_a returns for address F1 and goes straight to dialog. The figure
        ' 10400 passed with it also appears in the serial settings text written to ComboBox_Soft
        ' at the end.
        Word1 = init_a("F1")
        Call dialog(10400, "F1", Word1)

        ' Thread.Sleep blocks the calling thread, so this 300 ms pause and the 50 ms pause after
        ' the read hold everything on that thread, including the form if this runs from a UI
        ' event.
        System.Threading.Thread.Sleep(300)
        wait_00()

        ' The reply line is stored in the shared keywords variable and shown later in TextBox_Kw.
        ' Its content is not checked before the timers restart.
        keywords = read_line_obd2("> ")
        System.Threading.Thread.Sleep(50)

 
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
 
        ' The text boxes echo the address given to init_a and the keywords just read.
        Form2.TextBox_Ad.Text = "F1"
        Form2.TextBox_Kw.Text = keywords
        Form2.ComboBox_Soft.Text = "1EP"
        Form2.ComboBox_Soft.Text = "10400,N,8,1"


    End Sub
    ''' <summary>
    ''' Nodes are added in a fixed order because Fill_Fiche_29_F finds them by position. Three
    ''' header nodes take root indices 0 to 2, frames 3150 to 3155 take 3 to 8, and frame 3157 takes
    ''' 9.
    ''' </summary>
    Public Sub Tree_Fiche_29()
        ''''''''''''''''''''''''''''
        ' Tree Build of the frames
        ''''''''''''''''''''''''''''
        Form2.TREE_OBD.Nodes.Add("Addres: F1")
        ' This node and the next each take a root slot, which is why the first frame node lands at
        ' index 3.
        Form2.TREE_OBD.Nodes.Add("Keyword1: C2")
        Form2.TREE_OBD.Nodes.Add("Keyword1: C2")

        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        ' Nodes(3) is the node added just above. Fill_Fiche_29_F writes new labels into children 0
        ' and 1 and leaves children 2 and 3 as built here.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version du logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version electronique:")

        ' The grid rows mirror the four identification children, with placeholder value columns;
        ' Fill_Fiche_29_F does not write to this grid.
        Form2.Grid_OBD_ID.Rows.Add("0", "No Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Indice", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Version du logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Version electronique", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        ' Etat1 is child 0 of frame 3151 and gets eight sub-nodes, one for each binval call with
        ' indexes 1 to 8 in Fill_Fiche_29_F. The seven children added after it take the frame's
        ' following two-character fields.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Aircon activ:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Bonnet open:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Gear lever pull:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Gear lever push:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Door open:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")

        ' Frame 3152 gets eight children, one per field from position 36 to 57; each is later
        ' shown as a decimal number of at least three digits.
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Clutch position:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Clutch calculated:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Acceleration:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Throttle:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Throttle calculated:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Add("Trame 3153:")
        ' Each of the four flag nodes (FLGPM1, FLGPM2, FLGPP1, FLGPP2) gets eight sub-nodes,
        ' matching the eight-row bit table in Fill_Fiche_29_F, which writes only "-:" back into
        ' them.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes.Add("-:")

        ' These four plain children complete the eight fields of frame 3153, at child indices 4 to
        ' 7.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("-:")

        ' Frames 3154 and 3155 get eight placeholder children each, but Fill_Fiche_29_F updates
        ' only their parent text, with the raw frame.
        Form2.TREE_OBD.Nodes.Add("Trame 3154:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Add("Trame 3155:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")

        ' Frame 3157 is root index 9 and has no children; only its text is refreshed.
        Form2.TREE_OBD.Nodes.Add("Trame 3157:")

        ' Each operation grid row holds a code in the first column and a label in the second;
        ' nothing in this module reads or sends these rows.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")

    End Sub


    ''' <summary>
    ''' Each frame is decoded only when the returned string is longer than 10 characters; otherwise
    ''' its nodes keep the text from the previous call. Fields are taken two characters at a time,
    ''' starting at position 36 and stepping by 3, which fits hex bytes separated by single spaces.
    ''' Field n (0 to 7) starts at 36 + 3n, so the eighth field is Mid(frame, 57, 2).
    ''' </summary>
    Public Sub Fill_Fiche_29_F()
        ''''''''''''''''''''''''''''''
        ' Trame Identification
        '            ae 50 21 72 19 17 05 15 01 80
        '           a9 7b 52 01 64  1100 05 32
        '''''''''''''''''''''''''''''''
        TRAME_ID = read_trame_id_ae3150()
        ' The length test does not ensure the frame reaches position 58; Mid then returns a
        ' shorter or empty string rather than failing.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " + TRAME_ID
            ' These labels replace the ones set in Tree_Fiche_29 for children 0 and 1 on every
            ' successful read.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " + Mid(TRAME_ID, 36, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " + Mid(TRAME_ID, 39, 2)
        End If
        ''''''''''''''''''''''        ''''''''''''''''''''''''''''''
        ' Trame Sensor

        ' To filled them is necessery to bind each byte in 8 bits

        '''''''''''''''''''''''''''''''
        TRAME_3151 = read_trame_ae3151()
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:  " + TRAME_3151

            ' The Etat1 field at position 36 is shown raw in the parent node. The same two
            ' characters go to binval with indexes 1 through 8, one per sub-node in order.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Etat1:" + Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(0).Text = "Aircon activ:" + binval(Mid(TRAME_3151, 36, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(1).Text = "Bonnet open:" + binval(Mid(TRAME_3151, 36, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(2).Text = "-:" + binval(Mid(TRAME_3151, 36, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(3).Text = "-:" + binval(Mid(TRAME_3151, 36, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(4).Text = "Gear lever pull:" + binval(Mid(TRAME_3151, 36, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(5).Text = "Gear lever push:" + binval(Mid(TRAME_3151, 36, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(6).Text = "Door open:" + binval(Mid(TRAME_3151, 36, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(7).Text = "-:" + binval(Mid(TRAME_3151, 36, 2), 8)

            ' The remaining seven fields are shown as raw hex text, without conversion.
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "-:" + Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "-:" + Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "-:" + Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "-:" + Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "-:" + Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "-:" + Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "-:" + Mid(TRAME_3151, 57, 2)

        End If

        ''''''''''''''''''''''        ''''''''''''''''''''''''''''''
        ' Trame Sensor
        '''''''''''''''''''''''''''''''
        TRAME_3152 = read_trame_ae3152()
        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " + TRAME_3152
            ' Each field is parsed as hex by prefixing &h before CDec and printed with at least
            ' three digits. For example, the field 1F gives 31, shown as 031, and FF gives 255.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Clutch position:" + Format(CDec("&h" & (Mid(TRAME_3152, 36, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Clutch calculated:" + Format(CDec("&h" & (Mid(TRAME_3152, 39, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "-:" + Format(CDec("&h" & (Mid(TRAME_3152, 42, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "Acceleration:" + Format(CDec("&h" & (Mid(TRAME_3152, 45, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "Throttle:" + Format(CDec("&h" & (Mid(TRAME_3152, 48, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "Throttle calculated:" + Format(CDec("&h" & (Mid(TRAME_3152, 51, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "-:" + Format(CDec("&h" & (Mid(TRAME_3152, 54, 2))), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "-:" + Format(CDec("&h" & (Mid(TRAME_3152, 57, 2))), "#000")
        End If
        ''''''''''''''''''''''        ''''''''''''''''''''''''''''''
        ' Trame FLGP
        '            ae 53 70 20 43 34 
        '           d9 7a 81 01 00 00 00 01 aa e3 50 27 14 00 00 0f

        'ae 53 33 00 40 00 80 00 00 


        'Table A.2
        '       FLGPM1  FLGPM2  FLGPP1    FLGPP2
        'Bit 0-  1MAP    2MAP    02 SOND  02 SONI
        'Bit 1-  2MAP    3MAP    02 SOND  02 SONI
        'Bit 2-  3MAP    4MAP    02 SOND  02 SONI
        'Bit 3-  4MAP    5MAP    03 SOND  03 SONI
        '       FLGPM1  FLGPM2  FLGPP1    FLGPP2
        'Bit 4-  5MAP    6MAP    03 SOND  03 SONI
        'Bit 5-  6MAP    7MAP    03 SOND  03 SONI
        'Bit 6-  7MAP    1 MOTEUR O3 SOND 03 SONI

        'Bit 7-  EESTAT2 A0 0xc  NP O3      NP SONI

        ''''''''''''''''''''''        ''''''''''''''''''''''''''''''
        ' Trame Sensor
        '''''''''''''''''''''''''''''''
        TRAME_3153 = read_trame_ae3153()
        ' Frame 3153 carries the four flag bytes at positions 36, 39, 42 and 45. Only their raw
        ' hex is shown, and every bit sub-node is reset to "-:" on each refresh, with the trailing
        ' notes repeating the meanings from the bit table above.
        If Len(TRAME_3153) > 10 Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 3153:  " + TRAME_3153
            Form2.TREE_OBD.Nodes(6).Nodes(0).Text = "FLGPM1:" + Mid(TRAME_3153, 36, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(0).Text = "-:"      '1 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(1).Text = "-:"      '2 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(2).Text = "-:"      '3 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(3).Text = "-:"      '4 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(4).Text = "-:"      '5 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(5).Text = "-:"      '6 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(6).Text = "-:"      '7 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(7).Text = "-:"      '1 moteur

            Form2.TREE_OBD.Nodes(6).Nodes(1).Text = "FLGPM2:" + Mid(TRAME_3153, 39, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(0).Text = "-:"    ' 2 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(1).Text = "-:"    ' 3 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(2).Text = "-:"    ' 4 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(3).Text = "-:"    ' 5 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(4).Text = "-:"    ' 6 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(5).Text = "-:"    ' 7 MAP
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(6).Text = "-:"    ' 1 moteur
            Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes(7).Text = "-:"

            Form2.TREE_OBD.Nodes(6).Nodes(2).Text = "FLGPP1:" + Mid(TRAME_3153, 42, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(0).Text = "-:"    '02 SOND
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(1).Text = "-:"    '02 SOND
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(2).Text = "-:"    '02 SOND
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(3).Text = "-:"    '03 SOND
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(4).Text = "-:"    '03 SOND
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(5).Text = "-:"    '03 SOND
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(6).Text = "-:"    '03 SOND
            Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes(7).Text = "-:"


            Form2.TREE_OBD.Nodes(6).Nodes(3).Text = "FLGPP2:" + Mid(TRAME_3153, 45, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(0).Text = "-:"    '02 SONI
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(1).Text = "-:"    '02 SONI
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(2).Text = "-:"    '02 SONI
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(3).Text = "-:"    '03 SONI
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(4).Text = "-:"    '03 SONI
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(5).Text = "-:"    '03 SONI
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(6).Text = "-:"    '03 SONI
            Form2.TREE_OBD.Nodes(6).Nodes(3).Nodes(7).Text = "-:"

            ' Fields 5 to 8 of frame 3153 are shown raw, like the spare fields of frame 3151.
            Form2.TREE_OBD.Nodes(6).Nodes(4).Text = "-:" + Mid(TRAME_3153, 48, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(5).Text = "-:" + Mid(TRAME_3153, 51, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(6).Text = "-:" + Mid(TRAME_3153, 54, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(7).Text = "-:" + Mid(TRAME_3153, 57, 2)

        End If
        ''''''''''''''''''''''        ''''''''''''''''''''''''''''''
        ' Trame Sensor
        '''''''''''''''''''''''''''''''
        TRAME_3154 = read_trame_ae3154()
        ' For frames 3154, 3155 and 3157, only the parent node shows the full frame string; their
        ' fields are not split out.
        If Len(TRAME_3154) > 10 Then
            Form2.TREE_OBD.Nodes(7).Text = "Trame 3154:  " + TRAME_3154

        End If
        ''''''''''''''''''''''        ''''''''''''''''''''''''''''''
        ' Trame Sensor
        '''''''''''''''''''''''''''''''
        TRAME_3155 = read_trame_ae3155()
        If Len(TRAME_3155) > 10 Then
            Form2.TREE_OBD.Nodes(8).Text = "Trame 3155:  " + TRAME_3155

        End If
        'ae 50 57 45 00 00 44 13 40
        ''''''''''''''''''''''        ''''''''''''''''''''''''''''''
        ' Trame SOR
        ''''''''''''''''''''''''''''''''
        TRAME_3157 = read_trame_ae3157()
        If Len(TRAME_3157) > 10 Then

            Form2.TREE_OBD.Nodes(9).Text = "Trame 3157:  " + TRAME_3157
        End If

        ' These conversions run outside the length checks above, so they use whatever the last
        ' read left in TRAME_3151 and TRAME_3153, including a short or empty string.
        etain1 = HexToBin(Mid(TRAME_3151, 36, 2))
        flgp1 = HexToBin(Mid(TRAME_3153, 36, 2))
        flgp2 = HexToBin(Mid(TRAME_3153, 39, 2))
        ''''''''''''''''''''''''''''''''''''''''
        ' Set Etain Bit
        '''''''''''''''''''''''''''''''''''''''
        Form2.L1G = "0"                                 'Bit7
        ' L1G to L15D, plus L18G, L18D, L19G, L20G and L20D, get fixed values on every call, with
        ' L1D alone fixed at "1". Only L16G, L16D, L17G, L17D and L19D depend on the frame.
        Form2.L1D = "1"                                 'Bit6
        Form2.L2G = "0"                                 'Bit5
        Form2.L2D = "0"                                 'Bit4
        Form2.L3G = "0"                                 'Bit3
        Form2.L3D = "0"                                 'Bit2
        Form2.L4G = "0"                                 'Bit1
        Form2.L4D = "0"                                 'Bit0
        Form2.L5G = "0"                                 'Bit7
        Form2.L5D = "0"                                 'Bit6
        Form2.L6G = "0"                                 'Bit5
        Form2.L6D = "0"                                 'Bit4
        Form2.L7G = "0"                                 'Bit3
        Form2.L7D = "0"                                 'Bit2
        Form2.L8G = "0"                                 'Bit1
        Form2.L8D = "0"                                 'Bit0
        Form2.L9G = "0"                                 'Bit7
        Form2.L9D = "0"                                 'Bit6
        Form2.L10G = "0"                                 'Bit5
        Form2.L10D = "0"                                 'Bit4
        Form2.L11G = "0"                                 'Bit3
        Form2.L11D = "0"                                 'Bit2
        Form2.L12G = "0"                                 'Bit1
        Form2.L12D = "0"                                 'Bit0
        Form2.L13G = "0"                                 'Bit7
        Form2.L13D = "0"                                 'Bit6
        Form2.L14G = "0"                                 'Bit5
        Form2.L14D = "0"                                 'Bit4
        Form2.L15G = "0"                                 'Bit3
        Form2.L15D = "0"                                 'Bit2
        ' These five members take two-character slices of etain1, starting at positions 1, 7, 6, 5
        ' and 2 of the HexToBin result for the Etat1 byte.
        Form2.L16G = Mid(etain1, 1, 2)               'Bit1
        Form2.L16D = Mid(etain1, 7, 2)               'Bit0
        Form2.L17G = Mid(etain1, 6, 2)                              'Bit7
        Form2.L17D = Mid(etain1, 5, 2)                              'Bit6
        Form2.L18G = "0"                                 'Bit5
        Form2.L18D = "0"                                 'Bit4
        Form2.L19G = "0"                                 'Bit3
        Form2.L19D = Mid(etain1, 2, 2)               'Bit2
        Form2.L20G = "0"                                 'Bit1
        Form2.L20D = "0"                                 'Bit0

    End Sub

End Module
