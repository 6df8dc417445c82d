''' <summary>
''' Sets up and refreshes a diagnostic page for the unit at address "04". Init_Fiche_09 sets two
''' timer intervals, opens the dialogue at 9600 with that address, reads back the keywords and
''' starts four timers on Form2. Tree_Fiche_09 builds the tree and the operations grid.
''' Fill_Fiche_09_F later writes into that tree by fixed node index, so the two methods must keep
''' the same node order. Fill_Fiche_09_F reads frames 3150, 3151 and 3152, then shows speed and flag
''' bits and sets the L fields from frame 3152.
''' </summary>
Module Fiche_09
    Sub Init_Fiche_09()
        Form2.Timer4A.Interval = 2000    'Assignation des interval sequenciels en ms
        Form2.Timer5A.Interval = 4000
        word1 = init_a("04")
        ' The word returned by init_a for address "04" is passed straight back into dialog
        ' together with the 9600 rate.
        dialog(9600, "04", word1)
        wait_00()
        System.Threading.Thread.Sleep(200)
        ' The keywords read here are shown later in TextBox_Kw.
        keywords = read_line_obd2("> ")
        Form2.Timer4A.Enabled = True     'Activation des timers
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True     'sequenciel 0A 2A 4A 5A
        Form2.Timer2.Enabled = True     'Activation TXT basse vitesse
        Form2.TextBox_Ad.Text = "04"
        Form2.TextBox_Kw.Text = keywords
        ' idcom is taken from the 3150 identification frame only after the timers are already
        ' running.
        idcom = read_trame_id_043150()
    End Sub
    Sub Tree_Fiche_09()
        With Form2.TREE_OBD.Nodes
            .Add("Addres: 04")
            .Add("Keyword1: --")
            .Add("Keyword2: --")
            .Add("Trame 3150 (identification):")
            ' Item(3) is the fourth root node, "Trame 3150", whose text Fill_Fiche_09_F replaces
            ' with the whole frame.
            .Item(3).Nodes.Add("ECU:")
            .Item(3).Nodes.Add("Diag:")
            .Item(3).Nodes.Add("Supplier:")
            .Item(3).Nodes.Add("Hardware:")
            .Item(3).Nodes.Add("Program:")
            .Item(3).Nodes.Add("Version:")
            .Add("Trame 3151:")
            .Item(4).Nodes.Add("Vehicle speed:")      '3151
            .Item(4).Nodes.Add("MODE:")
            ' Nodes(1) under Trame 3151 is the MODE node, so the eight PROG entries sit below it.
            .Item(4).Nodes(1).Nodes.Add("PROG 1:")
            .Item(4).Nodes(1).Nodes.Add("PROG 2:")
            .Item(4).Nodes(1).Nodes.Add("PROG 3:")
            .Item(4).Nodes(1).Nodes.Add("PROG 4:")
            .Item(4).Nodes(1).Nodes.Add("PROG 5:")
            .Item(4).Nodes(1).Nodes.Add("PROG 6:")
            .Item(4).Nodes(1).Nodes.Add("PROG 7:")
            .Item(4).Nodes(1).Nodes.Add("PROG 8:")
                .Add("Trame 3152:")
                'trame BCD
                .Item(5).Nodes.Add("FLGP1:")
                .Item(5).Nodes(0).Nodes.Add("Defaut EEPROM:")
                .Item(5).Nodes(0).Nodes.Add("ECU Defaut:")
                .Item(5).Nodes(0).Nodes.Add("wiring CO CC:")
                .Item(5).Nodes(0).Nodes.Add("-:")
                .Item(5).Nodes(0).Nodes.Add("-:")
                .Item(5).Nodes(0).Nodes.Add("-:")
                .Item(5).Nodes(0).Nodes.Add("-:")
                .Item(5).Nodes(0).Nodes.Add("-:")
        End With

        With Form2.Grid_OBD_Op.Rows
            ' Each row holds the command code, its label and a status column that starts as "-".
            .Add("45", "Effacement EEPROM", "-")
            .Add("3F", "Fin de program", "-")
            .Add("44", "Clean ECU", "-")
            .Add("4000", "Date d'intervention YY MM AA", "-")
        End With
    End Sub
    Sub Fill_Fiche_09_F()
        Dim iact As String = ""
        'trame 3150, 3151 et 3152

        TRAME_ID = read_trame_id_ae3150()
        TRAME_3151 = read_trame_ae3151()
        TRAME_3152 = read_trame_ae3152()

        ' The Len > 10 checks leave the node text unchanged when a frame is empty or too short.
        If Len(TRAME_ID) > 10 Then Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
        If Len(TRAME_3151) > 10 Then
            ' trame 3151 speed
            iact = Format(CDec("&h" & Mid(TRAME_3151, 24, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:" & TRAME_3151
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "VEHICLE SPEED:" & iact
            ' The speed is copied to MaskedTextBox1 only while key_c is "#19".
            If Form2.key_c = "#19" Then Form2.MaskedTextBox1.Text = iact

        End If
        If Len(TRAME_3152) > 10 Then
            'trame 3152 BCD

            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:" & TRAME_3152
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "FLGP1:   " & Mid(TRAME_3152, 24, 2)
            ' Every child reads a different bit position of the same FLGP1 byte taken from
            ' position 24.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "Defaut EEPROM:" & binval(Mid(TRAME_3152, 24, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "ECU Defaut:" & binval(Mid(TRAME_3152, 24, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "wiring CO CC:" & binval(Mid(TRAME_3152, 24, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "-" & binval(Mid(TRAME_3152, 24, 2), 8)

        End If
        ' The five flag bytes start three characters apart (24, 27, 30, 33, 36). These lines run
        ' outside the length check above.
        flgp1 = HexToBin(Mid(TRAME_3152, 24, 2))
        flgp2 = HexToBin(Mid(TRAME_3152, 27, 2))
        flgp3 = HexToBin(Mid(TRAME_3152, 30, 2))
        flgp4 = HexToBin(Mid(TRAME_3152, 33, 2))
        flgp5 = HexToBin(Mid(TRAME_3152, 36, 2))

        ' Most L fields are fixed at "0", L1D and L9G are fixed at "1", and only L6G, L9D and L12G
        ' come from characters 1, 5 and 7 of the flgp2 bit string.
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
        Form2.L6G = Mid(flgp2, 1, 1)
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = "0"
        Form2.L8G = "0"
        Form2.L8D = "0"
        Form2.L9G = "1"
        Form2.L9D = Mid(flgp2, 5, 1)
        Form2.L10G = "0"
        Form2.L10D = "0"
        Form2.L11G = "0"
        Form2.L11D = "0"
        Form2.L12G = Mid(flgp2, 7, 1)
        Form2.L12D = "0"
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

End Module
