''' <summary>
''' Handles one control unit profile at serial address AB. Init_Fiche_58 stops the form timers,
''' opens the link by calling dialog at 10400 baud with that address, reads the keyword reply and
''' the 3150 frame, then restarts the timers and shows the link settings. Tree_Fiche_58 builds the
''' tree nodes and grid rows that Fill_Fiche_58_F later reaches by fixed index, so it must run first
''' and both methods must keep the same order. Fill_Fiche_58_F reads frames 3150, 3151 and 3152,
''' cuts fixed character slices from each reply into the tree and grids, and sets Form2's L flags
''' from single bits. OUTPUT_FICHE_58 turns clicks in the operations grid into write frames.
''' </summary>
Module Fiche_58


    Sub Init_Fiche_58()

        ' The new intervals only matter once Timer4A and Timer5A are enabled at the end of the
        ' exchange.
        Form2.Timer4A.Interval = 4000
        Form2.Timer5A.Interval = 2000

        ' Timer1 and Timer2 stay off for the whole exchange and are turned back on only after the
        ' 3150 frame has been read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' The value from init_a for address AB goes to dialog together with the baud rate and the
        ' same address.
        word1 = init_a("AB")
        dialog(10400, "AB", word1)

        ' Sleep blocks the calling thread for 300 ms before wait_00 runs.
        Threading.Thread.Sleep(300)

        wait_00()

        ' Reads until the "> " prompt. The text is kept in keywords and shown in TextBox_Kw below.
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)

        ' The identification frame is read once here, during the exchange, before any timer is
        ' re-enabled.
        idcom = read_trame_id_293150()

        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True

        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' These boxes only echo the values used above. The baud text matches the 10400 passed to
        ' dialog.
        Form2.ComboBox_Soft.Text = "Speed regulator"
        Form2.TextBox_Ad.Text = "AB"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"

    End Sub

    Sub Tree_Fiche_58()

        ' Root order is fixed: three header nodes at indices 0 to 2 put frames 3150, 3151 and 3152
        ' at Nodes(3), Nodes(4) and Nodes(5), which Fill_Fiche_58_F addresses directly.
        Form2.TREE_OBD.Nodes.Add("Addres: AB")

        Form2.TREE_OBD.Nodes.Add("Keyword1: 80")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 83")

        Form2.TREE_OBD.Nodes.Add("Trame 3150:")


        ' Children 0 to 6 match Nodes(3).Nodes(i) in Fill_Fiche_58_F. Adding or moving one shifts
        ' every later label.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU no:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Etat:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Day:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Month:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Year:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Eeprom:")


        ' Rows 0 to 6 follow the same order as the tree children. Fill writes each value into
        ' column 2.
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU no", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Etat", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Day", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Month", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Year", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Eeprom", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 3151:")

        ' The first four children stay as "---" placeholders. Fill only rewrites children 4 to 7,
        ' from bit positions 5 to 8 of the FLGPP byte.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Calculator defect:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Pump:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Regulator:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Power:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Calculator defect:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Pump:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Regulator:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Power:")

        ' This becomes child index 2 and receives the raw byte at position 30 of frame 3151.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Desactivation:")

        ' Rows 0 to 3 take FLGPP bits 5 to 8, and rows 4 to 7 take the same bits of FLGPM.
        Form2.Grid_OBD_FP.Rows.Add("FLGPP", "Calculator defect", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP", "Pump", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP", "Regulator", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPP", "Power", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM", "Calculator defect", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM", "Pump", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM", "Regulator", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("FLGPM", "Power", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 3152:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat:")

        ' Children 0 to 7 of Etat mirror Grid_OBD_ET rows 0 to 7, which Fill fills from bit
        ' positions 1 to 8 of the 3152 status byte.
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Test SRV:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Error:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Decel set:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Resume off:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Accel set:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("BVA:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Stop:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Brake/Clutch pedal:")

        ' Column 2 of this row receives the raw four hex digits, not the scaled km/h value shown
        ' in the tree.
        Form2.Grid_OBD_PL.Rows.Add("01", "Vehicle speed", "-", "km/h")

        Form2.Grid_OBD_ET.Rows.Add("Status", "Test SRV", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("Status", "Error", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("Status", "Decel set", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("Status", "Resume off", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("Status", "Accel set", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("Status", "BVA", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("Status", "Stop", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("Status", "Brake/Clutch pedal", "-", "-")


        ' Row order must match the RowIndex tests in OUTPUT_FICHE_58. Row 2 column 2 holds the
        ' date text that is sent.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("37", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("4001", "Date d'intervention YY MM AA", "-")


    End Sub

    Sub Fill_Fiche_58_F()

        Dim ddsp As String = "00"
        ' Stays "0" when frame 3152 fails its length check, and is then copied to MaskedTextBox1.
        Dim vitesse As String = "0"

        Form2.TextBox_Bd.Text = "10400,N,8,1"
        '---------3150------------
        TRAME_ID = read_trame_id_293150()

        ' Replies are hex bytes spaced three characters apart (positions 24, 27, 30 and so on).
        ' Mid returns a shorter or empty string past the end, so a reply just over 10 characters
        ' leaves the later fields blank instead of failing. Example: Mid(…, 24, 14) spans five
        ' bytes, "xx xx xx xx xx".
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU no:  " & Mid(TRAME_ID, 24, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Version:  " & Mid(TRAME_ID, 39, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Etat:  " & Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Day:  " & Mid(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Month:  " & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Year:  " & Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Eeprom:  " & Mid(TRAME_ID, 54, 2)
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 24, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 39, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 42, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 45, 2)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 48, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 51, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 54, 2)

        End If


        '---------3151---------
        TRAME_3151 = read_trame_3151()

        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:  " & TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "FLGPP:  " & Mid(TRAME_3151, 24, 2)
            ' binval receives the two hex digits at position 24 and a bit position from 5 to 8.
            ' Each result fills one labelled child and the matching Grid_OBD_FP row.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(4).Text = "Calculator defect:" & binval(Mid(TRAME_3151, 24, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(5).Text = "Pump:" & binval(Mid(TRAME_3151, 24, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(6).Text = "Regulator:" & binval(Mid(TRAME_3151, 24, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(7).Text = "Power:" & binval(Mid(TRAME_3151, 24, 2), 8)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "FLGPM:  " & Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(4).Text = "Calculator defect:" & binval(Mid(TRAME_3151, 27, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(5).Text = "Pump:" & binval(Mid(TRAME_3151, 27, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(6).Text = "Regulator:" & binval(Mid(TRAME_3151, 27, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(7).Text = "Power:" & binval(Mid(TRAME_3151, 27, 2), 8)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Desactivation:  " & Mid(TRAME_3151, 30, 2)

            Form2.Grid_OBD_FP.Rows(0).Cells(2).Value = binval(Mid(TRAME_3151, 24, 2), 5)
            Form2.Grid_OBD_FP.Rows(1).Cells(2).Value = binval(Mid(TRAME_3151, 24, 2), 6)
            Form2.Grid_OBD_FP.Rows(2).Cells(2).Value = binval(Mid(TRAME_3151, 24, 2), 7)
            Form2.Grid_OBD_FP.Rows(3).Cells(2).Value = binval(Mid(TRAME_3151, 24, 2), 8)
            Form2.Grid_OBD_FP.Rows(4).Cells(2).Value = binval(Mid(TRAME_3151, 27, 2), 5)
            Form2.Grid_OBD_FP.Rows(5).Cells(2).Value = binval(Mid(TRAME_3151, 27, 2), 6)
            Form2.Grid_OBD_FP.Rows(6).Cells(2).Value = binval(Mid(TRAME_3151, 27, 2), 7)
            Form2.Grid_OBD_FP.Rows(7).Cells(2).Value = binval(Mid(TRAME_3151, 27, 2), 8)
            Form2.Grid_OBD_FP.Rows(8).Cells(2).Value = Mid(TRAME_3151, 30, 2)
        End If

        '---------3152------------
        TRAME_3152 = read_trame_3152()

        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " & TRAME_3152
            ' The bytes at positions 24 and 27 are joined as a 16-bit hex value and scaled by
            ' 0.01. For example, "1F" and "40" give &h1F40 = 8000, then 80.00, formatted "#0000"
            ' as "0080".
            vitesse = Format(Convert.ToDouble(CDec("&h" & Mid(TRAME_3152, 24, 2) & Mid(TRAME_3152, 27, 2))) * 0.01, "#0000")
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Vitesse:  " & vitesse
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Etat:  " & Mid(TRAME_3152, 30, 2)

            ' The grid keeps the unscaled hex pair, for example "1F40".
            Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = Mid(TRAME_3152, 24, 2) & Mid(TRAME_3152, 27, 2)

            ' Rows 0 to 7 take bit positions 1 to 8 of the status byte at position 30, in tree
            ' child order.
            Form2.Grid_OBD_ET.Rows(0).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), 1)
            Form2.Grid_OBD_ET.Rows(1).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), 2)
            Form2.Grid_OBD_ET.Rows(2).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), 3)
            Form2.Grid_OBD_ET.Rows(3).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), 4)
            Form2.Grid_OBD_ET.Rows(4).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), 5)
            Form2.Grid_OBD_ET.Rows(5).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), 6)
            Form2.Grid_OBD_ET.Rows(6).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), 7)
            Form2.Grid_OBD_ET.Rows(7).Cells(2).Value = binval(Mid(TRAME_3152, 30, 2), 8)
        End If

        ' When the 3152 frame is too short, vitesse keeps its starting value "0", and that is what
        ' is shown.
        If Form2.key_c = "#01" Then Form2.MaskedTextBox1.Text = vitesse

        '------------------------------------
        flgp1 = HexToBin(Mid(TRAME_3151, 24, 2))
        ' The lines below index these bit strings one character at a time. Both are built from
        ' whatever the reads returned, even when a frame failed its length check above.
        Dim flgp4 As String = HexToBin(Mid(TRAME_3152, 30, 2))
        '-----Light state-------------------

        Form2.L1G = Mid(flgp1, 5, 1)
        ' Flags not driven by a frame are fixed. L1D is always "1" and the rest are "0".
        Form2.L1D = "1"
        ' L2G and L2D both copy character 7 of the FLGPP bit string.
        Form2.L2G = Mid(flgp1, 7, 1)
        Form2.L2D = Mid(flgp1, 7, 1)
        Form2.L3G = Mid(flgp1, 6, 1)
        Form2.L3D = "0"
        ' Characters 1 to 8 of the 3152 status bits each feed exactly one flag: 8→L4G, 7→L5D,
        ' 6→L6G, 5→L8G, 2→L8D, 3→L9G, 4→L10G, 1→L12G.
        Form2.L4G = Mid(flgp4, 8, 1)
        Form2.L4D = "0"
        Form2.L5G = "0"
        Form2.L5D = Mid(flgp4, 7, 1)
        Form2.L6G = Mid(flgp4, 6, 1)
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = "0"
        Form2.L8G = Mid(flgp4, 5, 1)
        Form2.L8D = Mid(flgp4, 2, 1)
        Form2.L9G = Mid(flgp4, 3, 1)
        Form2.L9D = "0"
        Form2.L10G = Mid(flgp4, 4, 1)
        Form2.L10D = "0"
        Form2.L11G = "0"
        Form2.L11D = "0"
        Form2.L12G = Mid(flgp4, 1, 1)
        Form2.L12D = "0"
        ' Flags L13 to L20 are never set from a frame in this profile.
        Form2.L13G = "0"
        Form2.L13D = "0"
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

    Sub OUTPUT_FICHE_58(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' Only column 4 triggers a send. The row selects the frame, and the code in column 0 of
        ' that row (45, 37) appears as the second byte of the fixed frame.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547")

        End If

        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023739")

        End If

        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            Dim date_val As String = ""
            ' The cell text is placed as is between the 044001 prefix and the cs result, so its
            ' format alone decides the bytes sent.
            date_val = Form2.Grid_OBD_Op.Rows(2).Cells(2).Value
            ' cs receives the same prefix and date that go on the wire, and its result is appended
            ' as the trailing characters.
            write_trame("044001" & date_val & cs("044001" & date_val))
        End If
    End Sub

End Module
