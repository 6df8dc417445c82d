''' <summary>
''' Runs one diagnostic sheet for the unit at address "01" over a 10400-baud link, in three steps.
''' Init_Fiche_33 does the handshake, stores the keyword reply and then starts four Form2 timers.
''' Tree_Fiche_33 builds the tree nodes and grid rows. Fill_Fiche_33_F reads frames and writes their
''' fields into those nodes and rows by fixed index, so Tree_Fiche_33 must run before it. The frames
''' move between calls through shared variables such as TRAME_ID, TRAME_3151 and TRAME_01_58, which
''' are not declared in this module.
''' </summary>
Module Fiche_33
    Public Sub Init_Fiche_33()
        ' Both intervals are set before the timers are enabled further down, so the first tick
        ' already uses 4000 ms and 2000 ms.
        Form2.Timer4A.Interval = 4000
        Form2.Timer5A.Interval = 2000

        ' The value from init_a for address "01" goes straight to dialog at 10400 baud, the same
        ' rate shown later in TextBox_Bd.
        word1 = init_a("01")
        dialog(10400, "01", word1)
        ' These sleeps block the calling thread for 300 ms before wait_00 and 200 ms after it, so
        ' the keyword reply is read only after that fixed delay.
        Threading.Thread.Sleep(300)
        wait_00()
        Threading.Thread.Sleep(200)
        ' The keyword reply is read up to the "> " prompt and later shown in TextBox_Kw.
        keywords = read_line_obd2("> ")

        ' The timers start only after the handshake and keyword read have returned, so no tick
        ' runs during the handshake.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        Form2.TextBox_Ad.Text = "01"
        Form2.TextBox_Kw.Text = keywords
        Form2.ComboBox_Soft.Text = "TEVES MK20 X06"
        Form2.TextBox_Bd.Text = "10400,N,8,1"

    End Sub

    Public Sub Tree_Fiche_33()
        ' Root nodes get their index from the order they are added: 0 to 2 are these header lines,
        ' 3 is Trame 51, 4 is 58, 5 is 59, 6 is 5A, 7 is 5B and 8 is 5F. Every Nodes(n) call here
        ' and in Fill_Fiche_33_F depends on that order, so adding a root node earlier shifts all
        ' of them.
        Form2.TREE_OBD.Nodes.Add("Addres: 01")
        ' These keyword labels are fixed text. The keywords actually read are shown only in
        ' TextBox_Kw.
        Form2.TREE_OBD.Nodes.Add("Keyword1: F7")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 04")

        Form2.TREE_OBD.Nodes.Add("Trame 51: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification Fonction:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification Fourniseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification SAV:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification Logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Date de Frabrication:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Date de Service:")

        ' Grid rows 0 to 6 line up with the seven children of node 3. Fill_Fiche_33_F overwrites
        ' column 2 of each row, and the "-" placeholders stay if no identification frame comes
        ' back.
        Form2.Grid_OBD_ID.Rows.Add("0", "Identification Fonction", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Identification Fourniseur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Identification SAV", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Identification Logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Date de Frabrication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Date de Service", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 58: (Defaut M)")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' Grid_OBD_FP gets rows 0 to 7 for FLGPM1 here and rows 8 to 15 for FLGPP1 below. Every
        ' row starts as "Not Defect".
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut capteur AVG", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut capteur AVD", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut capteur ARG", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut capteur ARD", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defauts electrovannes", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut tachymetrie", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut alimentation", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut calculateur", "Not Defect", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 59: (Defaut P)")
        ' Each sensor under Trame 59 gets exactly eight sub-entries. The ones at positions 2, 3,
        ' 5, 6 and 7 (counting from 0) are "-:" placeholders, so named entries keep their slots.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG CONT:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG EXTR:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Defaut CAPTEUR AVG DET:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Defaut CAPTEUR AVD CONT:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Defaut CAPTEUR AVD EXTR:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Defaut CAPTEUR AVD DET:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Defaut CAPTEUR ARG CONT:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Defaut CAPTEUR ARG EXTR:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Defaut CAPTEUR ARG DET:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Defaut CAPTEUR ARD CONT:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Defaut CAPTEUR ARD EXTR:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Defaut CAPTEUR ARD DET:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")


        ' The valve group follows the same eight-entry layout: four ADM entries, then four ENT
        ' entries, in the same wheel order.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM AVG:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM AVD:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM ARG:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ADM ARD:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT AVG:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT AVD:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT ARG:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Defaut EV ENT ARD:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Defaut calculateur:")


        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut capteur AVG", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut capteur AVD", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut capteur ARG", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut capteur ARD", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defauts electrovannes", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut tachymetrie", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut alimentation", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut calculateur", "Not Defect", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 5A: (system)")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat contacteur de stop:")

        ' Only the four wheel speeds of Trame 5A get grid rows. The pump and brake-switch entries
        ' appear only in the tree.
        Form2.Grid_OBD_PL.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")

        ' Trame 5B repeats the six labels of 5A under its own root, index 7.
        Form2.TREE_OBD.Nodes.Add("Trame 5B: (system)")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat contacteur de stop:")

        Form2.TREE_OBD.Nodes.Add("Trame 5F: (system)")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Devellope mini:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Devellope max:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Devellope reelle:")

    End Sub

    Public Sub Fill_Fiche_33_F()
        TRAME_ID = read_trame_id_0151()
        ' Replies of 10 characters or fewer leave the identification nodes and grid as they were.
        ' Mid returns an empty or shortened string when its start is past the end, so a
        ' medium-length reply fills only some fields and does not throw.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 51: (identification) " & TRAME_ID
            ' Mid is 1-based. If the frame is two-digit hex bytes separated by single spaces ("AA
            ' BB CC ..."), then starts 18, 21, 24, 27 and 30 are five consecutive bytes, the sixth
            ' through the tenth. These texts replace the labels set in Tree_Fiche_33, so after the
            ' first fill the tree shows this wording.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Your fabrication:  " & Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Mois fabrication:  " & Mid(TRAME_ID, 30, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Anneé fabrication:  " & Mid(TRAME_ID, 33, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Your sav:  " & Mid(TRAME_ID, 42, 8)

            ' The grid gets the same substrings as the tree nodes, in the same row order.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 18, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 21, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 24, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 27, 2)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 30, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 33, 8)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 42, 8)

        End If
        ' These bytes come from TRAME_3151, not from TRAME_ID read above, so they reflect whatever
        ' that shared variable holds when this runs.
        etain1 = HexToBin(Mid(TRAME_3151, 24, 2))
        etain2 = etain1

        flgp1 = HexToBin(Mid(TRAME_3151, 27, 2))
        flgp2 = HexToBin(Mid(TRAME_3151, 30, 2))
        ' Each L pair is either a fixed "0" or "1", or the first two characters of the HexToBin
        ' result for the byte at position 24 of TRAME_3151. Changing that byte's conversion
        ' changes every non-fixed pair at once.
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = Mid(etain2, 1, 2)
        Form2.L2D = "0"
        Form2.L3G = Mid(etain2, 1, 2)
        Form2.L3D = "0"
        Form2.L4G = Mid(etain2, 1, 2)
        Form2.L4D = "0"
        Form2.L5G = Mid(etain2, 1, 2)
        Form2.L5D = "0"
        Form2.L6G = Mid(etain2, 1, 2)
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = Mid(etain2, 1, 2)

        Form2.L8G = Mid(etain2, 1, 2)
        Form2.L8D = Mid(etain2, 1, 2)
        Form2.L9G = Mid(etain2, 1, 2)
        Form2.L9D = Mid(etain2, 1, 2)
        Form2.L10G = Mid(etain2, 1, 2)
        Form2.L10D = Mid(etain2, 1, 2)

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

        ' Only the root label of node 4 receives the raw Trame 58 reply. Its children and the
        ' FLGPM1 grid rows keep their current text.
        TRAME_01_58 = read_trame_01_58()
        Form2.TREE_OBD.Nodes(4).Text = "Trame 58:  " & TRAME_01_58

        ' The box is cleared, then the three frames are appended in order, each ending with CRLF.
        ' TRAME_01_71 is not read in this method, so it shows the last value stored in that shared
        ' variable.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_ID & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_58 & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_71 & vbCrLf

    End Sub
End Module
