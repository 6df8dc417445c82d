''' <summary>
''' Sets up a diagnostic session with the unit at address D3, builds a tree of its frames and
''' operations, and fills that tree from the frames it reads. Init_Fiche_21 does the handshake at
''' 9600 baud and starts the timers. Tree_Fiche_21 must run before Fill_Fiche_21_F, because the fill
''' writes to nodes by fixed index. Fill_Fiche_21_F reads frames 3150 and 3151, decodes three
''' two-character fields of frame 3151 into per-bit labels, and copies single characters of their
''' HexToBin strings into Form2's L fields. State is shared through module-level variables (word1,
''' keywords, TRAME_3150, TRAME_3151, etain1, etain2, flgp1) and through Form2's controls.
''' </summary>
Module Fiche_21
    Public Sub Init_Fiche_21()
        Form2.Timer4A.Interval = 2000          'Set timer4a interval 2 second pour divers data
        Form2.Timer5A.Interval = 4000          'Set timer5a interval 4 second pour trame 001
        ' Timer1 and Timer2 are switched off so their Tick handlers cannot run during the
        ' handshake; all four timers are enabled together once the keywords have been read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' The value init_a returns for address D3 goes straight to dialog with 9600 baud; the two
        ' sleeps and wait_00 then run before the reply is read.
        word1 = init_a("D3")
        dialog(9600, "D3", word1)
        System.Threading.Thread.Sleep(300)
        wait_00()
        System.Threading.Thread.Sleep(200)
        ' Reads the reply up to the "> " prompt, and the text is shown unchanged in TextBox_Kw.
        keywords = read_line_obd2("> ")
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "D3"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "9600,N,8,1"
    End Sub

    Public Sub Tree_Fiche_21()
        ' The order of the top-level nodes fixes the indices Fill_Fiche_21_F uses: 0 is the
        ' address, 1 and 2 are keyword lines, 3 is frame 3150 and 4 is frame 3151. These indices
        ' hold only if the tree is empty before this call, since Add appends.
        Form2.TREE_OBD.Nodes.Add("Addres: D3")
        Form2.TREE_OBD.Nodes.Add("Keyword1: --")
        Form2.TREE_OBD.Nodes.Add("Keyword1: --")

        'trame identification
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification) ")
        Form2.TREE_OBD.Nodes.Add("Trame 3151: ")

        '-------- trame 3151 Eats entree 1 => nodes(4)'
        'niveau 0
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat des entrées 1:")
        'niveau 1 eatn1 => nodes(4)(0)'
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Radio on:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Signal 4x20W:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Signal 4x20W:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        'niveau 0
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat des entrées 2:")
        'niveau 1 etan2 => nodes(4)(1)'
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Telephone:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("PR50NMT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("PR50TACS:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("PR50SFR:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        'niveau 0
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        'niveau 1 FLGPP1 => nodes(4)(2)'
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Comm interface:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Sat:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Telephone:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Radio:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Panel:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")

        'ajoute operations
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
    End Sub

    Public Sub Fill_Fiche_21_F()
        TRAME_3150 = read_trame_id_ae3150()
        TRAME_3151 = read_trame_ae3151()
        'affiche trame
        If Len(TRAME_3150) > 20 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " + TRAME_3150
        End If
        If Len(TRAME_3151) > 20 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:" + TRAME_3151
            ' The three fields start at characters 24, 27 and 30 (1-based, three apart) and are
            ' two characters each. For a frame of 21 to 29 characters, Mid returns an empty or
            ' one-character string for the later fields rather than failing. The group texts set
            ' here replace the labels from Tree_Fiche_21.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Etat des entrées:  " + Mid(TRAME_3151, 24, 2)
            ' Child n of a group shows what binval returns for the same two characters and index
            ' n, for n from 1 to 8.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(0).Text = "Radio on:" + binval(Mid(TRAME_3151, 24, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(1).Text = "Signal 4x20W:" + binval(Mid(TRAME_3151, 24, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(2).Text = "Signal 4x20W:" + binval(Mid(TRAME_3151, 24, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(3).Text = "-:" + binval(Mid(TRAME_3151, 24, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(4).Text = "-:" + binval(Mid(TRAME_3151, 24, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(5).Text = "-:" + binval(Mid(TRAME_3151, 24, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(6).Text = "-:" + binval(Mid(TRAME_3151, 24, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(7).Text = "-:" + binval(Mid(TRAME_3151, 24, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Etat des commandes 1:  " + Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(0).Text = "Telephone:" + binval(Mid(TRAME_3151, 27, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(1).Text = "PR50NMT:" + binval(Mid(TRAME_3151, 27, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(2).Text = "PR50TACS:" + binval(Mid(TRAME_3151, 27, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(3).Text = "PR50SFR:" + binval(Mid(TRAME_3151, 27, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(4).Text = "-:" + binval(Mid(TRAME_3151, 27, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(5).Text = "-:" + binval(Mid(TRAME_3151, 27, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(6).Text = "-:" + binval(Mid(TRAME_3151, 27, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(7).Text = "-:" + binval(Mid(TRAME_3151, 27, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Etat des commandes 2:  " + Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(0).Text = "Comm interface:" + binval(Mid(TRAME_3151, 30, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(1).Text = "Sat:" + binval(Mid(TRAME_3151, 30, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(2).Text = "Telephone:" + binval(Mid(TRAME_3151, 30, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(3).Text = "Radio:" + binval(Mid(TRAME_3151, 30, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(4).Text = "Panel:" + binval(Mid(TRAME_3151, 30, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(5).Text = "-:" + binval(Mid(TRAME_3151, 30, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(6).Text = "-:" + binval(Mid(TRAME_3151, 30, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(7).Text = "-:" + binval(Mid(TRAME_3151, 30, 2), 8)
        End If
        ' These conversions run whether or not the length check passed, so a short or empty frame
        ' feeds HexToBin whatever Mid yields.
        etain1 = HexToBin(Mid(TRAME_3151, 24, 2))
        etain2 = HexToBin(Mid(TRAME_3151, 27, 2))
        flgp1 = HexToBin(Mid(TRAME_3151, 30, 2))
        ' Every D field is "0" except L1D, which is fixed at "1". Each G field is either "0" or
        ' one character of a converted field.
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' Characters 1 to 5 of flgp1 go to L2G, L5G, L6G, L8G and L10G, in that order.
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
        ' Characters 1 to 3 of etain1 go to L11G, L13G and L14G; below, characters 1 to 4 of
        ' etain2 go to L15G, L17G, L18G and L19G.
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
End Module
