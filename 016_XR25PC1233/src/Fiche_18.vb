''' <summary>
''' Runs one diagnostic sheet for the unit at address 02 over a 9600 baud link. Init_Fiche_18 opens
''' the session and starts Form2's timers. Tree_Fiche_18 builds the TREE_OBD layout and the
''' operations grid. Fill_Fiche_18_F reads three frames and writes decoded values into that layout
''' by node index, so Tree_Fiche_18 must have run first on an empty tree, with its node order left
''' as is. OUTPUT_FICHE_18 sends fixed frames on grid clicks, and key_fiche_18 answers key codes
''' left in Form2.key_c; all state is shared through Form2 and module-level globals.
''' </summary>
Module Fiche_18
    Public Sub Init_Fiche_18()

        ' Intervals are in milliseconds and are set before the timers are enabled below, so once
        ' the session is up Timer4A fires every 2 s and Timer5A every 4 s.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' word1 from init_a is passed straight into dialog, so init_a must run first; the address
        ' "02" here matches the one shown in TextBox_Ad and in the tree.
        word1 = init_a("02")

        Call dialog(9600, "02", word1)
        Call wait_00()
        ' A 200 ms pause comes between wait_00 and the keyword read; the text read here is what
        ' TextBox_Kw shows.
        Threading.Thread.Sleep(200)
        keywords = read_line_obd2("> ")

        ' The timers are enabled only after the handshake and keyword read above have returned.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True


        Form2.TextBox_Ad.Text = "02"
        Form2.TextBox_Kw.Text = keywords
        ' Its return value is not kept; the identification text shown in the tree comes later from
        ' read_trame_id_ae3150 in Fill_Fiche_18_F.
        read_trame_id_043150()


        ' This is display text only, matching the 9600 baud passed to dialog above.
        Form2.TextBox_Bd.Text = "9600,N,8,1"

    End Sub
    Public Sub Tree_Fiche_18()

        ' The order of top-level nodes fixes the indices Fill_Fiche_18_F writes to: 0 address, 1
        ' and 2 keyword lines, 3 frame 3150, 4 frame 3151, 5 frame 3152. Adding a node before
        ' these shifts every later index.
        Form2.TREE_OBD.Nodes.Add("Addres: 02")
        Form2.TREE_OBD.Nodes.Add("Keyword1: --")
        Form2.TREE_OBD.Nodes.Add("Keyword1: --")

        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")


        Form2.TREE_OBD.Nodes.Add("Trame 3151: ")

        ' These are children 0 to 10 of node 4. Fill_Fiche_18_F rewrites only children 0 and 1, so
        ' the rest keep these labels.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("ACCELERATION METER 1 VERTICAL:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("ACCELERATION METER 2 LENGTH:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("STEERING WHEEL ANGLE:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("VEHICLE SPEED:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("HEIGTH DIFFERENCE LA:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("HEIGTH DIFFERENCE RA:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("HEIGTH DIFFERENCE FRONT:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("HEIGTH LA:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("HEIGTH RA:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("HEIGTH FRONT:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("MODE:")

        ' MODE is reached as child 10 because it is the eleventh child added to node 4; none of
        ' its eight children are written by Fill_Fiche_18_F.
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("BRAKE:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("SELECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("SPORT:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("MEDIUM:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("CONFORT:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Add("Trame 3152:")

        ' Each FLGPn node (children 0 to 4 of node 5) gets exactly eight children, one for each
        ' binval position 1 to 8 used in Fill_Fiche_18_F. Those writes address the children by
        ' index, so the count must stay at eight.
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

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGP5")

        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK5 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK5 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK6 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK6 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK7 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK7 RV CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK8 RV CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("EK8 RV CC:")

        ' Row order matters: OUTPUT_FICHE_18 maps row 0 and row 1 to fixed frames, so inserting a
        ' row above them changes what a click sends.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")


    End Sub
    ''' <summary>
    ''' Refreshes the tree and the L display flags from fresh frame reads. The TreeNodeCollection
    ''' indexers throw if Tree_Fiche_18 has not built the layout.
    ''' </summary>
    Public Sub Fill_Fiche_18_F()
        Dim WP_ACM1 As String = ""
        Dim WP_ACM2 As String = ""
        Dim WP_SWA As String = ""
        Dim WP_VEH_SPD As String = ""

        ' All three frames are read on every call before any length check, so each refresh costs
        ' three reads even when only some replies are usable.
        TRAME_ID = read_trame_id_ae3150()

        TRAME_3151 = read_trame_ae3151()
        TRAME_3152 = read_trame_ae3152()

        ' A frame of 10 characters or fewer is skipped, and its node keeps its previous text. A
        ' short or empty reply therefore leaves the last good value on screen.
        If Len(TRAME_ID) > 10 Then

            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID

        End If

        If Len(TRAME_3151) > 10 Then

            ' Mid is 1-based, and bytes are taken at 24, 27, 30 and 33, a stride of 3 that fits
            ' two hex digits plus one separator. For example "1A" gives CDec("&h1A") = 26, which
            ' "#000" formats as "026". A pair that is not hex makes the conversion throw.
            WP_ACM1 = Format(CDec("&h" & Mid(TRAME_3151, 24, 2)), "#000")
            WP_ACM2 = Format(CDec("&h" & Mid(TRAME_3151, 27, 2)), "#000")
            WP_SWA = Format(CDec("&h" & Mid(TRAME_3151, 30, 2)), "#000")
            WP_VEH_SPD = Format(CDec("&h" & Mid(TRAME_3151, 33, 2)), "#000")

            ' The whole raw frame is appended to the node text, so it stays visible next to the
            ' decoded fields.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: " & TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "ACCELERATION METER 1 VERTICAL:" & WP_ACM1
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "ACCELERATION METER 2 LENGTH:" & WP_ACM2

            ' One value is mirrored into MaskedTextBox1, depending on the key code. WP_SWA and
            ' WP_VEH_SPD reach the screen only this way, and any other key_c value leaves the box
            ' unchanged.
            If Form2.key_c = "#01" Then Form2.MaskedTextBox1.Text = WP_ACM1
            If Form2.key_c = "#02" Then Form2.MaskedTextBox1.Text = WP_ACM2
            If Form2.key_c = "#03" Then Form2.MaskedTextBox1.Text = WP_SWA
            If Form2.key_c = "#05" Then Form2.MaskedTextBox1.Text = WP_VEH_SPD

        End If

        If Len(TRAME_3152) > 10 Then

            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152: " & TRAME_3152

            ' Frame 3152 uses the same byte layout as frame 3151: FLGP1 to FLGP5 are the pairs at
            ' 24, 27, 30, 33 and 36. Each parent shows its two raw hex digits, and its eight
            ' children show binval of that pair at positions 1 to 8.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "FLGP1:   " & Mid(TRAME_3152, 24, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "Defaut EEPROM:" & binval(Mid(TRAME_3152, 24, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 8)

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

        ' These lines run whether or not the 3152 block above ran. The results are used only
        ' through Mid below, which picks out single characters.
        flgp1 = HexToBin(Mid(TRAME_3152, 24, 2))
        flgp2 = HexToBin(Mid(TRAME_3152, 27, 2))
        flgp3 = HexToBin(Mid(TRAME_3152, 30, 2))
        flgp4 = HexToBin(Mid(TRAME_3152, 33, 2))
        flgp5 = HexToBin(Mid(TRAME_3152, 36, 2))

        ' Each L pair gets either a constant or one character of a flag string. Only left members
        ' ever take varying values; among the right members, only L1D is "1". Characters 1 to 5 of
        ' flgp1 feed L2G, L5G, L6G, L8G and L10G.
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = Mid(flgp1, 1, 1)
        Form2.L2D = "0"

        Form2.L3G = "0"
        Form2.L3D = "0"

        Form2.L4G = "0"
        Form2.L4D = "0"

        Form2.L5G = Mid(flgp1, 2, 1)
        Form2.L5D = "0"

        Form2.L6G = Mid(flgp1, 3, 1)
        Form2.L6D = "0"

        Form2.L7G = "0"
        Form2.L7D = "0"

        Form2.L8G = Mid(flgp1, 4, 1)
        Form2.L8D = "0"

        Form2.L9G = "0"
        Form2.L9D = "0"

        Form2.L10G = Mid(flgp1, 5, 1)
        Form2.L10D = "0"


        ' etain1 and etain2 are not assigned in this routine, so L11G to L19G show whatever those
        ' globals last held.
        Form2.L11G = Mid(etain1, 1, 1)
        Form2.L11D = "0"
        Form2.L12G = "0"
        Form2.L12D = "0"
        Form2.L13G = Mid(etain1, 2, 1)
        Form2.L13D = "0"
        Form2.L14G = Mid(etain1, 3, 1)
        Form2.L14D = "0"

        Form2.L15G = Mid(etain2, 1, 1)
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = Mid(etain2, 2, 1)
        Form2.L17D = "0"
        Form2.L18G = Mid(etain2, 3, 1)
        Form2.L18D = "0"
        Form2.L19G = Mid(etain2, 4, 1)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"
    End Sub

    Public Sub OUTPUT_FICHE_18(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)


        ' Only column 4 on rows 0 and 1 sends a frame. Clicks on rows 2 and 3 or on any other
        ' column do nothing here.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41")
        End If


    End Sub

    ''' <summary>
    ''' Eleven codes, G01* to G09*, G72* and G73*, each give one beep. key_c is then reset to a
    ''' single space, so a repeated call stays silent until a new code is stored; any other code is
    ''' left untouched.
    ''' </summary>
    Public Sub key_fiche_18()

        If Form2.key_c = "G01*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G02*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G03*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G04*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G05*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G06*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G07*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G08*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G09*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G72*" Then
            Beep()
            Form2.key_c = " "
        End If
        If Form2.key_c = "G73*" Then
            Beep()
            Form2.key_c = " "
        End If
    End Sub
End Module
