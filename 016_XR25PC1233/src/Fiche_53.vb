' Handles one control unit at address 01 over the diagnostic serial link. Init_Fiche_53 runs the
' 10400-baud handshake, reads the keywords and identification frame, and shows them. Tree_Fiche_53
' builds the tree nodes and grid rows in a fixed order. Fill_Fiche_53_F then reads the frames,
' stores them in the shared globals TRAME_ID, TRAME_01_58 and TRAME_01_71, and writes their fields
' into those nodes and rows by index, so Tree_Fiche_53 must run first. OUTPUT_FICHE_53 sends fixed
' command frames when certain operation-grid cells are clicked.
Option Strict Off
Option Explicit On

Module Fiche_53

    Public Sub Init_Fiche_53()

            ' Sets the two A timers to 2 s and 4 s; they are switched on only after the handshake
            ' below has finished.
            Form2.Timer4A.Interval = 2000
            Form2.Timer5A.Interval = 4000

            ' Timer1 and Timer2 stay off for the whole handshake, so none of their ticks can run
            ' between the dialog call and the identification read. They are re-enabled once the
            ' reply has been read.
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False

            ' Builds the wake-up word for address "01" and opens the dialog at 10400 baud. The
            ' same address and baud rate are shown in the text boxes at the end.
            word1 = init_a("01")
            Call dialog(10400, "01", word1)

            ' The 300 ms pause and wait_00 come before the read. read_line_obd2 is then given the
            ' "> " prompt string, and its result is kept in the global keywords for display.
            Call System.Threading.Thread.Sleep(300)
            Call wait_00()
            keywords = read_line_obd2("> ")
            Call System.Threading.Thread.Sleep(50)
            ' The identification frame is read here only to log it; Fill_Fiche_53_F reads it again
            ' into TRAME_ID.
            idcom = read_trame_id_0151()

            Form2.Timer4A.Enabled = True
            Form2.Timer5A.Enabled = True

            Form2.Timer1.Enabled = True
            Form2.Timer2.Enabled = True

            Form2.ComboBox_Soft.Text = "Bosch 5.0"
            Form2.TextBox_Ad.Text = "01"
            Form2.TextBox_Kw.Text = keywords
            ' Appends the keywords and the identification reply to the running dialog log, each on
            ' its own line, without clearing earlier text.
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & keywords
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & idcom
            Form2.TextBox_Bd.Text = "10400,N,8,1"

    End Sub


    Public Sub Tree_Fiche_53()

        ' The three header nodes become roots 0 to 2. This puts the frame roots at Nodes(3), (4)
        ' and (5), the indices Fill_Fiche_53_F writes to. That holds only if TREE_OBD was empty
        ' when this runs.
        Form2.TREE_OBD.Nodes.Add("Addres: " & "01")
        Form2.TREE_OBD.Nodes.Add("Keyword1: " & "DC")
        Form2.TREE_OBD.Nodes.Add("Keyword2: " & "83")

        Form2.TREE_OBD.Nodes.Add("Trame 51: (identification)")
        ' Child order must match the Nodes(3).Nodes(0..14) indices and Grid_OBD_ID rows 0 to 14
        ' used in Fill_Fiche_53_F. Inserting or moving a child shifts every later field.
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
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Anneé sav:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")

        ' ID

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
        Form2.Grid_OBD_ID.Rows.Add("12", "Anneé sav", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("13", "Nclient", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("14", "Signature programme", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 58: (Defaut M)")
        ' Three groups of five children, one group per stored fault. Children 3, 8 and 13 receive
        ' scaled voltages; the others receive raw hex text.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut memoire1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etats:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse de reference:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Tension 1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Compteur memoire1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut memoire2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etats:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse de reference:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Tension 2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Compteur memoire2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut memoire3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etats:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse de reference:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Tension 3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Compteur memoire3:")

        Form2.TREE_OBD.Nodes.Add("Trame 71: (system)")
        ' Nothing in this module fills these children; only the root text of Nodes(5) is updated.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension alimentation +APC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat contacteur de stop:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat du relais EV:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse vehicule:")

        'Parametres Live

        Form2.Grid_OBD_PL.Rows.Add("#01", "Front Wheel Left Speed", "-", "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Front Wheel Right Speed", "-", "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Rear Wheel Left Speed", "-", "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Rear Wheel Right Speed", "-", "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#06", "Power Supply +APC", "-", "Volt")

        ' Rows 0 and 1 are the only ones acted on by OUTPUT_FICHE_53. Their first column holds the
        ' bare command byte; the frame actually sent is built around it there.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("7100220022000000220022", "POMPE OFF", "-")
        Form2.Grid_OBD_Op.Rows.Add("7100300032000000300032", "MONTE AVG", "-")
        Form2.Grid_OBD_Op.Rows.Add("710030FF3200000030FF32", "CHUTE AVG", "-")
        Form2.Grid_OBD_Op.Rows.Add("7100340036000000340036", "MONTE AVD", "-")
        Form2.Grid_OBD_Op.Rows.Add("710034FF3600000034FF36", "CHUTE AVD", "-")
        Form2.Grid_OBD_Op.Rows.Add("710038003A00000038003A", "MONTE ARD", "-")
        Form2.Grid_OBD_Op.Rows.Add("710038FF3A00000038FF3A", "CHUTE ARD", "-")
        Form2.Grid_OBD_Op.Rows.Add("71003C003E0000003C003E", "MONTE ARG", "-")
        Form2.Grid_OBD_Op.Rows.Add("71003CFF3E0000003CFF3E", "CHUTE ARG", "-")
        Form2.Grid_OBD_Op.Rows.Add("71FF22FF220000FF22FF22", "POMPE ON", "-")
        Form2.Grid_OBD_Op.Rows.Add("71FF22FF220C0900220022", "POMPE ON/OFF", "-")
        Form2.Grid_OBD_Op.Rows.Add("71DDMMYY", "SERVICE DATE DD-MM-YY", "-")

    End Sub


    Public Sub Fill_Fiche_53_F()

        ' Frames are read as text of two hex digits per byte, each followed by a separator. Fields
        ' therefore start every 3 characters. A 15-character field spans five bytes, e.g.
        ' Mid(27,15) ends at 41 and the next field starts at 42.
        TRAME_ID = read_trame_id_0151()
        ' A reply of 10 characters or fewer leaves the previous tree and grid values untouched. A
        ' longer but incomplete one still updates: Mid returns "" past the end of the string, so
        ' trailing fields go blank instead of raising an error.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 51: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(TRAME_ID, 27, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(TRAME_ID, 42, 2)
            ' An 8-character field runs from 45 to 52, and the separator at 53 is skipped, so the
            ' next field starts at 54.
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
            'remplir tableau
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

        TRAME_01_58 = read_trame_01_58()
        ' At least 58 characters guarantees Mid(57,2) has both hex digits for the last voltage
        ' conversion. At 58 or 59 characters, Mid(60,2) only yields an empty counter.
        If Len(TRAME_01_58) >= 58 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 58:  " & TRAME_01_58
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Defaut memoire1:" & Mid(TRAME_01_58, 18, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Etats:" & Mid(TRAME_01_58, 21, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Vitesse de reference:" & Mid(TRAME_01_58, 24, 2)
            ' The two hex digits are converted with the &h prefix and scaled by 0.071. For
            ' example, "B4" = 180 gives 12.78, which "#00.0" formats as 12.8.
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Tension 1:" & Microsoft.VisualBasic.Format(CDec(("&h" & Mid(TRAME_01_58, 27, 2))) * 0.071, "#00.0")
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Compteur memoire1:" & Mid(TRAME_01_58, 30, 2)

            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Defaut memoire2:" & Mid(TRAME_01_58, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Etats:" & Mid(TRAME_01_58, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "Vitesse de reference:" & Mid(TRAME_01_58, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "Tension 2:" & Microsoft.VisualBasic.Format(CDec(("&h" & Mid(TRAME_01_58, 42, 2))) * 0.071, "#00.0")
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "Compteur memoire2:" & Mid(TRAME_01_58, 45, 2)

            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "Defaut memoire3:" & Mid(TRAME_01_58, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "Etats:" & Mid(TRAME_01_58, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "Vitesse de reference:" & Mid(TRAME_01_58, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "Tension 3:" & Microsoft.VisualBasic.Format(CDec(("&h" & Mid(TRAME_01_58, 57, 2))) * 0.071, "#00.0")
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "Compteur memoire3:" & Mid(TRAME_01_58, 60, 2)

        End If

        ' The system frame is not length-checked; it is only shown in the root text and the frame
        ' log.
        TRAME_01_71 = read_trame_01_71()

        Form2.TREE_OBD.Nodes(5).Text = "Trame 71:  " & TRAME_01_71

        'Mise a jour de dialogue
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_ID & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_58 & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_71 & vbCrLf

        ' The L*G/L*D pairs take either a fixed "0"/"1" or a binval result from a field of
        ' TRAME_3152, TRAME_3153 or TRAME_3154. This procedure does not read those frames; it uses
        ' whatever they currently hold.
        Form2.L1G = "0"
        Form2.L1D = "1"

        ' L2G is set only when the position-7 result is "0". Otherwise it keeps whatever value it
        ' had before this call.
        If (binval(Mid(TRAME_3154, 24, 2), 7)) = "0" Then Form2.L2G = "1"
        Form2.L2D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L3G = "0"
        Form2.L3D = binval(Mid(TRAME_3154, 24, 2), 8)

        Form2.L4G = "0"
        Form2.L4D = "0"

        Form2.L5G = binval(Mid(TRAME_3153, 27, 2), 8)
        ' Unlike the other fields, this one takes three characters from TRAME_3152, so the
        ' separator is included.
        Form2.L5D = binval(Mid(TRAME_3152, 24, 3), 1)

        Form2.L6G = "0"
        Form2.L6D = "0"

        Form2.L7G = "0"
        Form2.L7D = binval(Mid(TRAME_3153, 27, 2), 7)

        Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)
        Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)

        Form2.L9G = "0"
        ' L9D repeats the same field and position as L2D, so both always show the same value.
        Form2.L9D = binval(Mid(TRAME_3154, 24, 2), 7)

        Form2.L10G = "0"
        Form2.L10D = binval(Mid(TRAME_3153, 24, 2), 2)

        Form2.L11G = "0"
        Form2.L11D = binval(Mid(TRAME_3153, 27, 2), 2)

        Form2.L12G = "0"
        Form2.L12D = binval(Mid(TRAME_3153, 24, 2), 8)

        Form2.L13G = "0"
        Form2.L13D = binval(Mid(TRAME_3153, 24, 2), 5)

        Form2.L14G = "0"
        Form2.L14D = "0"

        Form2.L15G = "0"
        Form2.L15D = "0"

        Form2.L16G = "0"
        Form2.L16D = "0"

        Form2.L17G = "0"
        Form2.L17D = binval(Mid(TRAME_3153, 24, 2), 6)

        Form2.L18G = binval(Mid(TRAME_3153, 30, 2), 5)
        Form2.L18D = "0"

        Form2.L19G = binval(Mid(TRAME_3153, 30, 2), 6)
        Form2.L19D = "0"

        Form2.L20G = "0"
        Form2.L20D = binval(Mid(TRAME_3153, 30, 2), 2)

    End Sub

    'ACTIONS
    ' SPECIAL FUNCTIONS

    Public Sub OUTPUT_FICHE_53(e As DataGridViewCellEventArgs)

        ' Only column 4 of rows 0 and 1 sends anything; clicks elsewhere do nothing here. Each
        ' frame's last byte is the sum of the first two, so 02+45=47 for row 0.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            Call write_trame("024547")
        End If

        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            ' Row 1 frame: 02+3F=41.
            Call write_trame("023F41")
        End If
    End Sub

End Module
