' Handles one diagnostic profile at address 52. Init_Fiche_20 runs the handshake and labels the
' variant it detects. Tree_Fiche_20 builds the tree and grid rows, Fill_Fiche_20_F decodes an
' identification frame into them, and OUTPUT_FICHE_20 sends command frames from the operations
' grid. The tree layout is positional: Fill_Fiche_20_F writes Nodes(3).Nodes(i).Nodes(j) by index,
' so Tree_Fiche_20 must run first and its child order must match the bit positions Fill uses.
' State is shared through Form2 controls and module-level variables such as keywords, TRAME_ID and
' etain1 to etain5.
Imports System.Threading
Module Fiche_20
    Public Sub Init_Fiche_20()

        ' Timer4A and Timer5A get intervals of 2000 and 4000 ms but are only enabled after the
        ' handshake. Timer1 and Timer2 are stopped here and re-enabled with them at the end, so
        ' they stay off during the exchange.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' First attempt at 2400 baud sends the init word for address 52. After the short waits,
        ' the reply is read up to the "> " prompt into keywords.
        word1 = init_a("52")
        dialog(2400, "52", word1)
        Thread.Sleep(300)
        wait_00()
        Thread.Sleep(200)
        keywords = read_line_obd2("> ")
        ' A reply longer than 10 characters counts as an answer at 2400 baud. The expected bytes
        ' are accepted at position 12 or 15, one three-character hex field apart, so either reply
        ' layout matches. A long reply that matches neither pattern leaves the labels unchanged
        ' and still skips the retry below.
        If Len(keywords) > 10 Then
            If (Mid(keywords, 12, 5) = "7F 00") Or (Mid(keywords, 15, 5) = "7F 00") Then
                Form2.ComboBox_Soft.Text = "SYP X54"
                Form2.TextBox_Ad.Text = "2400,N,8,1"
            End If
        End If
        ' The 10400 baud retry runs only when the first reply was shorter than 10 characters, so a
        ' reply of exactly 10 characters triggers neither branch. There is no length guard here,
        ' but Mid on a short string just returns a shorter or empty string, so the comparison
        ' simply fails.
        If Len(keywords) < 10 Then
            word1 = init_a("52")
            dialog(10400, "52", word1)
            Thread.Sleep(300)
            wait_00()
            Thread.Sleep(200)
            keywords = read_line_obd2("> ")
            If (Mid(keywords, 12, 5) = "70 86") Or (Mid(keywords, 15, 5) = "70 86") Then
                Form2.ComboBox_Soft.Text = "SYP X54 PH2"
                Form2.TextBox_Ad.Text = "10400,N,8,1"
            End If
        End If

        ' Timers restart only after keywords holds the final reply. TextBox_Ad ends up holding the
        ' address 52, and TextBox_Kw shows whichever reply was read last.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "52"
        Form2.TextBox_Kw.Text = keywords
        ' The identification frame is read once at the end of init and kept in idcom.
        idcom = read_trame_id_523150()
    End Sub
    ''' <summary>
    ''' Builds the index layout that Fill_Fiche_20_F relies on. Root nodes 0 to 2 are static labels.
    ''' Root 3 holds TYPE at child 0 and ETAT1 to ETAT5 at children 1 to 5, and each ETAT has eight
    ''' leaves in the bit order later passed to binval.
    ''' </summary>
    Public Sub Tree_Fiche_20()

        Form2.TREE_OBD.Nodes.Add("Addres: 52")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 7F 70")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 00 86")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("TYPE:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("VERSION LCD:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("LANGUAGE:")

        Form2.Grid_OBD_ID.Rows.Add("#02", "-", "-", "-")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT1:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("THERMO CONTACT:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("INFO CLIMATISATION:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("PLAQUETES DE FREIN:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("FREIN A MAIN:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("MANO CONTACT HUILE:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("MINI LIQUIDE DE FREINS:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("BVA:")

        ' Grid rows exist only for named bits. The "-:" placeholder leaves get tree nodes but no
        ' row, so grid row positions do not line up with leaf indexes.
        Form2.Grid_OBD_ET.Rows.Add("", "THERMO CONTACT", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "INFO CLIMATISATION", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "PLAQUETES DE FREIN", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "FREIN A MAIN", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "MANO CONTACT HUILE", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "MINI LIQUIDE DE FREINS", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "BVA", "-", "&B")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT2:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PORTE CONDUCTEUR:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PORTE PASSAGER AVANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PORTE ARRIERE GAUCHE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("PORTE ARRIERE DROITE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("COFFRE:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("CAPOT:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("TOUCHE REPETITION:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("TOUCHE DISCRETION:")

        Form2.Grid_OBD_ET.Rows.Add("", "PORTE CONDUCTEUR", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "PORTE PASSAGER AVANT", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "PORTE ARRIERE GAUCHE", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "PORTE ARRIERE DROITE", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "COFFRE", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "CAPOT", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "TOUCHE REPETITION", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "TOUCHE DISCRETION", "-", "&B")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT3:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("+LATERNES:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE LATERNES:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP GAUCHE:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP DROITE:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE STOP SURELEVE:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("MINI CARBURANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("INJECTION:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("DEFAILLANCE CHARGE BATTERIE:")

        ' Bits of ETAT3 and ETAT4 are split by name between Grid_OBD_ET and Grid_OBD_FP. Each
        ' grid's rows therefore interleave bytes in the order they are added here.
        Form2.Grid_OBD_ET.Rows.Add("", "+LATERNES", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "DEFAILLANCE LATERNES", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "DEFAILLANCE STOP GAUCHE", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "DEFAILLANCE STOP DROITE", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "DEFAILLANCE STOP SURELEVE", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "MINI CARBURANT", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "INJECTION", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "DEFAILLANCE CHARGE BATTERIE", "-", "&B")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT4:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("ABS:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("PRESSION DES PNEUS:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("CRABOT:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("VERLOG 2:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("DAV-AMV:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("CEINTURE CONDUCTEUR:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("MINI LAVE GLACES:")

        Form2.Grid_OBD_FP.Rows.Add("", "ABS", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "PRESSION DES PNEUS", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "CRABOT", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "+APC", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "VERLOG 2", "-", "&B")
        Form2.Grid_OBD_FP.Rows.Add("", "DAV-AMV", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "CEINTURE CONDUCTEUR", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "MINI LAVE GLACES", "-", "&B")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT5:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("SEUL VITESSE 15KM/H:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("SEUL REGIME 500 RPM:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("FLAG VERLOG 2:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("MINI NIVEAU HUILE:")

        Form2.Grid_OBD_ET.Rows.Add("", "SEUL VITESSE 15KM/H", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "SEUL REGIME 500 RPM", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "FLAG VERLOG 2", "-", "&B")
        Form2.Grid_OBD_ET.Rows.Add("", "MINI NIVEAU HUILE", "-", "&B")

        ' Row order matters because OUTPUT_FICHE_20 picks the frame by RowIndex 0, 1 or 2. The
        ' third cell of row 2 is read back as the language parameter.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("4001", "Configuration langue 01=FR, 02=GB, 03=DU, 04=ES, 05=NL", "-")

    End Sub
    Public Sub Fill_Fiche_20_F()
        ' The decoding below reads its fields from TRAME_ID, not from TRAME_3150.
        TRAME_3150 = read_trame_id_523150()
        Dim langue As String
        Dim type1 As String
        Dim temp As String = ""
        Dim lcd As String = ""
        type1 = ""
        langue = ""
        ' Fields sit at fixed offsets in a text frame of hex pairs three characters apart: TYPE at
        ' 24, ETAT1 at 27, then 30, 33, 36 and 39. The guard only requires more than 10
        ' characters, so a frame shorter than 40 characters yields short or empty substrings for
        ' the later fields.
        If Len(TRAME_ID) > 10 Then
            ' Version and language are the high and low hex digits of the same byte shown as
            ' ETAT1. Each digit becomes a decimal string: for "3B", lcd is "3" and langue1 is
            ' "11", which maps to HOLLANDAIS. Only 1, 3, 5, 7, 9 and 11 have names, so any other
            ' digit leaves langue empty.
            lcd = Format(CDec("&h" + Mid(TRAME_ID, 27, 1)), "#0")
            Dim langue1 As String = Format(CDec("&h" + Mid(TRAME_ID, 28, 1)), "#00")
            If langue1 = "01" Then langue = "FRANCAIS"
            If langue1 = "03" Then langue = "ANGLAIS"
            If langue1 = "05" Then langue = "ALLEMAND"
            If langue1 = "07" Then langue = "ITALIEN"
            If langue1 = "09" Then langue = "ESPAGNOL"
            If langue1 = "11" Then langue = "HOLLANDAIS"
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: " & "(identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "TYPE:" & Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes(0).Text = "VERSION:  " & lcd
            Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes(1).Text = "LANGUE:  " & langue
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "ETAT1:" & Mid(TRAME_ID, 27, 2)
            ' binval receives the byte's two hex digits and a position from 1 to 8. Leaf j gets
            ' position j+1, matching the leaf order created in Tree_Fiche_20.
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

            ' The same five bytes are also kept as binary strings for the indicator fields below.
            ' These assignments happen only when the frame passes the length check. Otherwise
            ' etain1 to etain5 keep their previous values and the L fields are refilled from them.
            etain1 = HexToBin(Mid(TRAME_ID, 27, 2))
            etain2 = HexToBin(Mid(TRAME_ID, 30, 2))
            etain3 = HexToBin(Mid(TRAME_ID, 33, 2))
            etain4 = HexToBin(Mid(TRAME_ID, 36, 2))
            etain5 = HexToBin(Mid(TRAME_ID, 39, 2))
        End If

        ' Each L*G/L*D field takes one character of a binary string chosen per indicator, or a
        ' constant "1" or "0" where no bit is mapped. For example, L2G and L2D take characters 7
        ' and 8 of the ETAT2 string.
        Form2.L1G = Mid(etain4, 4, 1)
        Form2.L1D = "1"
        Form2.L2G = Mid(etain2, 7, 1)
        Form2.L2D = Mid(etain2, 8, 1)
        Form2.L3G = Mid(etain1, 4, 1)
        Form2.L3D = "0"
        Form2.L4G = Mid(etain3, 1, 1)
        Form2.L4D = Mid(etain3, 5, 1)
        Form2.L5G = Mid(etain3, 3, 1)
        Form2.L5D = Mid(etain3, 4, 1)
        Form2.L6G = Mid(etain2, 6, 1)
        Form2.L6D = "0"
        Form2.L7G = Mid(etain2, 1, 1)
        Form2.L7D = Mid(etain2, 2, 1)
        Form2.L8G = Mid(etain2, 3, 1)
        Form2.L8D = Mid(etain2, 4, 1)
        Form2.L9G = Mid(etain2, 5, 1)
        Form2.L9D = Mid(etain3, 6, 1)
        Form2.L10G = Mid(etain1, 7, 1)
        Form2.L10D = Mid(etain1, 3, 1)
        Form2.L11G = Mid(etain1, 1, 1)
        Form2.L11D = Mid(etain5, 8, 1)
        Form2.L12G = Mid(etain3, 7, 1)
        Form2.L12D = Mid(etain4, 8, 1)
        Form2.L13G = Mid(etain1, 8, 1)
        Form2.L13D = Mid(etain4, 5, 1)
        Form2.L14G = Mid(etain4, 1, 1)
        Form2.L14D = Mid(etain5, 7, 1)
        Form2.L15G = Mid(etain1, 2, 1)
        Form2.L15D = "0"
        Form2.L16G = Mid(etain4, 3, 1)
        Form2.L16D = Mid(etain4, 6, 1)
        Form2.L17G = Mid(etain3, 8, 1)
        Form2.L17D = Mid(etain1, 6, 1)
        Form2.L18G = Mid(etain5, 5, 1)
        Form2.L18D = Mid(etain4, 7, 1)
        Form2.L19G = Mid(etain5, 4, 1)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = Mid(etain1, 6, 1)
    End Sub
    ''' <summary>
    ''' Handles clicks on Grid_OBD_Op. Only column 4 acts, and the row index selects which frame is
    ''' sent.
    ''' </summary>
    Public Sub OUTPUT_FICHE_20(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            ' Fixed frames end with the byte sum of what precedes them: 0x02 + 0x45 = 0x47 here,
            ' and 0x02 + 0x3F = 0x41 in the next branch.
            write_trame("024547")
        End If

        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41")
        End If

        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            Dim trame1 As String = ""
            ' The language code comes from the third cell of row 2 and must be exactly two hex
            ' digits. An empty or missing cell, a single digit, or more than two characters fails
            ' the Like test, and nothing is sent. The letters go into the frame in the case they
            ' were typed.
            trame1 = CStr(Form2.Grid_OBD_Op.Rows(2).Cells(2).Value)
            If trame1 Like "[0-9A-Fa-f][0-9A-Fa-f]" Then
                ' The frame is the prefix 044001 plus the code, followed by cs computed over that
                ' same text. For code 01, cs receives "04400101".
                write_trame("044001" & trame1 & cs("044001" & trame1))
            End If
        End If

    End Sub
End Module
