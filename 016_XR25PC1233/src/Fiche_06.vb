''' <summary>
''' Drives one diagnostic profile over a serial link at 9600 baud on address 80. Init_Fiche_06 opens
''' the session and reads the keyword reply. Tree_Fiche_06 builds the tree and the command grid, and
''' Fill_Fiche_06_F reads three frames and writes them into that tree. Fill looks nodes up by the
''' indices Tree creates (3, 4 and 5 for the three frames, eight children per status group), so Tree
''' must run before Fill and the two must change together. OUTPUT_FICHE_6 sends a fixed frame when
''' column 4 of the first or second grid row is clicked, and key_fiche_6 beeps for some key codes
''' held in Form2.key_c.
''' </summary>
Module Fiche_06
    '******************************************************************************************1
    Public Sub Init_Fiche_06()
        ' Timer4A and Timer5A get 2 s and 4 s periods here; they are started further down,
        ' together with Timer1 and Timer2.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 are stopped for the whole handshake and are restarted only once the
        ' keyword reply has been read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        '******************************************************************************************1
        word1 = init_a("80")
        ' The session is opened at 9600 baud on address 80, using the value init_a built for that
        ' same address; the address here and the one shown in TextBox_Ad must stay the same.
        dialog(9600, "80", word1)
        ' Order matters: ticking is reset, wait_00 runs, the thread sleeps 200 ms, and only then
        ' is the reply line read into keywords.
        ticking = 0
        wait_00()
        Threading.Thread.Sleep(200)
        keywords = read_line_obd2("> ")

        ' All four timers start only after keywords has been read.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        '******************************************************************************************1
        Form2.TextBox_Ad.Text = "80"
        ' The keyword reply is shown exactly as it was read, with no check; an empty read leaves
        ' the box empty.
        Form2.TextBox_Kw.Text = keywords

        ' One identification frame is read into idcom at the end of init; Fill_Fiche_06_F reads it
        ' again into TRAME_ID on each call.
        idcom = read_trame_id_ae3150()
    End Sub
    ''' <summary>
    ''' Top-level nodes are added in a fixed order: index 0 is the address, 1 and 2 are the keyword
    ''' lines, and 3, 4 and 5 are frames 3150, 3151 and 3152. Fill_Fiche_06_F finds them by those
    ''' indices, so inserting a node above them shifts every later lookup.
    ''' </summary>
    Public Sub Tree_Fiche_06()
        Form2.TREE_OBD.Nodes.Add("Addres: 80")

        Form2.TREE_OBD.Nodes.Add("Keyword1: C8")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")

        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        ' Node 3 has children 0 to 3, with FLGPP9 (index 3) holding eight flag labels;
        ' Fill_Fiche_06_F only rewrites the parent text of this frame, so these labels stay as set
        ' here.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")                                                  ' 0
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")                                                  ' 1
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")                                                  ' 2
        Form2.TREE_OBD.Nodes(3).Nodes.Add("FLGPP9:")                                             '3
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("Checksum program:")                                                  ' 0
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("Checksum eeprom:")                                                   ' 1
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("EEPROM verlog:")                                           ' 2
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")                                                   ' 3
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("Absense PMH:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("Checksum eeprom:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")


        ' Frame 3151's eight children are likewise fixed labels; Fill changes only the parent
        ' line.
        Form2.TREE_OBD.Nodes.Add("Trame 3151: (Information générales)")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat calculateur:")                                           ' 0
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defauts memorisees:")                                           ' 1
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defauts presents:")                                           ' 2
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Jour derniere intervention:")                                           ' 3
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Mois derniere intervention:")                                           ' 4
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Annee derniere intervention:")                                           ' 5
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Nombre d'effacements EEPROM:")                                           ' 6
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Capteur de reset a chaud:")

        Form2.TREE_OBD.Nodes.Add("Trame 3152: (Etats des entrées)")
        ' Frame 3152 has three groups at child indices 0, 1 and 2, each with exactly eight
        ' children, one for each bit number (1 to 8) passed to binval in Fill_Fiche_06_F. A group
        ' with fewer children would make the Nodes(7) lookup throw.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des entrées:")
        'Etat des entrées
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")                                           ' 0
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")                                           ' 1
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")                                           ' 2
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")                                           ' 3
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Nivo de tension d'alimentation abnormal:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Presence +APC:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Contact marche arriere:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Contact feullure de la porte conducteur:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 1:")
        'Etat des commandes 1 
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de descente de la rehausse arriere:")                                           ' 0
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de montee de la rehausse arriere:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de descente de la rehausse avant:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de montee de la rehausse avant:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de inclinaison du dossier vers arriere:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de inclinaison du dossier vers avant:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de longitudinal du siege vers arriere:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Touche de longitudinal du siege vers avant:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat des commandes 2:")
        'Etat des commandes 2
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")                                           ' 0
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")                                           ' 1
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")                                           ' 2
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")                                           ' 3
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche S du clavier memorisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche 2 du clavier memorisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche 1 du clavier memorisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Touche MEMO du clavier memorisation:")

        ' Grid rows 0 and 1 are the ones OUTPUT_FICHE_6 acts on; rows 2 and 3 are listed with no
        ' action in this module.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")
    End Sub

    Public Sub Fill_Fiche_06_F()
        Form2.TextBox_Bd.Text = "9600,N,8,1"
        ' All three frames are read on every call before any node is touched.
        TRAME_ID = read_trame_id_ae3150()
        TRAME_51 = read_trame_ae3151()
        TRAME_52 = read_trame_ae3152()

        ' A frame of 10 characters or fewer, such as an empty read, leaves that node's earlier
        ' text in place.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
        End If
        If Len(TRAME_51) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151: (Information générales) " & TRAME_51
        End If

        If Len(TRAME_52) > 10 Then
            ' Only frame 3152 is split into fields; the other two frames are shown raw on their
            ' parent node.
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152: (Etats des entrées)" & TRAME_52
            'Etat des entrées
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Etat des entrées:  " & Mid(TRAME_52, 24, 2)
            ' binval is called with bit numbers 1 to 8 in child order, so child k shows bit k+1 of
            ' the same field.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "-:" & binval(Mid(TRAME_52, 24, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "-:" & binval(Mid(TRAME_52, 24, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "-:" & binval(Mid(TRAME_52, 24, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "-:" & binval(Mid(TRAME_52, 24, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "Nivo de tension d'alimentation abnormal:" & binval(Mid(TRAME_52, 24, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "Presence +APC:" & binval(Mid(TRAME_52, 24, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "Contact marche arriere:" & binval(Mid(TRAME_52, 24, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "Contact feullure de la porte conducteur" & binval(Mid(TRAME_52, 24, 2), 8)

            'Etat des commandes 1
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Etat des commandes 1:  " & Mid(TRAME_52, 27, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(0).Text = "Touche de descente de la rehausse arriere:" & binval(Mid(TRAME_52, 27, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(1).Text = "Touche de montee de la rehausse arriere:" & binval(Mid(TRAME_52, 27, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(2).Text = "Touche de descente de la rehausse avant:" & binval(Mid(TRAME_52, 27, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(3).Text = "Touche de montee de la rehausse avant:" & binval(Mid(TRAME_52, 27, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(4).Text = "Touche de inclinaison du dossier vers arriere:" & binval(Mid(TRAME_52, 27, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(5).Text = "Touche de inclinaison du dossier vers avant:" & binval(Mid(TRAME_52, 27, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(6).Text = "Touche de longitudinal du siege vers arriere:" & binval(Mid(TRAME_52, 27, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(7).Text = "Touche de longitudinal du siege vers avant" & binval(Mid(TRAME_52, 27, 2), 8)

            'Etat des commandes 2
            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "Etat des commandes 3:  " & Mid(TRAME_52, 30, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(0).Text = "-:" & binval(Mid(TRAME_52, 30, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(1).Text = "-" & binval(Mid(TRAME_52, 30, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(2).Text = "-" & binval(Mid(TRAME_52, 30, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(3).Text = "Selecteur retroviseur en position neutre:" & binval(Mid(TRAME_52, 30, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(4).Text = "Touche S du clavier memorisation:" & binval(Mid(TRAME_52, 30, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(5).Text = "Touche 2 du clavier memorisation:" & binval(Mid(TRAME_52, 30, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(6).Text = "Touche 1 du clavier memorisation:" & binval(Mid(TRAME_52, 30, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(7).Text = "Touche MEMO du clavier memorisation" & binval(Mid(TRAME_52, 30, 2), 8)

        End If

        ' Each L field is set to a single character: a fixed "1" or "0", or one character picked
        ' by position from etain1, etain2 or etain4. Mid returns an empty string when the position
        ' is past the end of the string.
        Form2.L1G = "1"
        Form2.L1D = "1"
        Form2.L2G = Mid(etain1, 6, 1)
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
        ' L8 to L10 on both sides, and L14D, all take character 4 of etain2.
        Form2.L8G = Mid(etain2, 4, 1)
        Form2.L8D = Mid(etain2, 4, 1)
        Form2.L9G = Mid(etain2, 4, 1)
        Form2.L9D = Mid(etain2, 4, 1)
        Form2.L10G = Mid(etain2, 4, 1)
        Form2.L10D = Mid(etain2, 4, 1)
        Form2.L11G = "0"
        Form2.L11D = "0"
        Form2.L12G = Mid(etain2, 5, 1)
        Form2.L12D = Mid(etain2, 5, 1)
        Form2.L13G = Mid(etain2, 1, 1)
        Form2.L13D = Mid(etain2, 2, 1)
        Form2.L14G = Mid(etain2, 3, 1)
        Form2.L14D = Mid(etain2, 4, 1)
        Form2.L15G = Mid(etain2, 5, 1)
        Form2.L15D = Mid(etain2, 5, 1)
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = "0"
        ' Only the left side of rows 18 and 19 reads etain4; the right side stays "0".
        Form2.L18G = Mid(etain4, 5, 1)
        Form2.L18D = "0"
        Form2.L19G = Mid(etain4, 5, 1)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"

    End Sub
    ''' <summary>
    ''' Both tests use And, so ColumnIndex and RowIndex are both checked; clicks in other columns or
    ''' rows send nothing.
    ''' </summary>
    Public Sub OUTPUT_FICHE_6(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            ' Each of the two rows writes its own fixed frame string to the link.
            write_trame("024547")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41")
        End If
    End Sub
    ''' <summary>
    ''' Form2.key_c is compared against each code in turn; G01* to G08* and G18* give a beep, and
    ''' any other code does nothing.
    ''' </summary>
    Public Sub key_fiche_6()
        If Form2.key_c = "G01*" Then Beep()
        If Form2.key_c = "G02*" Then Beep()
        If Form2.key_c = "G03*" Then Beep()
        If Form2.key_c = "G04*" Then Beep()
        If Form2.key_c = "G05*" Then Beep()
        If Form2.key_c = "G06*" Then Beep()
        If Form2.key_c = "G07*" Then Beep()
        If Form2.key_c = "G08*" Then Beep()

        If Form2.key_c = "G18*" Then Beep()
    End Sub
End Module
