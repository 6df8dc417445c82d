''' <summary>
''' Drives one diagnostic page. It opens a serial link to address 32, builds the tree and operations
''' grid that hold the results, then refreshes them from frame replies and sets indicator flags.
''' Init_Fiche_40 disables Timer1 and Timer2 during the handshake and re-enables all four timers
''' afterwards, so their Tick handlers cannot fire while the keywords are read. Tree_Fiche_40 must
''' run before Fill_Fiche_40_F, because the fill writes nodes by fixed index (3, 4, 5 and their
''' children). key_fiche_40 sets ComboBox1 to "40-1" or "40-2", and Fill_Fiche_40_F uses that text
''' to choose its flag mapping; OUTPUT_FICHE_40 sends the command for a clicked grid row.
''' </summary>
Module Fiche_40
    Public Sub Init_Fiche_40()
        ' Intervals are in milliseconds, so Timer4A ticks every 2 s and Timer5A every 4 s. They
        ' are set here but only enabled once the handshake below is done.
        Form2.Timer4A.Interval = (2000)
        Form2.Timer5A.Interval = (4000)
        ' Timer1 and Timer2 are held off so their Tick handlers cannot run while the handshake and
        ' keyword read use the link.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        '*******************************************************************
        '333                      INIT H3                                 *
        '*******************************************************************

        word1 = init_a("32")
        ' The result of init_a for address "32" is passed to dialog with 9600 baud. The same
        ' address and rate are copied into the text boxes at the end.
        dialog(9600, "32", word1)
        ' The 300 ms pause and wait_00 come before the reply is read. read_line_obd2 is given ">
        ' ", and its result becomes the keyword text shown in TextBox_Kw.
        System.Threading.Thread.Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ")
        System.Threading.Thread.Sleep(50)

        '*****************************************************************
        '*                        INIT TIMER DUALCORE KW2D              *
        '*****************************************************************
        Form2.Timer4A.Enabled = True
        ' All four timers are re-enabled together, only after keywords holds the reply.
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' The displayed settings mirror the values passed to dialog above: address 32, 9600 baud,
        ' no parity, 8 data bits, 1 stop bit.
        Form2.TextBox_Ad.Text = "32"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "9600,N,8,1"
    End Sub
    Public Sub Tree_Fiche_40()
        ' Root order is fixed: indices 0-2 are these label nodes, 3 is frame 3150, 4 is 3151 and 5
        ' is 3152. Fill_Fiche_40_F addresses nodes by these indices, so inserting a root node here
        ' shifts every update.
        Form2.TREE_OBD.Nodes.Add("Addres: 32")
        Form2.TREE_OBD.Nodes.Add("Keyword1: F1")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 37")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:") 'ID

        ' Fill_Fiche_40_F fills these seven children of node 3 by position, from child 0 (ECU)
        ' through child 6 (Calibration).
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("ECU:") 'ID
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Diag:") 'ID
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Supplier:") 'ID
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Hardware:") 'ID
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Program:") 'ID
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Version:") 'ID
        Form2.TREE_OBD.Nodes.Item(3).Nodes.Add("Calibration:") 'ID

        ' Node 4's children are labels only. Fill_Fiche_40_F refreshes the parent text of this
        ' frame but never these children.
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Temperature moteur 1:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Temperature moteur 2:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Temperature ondoleur 1:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Temperature ondoleur 2:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Vitesse moteur:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Tension batterie de traction:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Tension batterie de traction calculee:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Courant consomme sur la batterie:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Courant consomme sur la batterie calculee:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Courant d'exitation rotor:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Offset capteur courant batterie:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Offset capteur courant phase 1:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Offset capteur courant phase 2:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Consigne de couple transmise:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Consigne de couple:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Your APV:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Mois APV:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Annee APV:")
        Form2.TREE_OBD.Nodes.Item(4).Nodes.Add("Annee APV:")
        '...........
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Node 5 gets two children, each with eight placeholder grandchildren. Item(0) and Item(1)
        ' below therefore refer to Etain1 and Etain2.
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Etain1:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Add("Etain2:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Item(5).Nodes.Item(1).Nodes.Add("-:")
        ' Row order matters: OUTPUT_FICHE_40 picks the command by row index (0 for 45, 1 for 3F),
        ' not by the code text.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-") 'ne pas supprimer
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
    End Sub
    '***************************************************************************
    '*                          Diagram Capdis                                 *
    '***************************************************************************
    Public Sub Fill_Fiche_40_F()
        '**************************************************************
        '*                   TRAME 3150                               *
        '**************************************************************
        TRAME_ID = read_trame_id_2F_3150()
        ' The length test skips empty or short replies, so the tree keeps its last text. A reply
        ' of 11 to 60 characters still passes, and Mid then returns shorter or empty pieces
        ' instead of failing.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes.Item(3).Text = "Trame 3150:" + TRAME_ID 'ID
            ' Fields are cut at fixed 1-based positions. ECU is characters 24-38, Diag 39-40 and
            ' Supplier 42-49. Hardware, Program, Version and Calibration take two characters each
            ' at 51, 54, 57 and 60, with one character skipped between them.
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(0).Text = "ECU:" + Mid(TRAME_ID, 24, 15)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(1).Text = "Diag:" + Mid(TRAME_ID, 39, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(2).Text = "Supplier:" + Mid(TRAME_ID, 42, 8)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(3).Text = "Hardware:" + Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(4).Text = "Program:" + Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(5).Text = "Version:" + Mid(TRAME_ID, 57, 2)
            Form2.TREE_OBD.Nodes.Item(3).Nodes.Item(6).Text = "Calibration:" + Mid(TRAME_ID, 60, 2)
        End If
        '
        '**************************************************************
        '*                   TRAME 3151                               *
        '**************************************************************
        TRAME_3151 = read_trame_3151()
        ' Only the parent text of frames 3151 and 3152 is refreshed; their child nodes keep the
        ' labels from Tree_Fiche_40.
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes.Item(4).Text = "Trame 3151:" + TRAME_3151
        End If
        '****************************
        '*         3152             *
        '****************************
        TRAME_3152 = read_trame_3152()
        ' Same guard as above: a reply of 10 characters or fewer leaves node 5 unchanged.
        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes.Item(5).Text = "Trame 3152:" + TRAME_3152
        End If
        '
        '
        '///////
        If Form2.ComboBox1.Text = "40-1" Then

            ' Mapping for mode 40-1. TRAME_3153 and TRAME_3154 are not read in this method, so
            ' these flags use whatever those shared variables currently hold. TRAME_3152 is the
            ' value just read above.
            Form2.L1G = ("0")
            Form2.L1D = ("1")
            '/////////////
            If (binval(Mid$(TRAME_3154, 24, 2), 7)) = "0" Then Form2.L2G = "1" Else Form2.L2G = "0"
            ' L2D takes binval(..., 7) of the two characters at 24 of TRAME_3154, and L2G is its
            ' opposite. A "0" result gives L2G "1" and L2D "0"; any other result gives L2G "0".
            Form2.L2D = binval(Mid$(TRAME_3154, 24, 2), 7)
            '/////////////
            Form2.L3G = ("0")
            Form2.L3D = binval(Mid$(TRAME_3154, 24, 2), 8)
            Form2.L4G = "0"
            Form2.L4D = ("0")
            Form2.L5G = binval(Mid$(TRAME_3153, 27, 2), 8)
            ' This is the only flag read from TRAME_3152, and it takes three characters at 24
            ' rather than two.
            Form2.L5D = binval(Mid$(TRAME_3152, 24, 3), 1)
            Form2.L6G = "0"
            Form2.L6D = "0"
            Form2.L7G = "0"
            Form2.L7D = "0"
            Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)
            Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)
            Form2.L9G = "0"
            ' L9D repeats the L2D value, from the same characters and position.
            Form2.L9D = binval(Mid$(TRAME_3154, 24, 2), 7)
            Form2.L10G = "0"
            Form2.L10D = binval(Mid$(TRAME_3153, 24, 2), 2)
            Form2.L11G = "0"
            Form2.L11D = binval(Mid$(TRAME_3153, 27, 2), 2)
            Form2.L12G = "0"
            Form2.L12D = binval(Mid$(TRAME_3153, 24, 2), 8)
            Form2.L13G = "0"
            Form2.L13D = binval(Mid$(TRAME_3153, 24, 2), 5)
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
            '\\\
        End If
        '\\\\
        If Form2.ComboBox1.Text = "40-2" Then
            ' Mode 40-2 repeats the 40-1 mapping with four differences: L7D is read from
            ' TRAME_3153, while L17D, L19G and L20D are forced to "0". If ComboBox1 holds any
            ' other text, no flag changes.
            Form2.L1G = ("0")
            Form2.L1D = ("1")
            '/////////////
            If (binval(Mid$(TRAME_3154, 24, 2), 7)) = "0" Then Form2.L2G = "1" Else Form2.L2G = "0"
            Form2.L2D = binval(Mid$(TRAME_3154, 24, 2), 7)
            '/////////////
            Form2.L3G = ("0")
            Form2.L3D = binval(Mid$(TRAME_3154, 24, 2), 8)
            Form2.L4G = "0"
            Form2.L4D = ("0")
            Form2.L5G = binval(Mid$(TRAME_3153, 27, 2), 8)
            Form2.L5D = binval(Mid$(TRAME_3152, 24, 3), 1)
            Form2.L6G = "0"
            Form2.L6D = "0"
            Form2.L7G = "0"
            Form2.L7D = binval(Mid$(TRAME_3153, 27, 2), 7)
            Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)
            Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)
            Form2.L9G = "0"
            Form2.L9D = binval(Mid$(TRAME_3154, 24, 2), 7)
            Form2.L10G = "0"
            Form2.L10D = binval(Mid$(TRAME_3153, 24, 2), 2)
            Form2.L11G = "0"
            Form2.L11D = binval(Mid$(TRAME_3153, 27, 2), 2)
            Form2.L12G = "0"
            Form2.L12D = binval(Mid$(TRAME_3153, 24, 2), 8)
            Form2.L13G = "0"
            Form2.L13D = binval(Mid$(TRAME_3153, 24, 2), 5)
            Form2.L14G = "0"
            Form2.L14D = "0"
            Form2.L15G = "0"
            Form2.L15D = "0"
            Form2.L16G = "0"
            Form2.L16D = "0"
            Form2.L17G = "0"
            Form2.L17D = "0"
            Form2.L18G = binval(Mid(TRAME_3153, 30, 2), 5)
            Form2.L18D = "0"
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            Form2.L20D = "0"
            '\\\
        End If
    End Sub
    '////////////////////////
    '*          K
    '/////////////////////////
    Public Sub OUTPUT_FICHE_40(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' Only clicks in column 4 send anything. Row 0 sends 024547, whose middle byte matches the
        ' row's 45 code.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then write_trame("024547")

        ' Row 1 (code 3F) sends 023F41. Clicks on any other row or column do nothing.
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then write_trame("023F41")
    End Sub
    '********************************************
    '*          KEY
    '********************************************
    Public Sub key_fiche_40()
        '****************************************
        '*           mode 40_1                  *
        '****************************************
        If Form2.key_c = "G01*" Then
            Beep()
            ' Clearing key_c to a space consumes the key, so the later tests in this call and the
            ' next call do not act on it again. At most one branch runs per call.
            Form2.key_c = " "
            ' Fill_Fiche_40_F reads this text to choose the 40-1 flag mapping.
            Form2.ComboBox1.Text = ("40-1")
        End If
        '****************************************
        '*           mode 40_2                  *
        '****************************************
        If Form2.key_c = "G02*" Then
            Beep()
            Form2.key_c = " "
            Form2.ComboBox1.Text = ("40-2")
        End If
        '****************************************
        '*       SOUS DIAG 2540 OR 2550         *
        '****************************************
        If Form2.key_c = "G41*" Then
            ' G41, G72 and G73 only beep and clear the key; they change nothing else.
            Beep()
            Form2.key_c = " "
        End If
        '**************************************
        '*     GPL CONTACT                    *
        '**************************************
        If Form2.key_c = "G72*" Then
            Beep()
            Form2.key_c = " "
        End If
        '**************************************
        '*     GPL                            *
        '**************************************
        If Form2.key_c = "G73*" Then
            Beep()
            Form2.key_c = " "
        End If
        '
    End Sub
End Module
