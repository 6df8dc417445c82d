''' <summary>
''' Drives one diagnostic address, 26, over a 10400-baud line. Init_Fiche_56 runs the connection
''' handshake, Tree_Fiche_56 builds an empty label tree and identification grid, and Fill_Fiche_56_F
''' reads the identification frame and writes its fields into both. Fill_Fiche_56_F addresses tree
''' nodes and grid rows by fixed index, so Tree_Fiche_56 must have run first on an empty tree and
''' grid. State passes through module-level variables (word1, keywords, txbyte, TRAME_ID) and Form2
''' controls, not through return values. Within this module only the 2180 branch gets values; the
''' 21A3 to 21C2 branches keep their bare labels.
''' </summary>
Module Fiche_56
    Public Sub Init_Fiche_56()
        Form2.Timer4A.Interval = 4000
        Form2.Timer5A.Interval = 2000

        ' The two timers are stopped before any bytes move and restarted only after the first
        ' identification read, so nothing they drive runs during the handshake.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' The value init_a returns for address "26" goes straight to dialog, together with the
        ' 10400 rate that Fill_Fiche_56_F also shows as the line setting.
        word1 = init_a("26")

        dialog(10400, "26", word1)

        Threading.Thread.Sleep(300)

        wait_00()

        ' The reply read up to the "> " prompt is kept in keywords and shown in TextBox_Kw at the
        ' end.
        keywords = read_line_obd2("> ")

        Threading.Thread.Sleep(50)

        ' 0x70 is the bitwise complement of the keyword 8F listed in the tree (0xFF - 0x8F =
        ' 0x70). In an ISO 14230 slow init, the tester sends keyword 2 back inverted, and this
        ' single byte is that step.
        txbyte = &H70
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)

        Threading.Thread.Sleep(100)

        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & Chr(13) & Chr(10) & " T KW2\ 0x70"

        read_line_obd2("> ")

        ' This first identification request runs before the timers restart, and its result is
        ' dropped. Fill_Fiche_56_F requests the frame again and keeps it.
        read_trame_id_262180()

        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        Form2.ComboBox_Soft.Text = "Immobiliser"
        Form2.TextBox_Ad.Text = "26"
        Form2.TextBox_Kw.Text = keywords
    End Sub

    Public Sub Tree_Fiche_56()

        ' These three nodes land at indexes 0 to 2 only if the tree is empty on entry. Every
        ' Nodes(3) to Nodes(8) below, and in Fill_Fiche_56_F, depends on that count.
        Form2.TREE_OBD.Nodes.Add("Addres: 26")
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")


        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' The children of node 3 follow the same order as grid rows 0 to 8. This lets
        ' Fill_Fiche_56_F write each field to the child and the row with the same index.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration nr:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration sys:")

        ' Column 2 is the cell Fill_Fiche_56_F overwrites. Column 3 keeps its "-".
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Diag", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Calibration nr", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "Calibration sys", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 21A3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Octets 1-3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Octets 4-6:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Octets 7-9:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Octets 10-12:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Octets 13-15:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A4:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Octets 1-4:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Octets 5-6:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Octets 7-8:")

        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        ' Each Etat or FLG group gets eight child labels. The "-:" entries fill unnamed slots, so
        ' the named labels keep their index positions.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Fonctionnement 0V TIR:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Fonctionnement plafonnier:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Type carburant:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Type verlog:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Source antidémarage:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Présence antidémarage:")


        Form2.TREE_OBD.Nodes(6).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Type telecommande:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Type IR:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Apprentisage systeme:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("Apprentisage clés:")

        ' These timing labels are added after Etat1 and Etat2, so they sit at indexes 2 to 6 under
        ' node 6.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Durée déprotection APC:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Durée déprotection APC mode dégradé:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Temporasation antiscan proc manuelle:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Timeout apprentisage clés:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Temps max reconaissance clé transpondeur:")


        Form2.TREE_OBD.Nodes.Add("Trame 21C1:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("+ACC:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("ARR:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("AVG:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("AVD:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("COMVER:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("COMDEV:")

        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Apprentisage ou resynchro en cours:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Apprentisage telecommande:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Source derniere commande ouvrants:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Derniere commande ouvrants:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("1ere cle apprise ou resynchronise:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Type infrarouge recu:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Bon code:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("Trame ou bon format:")

        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("1ere clé apprise:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("En course apprentisage clé:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Antivol:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Mode protege force:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Apprentisage tr:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Code cle valide:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Code cle recu:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("Cle absente:")

        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat4:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Led verlog:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("0v apres TIR:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Relevage automatique LVE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Autorisation LVE:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Moteur fermeture:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Moteur ouverture:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Logique fermeture:")
        Form2.TREE_OBD.Nodes(7).Nodes(3).Nodes.Add("Logique ouverture:")

        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat5:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Antiscan en cours:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Interrogation clé:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Relecture ACK ok:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Relecture ligne verlog ok:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Entrée ligne diag L:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Tension batterie ok-:")
        Form2.TREE_OBD.Nodes(7).Nodes(4).Nodes.Add("Ligne verlog:")

        Form2.TREE_OBD.Nodes.Add("Trame 21C2:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("1 ligne DATA pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("0 ligne DATA pp:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("CC ligne clock PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Retour ACK PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("CC au ligne codée PP:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("C0 ou CC au ligne codée PP-:")

        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("1 ligne DATA pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("0 ligne DATA pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CC ligne clock pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("Retour ack pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CC au + ligne codée pm:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("CO ou CC au 0 ligne codée pm:")


        ' These two counters follow FLGPP1 and FLGPM1, so they sit at indexes 2 and 3 under node
        ' 8.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Nombre de resets au chaud:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Nombre de reco tr avec 1ére lect echoué:")
    End Sub

    Public Sub Fill_Fiche_56_F()

        Form2.TextBox_Bd.Text = "10400,N,8,1"

        ' The frame is stored in the shared TRAME_ID and is also copied into TextBox_Frame at the
        ' end.
        TRAME_ID = read_trame_id_262180()

        ' The guard only requires more than 10 characters. Mid returns a shorter or empty string
        ' when its start lies past the end, so a 20-character reply passes, and every field from
        ' position 42 on shows empty without raising an error.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification) " & TRAME_ID

            ' Positions are 1-based and fixed. Each field is followed by one separator character:
            ' ECU covers 42-43, Diag 45-46, Supplier 48-55, Hardware 57-70, and Program 72-73.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(TRAME_ID, 42, 2)

            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(TRAME_ID, 45, 2)

            ' A width of 8 spans three two-digit groups with two separators. The width of 14 on
            ' the next line spans five.
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(TRAME_ID, 48, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Hardware:  " & Mid(TRAME_ID, 57, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Program:  " & Mid(TRAME_ID, 72, 2)

            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version:  " & Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Calibration:  " & Mid(TRAME_ID, 78, 2)
            ' Calibration sys (node 8, grid row 8) is never written here, so it keeps its
            ' placeholder label and "-".
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration nr:  " & Mid(TRAME_ID, 81, 2)

            ' The grid reuses exactly the positions used for the tree, so tree and grid always
            ' show the same characters.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 42, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 45, 2)

            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 48, 8)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 57, 14)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 72, 2)

            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 75, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 78, 2)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 81, 2)

        End If

        ' Only L1D is set to "1" and the rest to "0". This runs whether or not the length guard
        ' passed.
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
        ' Clearing before appending leaves TextBox_Frame holding exactly TRAME_ID followed by CR
        ' LF, even when the frame is empty.
        Form2.TextBox_Frame.Text = ""

        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_ID & Chr(13) & Chr(10)
    End Sub

End Module
