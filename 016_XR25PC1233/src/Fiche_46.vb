''' <summary>
''' Opens a diagnostic session with the unit at address 73 at 10400 baud. Only when its reply
''' carries the keyword pair D0 8F does it send one more byte, read the identification frame and
''' build the tree nodes and grid rows. Fill_Fiche_46_F writes the identification fields into those
''' rows by fixed index and copies single flags from the stored 3152, 3153 and 3154 frames into the
''' form's L1G to L20D fields. OUTPUT_FICHE_46 turns clicks in grid column 4 into frame writes. The
''' fill indexes rows that only a successful init creates, so the init must run first.
''' </summary>
Module Fiche_46
    Public Sub Init_Fiche_46()
        ' Intervals are in milliseconds, so the PID timer fires every 2 s and the frame timer
        ' every 4 s once they are re-enabled at the end.
        Form2.Timer4A.Interval = 2000 'PID
        Form2.Timer5A.Interval = 4000 'TRAME

        ' Timer1 and Timer2 are stopped for the handshake. All four timers are switched back on at
        ' the end whether or not the keywords matched.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        word1 = init_a("73")
        dialog(10400, "73", word1)
        Threading.Thread.Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ")
        ' Mid is 1-based, so the keyword pair is accepted starting at character 9 or at character
        ' 12 of the reply. Any other reply skips all the setup below and leaves the tree empty.
        If Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F" Then
            Threading.Thread.Sleep(50)
            ' A single byte with value 112 is written, and the dialog log below records the same
            ' value in hex as 0x70.
            txbyte = 112
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            Threading.Thread.Sleep(100)
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbNewLine + " T KW2" + "\" + " 0x70"
            ' The reply to that byte is read but its text is not kept.
            read_line_obd2("> ")

            Form2.ComboBox_Soft.Text = "Embr. Piloté X64"
            Threading.Thread.Sleep(50)
            idcom = read_trame_id_732180()

            Form2.TextBox_Ad.Text = "73"
            Form2.TextBox_Kw.Text = keywords
            ' This is the only place the tree and grid rows are built, so after a failed handshake
            ' Fill_Fiche_46_F has no rows to index.
            Tree_Fiche_46()
            Form2.TextBox_Bd.Text = "10400,N,8,1"
        End If


        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Ten top-level nodes are added in a fixed order, and their positions are the indices used
    ''' elsewhere: 3 is frame 2180, 8 is 21FE and 9 is 21FF. These indices hold only if the tree was
    ''' empty before the call. The nine grid rows, numbered 0 to 8, match the nine child nodes of
    ''' node 3.
    ''' </summary>
    Public Sub Tree_Fiche_46()
        Form2.TREE_OBD.Nodes.Add("Addres: 73")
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
    Public Sub Fill_Fiche_46_F()


        'LIST_B
        TRAME_ID = read_trame_id_732180()
        ' A frame of 20 characters or fewer leaves the previous identification text in place. Mid
        ' does not fail on a short string, so a field past the end comes out shorter or empty.
        If Len(TRAME_ID) > 20 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180:" + TRAME_ID
            ' Each field is a fixed 1-based character window; for example, ECU takes characters 36
            ' through 49 (36 + 14 - 1). The same windows are copied to column 2 of the grid rows
            ' below.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:" + Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Diag:" + Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:" + Mid(TRAME_ID, 51, 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Hardware:" + Mid(TRAME_ID, 54, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Program:" + Mid(TRAME_ID, 63, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version:" + Mid(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Calibration:" + Mid(TRAME_ID, 84, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration:" + Mid(TRAME_ID, 90, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Calibration:" + Mid(TRAME_ID, 93, 2)


            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value() = Mid(TRAME_ID, 36, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value() = Mid(TRAME_ID, 48, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value() = Mid(TRAME_ID, 51, 4)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value() = Mid(TRAME_ID, 54, 8)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value() = Mid(TRAME_ID, 63, 14)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value() = Mid(TRAME_ID, 78, 5)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value() = Mid(TRAME_ID, 84, 5)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value() = Mid(TRAME_ID, 90, 2)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value() = Mid(TRAME_ID, 93, 2)

        End If
        Form2.L1G = "0"
        Form2.L1D = "1"

        ' L2G becomes "1" only when binval returns "0" here. Otherwise it keeps the value it held
        ' before this call.
        If binval(Mid(TRAME_3154, 24, 2), 7) = "0" Then
            Form2.L2G = "1"
        End If
        ' L2D and L9D both take the same binval result from the same two characters of frame 3154.
        Form2.L2D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L3G = "0"
        Form2.L3D = binval(Mid(TRAME_3154, 24, 2), 8)
        Form2.L4G = "0"
        Form2.L4D = "0"
        Form2.L5G = binval(Mid(TRAME_3153, 27, 2), 8)
        ' This reads three characters of frame 3152, where every other flag reads two.
        Form2.L5D = binval(Mid(TRAME_3152, 24, 3), 1)
        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = binval(Mid(TRAME_3153, 27, 2), 7)
        Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)
        Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)
        Form2.L9G = "0"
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


    Public Sub OUTPUT_FICHE_46(e As DataGridViewCellEventArgs)
        ' Only rows 0 and 1 of column 4 send a frame, each its own fixed one. Clicks on any other
        ' cell do nothing.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then 'HAUT 4547
            write_trame("024547")

        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then 'IMM1 423F41 13227 30681 2023F41
            write_trame("023F41")

        End If

    End Sub

End Module
