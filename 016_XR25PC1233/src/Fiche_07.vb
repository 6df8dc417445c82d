''' <summary>
''' Drives one diagnostic screen on Form2. Init_Fiche_07 runs a 9600-baud exchange at address 43 and
''' records the keyword reply and an identification read. Tree_Fiche_07 builds a fixed tree and grid
''' skeleton. Fill_Fiche_07_F reads frames 3150, 3151 and 3152 and writes the decoded values into
''' that skeleton. Fill finds nodes and rows only by index, so Tree must first have run on an empty
''' tree. Fill also leaves bit strings in the shared variables flgp1 to flgp6, stat1 and stat2, and
''' every call then sets the forty lamp fields L1G to L20D from those strings or from constants.
''' </summary>
Module Fiche_07

    ''' <summary>
    ''' Performs the connection sequence and then shows its results in Form2's text boxes. The whole
    ''' routine blocks the calling thread, with 700 ms of fixed sleeps in total.
    ''' </summary>
    Public Sub Init_Fiche_07()

        Dim i As Integer = 0
        Dim key As String = ""
        Dim lg As Integer = 0
        ' Intervals are in milliseconds, so 2 s and 4 s. These two timers are set here but are
        ' only enabled at the end of the sequence.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Only Timer1 and Timer2 are disabled explicitly. Timer4A and Timer5A are not touched
        ' before the exchange, so if they were already running they keep running.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' word1 is built from three init_a results, for 00, 43 and B0, with 100 ms pauses between
        ' calls. The parts are joined by four spaces and followed by three spaces. The same 00, B0
        ' and 43 are the address and keywords that Tree_Fiche_07 lists.
        word1 = init_a("00")
        Threading.Thread.Sleep(100)
        word1 = word1 & "    " & init_a("43")
        Threading.Thread.Sleep(100)
        word1 = word1 & "    " & init_a("B0") & "   "
        ' The 9600 and 43 passed here are the values echoed into TextBox_Bd and TextBox_Ad at the
        ' end of this routine.
        dialog(9600, "43", word1)
        Threading.Thread.Sleep(300)
        wait_00()
        Threading.Thread.Sleep(200)
        ' The result of read_line_obd2 with "> " is kept in the shared keywords variable and shown
        ' in TextBox_Kw below.
        keywords = read_line_obd2("> ")
        ' All four timers are enabled only after the keyword reply has been read, so Timer1 and
        ' Timer2 stay off through the whole exchange.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "43"
        Form2.TextBox_Kw.Text = keywords
        ' idcom comes from read_trame_id_293150a, a different reader from the read_trame_id_293150
        ' that Fill_Fiche_07_F uses for TRAME_ID. idcom is not read anywhere in this file.
        idcom = read_trame_id_293150a()
        Form2.TextBox_Bd.Text = "9600,N,8,1"

    End Sub

    ''' <summary>
    ''' Builds the skeleton that Fill_Fiche_07_F writes into. Nodes.Add appends, so on an empty
    ''' TREE_OBD the roots land at indexes 0 to 5, and Fill depends on the Trame roots being at 3, 4
    ''' and 5. On a tree that already holds nodes, Fill would write into the earlier nodes instead.
    ''' </summary>
    Public Sub Tree_Fiche_07()

        ' The first three roots are fixed labels that Fill never updates.
        Form2.TREE_OBD.Nodes.Add("Addres: 00")
        Form2.TREE_OBD.Nodes.Add("Keyword1: B0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 43")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' Children 0 to 4 of node 3 line up with grid rows 0 to 4 below, and Fill writes the same
        ' byte to both.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("CODE:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("REPONSE TRAME 51H:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("DIRECTION/VERSION:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("SOFT:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("HARD:")

        ' Columns are index, name and two placeholders. Fill only overwrites column 2 of rows 0 to
        ' 4, so column 3 keeps "-".
        Form2.Grid_OBD_ID.Rows.Add("0", "CODE", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "REPONSE TRAME 51H", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "DIRECTION/VERSION", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "SOFT", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "HARD", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        ' Node 4 ends up with 17 children. Indexes 0 to 12 hold single values, 13 and 14 each hold
        ' eight bit rows, and 15 and 16 hold two more values. Fill rewrites all 17 by these
        ' indexes, replacing their labels.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("CODE REPONSE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("REPONSE TRAME 50H:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("CONSIGNE TEMPERATURE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE EVAPORATEUR FILTREE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE EXTERIEUR CORRIGE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE INTERIEUR CORRIGE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE ECART DE REGULATION:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("POS DES VOLETS:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("CONSIGNE GMV:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("CONSIGNE CALCULE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("POS VOLET DE MIXAGE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("MODE:")

        ' The eight rows under child 13 are filled with binval positions 1 to 8 of the first MODE
        ' byte, in the order they are added here.
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("MODE AC:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("MODE STOP:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("SELECTION AUTO:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("PIEDS DEGI:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("PIEDS:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("VENTILATION:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("BILEVEL:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("DEGIVRAGE:")

        ' A second child also named MODE becomes index 14 and carries the second MODE byte.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("MODE:")

        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("BLOCAGE A FROID:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("MOTOR DIESEL/ESSENC:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("RECYCLAGE:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("ETAT INJECTION:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("AC CYCLE:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("COMPRESSEUR:")

        ' Fill relabels these two as "VITESSE: (RPM)" and "TEMPERATURE: (°C)".
        Form2.TREE_OBD.Nodes(4).Nodes.Add("VITESSE GMV:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("TEMPERATURE EAU:")

        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Node 5 gets 15 children: code and response at 0 and 1, FLGP1 to FLGP6 at 2 to 7, and
        ' seven values at 8 to 14.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CODE REPONSE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("REPONSE TRAME 52H:")

        ' The eight rows under each FLGP node are labels only. Fill writes the FLGP node's own hex
        ' byte but none of these sub-rows.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP1:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("PANNE SONDE DE SURFACE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EAU C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("PANNE MICRO TURBINE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("SONDE INTERIEURE C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP2:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE DISTRIBUTION:")

        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE RECYCLAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE MOTEUR DE MIXAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PANNE EMBRAYAGE DE COMPRESSEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("SONDE EVAPO C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP3:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PANNE RELAIS GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PBE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PBE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("LARC C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("LARC C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP4:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("PANNE SONDE SURFACE:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EAU MOTEUR C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("PANNE MICROTURBINE:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE EXTERIEURE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("SONDE INTERIEURE C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP5:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR DISTRIBUTION:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR RECYCLAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE MOTEUR MIXAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("PANNE COMMANDE EMBRAYAGE COMPRESSEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("SONDE EVAPO C.C.:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP6:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PANNE RELAIS ALIMENTATION GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PBE C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("PBE C.C.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("LARC C.O.:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("LARC C.C.:")

        ' These are indexes 8 to 14 of node 5, which Fill fills from the bytes at offsets 42 to
        ' 60.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("TEMPERATURE EXTERIEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("TEMPERATURE EVAPORATEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("TEMPERATURE EAU:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("TEMPERATURE INTERIEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VITESSE GMV:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("POS VOLET DE MIXAGE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("COMPENSATEUR DE SURFACE:")

    End Sub

    ''' <summary>
    ''' Decodes each reply as two-hex-digit bytes spaced three characters apart. A field at 1-based
    ''' position p is Mid(frame, p, 2), and the next byte starts at p + 3.
    ''' </summary>
    Public Sub Fill_Fiche_07_F()

        Dim Trame As String

        ' All three frames are read before any length check, so each call performs the three reads
        ' even when one reply turns out short.
        TRAME_ID = read_trame_id_293150()
        TRAME_3151 = read_trame_293151()
        TRAME_3152 = read_trame_293152()

        ' The identification block needs over 10 characters; the 3151/3152 block needs both
        ' frames to reach the last byte it converts (75 and 60). On a short read
        ' the tree, grid, flgp1 to flgp6, stat1 and stat2 keep their previous values, and the
        ' lamps below are still set from them.
        If Len(TRAME_ID) > 10 Then

            ' The root shows the whole raw frame, and children 0 to 4 take the bytes at 24, 27,
            ' 30, 33 and 36. Because the guard only asks for more than 10 characters, a frame
            ' shorter than 37 gives empty or one-character fields, since Mid returns only what is
            ' left.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes().Item(0).Text = "CODE:   " & Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes().Item(1).Text = "REPONSE TRAME 51H:   " & Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes().Item(2).Text = "DIRECTION/VERSION:   " & Mid(TRAME_ID, 30, 2)
            Form2.TREE_OBD.Nodes(3).Nodes().Item(3).Text = "SOFT:   " & Mid(TRAME_ID, 33, 2)
            Form2.TREE_OBD.Nodes(3).Nodes().Item(4).Text = "HARD:   " & Mid(TRAME_ID, 36, 2)

            Form2.Grid_OBD_ID.Rows.Item(0).Cells(2).Value = Mid(TRAME_ID, 24, 2)
            Form2.Grid_OBD_ID.Rows.Item(1).Cells(2).Value = Mid(TRAME_ID, 27, 2)
            Form2.Grid_OBD_ID.Rows.Item(2).Cells(2).Value = Mid(TRAME_ID, 30, 2)
            Form2.Grid_OBD_ID.Rows.Item(3).Cells(2).Value = Mid(TRAME_ID, 33, 2)
            Form2.Grid_OBD_ID.Rows.Item(4).Cells(2).Value = Mid(TRAME_ID, 36, 2)
        End If
        If Len(TRAME_3151) > 75 AndAlso Len(TRAME_3152) > 60 Then

            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:  " & TRAME_3151
            ' Fields in frame 3151 begin at 18, not at 24 as in the identification frame.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(0).Text = "CODE:   " & Mid(TRAME_3151, 18, 2)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(1).Text = "REPONSE TRAME 50H:   " & Mid(TRAME_3151, 21, 2)
            ' Each scaled field prefixes the hex pair with &h, converts it, scales it and rounds
            ' it through the format. For example, 7F is 127, and 127 × 0.1 + 10 = 22.7, shown as
            ' 23, while 00 gives 10. A pair that is not hex makes the conversion throw.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(2).Text = "CONSIGNE TEMPERATURE: (°C)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 24, 2))) * 0.1 + 10, "#00")
            Form2.TREE_OBD.Nodes(4).Nodes().Item(3).Text = "TEMPERATURE EVAPORATEUR FILTREE: (°C)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 27, 2))) * 0.1254 - 6, "#00")
            ' The offset of 50 gives a range from −50 to about 49.8. For example, 80 hex is 128,
            ' and 128 × 0.3912 − 50 ≈ 0.07, shown as 00.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(4).Text = "TEMPERATURE EXTERIEUR: (°C)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 30, 2))) * 0.3912 - 50, "#00")
            Form2.TREE_OBD.Nodes(4).Nodes().Item(5).Text = "TEMPERATURE EXTERIEUR CORRIGE: (°C)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 33, 2))) * 0.3912 - 50, "#00")
            Form2.TREE_OBD.Nodes(4).Nodes().Item(6).Text = "TEMPERATURE INTERIEUR: (°C)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 36, 2))) * 0.113 + 10, "#00")
            ' Two bytes are joined, high byte first, into one four-digit hex number. For example,
            ' 5A and 3C give 5A3C, which is 23100, and × 0.001 that is 23.10.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(7).Text = "TEMPERATURE INTERIEUR CORRIGE: (°C)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 39, 2) & Mid(TRAME_3151, 42, 2))) * 0.001, "#00.00")
            ' This uses the same two-byte join at 45 and 48 but scales by 0.0001, so 5A3C here
            ' shows 02.31.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(8).Text = "TEMPERATURE ECART DE REGULATION: (°C)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 45, 2) & Mid(TRAME_3151, 48, 2))) * 0.0001, "#00.00")
            Form2.TREE_OBD.Nodes(4).Nodes().Item(9).Text = "POS DES VOLETS: (%)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 51, 2))) * 0.00694, "#000")
            Form2.TREE_OBD.Nodes(4).Nodes().Item(10).Text = "CONSIGNE GMV: ()   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 54, 2))) * 0.0039215, "#00")
            ' This is another high-first pair, at 57 and 60. For example, 02 and 58 give 600, and
            ' × 0.005 that is 3, shown as 03.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(11).Text = "CONSIGNE CALCULE: ()   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 57, 2) & Mid(TRAME_3151, 60, 2))) * 0.005, "#00")
            Form2.TREE_OBD.Nodes(4).Nodes().Item(12).Text = "POS VOLET DE MIXAGE: ()   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 63, 2))) * 0.006944, "#00")
            ' The first MODE byte is shown both as hex and as HexToBin text. Each of its eight
            ' sub-rows gets binval at positions 1 to 8, and the same byte is stored in stat1
            ' further down.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Text = "MODE: (&H)   " & Mid(TRAME_3151, 66, 2) & " HEX -> " & HexToBin(Mid(TRAME_3151, 66, 2))
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Nodes().Item(0).Text = "MODE AC: (&B)   " & binval(Mid(TRAME_3151, 66, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Nodes().Item(1).Text = "MODE STOP: (&B)   " & binval(Mid(TRAME_3151, 66, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Nodes().Item(2).Text = "SELECTION AUTO: (&B)   " & binval(Mid(TRAME_3151, 66, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Nodes().Item(3).Text = "PIEDS DEGI: (&B)   " & binval(Mid(TRAME_3151, 66, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Nodes().Item(4).Text = "PIEDS: (&B)   " & binval(Mid(TRAME_3151, 66, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Nodes().Item(5).Text = "VENTILATION: (&B)   " & binval(Mid(TRAME_3151, 66, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Nodes().Item(6).Text = "BILEVEL: (&B)   " & binval(Mid(TRAME_3151, 66, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(13).Nodes().Item(7).Text = "DEGIVRAGE: (&B)   " & binval(Mid(TRAME_3151, 66, 2), 8)
            ' The second MODE byte, at 69, is handled the same way and is later stored in stat2.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Text = "MODE: (&H)   " & Mid(TRAME_3151, 69, 2) & " HEX -> " & HexToBin(Mid(TRAME_3151, 69, 2))
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Nodes().Item(0).Text = "---: (&B)   " & binval(Mid(TRAME_3151, 69, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Nodes().Item(1).Text = "---: (&B)   " & binval(Mid(TRAME_3151, 69, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Nodes().Item(2).Text = "BLOCAGE A FROID: (&B)   " & binval(Mid(TRAME_3151, 69, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Nodes().Item(3).Text = "MOTOR DIESEL/ESSENC: (&B)   " & binval(Mid(TRAME_3151, 69, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Nodes().Item(4).Text = "RECYCLAGE: (&B)   " & binval(Mid(TRAME_3151, 69, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Nodes().Item(5).Text = "ETAT INJECTION: (&B)   " & binval(Mid(TRAME_3151, 69, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Nodes().Item(6).Text = "AC CYCLE: (&B)   " & binval(Mid(TRAME_3151, 69, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes().Item(14).Nodes().Item(7).Text = "COMPRESSEUR: (&B)   " & binval(Mid(TRAME_3151, 69, 2), 8)

            ' This replaces the "VITESSE GMV" label. The byte is multiplied by 30.075: 20 hex is
            ' 32, giving 962.4, shown as 0962 by the four-digit format.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(15).Text = "VITESSE: (RPM)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 72, 2))) * 30.075, "#0000")
            ' For example, 64 hex is 100, and 100 × 0.549 − 20 = 34.9, shown as 35. The label
            ' drops "EAU" from the one Tree set.
            Form2.TREE_OBD.Nodes(4).Nodes().Item(16).Text = "TEMPERATURE: (°C)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3151, 75, 2))) * 0.549 - 20, "#00")

            ' key_c values #01 to #07 map to A1 to A7 in MaskedTextBox1, and any other value
            ' leaves the box unchanged. This mapping only runs when both frames passed the length
            ' check.
            If Form2.key_c = "#01" Then Form2.MaskedTextBox1.Text = "A1"
            If Form2.key_c = "#02" Then Form2.MaskedTextBox1.Text = "A2"
            If Form2.key_c = "#03" Then Form2.MaskedTextBox1.Text = "A3"
            If Form2.key_c = "#04" Then Form2.MaskedTextBox1.Text = "A4"
            If Form2.key_c = "#05" Then Form2.MaskedTextBox1.Text = "A5"
            If Form2.key_c = "#06" Then Form2.MaskedTextBox1.Text = "A6"
            If Form2.key_c = "#07" Then Form2.MaskedTextBox1.Text = "A7"

            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " & TRAME_3152
            ' Frame 3152 uses the same 18/21 start as frame 3151. FLGP1 to FLGP6 show the raw hex
            ' bytes at 24 to 39.
            Form2.TREE_OBD.Nodes(5).Nodes().Item(0).Text = "CODE:   " & Mid(TRAME_3152, 18, 2)
            Form2.TREE_OBD.Nodes(5).Nodes().Item(1).Text = "REPONSE TRAME 50H:   " & Mid(TRAME_3152, 21, 2)
            Form2.TREE_OBD.Nodes(5).Nodes().Item(2).Text = "FLGP1:   " & Mid(TRAME_3152, 24, 2)
            Form2.TREE_OBD.Nodes(5).Nodes().Item(3).Text = "FLGP2:   " & Mid(TRAME_3152, 27, 2)
            Form2.TREE_OBD.Nodes(5).Nodes().Item(4).Text = "FLGP3:   " & Mid(TRAME_3152, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes().Item(5).Text = "FLGP4:   " & Mid(TRAME_3152, 33, 2)
            Form2.TREE_OBD.Nodes(5).Nodes().Item(6).Text = "FLGP5:   " & Mid(TRAME_3152, 36, 2)
            Form2.TREE_OBD.Nodes(5).Nodes().Item(7).Text = "FLGP6:   " & Mid(TRAME_3152, 39, 2)
            ' Fields multiplied by 1 show the raw byte in decimal with three digits, so 1E gives
            ' 030.
            Form2.TREE_OBD.Nodes(5).Nodes().Item(8).Text = "TEMPERATURE EXTERIEUR:   " & Format(CDec("&h" & Mid(TRAME_3152, 42, 2)) * 1, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes().Item(9).Text = "TEMPERATURE EVAPORATEUR:   " & Format(CDec("&h" & Mid(TRAME_3152, 45, 2)) * 1, "#000")
            ' This is one of only two scaled fields in frame 3152. For example, 64 hex gives 34.9,
            ' shown as 035.
            Form2.TREE_OBD.Nodes(5).Nodes().Item(10).Text = "TEMPERATURE EAU:   " & Format(CDbl(CDec("&h" & Mid(TRAME_3152, 48, 2))) * 0.549 - 20, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes().Item(11).Text = "TEMPERATURE INTERIEUR:   " & Format(CDec("&h" & Mid(TRAME_3152, 51, 2)) * 1, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes().Item(12).Text = "VITESSE GMV:   " & Format(CDec("&h" & Mid(TRAME_3152, 54, 2)) * 1, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes().Item(13).Text = "POS VOLET DE MIXAGE:   " & Format(CDbl(CDec("&h" & Mid(TRAME_3152, 57, 2))) * 0.006944, "#000")
            Form2.TREE_OBD.Nodes(5).Nodes().Item(14).Text = "COMPENSATEUR DE SURFACE:   " & Format(CDec("&h" & Mid(TRAME_3152, 60, 2)) * 1, "#000")

            ' Of these six strings, the lamps below only read flgp2, at positions 1 and 4. flgp1
            ' and flgp3 to flgp6 are assigned here but not read in this file.
            flgp1 = HexToBin(Mid(TRAME_3152, 24, 2))
            flgp2 = HexToBin(Mid(TRAME_3152, 27, 2))
            flgp3 = HexToBin(Mid(TRAME_3152, 30, 2))
            flgp4 = HexToBin(Mid(TRAME_3152, 33, 2))
            flgp5 = HexToBin(Mid(TRAME_3152, 36, 2))
            flgp6 = HexToBin(Mid(TRAME_3152, 39, 2))

            ' stat1 is taken from the first MODE byte at 66. stat2 is
            ' taken from the second MODE byte at 69. The lamps pick single characters from these
            ' bit strings by 1-based position.
            stat1 = HexToBin(Mid(TRAME_3151, 66, 2))
            stat2 = HexToBin(Mid(TRAME_3151, 69, 2))

        End If

        ' This runs on every call, whether or not the frames were decoded. Each lamp field takes a
        ' fixed "0" or "1", or one character of flgp2, stat1 or stat2. Mid returns an empty string
        ' when the bit string is shorter than the position, so an empty stat1 leaves those lamps
        ' empty rather than "0".
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = "0"
        Form2.L2D = "0"
        Form2.L3G = "0"
        Form2.L3D = "0"
        Form2.L4G = "0"
        Form2.L4D = "0"
        ' L5G and L6G both take position 1 of flgp2, so they always match.
        Form2.L5G = Mid(flgp2, 1, 1)
        Form2.L5D = Mid(stat1, 3, 1)
        Form2.L6G = Mid(flgp2, 1, 1)
        Form2.L6D = "0"
        ' L7 reads stat2, the second MODE byte, while L8 to L12 read stat1, except L9G, which is
        ' fixed at "1".
        Form2.L7G = Mid(stat2, 8, 1)
        Form2.L7D = Mid(stat2, 5, 1)
        Form2.L8G = Mid(stat1, 8, 1)
        Form2.L8D = Mid(stat1, 2, 1)
        Form2.L9G = "1"
        Form2.L9D = Mid(stat1, 5, 1)
        ' L10, L11 and L12 each copy the same pair, positions 7 and 8 of stat1, so these three
        ' lamp pairs always match. L8G also shares position 8.
        Form2.L10G = Mid(stat1, 7, 1)
        Form2.L10D = Mid(stat1, 8, 1)
        Form2.L11G = Mid(stat1, 7, 1)
        Form2.L11D = Mid(stat1, 8, 1)
        Form2.L12G = Mid(stat1, 7, 1)
        Form2.L12D = Mid(stat1, 8, 1)
        Form2.L13G = "0"
        ' L13D is the only other lamp fed by flgp2, at position 4. All lamps from L14 to L20 are
        ' fixed at "0".
        Form2.L13D = Mid(flgp2, 4, 1)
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
