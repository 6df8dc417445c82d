''' <summary>
''' Opens a link to the unit at address 73 at 10400 baud, checks that it answers with the keyword
''' pair D0 8F, and then builds the identification tree and grid that later reads fill in.
''' Init_Fiche_46 runs the handshake and calls Tree_Fiche_46 only when the keywords match.
''' Fill_Fiche_46_F writes into fixed tree node and grid row indexes, so it depends on the layout
''' Tree_Fiche_46 creates. OUTPUT_FICHE_46 maps cell events in column 4 of rows 0 and 1 to two fixed
''' frames.
''' </summary>
Module Fiche_46
    Sub Init_Fiche_46()
        'XR25_PC1_205 FICHE_46
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timers 1 and 2 stay off for the whole handshake and are switched back on at the end,
        ' whether or not the keywords matched.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        word1 = init_a("73")
        dialog(10400, "73", word1)
        System.Threading.Thread.Sleep(300)
        Call wait_00()
        keywords = read_line_obd2("> ")
        ' The keywords are accepted at either of two offsets in the reply line: characters 9 to 13
        ' or characters 12 to 16 must read exactly "D0 8F"; otherwise nothing is set up and only
        ' the timers are restarted.
        If Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F" Then
            System.Threading.Thread.Sleep(50)
            ' 0x70 is the bitwise complement of keyword 2 (0x8F xor 0xFF = 0x70); it is written as
            ' one byte and logged to the dialog box.
            txbyte = &H70
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            System.Threading.Thread.Sleep(100)
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & Chr(13) & Chr(10) & " T KW2\ 0x70"
            ' The reply to that byte is read and its value is discarded.
            read_line_obd2("> ")
            Form2.ComboBox_Soft.Text = "Embr. Piloté X64"
            System.Threading.Thread.Sleep(50)
            idcom = read_trame_id_732180()
            Form2.TextBox_Ad.Text = "73"
            Form2.TextBox_Kw.Text = keywords
            ' The tree and grid are built only here, after a keyword match.
            Call Tree_Fiche_46()
            Form2.TextBox_Bd.Text = "10400,N,8,1"
        End If
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
    End Sub
    Sub Tree_Fiche_46()
        'XR25_PC1_205 FICHE_46
        Form2.TREE_OBD.Nodes.Add("Addres: 73")
        ' Node order fixes the indexes used elsewhere: the 2180 identification node is index 3,
        ' 21FE is index 8 and 21FF is index 9, so adding or removing a top-level node shifts them.
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        ' Grid rows 0 to 8 match the nine children of node 3 one for one, and Fill_Fiche_46_F
        ' writes column 2 of each row.
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Diag", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "Calibration", "-", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 2183:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C1:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C2:")
        Form2.TREE_OBD.Nodes.Add("Trame 21FE: VALUES")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Add("Trame 21FF:")
        Form2.TREE_OBD.Nodes(9).Nodes.Add("No:")
    End Sub
    Sub Fill_Fiche_46_F()
        'FILL
        TRAME_ID = read_trame_id_732180()
        ' Only a reply longer than 20 characters is parsed, but the fields reach character 94.
        ' When the reply ends earlier, Mid returns a shorter or empty string rather than failing.
        If Len(TRAME_ID) > 20 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180:" & TRAME_ID
            ' Mid positions are 1-based: Mid(TRAME_ID, 36, 14) takes characters 36 to 49, and
            ' Mid(TRAME_ID, 93, 2) takes characters 93 and 94.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:" & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Diag:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:" & Mid(TRAME_ID, 51, 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Hardware:" & Mid(TRAME_ID, 54, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Program:" & Mid(TRAME_ID, 63, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version:" & Mid(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Calibration:" & Mid(TRAME_ID, 84, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration:" & Mid(TRAME_ID, 90, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Calibration:" & Mid(TRAME_ID, 93, 2)


            ' The grid gets the same slices as the tree, so an offset change must be made in both
            ' blocks.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 36, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 48, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 51, 4)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 54, 8)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 63, 14)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 78, 5)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 84, 5)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 90, 2)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(TRAME_ID, 93, 2)
        End If

    End Sub
    Sub OUTPUT_FICHE_46(e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Only column 4 of rows 0 and 1 sends a frame; any other cell does nothing.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547")
        End If

        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41")
        End If
    End Sub
End Module
