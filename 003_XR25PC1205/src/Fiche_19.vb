''' <summary>
''' Runs the diagnostic session for the unit at address 04 at 9600 baud. Init_Fiche_19 opens the
''' link, reads the keyword reply, picks a software label from it and starts the form's timers.
''' Tree_Fiche_19 builds the tree nodes and operations grid. Fill_Fiche_19_F and OUTPUT_FICHE_19
''' later address those nodes and rows by fixed index, so the tree must exist before Fill runs.
''' Fill_Fiche_19_F reads frames 3150, 3151 and 3152, writes their fields into the tree and derives
''' the L1G to L20D indicator values from the 3152 flag bytes. State passes through shared variables
''' such as keywords and TRAME_3152 and through Form2 controls.
''' </summary>
Module Fiche_19
    Public Sub Init_Fiche_19()

        ' The intervals are set here and the timers are enabled only at the end of the sub, so
        ' their first ticks already use 2 s and 4 s.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000

        ' The word returned by init_a is passed to dialog with the baud rate and address, and
        ' wait_00 runs before anything is read.
        word1 = init_a("04")
        dialog(9600, "04", word1)
        wait_00()

        ' A 200 ms pause comes before the keyword reply is read, and read_line_obd2 collects that
        ' reply up to the "> " prompt.
        System.Threading.Thread.Sleep(200)

        keywords = read_line_obd2("> ")


        ' Replies of 12 characters or fewer skip detection and leave ComboBox_Soft unchanged. Each
        ' pattern is accepted at character 12 or at 15, which is one 3-character field later. The
        ' four checks are independent, so if several matched, the last one would set the text.
        If Len(keywords) > 12 Then
            If Mid(keywords, 12, 5) = "DA 83" Or Mid(keywords, 15, 5) = "DA 83" Then Form2.ComboBox_Soft.Text = "DAV X54"
            If Mid(keywords, 12, 5) = "5B 83" Or Mid(keywords, 15, 5) = "5B 83" Then Form2.ComboBox_Soft.Text = "DAV X54 PH2"
            If Mid(keywords, 12, 5) = "A7 52" Or Mid(keywords, 15, 5) = "A7 52" Then Form2.ComboBox_Soft.Text = "DAV X56"
            If Mid(keywords, 12, 5) = "AD 07" Or Mid(keywords, 15, 5) = "AD 07" Then Form2.ComboBox_Soft.Text = "DAV X56 PH2"
        End If

        ' Frame 3150 is requested once before the timers start, and its result is not stored here.
        read_trame_id_ae3150()

        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True

        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' These boxes echo the address, the raw keyword reply and the line settings used above.
        Form2.TextBox_Ad.Text = "04"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "9600,N,8,1"

    End Sub

    Public Sub Tree_Fiche_19()

        ' Fill_Fiche_19_F addresses nodes by position, so top-level indexes 3, 4 and 5 must stay
        ' frames 3150, 3151 and 3152. Adding or reordering nodes above them shifts every field it
        ' writes.
        Form2.TREE_OBD.Nodes.Add("Addres: 04")
        Form2.TREE_OBD.Nodes.Add("Keyword1: C8")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")

        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Driving speed:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Engine speed:")

        Form2.TREE_OBD.Nodes.Add("Trame 3152:")

        ' Each flag-byte node gets exactly eight children, which Fill fills as children 0 to 7 by
        ' passing bit positions 1 to 8 to binval.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP1:")
        '****************************************************

        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Defaut EEPROM:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("ECU Defaut:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("wiring CO CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP2:")

        '***********************************************************

        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Speed difference:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("No speed:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Speed error:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("No engine RPM:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Speed intermittend:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("No speed:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Speed error:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")


        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP3:")

        '**********************************************************

        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Circuit light CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Circuit light CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Motor circuit CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Motor circuit CC:")

        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")

        '****************************************************
        '****************************************************

        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        ' Row order matters because OUTPUT_FICHE_19 picks the frame to send from the row index,
        ' with rows 0, 1 and 2 being the first three added here.
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4001", "Date d'intervention YY MM AA", "-")

        Form2.Grid_OBD_Op.Rows.Add("6104", "Max enforced", "-")
        Form2.Grid_OBD_Op.Rows.Add("6105", "Min enforced", "-")

    End Sub


    Public Sub Fill_Fiche_19_F()

        ' Each call rereads all three frames, so the tree shows the latest replies.
        TRAME_3150 = read_trame_id_ae3150()
        TRAME_3151 = read_trame_ae3151()
        TRAME_3152 = read_trame_ae3152()

        ' The box is cleared first, then holds only the 3150 frame followed by CR LF.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3150 & Chr(13) & Chr(10)

        ' The length check skips short or empty replies, and when it fails the node texts keep
        ' what they showed before.
        If Len(TRAME_3150) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_3150

            ' Fields sit every 3 characters. Mid(...,24,15) takes five fields starting at
            ' character 24, and the next field starts at 39 = 24 + 15.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "NRenault:  " & Mid(TRAME_3150, 24, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Nclient:  " & Mid(TRAME_3150, 39, 2)

        End If


        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:" & TRAME_3151
            ' Three adjacent two-character fields start at characters 24, 27 and 30, with one
            ' separator character between them.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Program:  " & Mid(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Driving speed:  " & Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Engine speed:  " & Mid(TRAME_3151, 30, 2)

        End If

        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:" & TRAME_3152
            ' Each flag byte is shown raw on its parent node, then split across its eight children
            ' by binval with bit positions 1 to 8.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "FLGPP1:" & Mid(TRAME_3152, 24, 2)
            '**********************************************************************************
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "Defaut EEPROM:  " & binval(Mid(TRAME_3152, 24, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "ECU Defaut:  " & binval(Mid(TRAME_3152, 24, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "wiring CO CC:  " & binval(Mid(TRAME_3152, 24, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "-:" & binval(Mid(TRAME_3152, 24, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "-:" & binval(Mid(TRAME_3152, 24, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "-:" & binval(Mid(TRAME_3152, 24, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "-:" & binval(Mid(TRAME_3152, 24, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "-:" & binval(Mid(TRAME_3152, 24, 2), 8)
            '********************************************************************************************************
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "FLGPP2:" & Mid(TRAME_3152, 27, 2)
            '*********************************************************************************************************
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(0).Text = "Speed difference:" & binval(Mid(TRAME_3152, 27, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(1).Text = "No speed:" & binval(Mid(TRAME_3152, 27, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(2).Text = "Speed error:" & binval(Mid(TRAME_3152, 27, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(3).Text = "No engine RPM:" & binval(Mid(TRAME_3152, 27, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(4).Text = "Speed intermittend:" & binval(Mid(TRAME_3152, 27, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(5).Text = "No speed:" & binval(Mid(TRAME_3152, 27, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(6).Text = "Speed error:" & binval(Mid(TRAME_3152, 27, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(7).Text = "-:" & binval(Mid(TRAME_3152, 27, 2), 8)
            '**********************************************************************************************************

            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "FLGPP3:" & Mid(TRAME_3152, 30, 2)
            '************************************************************************************************************
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(0).Text = "Circuit light CO:" & binval(Mid(TRAME_3152, 30, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(1).Text = "Circuit light CC:" & binval(Mid(TRAME_3152, 30, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(2).Text = "Motor circuit CO:" & binval(Mid(TRAME_3152, 30, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(3).Text = "Motor circuit CC:" & binval(Mid(TRAME_3152, 30, 2), 4)

            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(4).Text = "-:" & binval(Mid(TRAME_3152, 30, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(5).Text = "-:" & binval(Mid(TRAME_3152, 30, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(6).Text = "-:" & binval(Mid(TRAME_3152, 30, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(7).Text = "-:" & binval(Mid(TRAME_3152, 30, 2), 8)

        End If


        ' These conversions run outside the length check above, so the indicator values below are
        ' recomputed on every call from whatever the 3152 fields hold.
        flgp1 = HexToBin(Mid(TRAME_3152, 24, 2))
        flgp2 = HexToBin(Mid(TRAME_3152, 27, 2))
        flgp3 = HexToBin(Mid(TRAME_3152, 30, 2))


        ' Each indicator has a G and a D value held as "0" or "1" text. L1 is fixed. L2 to L10
        ' copy character 7 of flgp1 on G, and also on D for L5, L8 and L9.
        Form2.L1G = "0"
        Form2.L1D = "1"

        Form2.L2G = Mid(flgp1, 7, 1)
        Form2.L2D = "0"

        Form2.L3G = Mid(flgp1, 7, 1)
        Form2.L3D = "0"

        Form2.L4G = Mid(flgp1, 7, 1)
        Form2.L4D = "0"

        Form2.L5G = Mid(flgp1, 7, 1)
        Form2.L5D = Mid(flgp1, 7, 1)

        Form2.L6G = Mid(flgp1, 7, 1)
        Form2.L6D = "0"

        Form2.L7G = Mid(flgp1, 7, 1)
        Form2.L7D = "0"

        Form2.L8G = Mid(flgp1, 7, 1)
        Form2.L8D = Mid(flgp1, 7, 1)

        Form2.L9G = Mid(flgp1, 7, 1)
        Form2.L9D = Mid(flgp1, 7, 1)

        Form2.L10G = Mid(flgp1, 7, 1)
        Form2.L10D = "0"

        ' L11 and L12 take characters 1 to 4 of flgp3 in order: L11G, L11D, L12G, L12D.
        Form2.L11G = Mid(flgp3, 1, 1)
        Form2.L11D = Mid(flgp3, 2, 1)

        Form2.L12G = Mid(flgp3, 3, 1)
        Form2.L12D = Mid(flgp3, 4, 1)

        ' Pairs L13 to L20 are not fed by any frame here and are reset to "0" on every fill.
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

    ''' <summary>
    ''' Receives the grid's cell event. Only a click in column 4 of rows 0, 1 or 2 sends a frame,
    ''' and the row checks are independent, so at most one matches per event.
    ''' </summary>
    Public Sub OUTPUT_FICHE_19(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        '*******************EFFACEMENT EEPROM*************************************************
        '*************************************************************************************
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then


            ' Each frame has three bytes. The first is 02, the second is that row's code from the
            ' grid (45 here), and the last equals their hex sum, 02 + 45 = 47.
            write_trame("024547")

        End If
        '*******************FIN DE PROGRAM*************************************************
        '******************************************************************************
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then

            ' Same layout for row 1: 02, code 3F, then 02 + 3F = 41.
            write_trame("023F41")

        End If


        '*******************CLEAN ECU*************************************************
        '******************************************************************************
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then

            ' Same layout for row 2: 02, code 44, then 02 + 44 = 46.
            write_trame("024446")

        End If


    End Sub
End Module
