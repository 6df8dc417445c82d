''' <summary>
''' Runs one diagnostic sheet for the unit at address 2F. Init_Fiche_39 opens a 9600-baud session,
''' reads the keyword reply and the 3150 identification frame, then restarts the form timers and
''' fills the header text boxes. Tree_Fiche_39 builds the labelled tree nodes and grid rows once,
''' and Fill_Fiche_39_F later overwrites them by fixed index from freshly read 3150, 3152 and 3251
''' frames, so both must keep the same node and row order. OUTPUT_FICHE_39 and key_fiche_39 send
''' fixed command frames, chosen by the clicked row of the operations grid or by a key code held on
''' Form2. State is shared through Form2 and the variables keywords, TRAME_ID, TRAME_3152 and
''' TRAME_3251.
''' </summary>
Module Fiche_39
    Public Sub Init_Fiche_39()


        ' Timer4A is given a 1 s period and Timer5A a 2 s period here, but neither is enabled
        ' until the session has been opened further down.
        Form2.Timer4A.Interval = 1000
        Form2.Timer5A.Interval = 2000
        ' Timers 1 and 2 are switched off before the handshake and switched back on only after the
        ' identification frame has been read, so nothing they drive runs while the session is
        ' still being opened.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' word1 comes from init_a for address 2F and is passed with the baud rate and the same
        ' address to dialog; the address must agree with the "2F" later shown in TextBox_Ad.
        word1 = init_a("2F")
        dialog(9600, "2F", word1)


        ' The fixed pauses (0.3 s, then wait_00, then 5 s) come before the prompt-terminated
        ' keyword line is read, so they decide when read_line_obd2 starts waiting for "> ".
        Threading.Thread.Sleep(300)
        wait_00()
        Threading.Thread.Sleep(5000)
        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)
        ' idcom keeps this first identification read; Fill_Fiche_39_F reads the same frame again
        ' into TRAME_ID rather than reusing this value.
        idcom = read_trame_id_2F_3150()


        ' The timers restart only after every call above has returned; an exception in any of them
        ' leaves all four timers off.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True

        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True


        ' These header values are fixed labels for this sheet; only TextBox_Kw shows data read
        ' from the unit.
        Form2.TextBox7.Text = "1TIR"
        Form2.ComboBox_Soft.Text = "TIR ISO-8"
        Form2.TextBox_Ad.Text = "2F"

        ' keywords is shown exactly as returned, with no length check, so an empty read leaves the
        ' box blank.
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "9600,N,8,1"

    End Sub
    ''' <summary>
    ''' Must run on an empty TREE_OBD and empty grids: the three root nodes added first put the
    ''' 3150, 3152 and 3251 nodes at root indices 3, 4 and 5, and Fill_Fiche_39_F reaches them and
    ''' the grid rows only by those indices. A second call would append another full set, and the
    ''' fill would keep writing into the first one.
    ''' </summary>
    Public Sub Tree_Fiche_39()
        Form2.TREE_OBD.Nodes.Add("Addres: 2F")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 94")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 94")

        '-------------------------------------- Trame 3150 initial------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' The twelve children here, index 0 to 11, line up one-to-one with the twelve Grid_OBD_ID
        ' rows below and with the twelve Mid extractions in Fill_Fiche_39_F.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Antidemarrage type:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Other:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Day:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Month:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Year:")

        '-------------------------------------- Trame 3150 Grid------------------------------------------
        Form2.Grid_OBD_ID.Rows.Add("0", "No Renault", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "No Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Antidemarrage type", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "-", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "No Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "No Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Version Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "No Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "Other", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("9", "Day", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("10", "Month", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("11", "Year", "-", "-")


        '-------------------------------------- Trame 3152 ------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat1:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("+ACC: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("+APC: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("ARR:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("AVG:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("AVD:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("COMVER:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("COMDEV:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Apprentisage ou resynchro en cours:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Open: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Derniere commande ouvrants:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Premiere clé apris ou resynchonisée:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Type infrarouge recu:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Bon code:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Trame ou bon format:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Antivol:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat4:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("LED verlog:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("0V Apres TIR:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Relevage automatique LVE:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Autorisation LVE:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Motor Locking: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Motor Opening: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Logic Fermeture:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Logic Ouverture:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat5:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Antiscan en course:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Relecture ack OK:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Relecture ligne verlog OK:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Ligne verlog:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat6:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat7:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Open: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Opening: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Door closed: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Door cloded: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Opening 0 signal: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("Reclosing: (&B)   ")
        Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes.Add("-:")

        '-------------------------------------- Trame 3152 Grid------------------------------------------
        Form2.Grid_OBD_ET.Rows.Add("0", "+ACC: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("1", "+APC: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("2", "OPEN: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("3", "OPENING: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("4", "CLOSING: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("5", "Open: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("6", "Opening: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("7", "Door closed: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("8", "Door cloded: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("9", "Opening 0 signal: (&B)", "-", "-")
        Form2.Grid_OBD_ET.Rows.Add("10", "Reclosing: (&B)", "-", "-")

        '-------------------------------------- Trame 3251------------------------------------------
        Form2.TREE_OBD.Nodes.Add("Trame 3251:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT1:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("HAYON:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("ACC:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("APC:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("ARR:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("AVG:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("AVD:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("COMVER:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("COMDEF:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("RESYNCHRO:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("APPRENTISAGE TELECOMMANDE:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("SOURCE COMMAND:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("LAST COMMAND:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("FIRST KEY:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("TYPE IR:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("CODE OK:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("FRAME OK:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT3:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("FIRST KEY:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("EN COURS APPRENTISAGE TR:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("ANTIVOL:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("MODE PROTEGE FORCE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("APPRENTISAGE TR:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("CODE CLE VALIDE:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("CODE CLE RECU:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("CLE ABSENTE:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT4:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("LED VERLOG:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("0V APRES TIR:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("RELEVAGE LVE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("AUTORISATION LVE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("MOTEUR FERMETURE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("MOTEUR OUVERTURE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("LOGIQUE FERMETURE:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("LOGIQUE OUVERTURE:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("ETAT5:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("ANTISCAN:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("INTEROGGATION CLÉ:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("RELECTURE ACK OK:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("RELECTURE VERLOG OK:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("RESERVE VERDEM:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("ENTREE LIGNE DIAG:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("TENSION BATTERY OK:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("LINE VERLOG:")

        '-------------------------------------- Operations------------------------------------------
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")

        ' Codes mostly come in pairs ending 01 and 00, the 00 row labelled STATUS or "-"; rows
        ' 24-26 and 29-31 instead hold three variants each.
        Form2.Grid_OBD_Op.Rows.Add("612101", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("612100", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("610001", "PLAFONNIER", "-")
        Form2.Grid_OBD_Op.Rows.Add("610000", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("610201", "LED VERLOG", "-")
        Form2.Grid_OBD_Op.Rows.Add("610200", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("610501", "OPEN DOORS", "-")
        Form2.Grid_OBD_Op.Rows.Add("610500", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("610601", "CLOSE DOORS", "-")
        Form2.Grid_OBD_Op.Rows.Add("610600", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("610301", "COMMANDE LOGIC OUVERTURE", "-")
        Form2.Grid_OBD_Op.Rows.Add("610300", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("610A01", "AUTORISATION WINDOWS LVE", "-")
        Form2.Grid_OBD_Op.Rows.Add("610A00", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("610B01", "RELEVAGE WINDOWS LVE", "-")
        Form2.Grid_OBD_Op.Rows.Add("610B00", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("610401", "COMMANDE LOGIC FERMETURE", "-")
        Form2.Grid_OBD_Op.Rows.Add("610400", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("610901", "0V APRES TIR", "-")
        Form2.Grid_OBD_Op.Rows.Add("610900", "STATUS", "-")

        Form2.Grid_OBD_Op.Rows.Add("400501", "TEMPORASATION PLAFONNIER ACTIVEE", "-")
        Form2.Grid_OBD_Op.Rows.Add("400500", "TEMPORASATION PLAFONNIER DESACTIVEE", "-")
        Form2.Grid_OBD_Op.Rows.Add("400101", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400102", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400100", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400201", "VERLOG1", "-")
        Form2.Grid_OBD_Op.Rows.Add("400200", "VERLOG2", "-")
        Form2.Grid_OBD_Op.Rows.Add("402001", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("402002", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("402003", "-", "-")
        ' This code is four bytes instead of three, and its frame in OUTPUT_FICHE_39 is one byte
        ' longer to match.
        Form2.Grid_OBD_Op.Rows.Add("40110101", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("40110100", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400401", "-", "-")
        Form2.Grid_OBD_Op.Rows.Add("400400", "-", "-")


    End Sub

    ''' <summary>
    ''' Re-reads all three frames from the unit on every call and copies fixed-position substrings
    ''' into the nodes and rows built by Tree_Fiche_39. Positions are 1-based character offsets for
    ''' Mid, and the byte fields start every three characters (24, 27, 30 and so on).
    ''' </summary>
    Public Sub Fill_Fiche_39_F()
        '-------------------------------------- Id- Numbers------------------------------------------
        TRAME_ID = read_trame_id_2F_3150()

        ' Frames of ten characters or fewer, including an empty read, skip this whole block and
        ' leave the previous tree and grid values in place. A longer but truncated frame is still
        ' used; Mid returns an empty string when the start is past the end, so missing fields show
        ' blank instead of raising an error.
        If Len(TRAME_ID) > 10 Then

            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID
            ' Starts and widths are fixed: the 14-character value from position 24 covers 24 to
            ' 37, and the next field starts at 39, skipping the character at 38.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "No Renault:   " & Mid(TRAME_ID, 24, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "No Supplier:   " & Mid(TRAME_ID, 39, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Antidemarrage type:   " & Mid(TRAME_ID, 42, 1)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "-:   " & Mid(TRAME_ID, 43, 1)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "No Hardware:   " & Mid(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "No Program:   " & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Version Program:   " & Mid(TRAME_ID, 69, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "No Calibration:   " & Mid(TRAME_ID, 75, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Other:   " & Mid(TRAME_ID, 80, 13)
            ' Day, month and year are the two-character fields at 117, 120 and 123, so a frame
            ' needs at least 124 characters for all three to appear.
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Day:   " & Mid(TRAME_ID, 117, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Month:   " & Mid(TRAME_ID, 120, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "Year:   " & Mid(TRAME_ID, 123, 2)

            ' The grid repeats exactly the Mid calls used for the tree above; a position changed
            ' in one list must be changed in the other.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 24, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 39, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 42, 1)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 43, 1)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 45, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 48, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 69, 5)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 75, 5)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(TRAME_ID, 80, 13)
            Form2.Grid_OBD_ID.Rows(9).Cells(2).Value = Mid(TRAME_ID, 117, 2)
            Form2.Grid_OBD_ID.Rows(10).Cells(2).Value = Mid(TRAME_ID, 120, 2)
            Form2.Grid_OBD_ID.Rows(11).Cells(2).Value = Mid(TRAME_ID, 123, 2)

        End If

        '-------------------------------------- Trame 3152------------------------------------------
        TRAME_3152 = read_trame_2F_3152()

        ' Same length rule as the 3150 block; when it fails, the tree, the grid and every L output
        ' keep their last values.
        If Len(TRAME_3152) > 10 Then

            Form2.TREE_OBD.Nodes(4).Text = "Trame 3152: " & TRAME_3152
            ' Each status byte is the two characters at 24, 27, 30, 33, 36, 39 or 42; the parent
            ' node shows the raw byte and each child shows binval of that byte for positions 1 to
            ' 8.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Etat1:   " & Mid(TRAME_3152, 24, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(0).Text = "+ACC: (&B)   " & binval(Mid(TRAME_3152, 24, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(1).Text = "+APC: (&B)   " & binval(Mid(TRAME_3152, 24, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(2).Text = "ARR:" & binval(Mid(TRAME_3152, 24, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(3).Text = "AVG:" & binval(Mid(TRAME_3152, 24, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(4).Text = "AVD:" & binval(Mid(TRAME_3152, 24, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(5).Text = "COMVER:" & binval(Mid(TRAME_3152, 24, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(6).Text = "COMDEV:" & binval(Mid(TRAME_3152, 24, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes(7).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 24, 2), 8)

            ' Grid rows 0 and 1 repeat Etat1 positions 1 and 2, the same values shown on the first
            ' two child nodes.
            Form2.Grid_OBD_ET.Rows(0).Cells(2).Value = binval(Mid(TRAME_3152, 24, 2), 1)
            Form2.Grid_OBD_ET.Rows(1).Cells(2).Value = binval(Mid(TRAME_3152, 24, 2), 2)

            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Etat2:   " & Mid(TRAME_3152, 27, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(0).Text = "Apprentisage ou resynchro en cours:" & binval(Mid(TRAME_3152, 27, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(1).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 27, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(2).Text = "Open: (&B)   " & binval(Mid(TRAME_3152, 27, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(3).Text = "Derniere commande ouvrants:" & binval(Mid(TRAME_3152, 27, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(4).Text = "Premiere clé apris ou resynchonisée:" & binval(Mid(TRAME_3152, 27, 3), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(5).Text = "Type infrarouge recu:" & binval(Mid(TRAME_3152, 27, 3), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(6).Text = "Bon code:" & binval(Mid(TRAME_3152, 27, 3), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes(7).Text = "Trame ou bon format:" & binval(Mid(TRAME_3152, 27, 3), 8)
            Form2.Grid_OBD_ET.Rows(2).Cells(2).Value = binval(Mid(TRAME_3152, 27, 3), 3)


            ' Etat3 is written only to the tree; no grid row or L output reads this byte.
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Etat3:   " & Mid(TRAME_3152, 30, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(0).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 30, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(1).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 30, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(2).Text = "Antivol:  " & binval(Mid(TRAME_3152, 30, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(3).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 30, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(4).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 30, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(5).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 30, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(6).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 30, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes(7).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 30, 2), 8)


            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "Etat4:   " & Mid(TRAME_3152, 33, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(0).Text = "LED verlog:" & binval(Mid(TRAME_3152, 33, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(1).Text = "0V Apres TIR:" & binval(Mid(TRAME_3152, 33, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(2).Text = "Relevage automatique LVE:" & binval(Mid(TRAME_3152, 33, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(3).Text = "Autorisation LVE:" & binval(Mid(TRAME_3152, 33, 2), 4)
            ' These labels replace the "Motor Locking" and "Motor Opening" texts set by
            ' Tree_Fiche_39, so after the first fill the nodes read "Locking" and "Opening".
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(4).Text = "Locking: (&B)   " & binval(Mid(TRAME_3152, 33, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(5).Text = "Opening: (&B)   " & binval(Mid(TRAME_3152, 33, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(6).Text = "Logic Fermeture:" & binval(Mid(TRAME_3152, 33, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes(7).Text = "Logic Ouverture:" & binval(Mid(TRAME_3152, 33, 2), 8)

            ' Grid rows 3 and 4 take positions 5 and 6 of Etat4.
            Form2.Grid_OBD_ET.Rows(3).Cells(2).Value = binval(Mid(TRAME_3152, 33, 2), 5)
            Form2.Grid_OBD_ET.Rows(4).Cells(2).Value = binval(Mid(TRAME_3152, 33, 2), 6)

            ' Etat5 here and Etat6 below feed only the tree.
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "Etat5:   " & Mid(TRAME_3152, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(0).Text = "Antiscan en course:" & binval(Mid(TRAME_3152, 36, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(1).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 36, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(2).Text = "Relecture ack OK" & binval(Mid(TRAME_3152, 36, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(3).Text = "Relecture ligne verlog OK:" & binval(Mid(TRAME_3152, 36, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(4).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 36, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(5).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 36, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(6).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 36, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes(7).Text = "Ligne verlog:" & binval(Mid(TRAME_3152, 36, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "Etat6:   " & Mid(TRAME_3152, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(0).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 39, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(1).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 39, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(2).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 39, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(3).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 39, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(4).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 39, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(5).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 39, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(6).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 39, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(5).Nodes(7).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 39, 2), 8)

            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "Etat7:   " & Mid(TRAME_3152, 42, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(0).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 42, 2), 1)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(1).Text = "Open: (&B)   " & binval(Mid(TRAME_3152, 42, 2), 2)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(2).Text = "Opening: (&B)   " & binval(Mid(TRAME_3152, 42, 2), 3)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(3).Text = "Door closed: (&B)   " & binval(Mid(TRAME_3152, 42, 2), 4)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(4).Text = "Door cloded: (&B)   " & binval(Mid(TRAME_3152, 42, 2), 5)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(5).Text = "Opening 0 signal: (&B)   " & binval(Mid(TRAME_3152, 42, 2), 6)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(6).Text = "Reclosing: (&B)   " & binval(Mid(TRAME_3152, 42, 2), 7)
            Form2.TREE_OBD.Nodes(4).Nodes(6).Nodes(7).Text = "-: (&B)   " & binval(Mid(TRAME_3152, 42, 2), 8)

            ' Grid rows 5 to 10 take Etat7 positions 2 to 7 in order, so the row index is the
            ' position plus 3; for example row 8 holds position 5.
            Form2.Grid_OBD_ET.Rows(5).Cells(2).Value = binval(Mid(TRAME_3152, 42, 2), 2)
            Form2.Grid_OBD_ET.Rows(6).Cells(2).Value = binval(Mid(TRAME_3152, 42, 2), 3)
            Form2.Grid_OBD_ET.Rows(7).Cells(2).Value = binval(Mid(TRAME_3152, 42, 2), 4)
            Form2.Grid_OBD_ET.Rows(8).Cells(2).Value = binval(Mid(TRAME_3152, 42, 2), 5)
            Form2.Grid_OBD_ET.Rows(9).Cells(2).Value = binval(Mid(TRAME_3152, 42, 2), 6)
            Form2.Grid_OBD_ET.Rows(10).Cells(2).Value = binval(Mid(TRAME_3152, 42, 2), 7)

            '*************************************** Trame 3152  Output **********************************************


            Form2.L1G = "0"
            ' Forty output fields, a G and a D for each of twenty lines, are reset on every 3152
            ' read that passes the length check: all are the text "0" except L1D, which is always
            ' "1", and six fields set from status bits.
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"
            ' L5G and L5D take Etat1 positions 2 and 1, the same values as grid rows 1 and 0.
            Form2.L5G = binval(Mid(TRAME_3152, 24, 2), 2)
            Form2.L5D = binval(Mid(TRAME_3152, 24, 2), 1)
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
            ' L14G takes Etat2 position 3.
            Form2.L14G = binval(Mid(TRAME_3152, 27, 2), 3)
            Form2.L14D = "0"
            Form2.L15G = "0"
            Form2.L15D = "0"
            ' L16G and L16D take Etat4 positions 6 and 5, the same values as grid rows 4 and 3.
            Form2.L16G = binval(Mid(TRAME_3152, 33, 2), 6)
            Form2.L16D = binval(Mid(TRAME_3152, 33, 2), 5)
            Form2.L17G = "0"
            Form2.L17D = "0"
            ' L18G takes Etat7 position 2, the value also held by grid row 5.
            Form2.L18G = binval(Mid(TRAME_3152, 42, 2), 2)
            Form2.L18D = "0"
            Form2.L19G = "0"
            Form2.L19D = "0"
            Form2.L20G = "0"
            Form2.L20D = "0"

        End If
        '-------------------------------------- Trame 3251------------------------------------------
        TRAME_3251 = read_trame_2F_3251()
        ' The 3251 frame has no length check and is not split into fields: whatever comes back,
        ' even empty, becomes the root node text, and the child nodes keep their labels.
        Form2.TREE_OBD.Nodes(5).Text = "Trame 3251: " & TRAME_3251
        ' The box is cleared and rebuilt with TRAME_ID, TRAME_3152 and TRAME_3251, each followed
        ' by CR-LF; frames that failed the length checks above still appear here exactly as read.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_ID & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3152 & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3251 & vbCrLf
    End Sub
    ''' <summary>
    ''' Handles a cell click on the operations grid: only column index 4 acts, and the row index
    ''' selects one fixed frame for write_trame. Rows 0 to 35 each have exactly one frame, so a
    ''' click on any other row or column sends nothing, and since the row tests are distinct at most
    ''' one frame goes out per click. Each frame contains the first-column code of the same row
    ''' built by Tree_Fiche_39, so rows and frames must be kept in step.
    ''' </summary>
    Public Sub OUTPUT_FICHE_39(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        '----------------------------------------------------------------------------------------------
        ' Ecriture
        '----------------------------------------------------------------------------------------------

        If (e.ColumnIndex = 4 And e.RowIndex = 0) Then write_trame("024547")
        ' Rows 0 and 1 carry the one-byte codes 45 and 3F, so their frames are three bytes long
        ' instead of five.
        If (e.ColumnIndex = 4 And e.RowIndex = 1) Then write_trame("023F41")

        ' Rows 2 to 21 are the 61xx pairs: the 01 row of each pair and the 00 row below it differ
        ' only in the fourth byte and the final byte of the frame.
        If (e.ColumnIndex = 4 And e.RowIndex = 2) Then write_trame("0461210187")
        If (e.ColumnIndex = 4 And e.RowIndex = 3) Then write_trame("0461210086")
        If (e.ColumnIndex = 4 And e.RowIndex = 4) Then write_trame("0461000166")
        If (e.ColumnIndex = 4 And e.RowIndex = 5) Then write_trame("0461000065")

        If (e.ColumnIndex = 4 And e.RowIndex = 6) Then write_trame("0461020168")
        If (e.ColumnIndex = 4 And e.RowIndex = 7) Then write_trame("0461020067")
        If (e.ColumnIndex = 4 And e.RowIndex = 8) Then write_trame("046105016B")
        If (e.ColumnIndex = 4 And e.RowIndex = 9) Then write_trame("046105006A")
        If (e.ColumnIndex = 4 And e.RowIndex = 10) Then write_trame("046106016C")
        If (e.ColumnIndex = 4 And e.RowIndex = 11) Then write_trame("046106006B")

        If (e.ColumnIndex = 4 And e.RowIndex = 12) Then write_trame("0461030169")
        If (e.ColumnIndex = 4 And e.RowIndex = 13) Then write_trame("0461030068")

        If (e.ColumnIndex = 4 And e.RowIndex = 14) Then write_trame("04610A0170")
        If (e.ColumnIndex = 4 And e.RowIndex = 15) Then write_trame("04610A006F")
        If (e.ColumnIndex = 4 And e.RowIndex = 16) Then write_trame("04610B0171")
        If (e.ColumnIndex = 4 And e.RowIndex = 17) Then write_trame("04610B0070")

        If (e.ColumnIndex = 4 And e.RowIndex = 18) Then write_trame("046104016A")
        If (e.ColumnIndex = 4 And e.RowIndex = 19) Then write_trame("0461040069")

        If (e.ColumnIndex = 4 And e.RowIndex = 20) Then write_trame("046109016F")
        If (e.ColumnIndex = 4 And e.RowIndex = 21) Then write_trame("046109006E")

        ' Rows 22 to 35 send the 40xx codes, in the same order as they were added to Grid_OBD_Op.
        If (e.ColumnIndex = 4 And e.RowIndex = 22) Then write_trame("044005014A")
        If (e.ColumnIndex = 4 And e.RowIndex = 23) Then write_trame("0440050049")
        If (e.ColumnIndex = 4 And e.RowIndex = 24) Then write_trame("0440010146")
        If (e.ColumnIndex = 4 And e.RowIndex = 25) Then write_trame("0440010247")
        If (e.ColumnIndex = 4 And e.RowIndex = 26) Then write_trame("0440010045")

        If (e.ColumnIndex = 4 And e.RowIndex = 27) Then write_trame("0440020147")
        If (e.ColumnIndex = 4 And e.RowIndex = 28) Then write_trame("0440020046")

        If (e.ColumnIndex = 4 And e.RowIndex = 29) Then write_trame("0440200165")
        If (e.ColumnIndex = 4 And e.RowIndex = 30) Then write_trame("0440200266")
        If (e.ColumnIndex = 4 And e.RowIndex = 31) Then write_trame("0440200367")

        ' Rows 32 and 33 carry four code bytes, so their frames are six bytes long.
        If (e.ColumnIndex = 4 And e.RowIndex = 32) Then write_trame("054011010158")
        If (e.ColumnIndex = 4 And e.RowIndex = 33) Then write_trame("054011010057")


        If (e.ColumnIndex = 4 And e.RowIndex = 34) Then write_trame("0440040149")
        If (e.ColumnIndex = 4 And e.RowIndex = 35) Then write_trame("0440040048")

    End Sub
    ''' <summary>
    ''' Turns a pending key code in Form2.key_c into a command frame: a matching code beeps, resets
    ''' key_c to a single space so the same key is not sent again on the next call, and writes one
    ''' frame. Because key_c is reset before the later tests run, at most one frame is sent per
    ''' call; an unmatched code stays in key_c. Each frame here is one that a row of OUTPUT_FICHE_39
    ''' also sends.
    ''' </summary>
    Public Sub key_fiche_39()
        ' G01 here and G03 below both send the row 5 frame, code 610000 labelled STATUS.
        If Form2.key_c = "G01*" Then
            Beep() : Form2.key_c = " " : write_trame("0461000065")
        End If

        If Form2.key_c = "G03*" Then
            Beep() : Form2.key_c = " " : write_trame("0461000065")
        End If

        ' G08 sends the row 8 frame (610501, OPEN DOORS) and G09 below sends the row 10 frame
        ' (610601, CLOSE DOORS).
        If Form2.key_c = "G08*" Then
            Beep() : Form2.key_c = " " : write_trame("046105016B")
        End If

        If Form2.key_c = "G09*" Then
            Beep() : Form2.key_c = " " : write_trame("046106016C")
        End If

        ' G15 sends the row 16 frame, code 610B01 labelled RELEVAGE WINDOWS LVE.
        If Form2.key_c = "G15*" Then
            Beep() : Form2.key_c = " " : write_trame("04610B0171")
        End If

    End Sub

End Module
