' Runs one diagnostic profile for the unit at address "01". Init_Fiche_12 opens the link at 9600
' baud and reads the keyword line. Tree_Fiche_12 builds the tree nodes and grid rows with
' placeholder values. Fill_Fiche_12_F then reads four frames and writes decoded fields into those
' nodes and rows. Fill addresses nodes and rows only by position, so it depends on Tree having
' built them first into an empty tree. Data passes between the steps through module-level
' variables such as TRAME_ID, etain2 and etain4, and through Form2 controls.
Option Strict Off
Option Explicit On

Module Fiche_12

    Sub Init_Fiche_12()
        ' The 4A and 5A timers get 2000 ms and 4000 ms periods. Timer1 and Timer2 are switched off
        ' before the handshake and, like 4A and 5A, are only enabled again after the keyword line
        ' has been read.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        'Ksequence
        word1 = init_a("01")
        ' The address "01" is passed both to init_a and to dialog, and the same value is shown
        ' later in TextBox_Ad; a change of address has to be made in all three places.
        dialog(9600, "01", word1)
        Threading.Thread.Sleep(300)
        ' The 300 ms and 200 ms pauses surround wait_00, so the keyword line is read no sooner
        ' than 500 ms after dialog returns.
        wait_00()
        Threading.Thread.Sleep(200)
        keywords = read_line_obd2("> ")

        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        Form2.TextBox_Ad.Text = "01"
        ' Shows the keywords as read from the unit; the tree built by Tree_Fiche_12 shows fixed
        ' keyword text instead.
        Form2.TextBox_Kw.Text = keywords
        ' Display text only: 9600 matches the rate passed to dialog, and the framing part is not
        ' set anywhere in this module.
        Form2.TextBox_Bd.Text = "9600,N,8,1"
    End Sub

    Sub Tree_Fiche_12()
        ' Top-level nodes are added in a fixed order, so they land at indexes 0 to 6. The inline
        ' '3, '5 and '6 markers note the positions that Fill_Fiche_12_F writes to.
        Form2.TREE_OBD.Nodes.Add("Addres: 01")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 51")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 80")

        Form2.TREE_OBD.Nodes.Add("Trame FE00: (identification)") '3
        ' The fifteen children of node 3 are added in the same order as Grid_OBD_ID rows 0 to 14,
        ' so child i and row i show the same field.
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

        ' The first cell of each row holds its own row index, which is the index Fill_Fiche_12_F
        ' uses in Rows(i). The "-" in the third cell stays until a long enough FE00 frame is read.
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

        Form2.TREE_OBD.Nodes.Add("Trame F6: (Defaut M)")
        ' Node 4 has the same eight children as node 5. Fill_Fiche_12_F changes only the header
        ' text of each node, never the children.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defauts electrovannes:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut alimentation:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut calculateur:")

        ' Grid_OBD_FP takes the eight FLGPP1 rows at 0 to 7 and the eight FLGPM1 rows at 8 to 15.
        ' None of them are updated in this module.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Electro Vanes", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Tachometry", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Power Supply", "Not Defect", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP1", "Calculator", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame FC: (Defaut P)")     '5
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

        Form2.TREE_OBD.Nodes.Add("Trame 03: (system)")        '6
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat du relais EV:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse vehicule:")

        ' These Grid_OBD_PL rows keep their placeholder values; Fill_Fiche_12_F does not write to
        ' this grid.
        Form2.Grid_OBD_PL.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#06", "Power Supply", "-", "Volt")
        Form2.Grid_OBD_PL.Rows.Add("#08", "Tachometry", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#09", "Power Supply", "Not Defect", "-")
        Form2.Grid_OBD_PL.Rows.Add("System", "Calculator", "-", "-")

    End Sub

    Sub Fill_Fiche_12_F()
        'Ksequence
        TRAME_ID = read_trame_id_FE00()
        ' Frames of 10 characters or fewer skip the whole block, and the fields keep their
        ' previous text. Mid counts from 1. The 2-character fields start 3 apart (18, 21, 24),
        ' which fits byte pairs separated by one character. When the frame is shorter than a
        ' field's start, Mid returns an empty string and raises no error.
        If (Len(TRAME_ID) > 10) Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame FE00: (identification) " + TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " + Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " + Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Identification SAV:  " + Mid(TRAME_ID, 24, 2)
            ' The 15 characters from position 27 cover positions 27 to 41, so the next field
            ' starts at 42. In the same way, 8 characters from 45 end at 52 and 15 from 54 end at
            ' 68.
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

            ' The offsets repeat those used for the tree children above; a change to the frame
            ' layout must be made in both blocks.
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
        'sequence
        TRAME_01_F6 = read_trame_01_F6()
        ' The F6, FC and 03 frames are read on every call, without a length check. Each is
        ' appended directly after the fixed header with no space, unlike the FE00 header. The
        ' whole text is reassigned each time, so repeated calls do not pile up.
        Form2.TREE_OBD.Nodes(4).Text = "Trame F6: (Defaut M)" + TRAME_01_F6
        'sequence
        TRAME_01_FC = read_trame_01_FC()
        Form2.TREE_OBD.Nodes(5).Text = "Trame FC: (Defaut P)" + TRAME_01_FC
        'sequence
        TRAME_01_03 = read_trame_01_03()
        Form2.TREE_OBD.Nodes(6).Text = "Trame 03: (system)" + TRAME_01_03

        ' The box is cleared, then rebuilt with one frame per line in the order FE00, F6, FC, 03.
        ' TRAME_ID is listed even when the length check above skipped its decoding.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_ID + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_01_F6 + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_01_FC + vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_01_03 + vbCrLf

        ' Most of the flags are constants. The others take one character of etain2 or etain4 as
        ' those strings stand when this runs; neither string is set in this module.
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
        ' L8D, L9D, L10D and L14D all take the fourth character of etain2. L12G, L12D, L15G and
        ' L15D take the fifth, and L14G takes the third. If etain2 is shorter than the position
        ' asked for, Mid gives an empty string instead of a digit.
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
        ' L18G and L19G both take the fifth character of etain4. Every other flag from here on is
        ' a constant.
        Form2.L18G = Mid(etain4, 5, 1)
        Form2.L18D = "0"
        Form2.L19G = Mid(etain4, 5, 1)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"
    End Sub

End Module
