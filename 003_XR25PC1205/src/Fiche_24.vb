''' <summary>
''' Sets up and reads a diagnostic session with the calculator at address "6E". Init_Fiche_24 opens
''' the link at 9600 baud, waits for synchronisation, reads the keywords and restarts Form2's
''' timers. Tree_Fiche_24 builds the TREE_OBD skeleton and the identification grid. Fill_Fiche_24_F
''' reads the identification frame into the shared TRAME_ID and writes its parts into the nodes that
''' Tree_Fiche_24 created. Fill_Fiche_24_F reaches those nodes by fixed indices, so Tree_Fiche_24
''' must run first on an empty tree. The shared globals word1, keywords and TRAME_ID carry data
''' between the link helpers and the form.
''' </summary>
Module Fiche_24


    ' *************************************
    ' *    Automate Fiche         *
    ' *************************************
    Public Sub Init_Fiche_24()

        ' The new intervals, in milliseconds, are set while the timers are stopped and only take
        ' effect once the timers are re-enabled after the keywords are read.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay stopped for the whole handshake and restart together with the A
        ' timers at the end.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' The value from init_a for address "6E" is kept in the shared word1 and passed to dialog
        ' with the 9600 baud rate.
        word1 = init_a("6E")
        dialog(9600, "6E", word1)
        ' The fixed sleeps around wait_00 put a 300 ms pause before the synchronisation wait and a
        ' 200 ms pause before the prompt-terminated keyword read.
        Threading.Thread.Sleep(300)
        '============================
        wait_00() ' Synchro 55 sur ligne K
        Threading.Thread.Sleep(200)
        '************************************************************ 05/01/2017
        keywords = read_line_obd2("> ")
        '============================
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' The address shown is the same literal used for init_a and dialog, and the keyword text
        ' comes from the shared keywords string.
        Form2.TextBox_Ad.Text = "6E"
        Form2.TextBox_Kw.Text = keywords

    End Sub
    ''' <summary>
    ''' Root node order is relied on elsewhere: indices 0 to 2 are fixed labels, index 3 is the 3150
    ''' frame with eight children, and indices 4 and 5 are the 3151 and 3152 frames. If the tree is
    ''' not empty beforehand, Nodes(3) would name a different node.
    ''' </summary>
    Public Sub Tree_Fiche_24()
        Form2.TREE_OBD.Nodes.Add("Addres: 6E") ' Calulateur XR25_PC1_205
        Form2.TREE_OBD.Nodes.Add("Keyword1: 57") ' Calulateur XR25_PC1_205
        Form2.TREE_OBD.Nodes.Add("Keyword2: 85") ' Calulateur XR25_PC1_205

        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        ' The eight children added here are indexed 0 to 7; Fill_Fiche_24_F later overwrites only
        ' the labels of children 0, 1 and 2.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Code ITG:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        ' The grid rows are numbered "0" to "7" in the same order as the child nodes, with "-"
        ' placeholders in the last two columns.
        Form2.Grid_OBD_ID.Rows.Add("0", "Reference Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Code ITG", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "No Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "No Logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "No Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "No Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Configuration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Version", "-", "-")

        ' These become root nodes 4 and 5; no code in this module fills them.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:") 'DEFAUT 1
        Form2.TREE_OBD.Nodes.Add("Trame 3152:") 'DEFAUT 2

    End Sub
    Public Sub Fill_Fiche_24_F()

        ' The line settings shown match the 9600 baud rate that Init_Fiche_24 passes to dialog.
        Form2.TextBox_Bd.Text = "9600,N,8,1"

        ' The frame is stored in the shared TRAME_ID, so it stays available after this sub
        ' returns.
        TRAME_ID = read_trame_id_293150()


        ' Frames of 10 characters or fewer, including an empty string, leave the tree and L1G/L1D
        ' unchanged. Mid is 1-based and takes characters 18-19, 21-22 and 24-25. A frame between
        ' 11 and 24 characters long gives short or empty parts instead of an error.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(TRAME_ID, 24, 2)
            ' These two fields are set only when the frame passed the length test.
            Form2.L1G = "0"
            Form2.L1D = "1"
        End If

        ' The defaults equal the "014" branch. With Code_Calculateur fixed at "00", CDec("&H00")
        ' is 0 and Format gives "000", which matches no branch, so these defaults remain.
        Dim Code_Calculateur As String = "00"
        Dim S_Calculateur As String = "Renault 18"
        Dim S_Ref_Renault As String = "R1344/R1354"
        Dim S_Code_ITG As String = "J8S-711"
        Dim S_Hard_num As String = "MJ3-201"

        ' Each test turns the code from hex into a decimal string padded to three digits. For
        ' example, "0E" gives 14, formatted as "014", and "66" gives 102, formatted as "102".
        ' Every compared string is distinct, so at most one of the independent If blocks assigns.
        If Format(CDec("&H" & Code_Calculateur), "#000") = "014" Then
            S_Calculateur = "Renault 18"
            S_Ref_Renault = "R1344/R1354"
            S_Code_ITG = "J8S-711"
            S_Hard_num = "MJ3-201"
        End If
        ' Codes "002" and "102" share the same values. Several later pairs follow the same
        ' pattern, such as "003"/"103", "004"/"104", "010"/"110" and "013"/"113".
        If Format(CDec("&H" & Code_Calculateur), "#000") = "002" Then
            S_Calculateur = "Renault 20"
            S_Ref_Renault = "R1277/R1279"
            S_Code_ITG = "J6R-702/J7T701"
            S_Hard_num = "MJ3-002/102/500"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "102" Then
            S_Calculateur = "Renault 20"
            S_Ref_Renault = "R1277/R1279"
            S_Code_ITG = "J6R-702/J7T701"
            S_Hard_num = "MJ3-002/102/500"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "003" Then
            S_Calculateur = "Renault 18"
            S_Ref_Renault = "R1343/R1353/R1363"
            S_Code_ITG = "J6R-711/713/715/781"
            S_Hard_num = "MJ3-301/352"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "103" Then
            S_Calculateur = "Renault 18"
            S_Ref_Renault = "R1343/R1353/R1363"
            S_Code_ITG = "J6R-711/713/715/781"
            S_Hard_num = "MJ3-301/352"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "004" Then
            S_Calculateur = "Renault 18"
            S_Ref_Renault = "R1342/R1352/R1362"
            S_Code_ITG = "A6M-726"
            S_Hard_num = "MJ1-001/101"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "104" Then
            S_Calculateur = "Renault 18"
            S_Ref_Renault = "R1342/R1352/R1362"
            S_Code_ITG = "A6M-726"
            S_Hard_num = "MJ1-001/101"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "107" Then
            S_Calculateur = "Renault 18"
            S_Ref_Renault = "R1343/R1353/R1363"
            S_Code_ITG = "J6R-713/J7T719"
            S_Hard_num = "MJ1-351/600/700"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "010" Then
            S_Calculateur = "Renault 18"
            S_Ref_Renault = "R1341"
            S_Code_ITG = "A2M-796"
            S_Hard_num = "MJ1-500"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "110" Then
            S_Calculateur = "Renault 18"
            S_Ref_Renault = "R1341"
            S_Code_ITG = "A2M-796"
            S_Hard_num = "MJ1-500"
        End If
        ' Three codes, "021", "221" and "135", give identical Super 5 values, while "134" differs
        ' only in its reference, engine code and hardware number.
        If Format(CDec("&H" & Code_Calculateur), "#000") = "021" Then
            S_Calculateur = "Renault Super 5"
            S_Ref_Renault = "C403"
            S_Code_ITG = "C2J-781/789"
            S_Hard_num = "MB1-601/602"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "221" Then
            S_Calculateur = "Renault Super 5"
            S_Ref_Renault = "C403"
            S_Code_ITG = "C2J-781/789"
            S_Hard_num = "MB1-601/602"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "135" Then
            S_Calculateur = "Renault Super 5"
            S_Ref_Renault = "C403"
            S_Code_ITG = "C2J-781/789"
            S_Hard_num = "MB1-601/602"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "134" Then
            S_Calculateur = "Renault Super 5"
            S_Ref_Renault = "X408"
            S_Code_ITG = "F3N-717"
            S_Hard_num = "MB3-001"
        End If
        ' The 9/11 group uses several codes per hardware variant: "005", "024" and "224" share one
        ' set of values, and "025", "011" and "125" share another.
        If Format(CDec("&H" & Code_Calculateur), "#000") = "005" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L423-X373"
            S_Code_ITG = "C2J"
            S_Hard_num = "MB1-017"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "024" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L423-X373"
            S_Code_ITG = "C2J"
            S_Hard_num = "MB1-017"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "224" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L423-X373"
            S_Code_ITG = "C2J"
            S_Hard_num = "MB1-017"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "025" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L423-X373"
            S_Code_ITG = "C2J-718/767"
            S_Hard_num = "MB1-501"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "011" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L423-X373"
            S_Code_ITG = "C2J-718/767"
            S_Hard_num = "MB1-501"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "125" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L423-X373"
            S_Code_ITG = "C2J-718/767"
            S_Hard_num = "MB1-501"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "228" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L423-X373"
            S_Code_ITG = "C2J-718"
            S_Hard_num = "MB1-007/021/025"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "129" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L423-X373"
            S_Code_ITG = "C2J-797"
            S_Hard_num = "MB1-504/504"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "132" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L426-X376"
            S_Code_ITG = "F2N-791"
            S_Hard_num = "MB3-356"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "133" Then
            S_Calculateur = "Renault 9/11"
            S_Ref_Renault = "L426-X376"
            S_Code_ITG = "F2N-791"
            S_Hard_num = "MB3-356"
        End If
        ' From here on, each code has its own values with no duplicate branches, except the
        ' "013"/"113" pair.
        If Format(CDec("&H" & Code_Calculateur), "#000") = "126" Then
            S_Calculateur = "Renault 21"
            S_Ref_Renault = "X48A"
            S_Code_ITG = "J7T-727"
            S_Hard_num = "MJ3-760/761"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "130" Then
            S_Calculateur = "Renault 21"
            S_Ref_Renault = "X483/489/48K"
            S_Code_ITG = "J7R-750/J6R-759/J7T755"
            S_Hard_num = "MJ3-801"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "013" Then
            S_Calculateur = "Renault 25"
            S_Ref_Renault = "B297/B29E"
            S_Code_ITG = "J6R-707/J7T707-715"
            S_Hard_num = "MJ3-012/112/122"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "113" Then
            S_Calculateur = "Renault 25"
            S_Ref_Renault = "B297/B29E"
            S_Code_ITG = "J6R-707/J7T707-715"
            S_Hard_num = "MJ3-012/112/122"
        End If
        ' The reference for this case is the placeholder "-", the same text the grid uses for
        ' empty cells.
        If Format(CDec("&H" & Code_Calculateur), "#000") = "120" Then
            S_Calculateur = "Renault TRAFIC"
            S_Ref_Renault = "-"
            S_Code_ITG = "A1M-708/J5R"
            S_Hard_num = "ML1-005/006/007/008"
        End If
        If Format(CDec("&H" & Code_Calculateur), "#000") = "137" Then
            S_Calculateur = "Renault 19"
            S_Ref_Renault = "X53B"
            S_Code_ITG = "F3N-741"
            S_Hard_num = "MB3-003/005"
        End If
        ' This is the last comparison; since no branch matches another's code, the order of the
        ' blocks does not change the result.
        If Format(CDec("&H" & Code_Calculateur), "#000") = "138" Then
            S_Calculateur = "Renault 19"
            S_Ref_Renault = "X537"
            S_Code_ITG = "E6J-701"
            S_Hard_num = "MB1-023/300/031"
        End If

    End Sub


End Module
