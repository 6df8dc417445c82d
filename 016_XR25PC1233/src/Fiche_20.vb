' Drives a diagnostic session with the unit at address 52 for two vehicle entries, "Safrane" and
' "Safrane ph2". Init_Fiche_20 runs the handshake at 2400 or 10400 baud and recognises the
' software from the keyword reply. Tree_Fiche_20 builds the display tree and grids.
' Fill_Fiche_20_F reads the identification frame and writes its decoded bytes into that tree and
' into Form2's L fields. OUTPUT_FICHE_20 sends command frames when the operations grid is clicked.
' Tree_Fiche_20 must run before Fill_Fiche_20_F, because the fill code reaches tree nodes by fixed
' index (root 3, children 0 to 5, eight bit lines each); keywords, TRAME_ID and etain1 to etain5
' carry the shared state.
Imports System.Threading
Module Fiche_20

    ''' <summary>
    ''' Opens the link to address 52 for whichever entry is selected, checks the keyword reply to
    ''' set the software and line settings text, then shows the keywords and the identification
    ''' frame in the dialog box.
    ''' </summary>
    Sub Init_Fiche_20()

        ' Intervals are in milliseconds: 2 seconds for Timer4A and 4 seconds for Timer5A.
        Form2.Timer4A.Interval = 2000 'tempo 4A
        Form2.Timer5A.Interval = 4000 'tempo 5A

        ' Timer1 and Timer2 stay off for the whole handshake and are switched back on further down
        ' whatever the reply was.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False


        ' Order matters: init_a builds the init word, dialog opens the line at 2400 baud with it,
        ' then two pauses around wait_00 come before reading the reply up to the "> " prompt.
        If Form2.ComboBox_Entry.Text = "Safrane" Then
            word1 = init_a("52")
            dialog(2400, "52", word1)
            Thread.Sleep(300)
            wait_00()
            Thread.Sleep(200)
            keywords = read_line_obd2("> ")
            ' The reply is searched for the five-character pair "7F 00" (two hex bytes and a
            ' space) at offset 12 or 15, so either of two alignments matches; without a match the
            ' software and baud text keep their previous values.
            If Len(keywords) > 10 Then
                If Mid(keywords, 12, 5) = "7F 00" Or Mid(keywords, 15, 5) = "7F 00" Then
                    Form2.ComboBox_Soft.Text = "SYP X54"
                    Form2.TextBox_Bd.Text = "2400,N,8,1"
                End If
            End If
        End If

        If Form2.ComboBox_Entry.Text = "Safrane ph2" Then
            word1 = init_a("52")
            dialog(10400, "52", word1)
            Thread.Sleep(300)
            wait_00()
            Thread.Sleep(200)
            keywords = read_line_obd2("> ")
            ' There is no length test here, but Mid past the end of the string returns an empty
            ' string, so a short reply just fails the match instead of throwing.
            If Mid(keywords, 12, 5) = "70 86" Or Mid(keywords, 15, 5) = "70 86" Then
                Form2.ComboBox_Soft.Text = "SYP X54 PH2"
                Form2.TextBox_Bd.Text = "10400,N,8,1"
            End If
        End If



        ' If the entry is neither of the two names, keywords is not reassigned here and the
        ' textbox shows whatever it held before.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "52"
        Form2.TextBox_Kw.Text = keywords
        ' The frame is chosen the same way as in Fill_Fiche_20_F: read_trame_31 for "Safrane",
        ' read_trame_id_523150 for every other entry, including "Safrane ph2".
        idcom = If(Form2.ComboBox_Entry.Text = "Safrane", read_trame_31(), read_trame_id_523150())
        ' The log gets a line break, the keyword reply, another line break and the identification
        ' frame, appended after its existing text.
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & keywords
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & idcom

    End Sub


    ''' <summary>
    ''' Builds the tree, the state grid and the operations grid; it assumes the tree starts empty,
    ''' since "Trame 3150:" must land at root index 3 for every later Nodes(3) call.
    ''' </summary>
    Sub Tree_Fiche_20()

        Form2.TREE_OBD.Nodes.Add("Addres: 52")
        ' Read column by column, these two lines hold the pairs Init_Fiche_20 looks for: 7F then
        ' 00 for "Safrane", 70 then 86 for "Safrane ph2".
        Form2.TREE_OBD.Nodes.Add("Keyword1: 7F 70")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 00 86")

        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' TYPE is child 0; its two subnodes are relabelled with version and language by
        ' Fill_Fiche_20_F.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("TYPE:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("VERSION LCD:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("LANGUAGE:")

        ' A single placeholder row for the identification grid.
        Form2.Grid_OBD_ID.Rows.Add(New Object() {"#02", "-", "-", "-"})

        ' ETAT1 to ETAT5 become children 1 to 5, and each must get exactly eight subnodes, one per
        ' bit, in the order binval indexes 1 to 8 in Fill_Fiche_20_F.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT1:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("THERMO CONTACT:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("INFO CLIMATISATION:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("PLAQUETES DE FREIN:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("FREIN A MAIN:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("MANO CONTACT HUILE:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("MINI LIQUIDE DE FREINS:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("BVA:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT2:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PORTE CONDUCTEUR:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PORTE PASSAGER AVANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PORTE ARRIERE GAUCHE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PORTE ARRIERE DROITE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("COFFRE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("CAPOT:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("TOUCHE REPETITION:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("TOUCHE DISCRETION:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT3:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("+LATERNES:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE LATERNES:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP GAUCHE:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP DROITE:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP SURELEVE:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("MINI CARBURANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("INJECTION:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE CHARGE BATTERIE:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT4:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("ABS:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("PRESSION DES PNEUS:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("CRABOT:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("VERLOG 2:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("DAV-AMV:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("CEINTURE CONDUCTEUR:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("MINI LAVE GLACES:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT5:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("SEUL VITESSE 15KM/H:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("SEUL REGIME 500 RPM:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("FLAG VERLOG 2:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("MINI NIVEAU HUILE:")

        ''''''AFF ETAT GRID_OBD_ET''''''''''''''''''''
        y = 0
        ' Each of the five loops runs y from 0 to 7 and copies the eight bit labels into
        ' Grid_OBD_ET, 40 rows in all; Str adds a leading space to positive numbers, so y = 3
        ' gives the first cell "Etat1. 3".
        Do
            Form2.Grid_OBD_ET.Rows.Add("Etat1." & Str(y), Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(y).Text, "-", "&B")
            y = y + 1
        Loop Until y > 7
        y = 0
        Do
            Form2.Grid_OBD_ET.Rows.Add("Etat2." & Str(y), Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(y).Text, "-", "&B")
            y = y + 1
        Loop Until y > 7
        y = 0
        Do
            Form2.Grid_OBD_ET.Rows.Add("Etat3." & Str(y), Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(y).Text, "-", "&B")
            y = y + 1
        Loop Until y > 7
        y = 0
        Do
            Form2.Grid_OBD_ET.Rows.Add("Etat4." & Str(y), Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(y).Text, "-", "&B")
            y = y + 1
        Loop Until y > 7
        y = 0
        Do
            Form2.Grid_OBD_ET.Rows.Add("Etat5." & Str(y), Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(y).Text, "-", "&B")
            y = y + 1
        Loop Until y > 7

        ''AFF OP GRID_OBD_OP''''''''''''''''''''''''''''''''
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        ' Row positions are what OUTPUT_FICHE_20 tests: the 45 row is row 0, this 3F row is row 1
        ' and the 4001 row is row 2.
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        ' The value cell starts as "-", which fails the hex check in OUTPUT_FICHE_20, so nothing
        ' is sent until a two-digit value is typed in.
        Form2.Grid_OBD_Op.Rows.Add("4001", "Configuration langue 01=FR, 02=GB, 03=DU, 04=ES, 05=NL", "-")

    End Sub

    ''' <summary>
    ''' Reads the identification frame, decodes its type byte and five state bytes into the tree
    ''' built by Tree_Fiche_20, and spreads the state bits over Form2's L fields.
    ''' </summary>
    Sub Fill_Fiche_20_F()

        Dim id_trame As String = "" 'trame 31 code id
        Dim N_trame As String = ""
        Dim version As String = ""
        Dim langue As String = ""
        ''''''remplissage Form2.TREE_OBD''''''''''''''''

        If Form2.ComboBox_Entry.Text = "Safrane" Then
            ' Only the two known entries reload TRAME_ID; any other entry leaves the frame from an
            ' earlier read.
            TRAME_ID = read_trame_31()
        End If
        If Form2.ComboBox_Entry.Text = "Safrane ph2" Then
            TRAME_ID = read_trame_id_523150()
        End If

        ' Byte pairs are taken every third character starting at 24 (24, 27, 30, 33, 36, 39),
        ' which fits a "XX " hex dump; a frame of 21 to 40 characters passes this test, and the
        ' missing pieces come back empty from Mid.
        If Len(TRAME_ID) > 20 Then
            ' The version is the first hex digit of the type byte and the language its second
            ' digit; for a type byte "13" the version is "1" and the language "ANGLAIS", while a
            ' digit not listed, such as "2", leaves the language empty.
            N_trame = Mid(TRAME_ID, 24, 1)
            If Mid(TRAME_ID, 25, 1) = "1" Then langue = "FRANCAIS"
            If Mid(TRAME_ID, 25, 1) = "3" Then langue = "ANGLAIS"
            If Mid(TRAME_ID, 25, 1) = "5" Then langue = "ALLEMAND"
            If Mid(TRAME_ID, 25, 1) = "7" Then langue = "ITALIEN"
            If Mid(TRAME_ID, 25, 1) = "9" Then langue = "ESPAGNOL"
            If Mid(TRAME_ID, 25, 1) = "B" Then langue = "HOLLANDAIS"

            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "TYPE:" & Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes(0).Text = "VERSION:  " & N_trame
            Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes(1).Text = "LANGUE:  " & langue

            ' Each ETAT node shows the raw hex pair, and its subnodes 0 to 7 show binval of that
            ' pair for bits 1 to 8.
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "ETAT1:" & Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(0).Text = "THERMO CONTACT:  " & binval(Mid(TRAME_ID, 27, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(1).Text = "INFO CLIMATISATION:  " & binval(Mid(TRAME_ID, 27, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(2).Text = "PLAQUETES DE FREIN:  " & binval(Mid(TRAME_ID, 27, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(3).Text = "FREIN A MAIN:  " & binval(Mid(TRAME_ID, 27, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(4).Text = "-:" & binval(Mid(TRAME_ID, 27, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(5).Text = "MANO CONTACT HUILE:  " & binval(Mid(TRAME_ID, 27, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(6).Text = "MINI LIQUIDE DE FREINS:  " & binval(Mid(TRAME_ID, 27, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(7).Text = "BVA:" & binval(Mid(TRAME_ID, 27, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "ETAT2:" & Mid(TRAME_ID, 30, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(0).Text = "PORTE CONDUCTEUR:  " & binval(Mid(TRAME_ID, 30, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(1).Text = "PORTE PASSAGER AVANT:  " & binval(Mid(TRAME_ID, 30, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(2).Text = "PORTE ARRIERE GAUCHE:  " & binval(Mid(TRAME_ID, 30, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(3).Text = "PORTE ARRIERE DROITE:  " & binval(Mid(TRAME_ID, 30, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(4).Text = "COFFRE:  " & binval(Mid(TRAME_ID, 30, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(5).Text = "CAPOT:  " & binval(Mid(TRAME_ID, 30, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(6).Text = "TOUCHE REPETITION:  " & binval(Mid(TRAME_ID, 30, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(7).Text = "TOUCHE DISCRETION:  " & binval(Mid(TRAME_ID, 30, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "ETAT3:" & Mid(TRAME_ID, 33, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(0).Text = "+LATERNES:  " & binval(Mid(TRAME_ID, 33, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(1).Text = "DEFAILLANCE LATERNES:  " & binval(Mid(TRAME_ID, 33, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(2).Text = "DEFAILLANCE STOP GAUCHE:  " & binval(Mid(TRAME_ID, 33, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(3).Text = "DEFAILLANCE STOP DROITE:  " & binval(Mid(TRAME_ID, 33, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(4).Text = "DEFAILLANCE STOP SURELEVE:  " & binval(Mid(TRAME_ID, 33, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(5).Text = "MINI CARBURANT:  " & binval(Mid(TRAME_ID, 33, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(6).Text = "INJECTION:  " & binval(Mid(TRAME_ID, 33, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(7).Text = "DEFAILLANCE CHARGE BATTERIE:  " & binval(Mid(TRAME_ID, 33, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "ETAT4:" & Mid(TRAME_ID, 36, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(0).Text = "ABS:  " & binval(Mid(TRAME_ID, 36, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(1).Text = "PRESSION DES PNEUS:  " & binval(Mid(TRAME_ID, 36, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(2).Text = "CRABOT:  " & binval(Mid(TRAME_ID, 36, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(3).Text = "+APC:  " & binval(Mid(TRAME_ID, 36, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(4).Text = "VERLOG 2:  " & binval(Mid(TRAME_ID, 36, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(5).Text = "DAV-AMV:  " & binval(Mid(TRAME_ID, 36, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(6).Text = "CEINTURE CONDUCTEUR:  " & binval(Mid(TRAME_ID, 36, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(7).Text = "MINI LAVE GLACES:  " & binval(Mid(TRAME_ID, 36, 2), 8)

            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "ETAT5:" & Mid(TRAME_ID, 39, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(0).Text = "-:  " & binval(Mid(TRAME_ID, 39, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(1).Text = "-:  " & binval(Mid(TRAME_ID, 39, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(2).Text = "-:  " & binval(Mid(TRAME_ID, 39, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(3).Text = "SEUL VITESSE 15KM/H:  " & binval(Mid(TRAME_ID, 39, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(4).Text = "SEUL REGIME 500 RPM:  " & binval(Mid(TRAME_ID, 39, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(5).Text = "-:  " & binval(Mid(TRAME_ID, 39, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(6).Text = "FLAG VERLOG 2:  " & binval(Mid(TRAME_ID, 39, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(7).Text = "MINI NIVEAU HUILE:  " & binval(Mid(TRAME_ID, 39, 2), 8)

            '''' donner la valeur binaire du Byte DEC M2 ''''''
            etain1 = HexToBin(Mid(TRAME_ID, 27, 2))
            ' HexToBin turns each state byte into a text of binary digits that the L assignments
            ' below index by 1-based position; these five are set only when the frame passes the
            ' length test, otherwise the previous values stay.
            etain2 = HexToBin(Mid(TRAME_ID, 30, 2))
            etain3 = HexToBin(Mid(TRAME_ID, 33, 2))
            etain4 = HexToBin(Mid(TRAME_ID, 36, 2))
            etain5 = HexToBin(Mid(TRAME_ID, 39, 2))

        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''

        Form2.L1G = Mid(etain4, 4, 1)    'Frein mano tiré
        ' Every L field takes one character of the etain strings by position, or a fixed "0" or
        ' "1" as here; these assignments run even when the frame was too short, using the etain
        ' values left from earlier.
        Form2.L1D = "1"                  'Frein mano mis
        Form2.L2G = Mid(etain2, 7, 1)    'Touch Repet Off
        Form2.L2D = Mid(etain2, 8, 1)    'Touch Repet On
        Form2.L3G = Mid(etain1, 4, 1)    'Frein main ouvert
        Form2.L3D = "0"                  'Frein main fermé
        Form2.L4G = Mid(etain3, 1, 1)    'Porte Conducteur ouvert
        Form2.L4D = Mid(etain3, 5, 1)    'Porte Conducteur fermer
        Form2.L5G = Mid(etain3, 3, 1)    'Porte Passager ouvert
        Form2.L5D = Mid(etain3, 4, 1)    'Porte Passager fermé
        Form2.L6G = Mid(etain2, 6, 1)    'Touch Discr Off
        Form2.L6D = "0"                  'Touch Discr On
        Form2.L7G = Mid(etain2, 1, 1)    'Pte Arr Droit Fermé
        Form2.L7D = Mid(etain2, 2, 1)    'Pte Arr Gauch Fermé
        Form2.L8G = Mid(etain2, 3, 1)    'Pte Arr Droit Ouve
        Form2.L8D = Mid(etain2, 4, 1)    'Pte Arr Droit Ouve
        Form2.L9G = Mid(etain2, 5, 1)    'Couvercle fermé
        Form2.L9D = Mid(etain3, 6, 1)    'Couvercle  ouvert
        Form2.L10G = Mid(etain1, 7, 1)   'Huile absent
        Form2.L10D = Mid(etain1, 3, 1)   'Defaut signal frein
        Form2.L11G = Mid(etain1, 1, 1)   'Defaut capteur frein
        Form2.L11D = Mid(etain5, 8, 1)   'Feu brouillard vehicule
        Form2.L12G = Mid(etain3, 7, 1)   'Défaut injection
        Form2.L12D = Mid(etain4, 8, 1)   'Défaut ABS
        Form2.L13G = Mid(etain1, 8, 1)   '100°C FLAG
        Form2.L13D = Mid(etain4, 5, 1)   'Défaut Verlog 2
        Form2.L14G = Mid(etain4, 1, 1)   'Pression tyre  'Défaut Pression tyre
        Form2.L14D = Mid(etain5, 7, 1)   'vitesse < 15 Km/h   'Dénivele Verlog 2
        Form2.L15G = Mid(etain1, 2, 1)   'Charging Light
        Form2.L15D = "0"
        Form2.L16G = Mid(etain4, 3, 1)   'Relais A/C OFF
        Form2.L16D = Mid(etain4, 6, 1)   'Relais A/C ON
        Form2.L17G = Mid(etain3, 8, 1)   'Défaut stop avant
        Form2.L17D = Mid(etain1, 6, 1)   'Mini niveau huile
        Form2.L18G = Mid(etain5, 5, 1)   'Defaut Verlog 2
        Form2.L18D = Mid(etain4, 7, 1)   'Libre
        Form2.L19G = Mid(etain5, 4, 1)   'Defaut mini carburant 
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = Mid(etain1, 7, 1)   'Defaut mini liquide de freins
    End Sub


    ''' <summary>
    ''' Reacts only to clicks in column 4; the clicked row picks the frame, matching the row order
    ''' set in Tree_Fiche_20.
    ''' </summary>
    Sub OUTPUT_FICHE_20(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' In both fixed frames the last byte is the sum of the two before it: 02 + 45 = 47 here,
        ' and 02 + 3F = 41 below.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            '''' EFFACER EEPROM''''
            write_trame("024547")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            '''' SORTIE DE MODE''''
            write_trame("023F41")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            '''' CONFIGURATION DE LA LANGUE ENVOIE TRAME''''
            Dim byt As String = ""
            ' Cell 2 of row 2 holds the value typed by the user, read back as a string.
            byt = Form2.Grid_OBD_Op.Rows(2).Cells(2).Value()
            ' The pattern accepts exactly two hex digits in either case, so "-", "1" or "123" send
            ' nothing; with "02" the frame is "04400102" followed by cs of that same text.
            If byt Like "[0-9A-Fa-f][0-9A-Fa-f]" Then
                write_trame("044001" & byt & cs("044001" & byt))
            End If
        End If

    End Sub

End Module
