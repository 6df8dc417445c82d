''' <summary>
''' Connects to the unit at code "34" and shows what it reports. Init_Fiche_41 opens a 9600 baud
''' session, reads the keyword reply and shows code and keywords, pausing Timer1 and Timer2 during
''' the exchange and starting all four timers afterwards. Tree_Fiche_41 builds the label tree and
''' the operations grid. Fill_Fiche_41_F then reads three frames, writes them into that tree and
''' sets the L*G/L*D indicator values from the strings flgp1, etain1 and etain3. Fill finds tree
''' nodes by position, so Tree must run first, on an empty tree.
''' </summary>
Module Fiche_41
    Public Sub Init_Fiche_41()
        ' Intervals are in milliseconds: 2 s and 4 s. They are set before these two timers are
        ' enabled again further down.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay off during the exchange below, so their ticks cannot fire until
        ' they are enabled again at the end.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' The value built from code "34" goes to dialog along with the same code and a 9600 baud
        ' rate.
        word1 = init_a("34")
        dialog(9600, "34", word1)
        ' A 300 ms pause comes before wait_00 and the keyword read.
        System.Threading.Thread.Sleep(300)
        wait_00()
        ' The text read here, with "> " passed to read_line_obd2, is what TextBox_Kw shows at the
        ' end.
        keywords = read_line_obd2("> ")
        System.Threading.Thread.Sleep(50)
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "34"
        Form2.TextBox_Kw.Text = keywords
    End Sub

    'remplissage des TNP et "Grids"
    Public Sub Tree_Fiche_41()
        ' Root nodes are added in a fixed order: 0 address, 1 and 2 keyword labels, 3 frame 3150,
        ' 4 frame 3151, 5 frame 3152. Fill_Fiche_41_F uses these indexes, so a non-empty tree or a
        ' changed order would make it write to the wrong nodes.
        Form2.TREE_OBD.Nodes.Add("Addres: 34")
        ' These keyword labels are fixed text, not values read from the unit.
        Form2.TREE_OBD.Nodes.Add("Keyword1: F1")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 37")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' Children 0 to 9 of frame 3150. Fill_Fiche_41_F rewrites only 0 to 6, so Year, Month and
        ' Day keep their bare labels.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Year:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Month:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Day:")
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Output current:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Sektor current:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Traction current:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Traction voltage:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Temperature charger:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Temperature battery:")
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Each of the four groups under frame 3152 gets eight children. Fill_Fiche_41_F changes
        ' only the parent node text, never these children.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etain1:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Connection charger:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Indicator charge:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flgp:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Charging impossible:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Temperature charger:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Battery voltage to high:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Serial link:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Output current:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Max time phase 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Fan CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Fan rotor blocked:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etain3:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Presence 10A Bridge:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Fan slow:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Fan confirmed:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Start voltage:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Start current:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Infoceve:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        ' Each row holds a code, a description and "-" in the third column.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("4001", "Repair date prog YY MM DD", "-")
        Form2.Grid_OBD_Op.Rows.Add("-", "High speed fan", "-")
        Form2.Grid_OBD_Op.Rows.Add("-", "Slow speed fan", "-")
        Form2.Grid_OBD_Op.Rows.Add("-", "Signal light", "-")

    End Sub

    'Lecture des OBD et remplissage des valeurs dans les TNP et Grids
    Public Sub Fill_Fiche_41_F()
        'Lecture trame 3150 et remplissage du TNP
        TRAME_ID = read_trame_id_ae3150()
        ' Replies of 10 characters or fewer leave the old node text in place. A longer but short
        ' reply still passes: with 30 characters, Mid(TRAME_ID, 36, 14) starts past the end and
        ' gives an empty ECU field.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150:" & TRAME_ID
            ' Positions count from 1. ECU covers characters 36 to 49, Program 28 to 41, Version 43
            ' to 47 and Calibration 49 to 53.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:" & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Diag:" & Mid(TRAME_ID, 13, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:" & Mid(TRAME_ID, 16, 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Hardware:" & Mid(TRAME_ID, 20, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Program:" & Mid(TRAME_ID, 28, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version:" & Mid(TRAME_ID, 43, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Calibration:" & Mid(TRAME_ID, 49, 5)
        End If

        'Lecture des valeurs de la trame AE3151 et remplissage du TNP
        TRAME_3151 = read_trame_ae3151()
        If Len(TRAME_3151) > 10 Then
            ' Only the parent label shows the frame. Its six children keep their labels.
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:" & TRAME_3151
        End If

        'Lecture des valeurs de la trame 3152 et remplissage du TNP
        TRAME_3152 = read_trame_ae3152()
        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:" & TRAME_3152
        End If

        'etat des LEDs

        Form2.L1G = "0"
        ' The first indicator pair is fixed at left "0", right "1".
        Form2.L1D = "1"

        Form2.L2G = "0"
        Form2.L2D = "0"
        Form2.L3G = "0"
        Form2.L3D = "0"
        Form2.L4G = "0"
        Form2.L4D = "0"

        Form2.L5G = "0"
        ' This takes the fifth character of flgp1, which this module never assigns. If flgp1 is
        ' shorter, Mid returns an empty string.
        Form2.L5D = Mid(flgp1, 5, 1)
        Form2.L6G = "0"
        Form2.L6D = Mid(flgp1, 4, 1)
        Form2.L7G = "0"
        Form2.L7D = "0"
        Form2.L8G = "0"
        Form2.L8D = "0"
        Form2.L9G = "0"
        Form2.L9D = "0"
        ' The left indicator of pair 10 uses the second character of flgp1.
        Form2.L10G = Mid(flgp1, 2, 1)
        Form2.L10D = "0"
        ' Pair 11 takes character 1 of etain1, pair 16 takes character 1 of etain3 and pair 18
        ' takes character 5 of etain1, all on the left side.
        Form2.L11G = Mid(etain1, 1, 1)
        Form2.L11D = "0"
        Form2.L12G = "0"
        Form2.L12D = "0"
        Form2.L13G = "0"
        Form2.L13D = "0"
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = Mid(etain3, 1, 1)
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = "0"
        Form2.L18G = Mid(etain1, 5, 1)
        Form2.L18D = "0"
        Form2.L19G = "0"
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"
    End Sub

End Module
