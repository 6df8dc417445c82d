''' <summary>
''' Runs one control unit at address 7A over a 10400-baud line. Init_Fiche_47 does the wake-up and
''' keyword exchange, picks a Motronic variant from two keyword bytes, and builds the matching tree
''' of labelled nodes on Form2.TREE_OBD along with a grid of output codes. Fill_Fiche_47_F then
''' reads frames 3150 to 3153 and cuts them into two-character hex bytes at fixed character
''' positions. It overwrites node texts by index, so it depends on the exact node order that
''' Tree_Fiche_47_442 creates. OUTPUT_FICHE_47 and key_fiche_47 turn grid clicks and the shared
''' Form2.key_c code into frames sent to the same unit.
''' </summary>
Module Fiche_47
    '############### OBD60 #####################################

    '###########################################################
    '#######################          ##########################
    '##############               ##############################
    '############# Program Init   ##############################
    '#######################          ##########################
    '###########################################################
    Sub Init_Fiche_47()

        ' Timer4A ticks every 2 s and Timer5A every 4 s once they are enabled at the end of this
        ' sub. Timer1 and Timer2 are switched off here and stay off through the whole wake-up and
        ' keyword exchange below.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False


        ' init_a derives word1 from the address "7A", and dialog opens the exchange at 10400 baud
        ' with that address and value. The reply is read only after the 300 ms pause and wait_00
        ' have run.
        word1 = init_a("7A")
        dialog(10400, "7A", word1)
        System.Threading.Thread.Sleep(300)
        wait_00()
        ' keywords receives the text read up to the "> " prompt. It is tested below and later
        ' shown unchanged in TextBox_Kw, so it stays in its spaced hex form, "XX YY".
        keywords = read_line_obd2("> ")
        System.Threading.Thread.Sleep(50)

        ' Each variant is recognised by two keyword bytes written as "XX YY", tested at character
        ' 9 and at character 12, one three-character byte slot further on. At most one of the
        ' three blocks can match: a pattern at 9 puts its second byte at characters 12-13, and no
        ' second byte (07, 02, 8F) equals any first byte (26, B6, D0). If none matches, no tree is
        ' built and ComboBox_Soft keeps its old text, but the timers and boxes below are still
        ' set.
        If Mid(keywords, 9, 5) = "26 07" Or Mid(keywords, 12, 5) = "26 07" Then
            ' ComboBox_Soft.Text is the variant marker that Fill_Fiche_47_F compares with
            ' "Motronic 1.7" and "Motronic 7.0".
            Form2.ComboBox_Soft.Text = "Motronic 1.7"
            System.Threading.Thread.Sleep(50)
            read_trame_id_7A3150()

            ' The 1.7 variant gets its own node layout from Tree_Fiche_47_17, so Fill_Fiche_47_F's
            ' fixed indices for frames 3150 to 3153 apply to the tree built in the next branch.
            Tree_Fiche_47_17()
        End If
        If Mid(keywords, 9, 5) = "B6 02" Or Mid(keywords, 12, 5) = "B6 02" Then
            Form2.ComboBox_Soft.Text = "Motronic 4.4.2"
            System.Threading.Thread.Sleep(50)
            read_trame_id_7A3150()

            ' Builds the node and grid layout that Fill_Fiche_47_F writes into by fixed index,
            ' after frame 3150 has been read once.
            Tree_Fiche_47_442()
        End If
        If Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F" Then

            ' For 7.0 the tree is built first and the extra 0x70 exchange follows, the reverse of
            ' the order in the two branches above.
            Tree_Fiche_47_70()
            Form2.ComboBox_Soft.Text = "Motronic 7.0"
            System.Threading.Thread.Sleep(50)

            ' Asc(Chr(&H70)) is just 112, so txbyte holds the single byte 0x70, which is written
            ' out alone through the device handle FT_Handle.
            txbyte = Asc(Chr(&H70))
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            System.Threading.Thread.Sleep(50)

            ' The sent byte is logged by appending to TextBox_Dialog, so the log keeps earlier
            ' lines and grows with each session.
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbNewLine & " T KW2\ 0x70"
            ' The reply up to the "> " prompt is read and not kept. read_trame_id runs only after
            ' this read and a further 50 ms pause.
            read_line_obd2("> ")
            System.Threading.Thread.Sleep(50)

            ' read_trame_id is the same reader that Fill_Fiche_47_F later uses for the 2180 frame
            ' of the 7.0 variant.
            read_trame_id()
        End If
        ' All four timers are enabled whether or not a variant matched, and Timer4A and Timer5A
        ' start with the intervals set at the top.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True


        ' These boxes are filled after the exchange, so TextBox_Kw shows the raw keyword reply
        ' even when no variant was recognised.
        Form2.TextBox_Ad.Text = "7A"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"


    End Sub

    '##############################################################""
    Sub Tree_Fiche_47_442()


        '=============================================================================================
        Form2.TREE_OBD.Nodes.Add("Addres: 7A")
        ' Root nodes get fixed indices by the order they are added: 0 is the address, 1 and 2 are
        ' the keyword bytes, and 3 to 6 are frames 3150 to 3153. Fill_Fiche_47_F reaches them only
        ' by these numbers, so they hold only if TREE_OBD is empty when this sub starts. Inserting
        ' a root node shifts every later index.
        Form2.TREE_OBD.Nodes.Add("Keyword1: B6")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 02")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' These are the eight children of frame 3150, in the order Fill_Fiche_47_F writes them.
        ' Most take one data byte, but Renault No. takes five bytes (4 to 8), so Program is child
        ' 5 and reads byte 9 at character 51.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Software:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Day:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Year:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Month:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Renault No.:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")

        '=============================================================================================
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        ' Under frame 3151, child 0 is RDEF and children 1 to 24 are the flag bytes in pairs:
        ' FLGPP1, FLGPM1, FLGPP2 and so on, each with eight leaves. Child k is filled from the
        ' byte at character 24 + 3k; for example FLGPM9, child 18, reads characters 78-79.
        ' Fill_Fiche_47_F rewrites children 0 to 18 only and never the leaves, so the leaves keep
        ' the labels set here.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:")
        ' Leaves are positional, and each flag byte keeps exactly eight, with "---" entries
        ' filling unused places. Removing a placeholder would shift every later label of that
        ' byte. Each FLGPM byte repeats the labels of its FLGPP twin.
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("SIGNAL MOTEUR ABSENT:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("SIGNAL MOTEUR NON INTER:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("BATTERY VOLTAGE NOT OK:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("BATTERY ABOVE MAX:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("BATTERY BELOW MIN:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("SIGNAL MOTEUR ABSENT:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("SIGNAL MOTEUR NON INTER:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("BATTERY VOLTAGE NOT OK:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("BATTERY ABOVE MAX:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("BATTERY BELOW MIN:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("MAP ABOVE MAX:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("MAP BELOW MIN:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("ECT CO CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("ECT CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("IAT CO CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("IAT CC-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("MAP ABOVE MAX:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("MAP BELOW MIN:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("ECT CO CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("ECT CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("IAT CO CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("IAT CC-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP3:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("CLIQ MAX:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("ADM AIR:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("VERLOG:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM3:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("CLIQ MAX:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("ADM AIR:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("VERLOG:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP4:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(7).Nodes.Add("PBE:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM4:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(8).Nodes.Add("PBE:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP5:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("REVERSE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(9).Nodes.Add("---:")


        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM5:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("REVERSE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(10).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP6:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("LAMBDA CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("LAMBDA RICH:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("LAMBDA LEAN:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("LAMBDA OLD:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(11).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM6:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("LAMBDA CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("LAMBDA CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("LAMBDA CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("LAMBDA RICH:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("LAMBDA LEAN:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("LAMBDA OLD:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(12).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP7:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR A CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR B CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR C CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(13).Nodes.Add("INJECTEUR C CC+:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM7:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR A CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR A CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR A CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR B CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR B CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR B CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR C CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(14).Nodes.Add("INJECTEUR C CC+:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP8:")
        ' FLGPP8 continues the injector list from FLGPP7: INJECTEUR C CC- lands here because
        ' FLGPP7 already holds its eight leaves.
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("INJECTEUR C CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("BOBINE A CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("BOBINE A CC- CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("BOBINE B CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("BOBINE B CC- CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("BOBINE C CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("BOBINE C CC- CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(15).Nodes.Add("---")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM8:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("INJECTEUR C CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("BOBINE A CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("BOBINE A CC- CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("BOBINE B CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("BOBINE B CC- CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("BOBINE C CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("BOBINE C CC- CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(16).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP9:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("VOYANT CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add(":")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("INTERDICTION AC CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("RELAIS POMPE CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(17).Nodes.Add("RELAIS POMPE CC+:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM9:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("VOYANT CO CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("VOYANT CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("INTERDICTION AC CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("INTERDICTION AC CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("INTERDICTION AC CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("RELAIS POMPE CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(18).Nodes.Add("RELAIS POMPE CC+:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP10:")
        ' FLGPP10 likewise carries RELAIS POMPE CC- over from FLGPP9, whose eight leaves end with
        ' the other two pump entries.
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("RELAIS POMPE CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CO")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("OUVERTURE VANNE RR CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("FERMETURE VANNE RR CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(19).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM10:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("RELAIS POMPE CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("OUVERTURE VANNE RR CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("OUVERTURE VANNE RR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("OUVERTURE VANNE RR CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("FERMETURE VANNE RR CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("FERMETURE VANNE RR CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("FERMETURE VANNE RR CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(20).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP11:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("RELAIS CHAUFFAGE SONDE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(21).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM11:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("RELAIS CHAUFFAGE SONDE CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("RELAIS CHAUFFAGE SONDE CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("RELAIS CHAUFFAGE SONDE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CO:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC-:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("PURGE CANISTER CHAUFFAGE SONDE CC+:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(22).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP12:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("CHECKSUM EEPROM ERRONE:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("EEPROM ANTIVO ERRONE:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("DEFAUT EEPROM:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("CIRCUIT CLIQUETIS:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("CIRCUIT CHARGE BOBINE:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(23).Nodes.Add("MEMOIRE:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPM12:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("CHECKSUM EEPROM ERRONE:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("EEPROM ANTIVO ERRONE:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("DEFAUT EEPROM:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("CIRCUIT CLIQUETIS:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("CIRCUIT CHARGE BOBINE:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(4).Nodes(24).Nodes.Add("MEMOIRE:")

        '=============================================================================================
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Under frame 3152, child 0 is RDEF and children 1 to 7 are status bytes, each with eight
        ' leaves. Children 8 to 26 are 19 single leaves for live values. Fill_Fiche_47_F writes up
        ' to child 26, so a leaf appended after CORR RR needs a matching line there.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RDEF:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN1:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAIN2:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("LAMBDA:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("CLIQ:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETALOG1:")
        ' PMH is listed twice in each of ETALOG1, ETALOG2 and ETAOUT. Both entries stay because
        ' the leaves are positional.
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("MEM:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETALOG2:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("MEM:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAOUT:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("INJ-BVA:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("PMH:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("ABS DENT:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("POMPE ESSENCE:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("MEM:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("---:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("---:")

        ' The live-value leaves are in display order, not frame order: RPM is child 8 but is
        ' filled from character 45, and MAP is child 14 but is filled from character 63.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RPM:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VBAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("ECT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("IAT:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("POS:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("MAP:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CHARGE MOTEUR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CONSIGNE RALENTI:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CORR CLIQ:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RICHESSE:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RICHESSE OFFSET:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RICHESSE GAIN:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("RCO RR:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("APR RR:")
        ' AAP appears twice, as child 15 and child 25. Fill_Fiche_47_F fills them from two
        ' different bytes with the same formula.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("AAP:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("CORR RR:")

        '======================================================================
        Form2.TREE_OBD.Nodes.Add("Trame 3153:")

        '--------------------------------Remplissage de la grille
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        ' Grid_OBD_Op rows are positional too. OUTPUT_FICHE_47 acts on clicks by row index, so
        ' "45" must stay row 0 and "3F" row 1. The first column holds a hex code, the second a
        ' label, and "-" marks an empty cell.
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("46", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("46FF", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61000A", "Fuel pump", "-")
        Form2.Grid_OBD_Op.Rows.Add("61020A", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61030A", "Regulation ralenti", "-")
        Form2.Grid_OBD_Op.Rows.Add("61060A", "Vapour system", "-")
        Form2.Grid_OBD_Op.Rows.Add("610B05", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61080A", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611A03", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611B03", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610B0A", "Mil light", "-")
        Form2.Grid_OBD_Op.Rows.Add("611E05", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611F0A", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611703", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611803", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("611903", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61200A ", "-", "-")
        ' Rows from here on have no branch in OUTPUT_FICHE_47, which reacts only to rows 0 and 1.
        Form2.Grid_OBD_Op.Rows.Add("400210", "Increment regime", "-")
        Form2.Grid_OBD_Op.Rows.Add("400220", "Decrement regime", "-")
        Form2.Grid_OBD_Op.Rows.Add("400300", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400301", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400400", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400401", "-", "-")
    End Sub

    '********************************************************************************

    '################################################################################
    '##########################            ##########################################
    '######################         Fill_Trame Fiche 47      ########################
    '##########################              ##########################################
    '################################################################################
    Sub Fill_Fiche_47_F()

        ' The four frames are read in a fixed order on each call and stored in shared variables,
        ' so the latest replies stay available to other code until the next call.
        Form2.TextBox_Bd.Text = "10400,N,8,1"
        TRAME_3150 = read_trame_id_7A3150()
        TRAME_3151 = read_trame_7A_3151()
        TRAME_3152 = read_trame_7A_3152()
        TRAME_3153 = read_trame_7A_3153()

        ' TextBox_Frame is emptied and rebuilt with one line each for 3150, 3151 and 3152.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3150 & vbNewLine
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3151 & vbNewLine
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3152 & vbNewLine


        ' The > 20 test only rejects short replies. Values start at character 24, so a reply of 21
        ' to 23 characters passes; Mid past the end then returns an empty string, and the labels
        ' show no value rather than raising an error.
        If Len(TRAME_3150) > 20 Then

            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150:" & TRAME_3150

            ' Each value is two hex characters at 24 + 3n for data byte n, skipping the space
            ' between bytes. Software is byte 0 at character 24, Day is byte 1 at 27, and
            ' Calibration is byte 11 at 57.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Software:   " & Mid(TRAME_3150, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Day:   " & Mid(TRAME_3150, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Year:   " & Mid(TRAME_3150, 30, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Month:   " & Mid(TRAME_3150, 33, 2)
            ' The Renault number is five consecutive bytes starting at characters 36 to 48, joined
            ' without spaces, so the bytes "12 34 56 78 9A" show as 123456789A.
            renaultno1 = Mid(TRAME_3150, 36, 2)
            renaultno2 = Mid(TRAME_3150, 39, 2)
            renaultno3 = Mid(TRAME_3150, 42, 2)
            renaultno4 = Mid(TRAME_3150, 45, 2)
            renaultno5 = Mid(TRAME_3150, 48, 2)
            renaultno = renaultno1 & renaultno2 & renaultno3 & renaultno4 & renaultno5
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Renault No:   " & renaultno
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Program:   " & Mid(TRAME_3150, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Version:   " & Mid(TRAME_3150, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration:   " & Mid(TRAME_3150, 57, 2)

        End If
        ' Only the node texts for bytes 0 to 18 are rewritten, so a reply just over 20 characters
        ' still updates all of them, with empty values toward the end.
        If Len(TRAME_3151) > 20 Then

            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:  " & TRAME_3151

            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "RDEF:" & Mid(TRAME_3151, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "FLGPP1:" & Mid(TRAME_3151, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "FLGPM1:" & Mid(TRAME_3151, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "FLGPP2:" & Mid(TRAME_3151, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "FLGPM2:" & Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "FLGPP3:" & Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "FLGPM3:" & Mid(TRAME_3151, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "FLGPP4:" & Mid(TRAME_3151, 45, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "FLGPM4:" & Mid(TRAME_3151, 48, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "FLGPP5:" & Mid(TRAME_3151, 51, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "FLGPM5:" & Mid(TRAME_3151, 54, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "FLGPP6:" & Mid(TRAME_3151, 57, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "FLGPM6:" & Mid(TRAME_3151, 60, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(13).Text = "FLGPP7:" & Mid(TRAME_3151, 63, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(14).Text = "FLGPM7:" & Mid(TRAME_3151, 66, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(15).Text = "FLGPP8:" & Mid(TRAME_3151, 69, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(16).Text = "FLGPM8:" & Mid(TRAME_3151, 72, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(17).Text = "FLGPP9:" & Mid(TRAME_3151, 75, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(18).Text = "FLGPM9:" & Mid(TRAME_3151, 78, 2)

            ' flgp1 to flgp6 take only the FLGPP bytes, 1, 3, 5, 7, 9 and 11, at characters 27 to
            ' 57, and pass them through HexToBin. They are assigned only in this block, so after a
            ' short 3151 reply they keep the values from an earlier call, and the L fields below
            ' use those.
            flgp1 = HexToBin(Mid(TRAME_3151, 27, 2))
            flgp2 = HexToBin(Mid(TRAME_3151, 33, 2))
            flgp3 = HexToBin(Mid(TRAME_3151, 39, 2))
            flgp4 = HexToBin(Mid(TRAME_3151, 45, 2))
            flgp5 = HexToBin(Mid(TRAME_3151, 51, 2))
            flgp6 = HexToBin(Mid(TRAME_3151, 57, 2))

        End If
        If Len(TRAME_3152) >= 100 Then

            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:  " & TRAME_3152

            ' This frame uses the same 24 + 3n layout. The status bytes are bytes 0 to 7, and the
            ' live values that follow reach byte 25 at character 99. The Len check requires the
            ' full frame through character 100, so a shorter reply leaves these nodes as they were.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "RDEF:" & Mid(TRAME_3152, 24, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "ETAIN1:  " & Mid(TRAME_3152, 27, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "ETAIN2:  " & Mid(TRAME_3152, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "ETALOG1:  " & Mid(TRAME_3152, 33, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(4).Text = "ETALOG2:  " & Mid(TRAME_3152, 36, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(5).Text = "ETAOUT:  " & Mid(TRAME_3152, 39, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(6).Text = "FLGPP1:  " & Mid(TRAME_3152, 42, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(7).Text = "FLGPM1:  " & Mid(TRAME_3152, 45, 2)
            'RA(OBDII MODE 1 PID 0A)
            '-------------------------CAL_Multi 3-------------------------------
            Form2.txt_key_01 = Format(CDbl(CDec("&h" & Mid(TRAME_3152, 63, 2))) * 3.7 + 103, "#0000") 'ACE"+"16"B"*3.7
            '-------------------------CAL_Multi 3-------------------------------
            Form2.txt_key_02 = Format(CDbl(CDec("&h" & Mid(TRAME_3152, 54, 2))) * 0.625 - 40, "#000") '28 - 50.625 °C
            ' ECT (character 54, byte 10) and IAT (character 57, byte 11) share the scale raw *
            ' 0.625 - 40. For example, 0x50 = 80 gives 50 - 40 = 10, shown as "010", and 0x00
            ' gives -40, shown as "-040".
            Form2.txt_key_03 = Format(CDbl(CDec("&h" & Mid(TRAME_3152, 57, 2))) * 0.625 - 40, "#000")
            ' VBAT is raw * 0.0312 + 8 from byte 8. For example, 0x80 = 128 gives 3.99 + 8 =
            ' 11.99, which "#00.0" rounds to "12.0".
            Form2.txt_key_04 = Format(CDbl(CDec("&h" & Mid(TRAME_3152, 48, 2))) * 0.0312 + 8, "#00.0") '9 - 17.970V
            ' RPM is raw * 40 from character 45, the same byte shown above as FLGPM1, so 0x19 = 25
            ' gives 1000. The length test does not check content, so any pair that is not valid
            ' hex makes CDec throw and ends the fill at that line.
            Form2.txt_key_06 = Format((CDec("&h" & Mid(TRAME_3152, 45, 2))) * 40, "#0000")
            '-------------------------CAL_Multi 12-------------------------------
            Form2.txt_key_12 = Format(CDec("&h" & Mid(TRAME_3152, 87, 2)), "#000")
            ' CORR CLIQ (character 75, byte 17) and RR (character 87, byte 21) are raw decimal
            ' bytes with no scaling, so 0x2A shows as "042".
            Form2.txt_key_15 = Format(CDec("&h" & Mid(TRAME_3152, 75, 2)), "#000")
            '-------------------------CAL_Multi 16-------------------------------
            Form2.txt_key_16 = Format(CDbl(CDec("&h" & Mid(TRAME_3152, 66, 2))) * -3.7 + 1043, "#0000") 'A99"+"26"B"*-3.7
            ' POS (character 60, byte 12) is likewise a raw byte, shown as a step count.
            Form2.txt_key_17 = Format(CDec("&h" & Mid(TRAME_3152, 60, 2)), "#000")
            '-------------------------CAL_Multi 18-------------------------------
            Form2.txt_key_18 = Format(CDec("&h" & Mid(TRAME_3152, 51, 2)), "#000") '8 km/h
            '_________________________________________________________________
            Form2.TREE_OBD.Nodes(5).Nodes(8).Text = "RPM: (RPM)   " & Form2.txt_key_06
            ' From here the nodes are written in tree order, not byte order. Values computed above
            ' are reused through the txt_key fields, and the rest are converted inline.
            Form2.TREE_OBD.Nodes(5).Nodes(9).Text = "VBAT: (V)   " & Form2.txt_key_04
            ' VITESSE is byte 9 (character 51) taken as is, so 0x32 reads "050" km/h.
            Form2.TREE_OBD.Nodes(5).Nodes(10).Text = "VITESSE: (km/h)   " & Form2.txt_key_18
            Form2.TREE_OBD.Nodes(5).Nodes(11).Text = "ECT: (°C)   " & Form2.txt_key_02
            Form2.TREE_OBD.Nodes(5).Nodes(12).Text = "IAT: (°C)   " & Form2.txt_key_03
            Form2.TREE_OBD.Nodes(5).Nodes(13).Text = "POS: (step)   " & Form2.txt_key_17
            ' MAP is raw * 3.7 + 103 from byte 13 (character 63). For example, 0x40 = 64 gives
            ' 236.8 + 103 = 339.8, which "#0000" shows as "0340".
            Form2.TREE_OBD.Nodes(5).Nodes(14).Text = "MAP: (mB)   " & Form2.txt_key_01
            ' AAP is raw * -3.7 + 1043 from byte 14 (character 66), so a larger byte gives a lower
            ' pressure. For example, 0x10 = 16 gives 1043 - 59.2 = 983.8, shown as "0984".
            Form2.TREE_OBD.Nodes(5).Nodes(15).Text = "AAP: (mB)   " & Form2.txt_key_16
            ' CHARGE MOTEUR (byte 15) and CONSIGNE RALENTI (byte 16) are raw bytes with no
            ' scaling.
            Form2.TREE_OBD.Nodes(5).Nodes(16).Text = "CHARGE MOTEUR: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 69, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(17).Text = "CONSIGNE RALENTI: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 72, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(18).Text = "CORR CLIQ: (°d)   " & Form2.txt_key_15
            Form2.TREE_OBD.Nodes(5).Nodes(19).Text = "RICHESSE: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 78, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(20).Text = "RICHESSE OFFSET: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 81, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(21).Text = "RICHESSE GAIN: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 84, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(22).Text = "RR: (val)   " & Form2.txt_key_12
            Form2.TREE_OBD.Nodes(5).Nodes(23).Text = "RCO RR: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 90, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(24).Text = "APR RR: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 93, 2)), "#000")
            ' This second AAP node applies the AAP formula to byte 24 at character 96, not to the
            ' byte behind child 15.
            Form2.TREE_OBD.Nodes(5).Nodes(25).Text = "AAP: (mB)   " & Format(CDbl(CDec("&h" & Mid(TRAME_3152, 96, 2))) * -3.7 + 1043, "#0000")
            Form2.TREE_OBD.Nodes(5).Nodes(26).Text = "CORR RR: (val)   " & Format(CDec("&h" & Mid(TRAME_3152, 99, 2)), "#000")

        End If
        ' Frame 3153 sets only the raw text of root node 6, since Tree_Fiche_47_442 gives it no
        ' children.
        If Len(TRAME_3153) > 20 Then

            Form2.TREE_OBD.Nodes(6).Text = "Trame 3153:  " & TRAME_3153
        End If
        ' The "47-1" and "47-2" blocks set the L1G to L20D fields on Form2 to the strings "0" or
        ' "1". Only "47-1" reads the flags: L3G from the last two characters of flgp2, L4G from
        ' characters 5 and 6, and L4D from the first character of flgp4.
        If Form2.ComboBox_Soft.Text = "47-1" Then
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            ' L3G and L4G are only ever set to "1" here. When their characters are not "1", the
            ' field keeps its earlier value instead of being reset to "0".
            If Mid(flgp2, 7, 1) = "1" Or Mid(flgp2, 8, 1) = "1" Then
                Form2.L3G = "1"
            End If
            Form2.L3D = "0"
            If Mid(flgp2, 5, 1) = "1" Or Mid(flgp2, 6, 1) = "1" Then
                Form2.L4G = "1"
            End If

            ' L4D copies one character of flgp4, so an empty flgp4 leaves L4D as an empty string
            ' rather than "0" or "1".
            Form2.L4D = Mid(flgp4, 1, 1)
            Form2.L5G = "0"
            Form2.L5D = "0"
            Form2.L6G = "0"
            Form2.L6D = "0"
            Form2.L7G = "0"
            Form2.L7D = "0"
            Form2.L8G = "0"
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = "0"
            Form2.L12G = "0"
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
        End If
        ' For "47-2" every field is fixed and no flag byte is read. Only L1D is "1", the same as
        ' in the "47-1" case.
        If Form2.ComboBox_Soft.Text = "47-2" Then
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
            Form2.L8D = "0"
            Form2.L9G = "0"
            Form2.L9D = "0"
            Form2.L10G = "0"
            Form2.L10D = "0"
            Form2.L11G = "0"
            Form2.L11D = "0"
            Form2.L12G = "0"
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
        End If
        '****************************Trame 1.7
        If (Form2.ComboBox_Soft.Text = "47-1" Or Form2.ComboBox_Soft.Text = "47-2") And Form2.ComboBox_Soft.Text = "Motronic 1.7" Then
            Form2.TextBox_Bd.Text = "10400,N,8,1"
            TRAME_3150 = read_trame_id_7A3150()
            If Len(TRAME_3150) > 20 Then

                Form2.TREE_OBD.Nodes(2).Text = "Trame 3150:" & TRAME_3150
            End If
        End If
        '*********************************Trame 7.0
        If (Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2") And Form2.ComboBox_Soft.Text = "Motronic 7.0" Then
            Form2.TextBox_Bd.Text = "10400,N,8,1"
            TRAME_ID = read_trame_id()
            If Len(TRAME_ID) > 20 Then

                Form2.TREE_OBD.Nodes(2).Text = "Trame 2180:" & TRAME_ID
            End If
        End If

    End Sub
    ''' <summary>
    ''' Handles a cell event from Grid_OBD_Op, and sends something only for column 4 of row 0 or row
    ''' 1. Each string is three hex bytes whose middle byte is the code in the first column of that
    ''' row. Its last byte is the sum of the first two: 0x02 + 0x45 = 0x47 and 0x02 + 0x3F = 0x41.
    ''' </summary>
    Sub OUTPUT_FICHE_47(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41")
        End If
    End Sub
    ''' <summary>
    ''' Polls the shared command text Form2.key_c. Each recognised code beeps and sets key_c to a
    ''' single space before acting, so a later call does not handle the same code twice. Matching is
    ''' exact, so G21 fires only on "G21*1*", and an unknown code stays in key_c untouched.
    ''' </summary>
    Sub key_fiche_47()
        If Form2.key_c = "G01*" Then
            Beep()
            Form2.key_c = " "
            ' G01 and G02 only set ComboBox1, which Fill_Fiche_47_F checks before its frame 2180
            ' read for the 7.0 variant.
            Form2.ComboBox1.Text = "47-1"
        End If
        If Form2.key_c = "G02*" Then
            Beep()
            Form2.key_c = " "
            Form2.ComboBox1.Text = "47-2"
        End If

        '****************************Output*****************************************

        If Form2.key_c = "G10*" Then
            Beep()
            Form2.key_c = " "
            ' Each output code sends a three-byte "61 xx 01" string, and the second SENDKEY
            ' argument matches the number of space-separated bytes: 3 here and 1 for "45" below.
            ' The xx values do not follow the key order; for example G23 sends 05 and G31 sends
            ' 10.
            SENDKEY("61 00 01", 3)
        End If
        If Form2.key_c = "G11*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 01 01", 3)
        End If
        If Form2.key_c = "G12*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 02 01", 3)
        End If
        If Form2.key_c = "G14*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 03 01", 3)
        End If

        If Form2.key_c = "G16*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 06 01", 3)
        End If
        If Form2.key_c = "G17*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 07 01", 3)
        End If
        If Form2.key_c = "G21*1*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 11 01", 3)
        End If
        If Form2.key_c = "G22*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 12 01", 3)
        End If
        If Form2.key_c = "G23*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 05 01", 3)
        End If
        If Form2.key_c = "G24*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 21 01", 3)
        End If
        If Form2.key_c = "G31*" Then
            Beep()
            Form2.key_c = " "
            SENDKEY("61 10 01", 3)
        End If

        '**************************************************************
        If Form2.key_c = "G60*" Then
            Beep()
            Form2.key_c = " "
            ' G60 sends "45", the code listed in row 0 of the grid, here through SENDKEY instead
            ' of write_trame.
            SENDKEY("45", 1)
        End If


        If Form2.key_c = "G70" Then
            Beep()
            Form2.key_c = " "

        End If

    End Sub

End Module
