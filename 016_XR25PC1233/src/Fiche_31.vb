''' <summary>
''' Runs a diagnostic session with the unit at address 01, labelled TEVES MK20. Init_Fiche_31 wakes
''' the unit at 10400 baud and reads its keyword reply. Tree_Fiche_31 builds fixed tree nodes and
''' grid rows. Fill_Fiche_31_F then reads frames and writes slices of them into those nodes and rows
''' by position, so Tree_Fiche_31 must have run first on an empty TREE_OBD and empty grids. All
''' three share state only through Form2's controls and module-level variables such as keywords,
''' TRAME_ID and the frame strings.
''' </summary>
Module Fiche_31
    Sub Init_Fiche_31()
        ' Timer intervals are in milliseconds, so once enabled 4A ticks every 2 s and 5A every 4
        ' s. They are set before enabling, so the first tick already uses these values.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timers 1 and 2 stay off through the wake-up and keyword read and are switched back on
        ' only afterwards, so nothing they trigger runs while this exchange is in progress.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' init_a is given the address "01", and dialog is called with the rate 10400, that address
        ' and init_a's result. These are the same address and rate that are later shown in
        ' TextBox_Ad and TextBox_Bd.
        word1 = init_a("01")
        dialog(10400, "01", word1)

        ' The fixed pauses of 300 ms and 500 ms around wait_00 block the calling thread for at
        ' least 0.8 s plus whatever wait_00 itself takes.
        Threading.Thread.Sleep(300)
        wait_00()
        Threading.Thread.Sleep(500)

        ' read_line_obd2 is given the prompt "> ". Its result becomes keywords, which is both
        ' shown in TextBox_Kw and appended to the dialog log.
        keywords = read_line_obd2("> ")

        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' Fixed session values: address, keyword reply, unit name, and line settings of 10400
        ' baud, no parity, 8 data bits and 1 stop bit.
        Form2.TextBox_Ad.Text = "01"
        Form2.TextBox_Kw.Text = keywords
        Form2.ComboBox_Soft.Text = "TEVES MK20"
        Form2.TextBox_Bd.Text = "10400,N,8,1"

        ' Appends to the existing log rather than replacing it: a line break, the keyword reply,
        ' another line break, then idcom, with no trailing line break.
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & keywords
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & idcom
    End Sub
    ''' <summary>
    ''' Top-level nodes are created in a fixed order, so positions 0-2 hold the address and
    ''' keywords, 3 holds frame 51, 4 frame 58, 5 frame 59, 6 frame 5A, 7 frame 5B and 8 frame 5F.
    ''' The Item(n) calls here and in Fill_Fiche_31_F hard-code these positions and assume the tree
    ''' was empty beforehand.
    ''' </summary>
    Sub Tree_Fiche_31()

        Form2.TREE_OBD.Nodes.Add("Addres: 01")
        Form2.TREE_OBD.Nodes.Add("Keyword1: F7")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 04")
        Form2.TREE_OBD.Nodes.Add("Trame 51: (identification)")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Identification Fonction:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Identification Fourniseur:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Identification SAV:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Identification Logiciel:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Date de Frabrication:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Date de Service:")
        ' Grid_OBD_ID rows 0 to 6 match the seven child nodes above one to one. Fill_Fiche_31_F
        ' writes column 2 of these rows by the same index, replacing the "-" placeholder.
        Form2.Grid_OBD_ID.Rows.Add("0", "Identification Fonction", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Identification Fourniseur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Identification SAV", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Identification Logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Date de Frabrication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Date de Service", "-", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 58: (Defaut M)")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Defaut tachymetrie:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Defaut calculateur:")
        ' There are eight FLGPM1 rows, one per child of frame 58, and each status starts as "Not
        ' Defect".
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut capteur AVG", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut capteur AVD", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut capteur ARG", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut capteur ARD", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defauts electrovannes", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut tachymetrie", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut alimentation", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM1", "Defaut calculateur", "Not Defect", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 59: (Defaut P)")
        ' Frame 59 nests a third level. Each wheel-sensor child and the electrovannes child get
        ' eight sub-entries, with "-:" holding the unlabelled slots so each of them has the same
        ' count. The last three children get none.
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("Defaut CAPTEUR AVG CONT:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("Defaut CAPTEUR AVG EXTR:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("Defaut CAPTEUR AVG DET:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Defaut CAPTEUR AVD CONT:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Defaut CAPTEUR AVD EXTR:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("Defaut CAPTEUR AVD DET:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(2).Nodes.Add("Defaut CAPTEUR ARG CONT:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(2).Nodes.Add("Defaut CAPTEUR ARG EXTR:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(2).Nodes.Add("Defaut CAPTEUR ARG DET:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(3).Nodes.Add("Defaut CAPTEUR ARD CONT:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(3).Nodes.Add("Defaut CAPTEUR ARD EXTR:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(3).Nodes.Add("Defaut CAPTEUR ARD DET:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(3).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(4).Nodes.Add("Defaut EV ADM AVG:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(4).Nodes.Add("Defaut EV ADM AVD:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(4).Nodes.Add("Defaut EV ADM ARG:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(4).Nodes.Add("Defaut EV ADM ARD:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(4).Nodes.Add("Defaut EV ENT AVG:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(4).Nodes.Add("Defaut EV ENT AVD:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(4).Nodes.Add("Defaut EV ENT ARG:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(4).Nodes.Add("Defaut EV ENT ARD:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Defaut tachymetrie:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Defaut calculateur:")

        ' The FLGPP1 rows repeat the FLGPM1 labels and the grid keeps both sets, so the frame 58
        ' rows are 0-7 and the frame 59 rows are 8-15.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut capteur AVG", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut capteur AVD", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut capteur ARG", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut capteur ARD", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defauts electrovannes", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut tachymetrie", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut alimentation", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Defaut calculateur", "Not Defect", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 5A: (system)")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes.Item(6).Nodes.Add("Etat contacteur de stop:")
        ' Only the four wheel speeds get Grid_OBD_PL rows. The pump and stop-switch entries of
        ' frame 5A exist in the tree alone, and frames 5B and 5F get no grid rows.
        Form2.Grid_OBD_PL.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 5B: (system)")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes.Item(7).Nodes.Add("Etat contacteur de stop:")
        Form2.TREE_OBD.Nodes.Add("Trame 5F: (system)")
        Form2.TREE_OBD.Nodes.Item(8).Nodes.Add("Devellope mini:")
        Form2.TREE_OBD.Nodes.Item(8).Nodes.Add("Devellope max:")
        Form2.TREE_OBD.Nodes.Item(8).Nodes.Add("Devellope reelle:")
        ' Grid_OBD_Op rows hold an operation code, a label and a "-" status, three cells each,
        ' unlike the four-cell rows of the other grids.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")
    End Sub
    ''' <summary>
    ''' Reads each frame and fills the nodes and rows made by Tree_Fiche_31. A frame of 20
    ''' characters or fewer is treated as no answer, and the earlier text is left in place.
    ''' </summary>
    Sub Fill_Fiche_31_F()

        TRAME_ID = read_trame_id_0151()
        ' Fields are two-character slices starting at 18, 21, 24, 27 and 30, three apart, then
        ' eight-character slices at 33 and 42. Mid$ returns a shorter or empty string when the
        ' start is past the end. For example, a 25-character frame fills the slices at 18, 21 and
        ' 24 and leaves the rest empty rather than failing.
        If Len(TRAME_ID) > 20 Then
            ' Each label is rebuilt from scratch on every call, so repeated reads replace the text
            ' rather than grow it.
            Form2.TREE_OBD.Nodes.Item(3).Text = "Trame 51: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(0).Text = "Identification Calculateur:  " & Mid$(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(1).Text = "Identification Fourniseur:  " & Mid$(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(2).Text = "Identification SAV:  " & Mid$(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(3).Text = "Your fabrication:  " & Mid$(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(4).Text = "Mois fabrication:  " & Mid$(TRAME_ID, 30, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(5).Text = "Anneé fabrication:  " & Mid$(TRAME_ID, 33, 8)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(6).Text = "Your sav:  " & Mid$(TRAME_ID, 42, 8)
            ' The grid gets the same slices as the tree children, with row n matching child n.
            Form2.Grid_OBD_ID.Rows.Item(0).Cells(2).Value = Mid$(TRAME_ID, 18, 2)
            Form2.Grid_OBD_ID.Rows.Item(1).Cells(2).Value = Mid$(TRAME_ID, 21, 2)
            Form2.Grid_OBD_ID.Rows.Item(2).Cells(2).Value = Mid$(TRAME_ID, 24, 2)
            Form2.Grid_OBD_ID.Rows.Item(3).Cells(2).Value = Mid$(TRAME_ID, 27, 2)
            Form2.Grid_OBD_ID.Rows.Item(4).Cells(2).Value = Mid$(TRAME_ID, 30, 2)
            Form2.Grid_OBD_ID.Rows.Item(5).Cells(2).Value = Mid$(TRAME_ID, 33, 8)
            Form2.Grid_OBD_ID.Rows.Item(6).Cells(2).Value = Mid$(TRAME_ID, 42, 8)
        End If

        ' Frames 58 and 59 only update their parent node label. Their child nodes and their FLGPM1
        ' and FLGPP1 rows are left as built.
        TRAME_01_58 = read_trame_01_58()
        If Len(TRAME_01_58) > 20 Then
            Form2.TREE_OBD.Nodes.Item(4).Text = "Trame 58: (Defaut M)" & TRAME_01_58
        End If
        TRAME_01_59 = read_trame_01_59()
        If Len(TRAME_01_59) > 20 Then
            Form2.TREE_OBD.Nodes.Item(5).Text = "Trame 59: (Defaut P)" & TRAME_01_59
        End If
        ' TRAME_01_71 is stored without a length check and goes straight into the frame log below.
        TRAME_01_71 = read_trame_01_71()


        ' HexToBin is applied to the two-character slices at 24, 27 and 30 of TRAME_3151, the same
        ' offsets used for three of the identification fields above.
        etain1 = HexToBin((Mid$(TRAME_3151, 24, 2)))
        flgp1 = HexToBin((Mid$(TRAME_3151, 27, 2)))
        flgp2 = HexToBin((Mid$(TRAME_3151, 30, 2)))
        etain2 = etain1

        ' Each L..G and L..D entry gets either a fixed "0" or "1" or the first two characters of
        ' etain2. Every non-constant entry therefore shows the same value, derived from the slice
        ' at offset 24.
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = Mid$(etain2, 1, 2)
        Form2.L2D = "0"
        Form2.L3G = Mid$(etain2, 1, 2)
        Form2.L3D = "0"
        Form2.L4G = Mid$(etain2, 1, 2)
        Form2.L4D = "0"
        Form2.L5G = Mid$(etain2, 1, 2)
        Form2.L5D = "0"
        Form2.L6G = Mid$(etain2, 1, 2)
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = Mid$(etain2, 1, 2)
        Form2.L8G = Mid$(etain2, 1, 2)
        Form2.L8D = Mid$(etain2, 1, 2)
        Form2.L9G = Mid$(etain2, 1, 2)
        Form2.L9D = Mid$(etain2, 1, 2)
        Form2.L10G = Mid$(etain2, 1, 2)
        Form2.L10D = Mid$(etain2, 1, 2)
        Form2.L11G = "0"
        Form2.L11D = Mid$(etain2, 1, 2)
        Form2.L12G = "0"
        Form2.L12D = Mid$(etain2, 1, 2)
        Form2.L13G = "0"
        Form2.L13D = Mid$(etain2, 1, 2)
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = Mid$(etain2, 1, 2)
        Form2.L17D = Mid$(etain2, 1, 2)
        Form2.L18G = "0"
        Form2.L18D = "0"
        Form2.L19G = "0"
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"


        ' The frame log is appended to, not cleared, so each call adds three lines: TRAME_ID,
        ' TRAME_01_58 and TRAME_01_71. Short or empty frames that failed the length checks above
        ' are added too.
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_ID & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_58 & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_71 & vbCrLf
    End Sub

End Module
