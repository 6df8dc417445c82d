''' <summary>
''' Handles one diagnostic profile: it opens a 9600-baud session at address "01", builds the tree
''' and grids, fills them from the frames read back, sends two fixed frames when the grid is
''' clicked, and beeps on some key codes. Init_Fiche_11 does the handshake and puts the link
''' settings into Form2's text boxes. Tree_Fiche_11 must run before Fill_Fiche_11_F, because Fill
''' writes into tree nodes 3 to 6 and grid rows 0 to 14 by position. Those positions hold only if
''' the tree and grids were empty when Tree_Fiche_11 ran. All of these routines share Form2's
''' controls and module-level globals such as keywords, TRAME_ID and etain2.
''' </summary>
Module Fiche_11
    Public Sub Init_Fiche_11()
        ' Timer4A fires every 2000 ms and Timer5A every 4000 ms. These intervals are set here, and
        ' the timers are started only after the handshake below.
        Form2.Timer4A.Interval = 2000 '2s
        Form2.Timer5A.Interval = 4000

        ' Timer1 and Timer2 stay off for the whole handshake and are switched back on, together
        ' with Timer4A and Timer5A, only once both keyword replies have been read.
        Form2.Timer1.Enabled = False 'OBD
        Form2.Timer2.Enabled = False


        ' word1 is built from the address "01" and sent by dialog at 9600 baud. wait_00 and the
        ' two sleeps (800 ms, then 500 ms) all block the calling thread before each reply is read.
        word1 = init_a("01")
        dialog(9600, "01", word1)
        wait_00()
        Threading.Thread.Sleep(800)
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(500)
        ' The two replies are joined with a dash, so replies "X" and "Y" give "X-Y", which is
        ' shown in TextBox_Kw below.
        keywords = keywords + "-" + read_line_obd2("> ")


        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True

        Form2.Timer1.Enabled = True 'OBD
        Form2.Timer2.Enabled = True

        Form2.TextBox_Ad.Text = "01"    'Addres
        Form2.TextBox_Kw.Text = keywords    'keywords
        Form2.TextBox_Bd.Text = "9600,N,8,1"  'baud
    End Sub
    Public Sub Tree_Fiche_11()

        ' The first three top-level nodes (0 to 2) are fixed labels, and Fill_Fiche_11_F never
        ' changes them. Because of them, the identification node that follows is at index 3.
        Form2.TREE_OBD.Nodes.Add("Addres: 01")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 51")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 80")


        Form2.TREE_OBD.Nodes.Add("Trame 00: (identification)")
        ' The 15 child nodes are added in the same order as Grid_OBD_ID rows 0 to 14.
        ' Fill_Fiche_11_F writes both by index, so any new field must be added at the same
        ' position in both lists.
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

        Form2.Grid_OBD_ID.Rows.Add("0", "Identification Calculateur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Identification Fourniseur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Identification SAV", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Identification MPR", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Indice MPR", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Identification du logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Reference Bosch", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Your fabrication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "Mois fabrication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("9", "Anneé fabrication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("10", "Your sav", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("11", "Mois sav", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("12", "Annee sav", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("13", "Nclient", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("14", "Signature programme", "-", "-")


        Form2.TREE_OBD.Nodes.Add("Trame F6: (Defaut M)")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut calculateur:")


        ' Grid_OBD_FP gets 16 rows: the first eight are tagged FLGPP1 and follow the F6 node
        ' (index 4), and the next eight are tagged FLGPM1 and follow the 06 node (index 5). Their
        ' status cells start at "Not Defect" and nothing in this module updates them.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Electro Vanes", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Tachometry", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Power Supply", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Calculator", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 06: (Defaut P)")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut calculateur:")

        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Front Wheel Sensor Left", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Front Wheel Sensor Right", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Rear Wheel Sensor Left", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Rear Wheel Sensor Right", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Electro Vanes", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Tachometry", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Power Supply", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Calculator", "-", "-")


        ' Node 6 takes the frame from read_trame_01_FB. Its nine children and the eight
        ' Grid_OBD_PL rows only get their starting text here; Fill_Fiche_11_F updates just the
        ' node's own label.
        Form2.TREE_OBD.Nodes.Add("Trame FB: (system)")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat du relais EV:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse vehicule:")



        Form2.Grid_OBD_PL.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#06", "Power Supply", "-", "Volt")
        Form2.Grid_OBD_PL.Rows.Add("#08", "Tachometry", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#09", "Power Supply", "Not Defect", "-")
        Form2.Grid_OBD_PL.Rows.Add("System", "Calculator", "-", "-")



        ' Each Grid_OBD_Op row holds a hex command string, a label and a result cell. Only rows 0
        ' and 1 are acted on in OUTPUT_FICHE_11, and each of them sends its own fixed frame there.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")

        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")


        ' The remaining rows come in on/off pairs. Their strings are kept as they are; this module
        ' only lists them.
        Form2.Grid_OBD_Op.Rows.Add("0DFF2200000000000000", "EV ARG on", "-")
        Form2.Grid_OBD_Op.Rows.Add("0D002200000000000000", "EV ARG off", "-")
        Form2.Grid_OBD_Op.Rows.Add("0D0030FF32C8FF300032", "EV RV on", "-")
        Form2.Grid_OBD_Op.Rows.Add("0D003000320000000000", "EV RV off", "-")

        Form2.Grid_OBD_Op.Rows.Add("0D0034FF36C8FF340036", "EV A on", "-")
        Form2.Grid_OBD_Op.Rows.Add("0D003400360000000000", "EV A off", "-")

        Form2.Grid_OBD_Op.Rows.Add("0D0041FF43C8FF410043", "ABS Light on", "-")
        Form2.Grid_OBD_Op.Rows.Add("0D004100430000000000", "ABS Light off", "-")

        Form2.Grid_OBD_Op.Rows.Add("0DFF0200000000000000", "Pump relay on", "-")
        Form2.Grid_OBD_Op.Rows.Add("0D000200000000000000", "Pump relay off", "-")

    End Sub
    Public Sub Fill_Fiche_11_F()

        ' Fields are cut from fixed 1-based character positions. Two-character fields start three
        ' positions apart (18, 21, 24), so Mid(TRAME_ID, 18, 2) takes characters 18 and 19 and
        ' skips 20. Longer fields break this step: 27 with length 15 ends at 41, so the next field
        ' starts at 42.
        TRAME_ID = read_trame_id_0100()
        ' Short replies skip the field parsing. Mid returns an empty string for any start beyond
        ' the end, so a frame of 11 to 17 characters still passes this check but leaves every
        ' field empty.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 00: (identification) " + TRAME_ID

            ' The text written here replaces the label set up in Tree_Fiche_11, so the prefix must
            ' be written out again in full each time.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " + Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " + Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Identification SAV:  " + Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Identification MPR:  " + Mid(TRAME_ID, 27, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Indice MPR:  " + Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " + Mid(TRAME_ID, 45, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Reference Bosch:  " + Mid(TRAME_ID, 54, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Your fabrication:  " + Mid(TRAME_ID, 69, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Mois fabrication:  " + Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " + Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Your sav:  " + Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "Mois sav:  " + Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(12).Text = "Anneé sav:  " + Mid(TRAME_ID, 84, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(13).Text = "Nclient:  " + Mid(TRAME_ID, 87, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Text = "Signature programme:  " + Mid(TRAME_ID, 90, 2)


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

        ' The F6, 06 and FB frames are not length-checked. Each one is added straight after its
        ' node label with no separator, and an empty reply leaves just the label.
        TRAME_01_F6 = read_trame_01_F6()
        Form2.TREE_OBD.Nodes(4).Text = "Trame F6: (Defaut M)" + TRAME_01_F6
        TRAME_01_06 = read_trame_01_06()
        Form2.TREE_OBD.Nodes(5).Text = "Trame 06: (Defaut P)" + TRAME_01_06
        TRAME_01_FB = read_trame_01_FB()
        Form2.TREE_OBD.Nodes(6).Text = "Trame FB: (system)" + TRAME_01_FB
        ' TextBox_Frame is rebuilt from scratch on every call, with one line per frame in read
        ' order. TRAME_ID is included even when the length check above skipped its parsing.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_ID + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_01_F6 + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_01_06 + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_01_FB + vbCrLf


        ' Each L pair gets a one-character string. Most are fixed to "0" and L1D to "1", while the
        ' others take single characters from etain2 (positions 3, 4, 5) or etain4 (position 5). If
        ' those strings are shorter, Mid yields an empty value rather than an error.
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = "0"
        Form2.L2D = "0"
        Form2.L3G = "0"
        Form2.L3D = "0"
        Form2.L4G = "0"
        Form2.L4D = "0"
        Form2.L5G = "0"
        Form2.L5D = "0"
        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = "0"
        Form2.L8G = "0"
        Form2.L8D = Mid(etain2, 4, 1)
        Form2.L9G = "0"
        Form2.L9D = Mid(etain2, 4, 1)
        Form2.L10G = "0"
        Form2.L10D = Mid(etain2, 4, 1)
        Form2.L11G = "0"
        Form2.L11D = "0"
        Form2.L12G = Mid(etain2, 5, 1)
        Form2.L12D = Mid(etain2, 5, 1)
        Form2.L13G = "0"
        Form2.L13D = "0"
        Form2.L14G = Mid(etain2, 3, 1)
        Form2.L14D = Mid(etain2, 4, 1)
        Form2.L15G = Mid(etain2, 5, 1)
        Form2.L15D = Mid(etain2, 5, 1)
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = "0"
        Form2.L18G = Mid(etain4, 5, 1)
        Form2.L18D = "0"
        Form2.L19G = Mid(etain4, 5, 1)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"
    End Sub
    ''' <summary>
    ''' Only clicks in column 4 of rows 0 and 1 send anything: rows 0 and 1 send different fixed
    ''' frames, and any other cell does nothing. In Grid_OBD_Op, as built in Tree_Fiche_11, those
    ''' two rows are the "45" and "3F" entries.
    ''' </summary>
    Public Sub OUTPUT_FICHE_11(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If (e.ColumnIndex = 4 And e.RowIndex = 0) Then write_trame("024547")
        If (e.ColumnIndex = 4 And e.RowIndex = 1) Then write_trame("023F41")
    End Sub
    Sub key_fiche_11()
        ' key_c is compared as a whole string against five codes, and a match only beeps. Any
        ' other value, including G06*, is ignored.
        If Form2.key_c = "G03*" Then Beep()
        If Form2.key_c = "G04*" Then Beep()
        If Form2.key_c = "G05*" Then Beep()
        If Form2.key_c = "G07*" Then Beep()
        If Form2.key_c = "G08*" Then Beep()
    End Sub
End Module
