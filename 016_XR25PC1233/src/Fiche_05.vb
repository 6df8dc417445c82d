''' <summary>
''' Opens a session with the unit at address "01" at 9600 baud, builds a fixed layout of tree nodes
''' and grid rows on Form2, and later writes the frames read back into that layout. Init_Fiche_05
''' runs the handshake with the form's timers partly stopped, then reads the keywords and an
''' identification frame. Tree_Fiche_05 must run on an empty TREE_OBD before Fill_Fiche_05_F,
''' because the fill step finds its targets only by position (root nodes 3, 4 and 6, grid rows 0 to
''' 14). State moves between the steps through shared variables such as word1, keywords, idcom,
''' TRAME_ID, TRAME_01_58, TRAME_01_71, etain2 and etain4.
''' </summary>
Module Fiche_05

    ''' <summary>
    ''' Sets up the link and the header text boxes; it blocks the calling thread through the
    ''' exchange and a fixed 300 ms pause, so on the UI thread the form stops responding for that
    ''' time.
    ''' </summary>
    Public Sub Init_Fiche_05()
        ' Timer.Interval is in milliseconds, so Timer4A gets a 1 s period and Timer5A a 2 s
        ' period; they take effect when the timers are switched on at the end of the handshake.
        Form2.Timer4A.Interval = 1000
        Form2.Timer5A.Interval = 2000
        ' Timer1 and Timer2 are held off from here until the keyword line has been read; Timer4A
        ' and Timer5A are not stopped here, only switched on afterwards.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' The value built from address "01" is passed straight to dialog with the same address and
        ' 9600, the rate also shown in TextBox_Bd.
        word1 = init_a("01")
        dialog(9600, "01", word1)
        wait_00()

        ' A fixed 300 ms wait comes after wait_00 and before the line read that is given "> ".
        System.Threading.Thread.Sleep(300)
        ' The string read here is kept in keywords and also shown in TextBox_Kw.
        keywords = read_line_obd2("> ")
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        Form2.TextBox_Ad.Text = "01"
        Form2.TextBox_Kw.Text = keywords

        ' The same identification reader used by Fill_Fiche_05_F is called once here, after all
        ' four timers are running again, and its result goes to idcom instead of TRAME_ID.
        idcom = read_trame_id_0151()

        Form2.TextBox_Bd.Text = "9600,N,8,1"

    End Sub
    ''' <summary>
    ''' Builds the empty layout. Every root node is added in a fixed order, which yields indexes 0
    ''' to 6, and Fill_Fiche_05_F depends on those indexes. If TREE_OBD or the grids already hold
    ''' entries, the indexes move and later writes go to the wrong rows.
    ''' </summary>
    Public Sub Tree_Fiche_05()

        ' Roots 0 to 2 show fixed text only; no code in this module updates them.
        Form2.TREE_OBD.Nodes.Add("Addres: 01")
        Form2.TREE_OBD.Nodes.Add("Keyword1: C8")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")
        ' This root becomes index 3. Its fifteen children, added below in order, are children 0 to
        ' 14, which Fill_Fiche_05_F overwrites one by one.
        Form2.TREE_OBD.Nodes.Add("Trame 51: (identification)")
        ' Node(3) --- Bus de trame --- begin
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification Calculateur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification Fourniseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification SAV:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification MPR:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice MPR:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification du logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Bosch:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Your fabrication:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Mois fabrication:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Anneé fabrication:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Your sav:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Mois sav:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Annee sav:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")

        ' Node(3) --- Bus de trame --- End
        Form2.Grid_OBD_ID.Rows.Add(New String() {"0", "Identification Calculateur", "-", "-"})
        ' Grid rows are added in the same order as the children of node 3, so row n (whose first
        ' cell holds n) matches child n, and Fill_Fiche_05_F writes the value into its third cell.
        Form2.Grid_OBD_ID.Rows.Add(New String() {"1", "Identification Fourniseur", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"2", "Identification SAV", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"3", "Identification MPR", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"4", "Indice MPR", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"5", "Identification du logiciel", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"6", "Reference Bosch", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"7", "Your fabrication", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"8", "Mois fabrication", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"9", "Anneé fabrication", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"10", "Your sav", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"11", "Mois sav", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"12", "Annee sav", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"13", "Nclient", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add(New String() {"14", "Signature programme", "-", "-"})
        ' This root becomes index 4. It gets seven groups, and each group gets exactly eight
        ' sub-nodes, with "-:" marking the positions that have no name. Fill_Fiche_05_F only
        ' replaces the root's own text.
        Form2.TREE_OBD.Nodes.Add("Trame 58: (Defaut M)")
        ' Node(4) --- Bus de trame --- begin
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("defaut continuite:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("defaut extrapolation:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("defaut long terme:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("defaut continuite:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("defaut extrapolation:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("defaut long terme:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("defaut continuite:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("defaut extrapolation:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("defaut long terme:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("defaut continuite:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("defaut extrapolation:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("defaut long terme:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("defaut ev ad AVG:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("defaut ev ad AVD:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("defaut ev ad ARD:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("defaut ev ad ARG:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("defaut ev ec AVG:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("defaut ev ec AVD:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("defaut ev ec ARD:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("defaut ev ec ARG:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("defaut pompe:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("defaut alimentation + redundant:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("defaut alimentation + APC:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("detection pertubee:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("defaut surtension:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut EV et relais EV:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("defaut relais principal:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("defaut test passif des EV:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("defaut courant de fuite:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("defaut sur toutes EV:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        ' Node(4) --- Bus de trame --- End
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-"})
        ' Grid_OBD_FP receives eight FLGPP1 rows (rows 0 to 7) and then eight FLGPM1 rows (rows 8
        ' to 15). The Calculator row starts with "-" where the other rows start with "Not Defect".
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPP1", "Electro Vanes", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPP1", "Tachometry", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPP1", "Power Supply", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPP1", "Calculator", "-", "-"})
        ' This root becomes index 5 and holds eight flat children with no sub-nodes; no code in
        ' this module writes to it.
        Form2.TREE_OBD.Nodes.Add("Trame 59: (Defaut P)")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut calculateur:")
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPM1", "Front Wheel Sensor Left", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPM1", "Front Wheel Sensor Right", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPM1", "Rear Wheel Sensor Left", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPM1", "Rear Wheel Sensor Right", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPM1", "Electro Vanes", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPM1", "Tachometry", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPM1", "Power Supply", "Not Defect", "-"})
        Form2.Grid_OBD_FP.Rows.Add(New String() {"FLGPM1", "Calculator", "-", "-"})
        ' This root becomes index 6 with nine children. Fill_Fiche_05_F writes only the root text.
        Form2.TREE_OBD.Nodes.Add("Trame 71: (system)")
        ' Node(6) --- Bus de trame --- begin
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat du relais EV:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse vehicule:")
        ' Node(6) --- Bus de trame --- End
        Form2.Grid_OBD_PL.Rows.Add(New String() {"#01", "Front Wheel Left Speed", "-", "-"})
        ' Grid_OBD_PL gets eight rows whose first cells read #01 to #04, #06, #08, #09 and System;
        ' only the #06 row has a unit ("Volt") in its fourth column.
        Form2.Grid_OBD_PL.Rows.Add(New String() {"#02", "Front Wheel Right Speed", "-", "-"})
        Form2.Grid_OBD_PL.Rows.Add(New String() {"#03", "Rear Wheel Left Speed", "-", "-"})
        Form2.Grid_OBD_PL.Rows.Add(New String() {"#04", "Rear Wheel Right Speed", "-", "-"})
        Form2.Grid_OBD_PL.Rows.Add(New String() {"#06", "Power Supply", "-", "Volt"})
        Form2.Grid_OBD_PL.Rows.Add(New String() {"#08", "Tachometry", "-", "-"})
        Form2.Grid_OBD_PL.Rows.Add(New String() {"#09", "Power Supply", "Not Defect", "-"})
        Form2.Grid_OBD_PL.Rows.Add(New String() {"System", "Calculator", "-", "-"})
    End Sub
    ''' <summary>
    ''' Reads frames 51, 58 and 71 in turn, writes them into the layout built by Tree_Fiche_05,
    ''' rebuilds TextBox_Frame, and copies single characters of etain2 and etain4 into the L*G and
    ''' L*D members of Form2. It does not guard the 58 and 71 reads, so those roots are rewritten on
    ''' every call.
    ''' </summary>
    Public Sub Fill_Fiche_05_F()

        ' Trame 51h
        TRAME_ID = read_trame_id_0151()
        ' The tree and grid are updated only when the frame is longer than 10 characters.
        ' Otherwise they keep their previous values, or the placeholders on first use. Mid returns
        ' a shorter or empty string past the end, so a frame of, for example, 60 characters fills
        ' fields up to position 54 (chars 54 to 60) and leaves every later field blank without
        ' error.
        If Len(TRAME_ID) > 10 Then
            ' The root text becomes the original label plus the whole raw frame, so the label
            ' grows with the frame length.
            Form2.TREE_OBD.Nodes(3).Text = "Trame 51: (identification) " & TRAME_ID
            ' Mid is 1-based. Each two-character field starts 3 characters after the one before it
            ' (18, 21, 24), which fits hex pairs separated by spaces. The 15-character field at 27
            ' spans five pairs with their separators and ends at 41, so the next field starts at
            ' 42; likewise 45 plus 8 ends at 52 and 54 plus 15 ends at 68.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(TRAME_ID, 27, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " & Mid(TRAME_ID, 45, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Reference Bosch:  " & Mid(TRAME_ID, 54, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Your fabrication:  " & Mid(TRAME_ID, 69, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Mois fabrication:  " & Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " & Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Your sav:  " & Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "Mois sav:  " & Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(12).Text = "Anneé sav:  " & Mid(TRAME_ID, 84, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(13).Text = "Nclient:  " & Mid(TRAME_ID, 87, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Text = "Signature programme:  " & Mid(TRAME_ID, 90, 2)

            ' The grid receives the same substrings as the tree children above, row n matching
            ' child n. A change to any offset must be made in both places.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 18, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 21, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 24, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 27, 15)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 42, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 45, 8)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 54, 15)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 69, 2)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(TRAME_ID, 72, 2)
            Form2.Grid_OBD_ID.Rows(9).Cells(2).Value = Mid(TRAME_ID, 75, 2)
            Form2.Grid_OBD_ID.Rows(10).Cells(2).Value = Mid(TRAME_ID, 78, 2)
            Form2.Grid_OBD_ID.Rows(11).Cells(2).Value = Mid(TRAME_ID, 81, 2)
            Form2.Grid_OBD_ID.Rows(12).Cells(2).Value = Mid(TRAME_ID, 84, 2)
            Form2.Grid_OBD_ID.Rows(13).Cells(2).Value = Mid(TRAME_ID, 87, 2)
            Form2.Grid_OBD_ID.Rows(14).Cells(2).Value = Mid(TRAME_ID, 90, 2)


        End If
        ' Trame 58h
        TRAME_01_58 = read_trame_01_58()
        ' The Trame 58 root label is replaced by the raw frame, so its "(Defaut M)" suffix is lost
        ' after the first fill; the seven groups below it keep their labels.
        Form2.TREE_OBD.Nodes(4).Text = "Trame 58:  " & TRAME_01_58

        ' Trame 71h
        TRAME_01_71 = read_trame_01_71()
        ' Likewise the Trame 71 root loses "(system)"; its nine children and Grid_OBD_PL are not
        ' touched here.
        Form2.TREE_OBD.Nodes(6).Text = "Trame 71:  " & TRAME_01_71

        Form2.TextBox_Frame.Text = "" 'tail(0:20)= A1 80 01 00 0D 40 51 01 53 26 25 30 37 47 34 29 30 43 43 59
        ' The box is emptied first and then gets one line per frame in the order 51, 58, 71, each
        ' ending in CR LF, so repeated calls replace the text rather than add to it.
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_ID & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_58 & vbCrLf '15=msg
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_71 & vbCrLf
        ' Each L*G and L*D member gets one character: a literal "0" or "1", or one character taken
        ' from etain2 or etain4. Mid(s, 5, 1) is the fifth character of s and is empty when s has
        ' fewer than five characters.
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = Mid(etain2, 5, 1)
        Form2.L2D = Mid(etain2, 5, 1)
        Form2.L3G = Mid(etain2, 5, 1)
        Form2.L3D = Mid(etain2, 5, 1)
        Form2.L4G = "0"
        Form2.L4D = Mid(etain2, 5, 1)
        Form2.L5G = Mid(etain2, 5, 1)
        Form2.L5D = Mid(etain2, 5, 1)
        Form2.L6G = "0"
        Form2.L6D = Mid(etain2, 5, 1)
        Form2.L7G = Mid(etain2, 5, 1)
        Form2.L7D = Mid(etain2, 5, 1)
        Form2.L8G = Mid(etain2, 5, 1)
        ' L8D, L9D and L10D take the fourth character of etain2 instead of the fifth.
        Form2.L8D = Mid(etain2, 4, 1)
        Form2.L9G = Mid(etain2, 5, 1)
        Form2.L9D = Mid(etain2, 4, 1)
        Form2.L10G = Mid(etain2, 5, 1)
        Form2.L10D = Mid(etain2, 4, 1)
        Form2.L11G = Mid(etain2, 5, 1)
        Form2.L11D = Mid(etain2, 5, 1)
        Form2.L12G = Mid(etain2, 5, 1)
        Form2.L12D = Mid(etain2, 5, 1)
        Form2.L13G = Mid(etain2, 5, 1)
        Form2.L13D = Mid(etain2, 5, 1)
        ' L14G is the only member read from the third character of etain2; its pair L14D uses the
        ' fourth.
        Form2.L14G = Mid(etain2, 3, 1)
        Form2.L14D = Mid(etain2, 4, 1)
        Form2.L15G = Mid(etain2, 5, 1)
        Form2.L15D = Mid(etain2, 5, 1)
        Form2.L16G = Mid(etain2, 5, 1)
        Form2.L16D = Mid(etain2, 5, 1)
        Form2.L17G = Mid(etain2, 5, 1)
        Form2.L17D = Mid(etain2, 5, 1)
        ' L18G and L19G read etain4, while their D members still read etain2; L20G is fixed at
        ' "0".
        Form2.L18G = Mid(etain4, 5, 1)
        Form2.L18D = Mid(etain2, 5, 1)
        Form2.L19G = Mid(etain4, 5, 1)
        Form2.L19D = Mid(etain2, 5, 1)
        Form2.L20G = "0"
        Form2.L20D = Mid(etain2, 5, 1)

    End Sub
End Module
