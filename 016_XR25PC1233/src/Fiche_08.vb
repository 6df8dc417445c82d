''' <summary>
''' Opens a diagnostic session with one control unit, builds a fixed tree of labels for it and fills
''' those labels from the response frames it reads back. Init_Fiche_08 pauses Timer1 and Timer2,
''' sends three init bytes through dialog at 9600, reads the keyword line, then restarts all four
''' timers. Tree_Fiche_08 adds the nodes in a set order, and Fill_Fiche_08_F finds them again by
''' position only, so Tree must run on an empty TREE_OBD before any Fill. Fill also copies flag bits
''' into the Form2 L fields.
''' </summary>
Module Fiche_08
    Sub Init_Fiche_08()
        ' Timer4A gets 2000 and Timer5A gets 4000, so Timer5A fires at half Timer4A's rate once
        ' both are enabled below.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay off until the keyword line is read, so their ticks cannot run in
        ' the middle of the handshake.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' word1 collects the three init_a results in call order (00, 3E, E0), separated by space
        ' runs, with trailing spaces after the last one; the 100 ms sleeps space the calls apart.
        word1 = init_a("00")
        Threading.Thread.Sleep(100)
        word1 = word1 & "    " & init_a("3E")
        Threading.Thread.Sleep(100)
        word1 = word1 & "    " & init_a("E0") & "   "
        ' The joined init string goes to dialog at 9600 together with 3E, the same value sent
        ' second to init_a.
        dialog(9600, "3E", word1)
        Threading.Thread.Sleep(300)
        wait_00()
        Threading.Thread.Sleep(200)
        ' Reads up to the "> " prompt; the text read is shown below in TextBox_Kw.
        keywords = read_line_obd2("> ")
        ' Every timer is re-enabled only after the handshake and keyword read are done, whatever
        ' they returned.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "02"
        Form2.TextBox_Kw.Text = keywords
        ' This call's return value is discarded; Fill_Fiche_08_F reads the identification frame
        ' again on each refresh.
        read_trame_id_043150()
    End Sub
    Sub Tree_Fiche_08()
        ' Three plain nodes come first, so the 3150, 3151 and 3152 parents land at root indexes 3,
        ' 4 and 5. Fill_Fiche_08_F uses those numbers directly, so inserting or reordering a root
        ' node here breaks every update.
        Form2.TREE_OBD.Nodes.Add("Addres: 00")
        Form2.TREE_OBD.Nodes.Add("Keyword1: E0")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 3E")
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")
        Form2.TREE_OBD.Nodes.Add("Trame 3151: ")
        ' The 3151 children keep this order because Fill writes a1 to a4 into children 0 to 3 and
        ' the mode field into child 4.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("ACCELERATION METER 1 VERTICAL:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("ACCELERATION METER 2 LENGTH:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("ACCELERATION METER 3 SIDE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("VEHICLE SPEED:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("MODE:")
        ' Child 4 (MODE) gets eight sub-nodes, but Fill only rewrites MODE's own text, so these
        ' keep their labels.
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("BRAKE:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("SELECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("SPORT:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("MEDIUM:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("CONFORT:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Each FLGPn node receives exactly eight sub-nodes, one for each index 1 to 8 that Fill
        ' passes to binval for that field. Fill writes Nodes(0) to Nodes(7), so removing a
        ' sub-node makes those writes fail.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP1:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Defaut EEPROM:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CO Speed signal:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CC MIL light:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CO Accel 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CC Accel 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CO Accel 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CC Accel 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CO Accel 3:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CC Accel 3:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP3:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("M Accel 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("M Accel 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("M Accel 3:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("M Elektrovannes:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP4:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("EK1 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("EK1 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("EK2 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("EK2 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("EK3 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("EK3 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("EK4 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("EK4 RV CC:")
        ' Unlike the other four parents, this one has no colon in its initial label; Fill
        ' overwrites it with "FLGP5:   " on its first good frame.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP5")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK5 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK5 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK6 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK6 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK7 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK7 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK8 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK8 RV CC:")


        ' Each row gives a code, a label and "-" for the grid's three columns.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")
    End Sub
    Sub Fill_Fiche_08_F()
        Dim a1 As String = ""
        Dim a2 As String = ""
        Dim a3 As String = ""
        Dim a4 As String = ""
        ' All three frames are read again on every call. Each display block below runs only when
        ' its frame is longer than 10 characters; otherwise that block's nodes keep their previous
        ' text.
        TRAME_ID = read_trame_id_ae3150()
        TRAME_3151 = read_trame_ae3151()
        TRAME_3152 = read_trame_ae3152()
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
        End If
        If Len(TRAME_3151) > 10 Then
            ' The fields sit three characters apart (24, 27, 30, 33, 36), consistent with
            ' two-digit hex bytes separated by single spaces. For example, "1A" becomes
            ' CDec("&h1A") = 26 and is formatted "026", while "FF" gives "255". Every value has at
            ' least three digits.
            a1 = Format(CDec("&h" & Mid(TRAME_3151, 24, 2)), "#000")
            a2 = Format(CDec("&h" & Mid(TRAME_3151, 27, 2)), "#000")
            a3 = Format(CDec("&h" & Mid(TRAME_3151, 30, 2)), "#000")
            a4 = Format(CDec("&h" & Mid(TRAME_3151, 33, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: " & TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "ACCELERATION METER 1 VERTICAL:" & a1
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "ACCELERATION METER 2 LENGTH:" & a2
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "ACCELERATION METER 3 SIDE:" & a3
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "VEHICLE SPEED:" & a4
            ' MODE shows the raw two hex characters at position 36 with no conversion.
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "MODE:" & Mid(TRAME_3151, 36, 2)
            ' key_c picks which decoded value is mirrored into MaskedTextBox1: "#01" gives a1,
            ' "#02" gives a2, "#03" gives a3 and "#05" gives a4 (speed). Any other key leaves the
            ' box unchanged.
            If Form2.key_c = "#01" Then
                Form2.MaskedTextBox1.Text = a1
            End If
            If Form2.key_c = "#02" Then
                Form2.MaskedTextBox1.Text = a2
            End If
            If Form2.key_c = "#03" Then
                Form2.MaskedTextBox1.Text = a3
            End If
            If Form2.key_c = "#05" Then
                Form2.MaskedTextBox1.Text = a4
            End If
        End If

        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152: " & TRAME_3152
            ' Each parent node shows its raw hex pair, and each of its eight children shows binval
            ' of that same pair with index 1 to 8. Indexes run in the same order as the children
            ' Tree_Fiche_08 added.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "FLGP1:   " & Mid(TRAME_3152, 24, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "Defaut EEPROM:" & binval(Mid(TRAME_3152, 24, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 8)

            ' FLGP2 is the field that the L indicator assignments at the end of this method draw
            ' on.
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "FLGP2:   " & Mid(TRAME_3152, 27, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(0).Text = "CO Speed signal:" & binval(Mid(TRAME_3152, 27, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(1).Text = "CC MIL light:" & binval(Mid(TRAME_3152, 27, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(2).Text = "CO Accel 1:" & binval(Mid(TRAME_3152, 27, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(3).Text = "CC Accel 1:" & binval(Mid(TRAME_3152, 27, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(4).Text = "CO Accel 2:" & binval(Mid(TRAME_3152, 27, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(5).Text = "CC Accel 2:" & binval(Mid(TRAME_3152, 27, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(6).Text = "CO Accel 3:" & binval(Mid(TRAME_3152, 27, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(7).Text = "CC Accel 3:" & binval(Mid(TRAME_3152, 27, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "FLGP3:   " & Mid(TRAME_3152, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(0).Text = "M Accel 1:" & binval(Mid(TRAME_3152, 30, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(1).Text = "M Accel 2:" & binval(Mid(TRAME_3152, 30, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(2).Text = "M Accel 3:" & binval(Mid(TRAME_3152, 30, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(3).Text = "M Elektrovannes:" & binval(Mid(TRAME_3152, 30, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(4).Text = "-" & binval(Mid(TRAME_3152, 30, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(5).Text = "-" & binval(Mid(TRAME_3152, 30, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(6).Text = "-" & binval(Mid(TRAME_3152, 30, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(7).Text = "-" & binval(Mid(TRAME_3152, 30, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "FLGP4:   " & Mid(TRAME_3152, 33, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(0).Text = "EK1 RV CO:" & binval(Mid(TRAME_3152, 33, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(1).Text = "EK1 RV CC:" & binval(Mid(TRAME_3152, 33, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(2).Text = "EK2 RV CO:" & binval(Mid(TRAME_3152, 33, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(3).Text = "EK2 RV CC:" & binval(Mid(TRAME_3152, 33, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(4).Text = "EK3 RV CO:" & binval(Mid(TRAME_3152, 33, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(5).Text = "EK3 RV CC:" & binval(Mid(TRAME_3152, 33, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(6).Text = "EK4 RV CO:" & binval(Mid(TRAME_3152, 33, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(7).Text = "EK4 RV CC:" & binval(Mid(TRAME_3152, 33, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "FLGP5:   " & Mid(TRAME_3152, 36, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(0).Text = "EK5 RV CO:" & binval(Mid(TRAME_3152, 36, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(1).Text = "EK5 RV CC:" & binval(Mid(TRAME_3152, 36, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(2).Text = "EK6 RV CO:" & binval(Mid(TRAME_3152, 36, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(3).Text = "EK6 RV CC:" & binval(Mid(TRAME_3152, 36, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(4).Text = "EK7 RV CO:" & binval(Mid(TRAME_3152, 36, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(5).Text = "EK7 RV CC:" & binval(Mid(TRAME_3152, 36, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(6).Text = "EK8 RV CO:" & binval(Mid(TRAME_3152, 36, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes(7).Text = "EK8 RV CC:" & binval(Mid(TRAME_3152, 36, 2), 8)
        End If

        ' These conversions run even when the frame failed the length check above. flgp2 is then
        ' read one character at a time at positions 1 to 8.
        flgp1 = HexToBin(Mid(TRAME_3152, 24, 2))
        flgp2 = HexToBin(Mid(TRAME_3152, 27, 2))
        flgp3 = HexToBin(Mid(TRAME_3152, 30, 2))
        flgp4 = HexToBin(Mid(TRAME_3152, 33, 2))
        flgp5 = HexToBin(Mid(TRAME_3152, 36, 2))

        ' The L fields come in G and D pairs from 1 to 20. Some are fixed at "0" or "1", and the
        ' rest copy one character of flgp2. For example, with flgp2 = "10100001", L5G is "1", L5D
        ' is "1", L7G is "1" and L7D is "0".
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = "0"
        Form2.L2D = "0"
        Form2.L3G = "0"
        Form2.L3D = "0"
        Form2.L4G = "0"
        Form2.L4D = "0"
        ' L5G and L6G read the same flgp2 character, so they always match; L7G and L8G likewise
        ' both take character 8.
        Form2.L5G = Mid(flgp2, 1, 1)
        Form2.L5D = Mid(flgp2, 3, 1)
        Form2.L6G = Mid(flgp2, 1, 1)
        Form2.L6D = "0"
        Form2.L7G = Mid(flgp2, 8, 1)
        Form2.L7D = Mid(flgp2, 5, 1)
        Form2.L8G = Mid(flgp2, 8, 1)
        Form2.L8D = Mid(flgp2, 2, 1)

        ' L9G is fixed at "1", while L9D shares flgp2 character 5 with L7D.
        Form2.L9G = "1"
        Form2.L9D = Mid(flgp2, 5, 1)
        ' L10 to L12 all get the same pair, character 7 for G and character 8 for D, so these
        ' three pairs always show the same state.
        Form2.L10G = Mid(flgp2, 7, 1)
        Form2.L10D = Mid(flgp2, 8, 1)
        Form2.L11G = Mid(flgp2, 7, 1)
        Form2.L11D = Mid(flgp2, 8, 1)
        Form2.L12G = Mid(flgp2, 7, 1)
        Form2.L12D = Mid(flgp2, 8, 1)
        ' From L13 on, L13D is the last value taken from flgp2 (character 4); every later G and D
        ' is held at "0".
        Form2.L13G = "0"
        Form2.L13D = Mid(flgp2, 4, 1)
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
End Module
