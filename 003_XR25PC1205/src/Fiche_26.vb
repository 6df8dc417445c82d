''' <summary>
''' Sets up and fills the diagnostic page for the unit at address 6E. Init_Fiche_26 opens the link
''' at 10400 baud while the timers are paused. Tree_Fiche_26 lays out the tree nodes and the
''' identification and output grids, and Fill_Fiche_26_F then writes decoded frame data into them.
''' Fill_Fiche_26_F relies on Tree_Fiche_26 having run first, because it addresses tree node 3 and
''' its children by index. The three routines share Form2's controls and module-level values such as
''' word1, keywords, TRAME_ID and TRAME_3151.
''' </summary>
Module Fiche_26
    Sub Init_Fiche_26()
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay off during the exchange below, and all four timers are enabled
        ' only after the keyword reply has been read.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' word1 comes from init_a for address 6E and is passed to dialog along with the 10400 baud
        ' figure that TextBox_Bd shows later.
        word1 = init_a("6E")
        dialog(10400, "6E", word1)
        ' Fixed pauses surround wait_00 before read_line_obd2 is called with the "> " prompt
        ' string, and its result is kept in keywords for display.
        System.Threading.Thread.Sleep(300)
        wait_00()
        System.Threading.Thread.Sleep(200)
        keywords = read_line_obd2("> ")
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' Only the keywords text comes from the exchange; the address and the line settings shown
        ' here are fixed strings.
        Form2.TextBox_Ad.Text = "6E"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"

    End Sub
    Sub Tree_Fiche_26()
        ' Nodes 0 to 2 are static labels, so the identification frame node lands at index 3, which
        ' the child Adds below and Fill_Fiche_26_F rely on; adding a node before it shifts every
        ' later index.
        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 57")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 85")

        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Reference Renault:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Code ITG:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("No Hardware:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("No Logiciel:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("No Version:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("No Calibration:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Configuration:")
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Version:")

        'tableau identification
        Form2.Grid_OBD_ID.Rows.Add("0", "Reference Renault", "-", "-")
        ' Each row holds an index, a label and two "-" placeholders.
        Form2.Grid_OBD_ID.Rows.Add("1", "Code ITG", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "No Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "No Logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "No Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "No Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Configuration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Version", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")

        'Mise en page du tablau de sorties
        Dim Column_Output As New DataGridViewButtonColumn()
        ' The column is added before the rows, so each row created below also carries an Output
        ' button cell.
        Column_Output.Name = "Output"
        Form2.Grid_OBD_Op.Columns.Add(Column_Output)

        'remplissage du tableau de sorties
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("610011", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610000", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610111", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610100", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610211", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610200", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("4001", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("61FF00", "-", "-")


    End Sub
    Sub Fill_Fiche_26_F()

        TRAME_ID = read_trame_id_293150()
        '//Remplir le tableau
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes.Item(3).Text = "Trame 3150: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(0).Text = "Identification Calculateur:  " & Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(1).Text = "Identification Fourniseur:  " & Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(2).Text = "Identification SAV:  " & Mid(TRAME_ID, 24, 2)
        End If
        ' Synthase de la trame2
        etain1 = HexToBin(Mid(TRAME_3151, 24, 2))
        etain2 = etain1
        flgp1 = HexToBin(Mid(TRAME_3151, 27, 2))
        flgp2 = HexToBin(Mid(TRAME_3151, 30, 2))
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' Mid(etain2, 1, 2) takes the first two characters of the converted string; the fields not
        ' tied to it are fixed at "0" or "1".
        Form2.L2G = Mid(etain2, 1, 2)
        Form2.L2D = "0"
        Form2.L3G = Mid(etain2, 1, 2)
        Form2.L3D = "0"
        Form2.L4G = Mid(etain2, 1, 2)
        Form2.L4D = "0"
        Form2.L5G = Mid(etain2, 1, 2)
        Form2.L5D = "0"
        Form2.L6G = Mid(etain2, 1, 2)
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = Mid(etain2, 1, 2)
        Form2.L8G = Mid(etain2, 1, 2)
        Form2.L8D = Mid(etain2, 1, 2)
        Form2.L9G = Mid(etain2, 1, 2)
        Form2.L9D = Mid(etain2, 1, 2)
        Form2.L10G = Mid(etain2, 1, 2)
        Form2.L10D = Mid(etain2, 1, 2)
        Form2.L11G = "0"
        Form2.L11D = Mid(etain2, 1, 2)
        Form2.L12G = "0"
        Form2.L12D = Mid(etain2, 1, 2)
        Form2.L13G = "0"
        Form2.L13D = Mid(etain2, 1, 2)
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = Mid(etain2, 1, 2)
        Form2.L17D = Mid(etain2, 1, 2)
        Form2.L18G = "0"
        Form2.L18D = "0"
        Form2.L19G = "0"
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"

        ' The defaults below stand unless a test matches; id_ecu "00" converts to 0 and formats as
        ' "000", so none of the tests match it.
        Dim id_ecu As String = "00"
        Dim ecu1 As String = "Renault 18"
        Dim ecu2 As String = "R1344/R1354"
        Dim ecu3 As String = "J8S-711"
        Dim ecu4 As String = "MJ3-201"

        ' Each test reads id_ecu as hex and pads it to three decimal digits; for example "8C"
        ' gives 140 and selects this set of values.
        If Format(CDec("&H" & id_ecu), "#000") = "140" Then
            ecu1 = "Renault 19"
            ecu2 = "X53A"
            ecu3 = "E7J"
            ecu4 = "MB1"
        End If
        If Format(CDec("&H" & id_ecu), "#000") = "139" Then
            ecu1 = "Renault Clio"
            ecu2 = "X573"
            ecu3 = "E6J-713"
            ecu4 = "MB1-024/029/030"
        End If
        If Format(CDec("&H" & id_ecu), "#000") = "142" Then
            ecu1 = "Renault Clio"
            ecu2 = "X57B-X57T-X57J"
            ecu3 = "E7J"
            ecu4 = "MB1"
        End If
        If Format(CDec("&H" & id_ecu), "#000") = "145" Then
            ecu1 = "Renault Clio"
            ecu2 = "X57B-X57T-X57J"
            ecu3 = "E7J"
            ecu4 = "MB1"
        End If
        If Format(CDec("&H" & id_ecu), "#000") = "141" Then
            ecu1 = "Renault Express"
            ecu2 = "F40S-F40U-F40V"
            ecu3 = "E7J"
            ecu4 = "MB1"
        End If
        If Format(CDec("&H" & id_ecu), "#000") = "143" Then
            ecu1 = "Renault Twingo"
            ecu2 = "C066/C067"
            ecu3 = "D7F"
            ecu4 = "MB1"
        End If

    End Sub
End Module
