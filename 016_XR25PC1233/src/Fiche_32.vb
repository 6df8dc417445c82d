' Connects to the module at address 52, reads its identification frame, and shows the decoded
' fields in the form's tree and grids; it also sends configuration frames on request.
' Init_Fiche_32 runs the handshake at 10400 baud and stores the keyword line. Tree_Fiche_32 builds
' the node and row layout that Fill_Fiche_32_F later fills by fixed index, so the tree must be
' built before any fill. OUTPUT_FICHE_32 and key_fiche_32 are two inputs to the same set of write
' frames: one is a grid cell click, the other a key code held in Form2.key_c. All shared state
' lives on Form2 or in module-level variables such as TRAME_ID and keywords.
Imports System.Threading.Thread
Module Fiche_32

    ''' <summary>
    ''' Opens the session with the module at address 52, then records the address, keywords and
    ''' serial settings on the form. It blocks the calling thread while the handshake and the first
    ''' frame read run, so it should only be called once per connection.
    ''' </summary>
    Public Sub Init_Fiche_32()
        Form2.Timer4A.Interval = 2000  'préparation Read_trame après Adress et Kw
        Form2.Timer5A.Interval = 4000
        ' Both timers stay off until the handshake and the first identification read are done;
        ' Timer4A and Timer5A are only switched on after that read, with the intervals set above.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' The value built by init_a for address "52" is passed unchanged to dialog together with
        ' the 10400 baud rate shown in TextBox_Bd below.
        word1 = init_a("52")
        dialog(10400, "52", word1)
        wait_00()
        ' The keyword reply is read up to the "> " prompt and kept in the module-level keywords
        ' string, which TextBox_Kw and the software check below both use.
        keywords = read_line_obd2("> ")
        ' Sleep comes from the imported Thread class and blocks the current thread for 50 ms
        ' before the first frame request.
        Sleep(50)
        ' The returned frame is not kept here; Fill_Fiche_32_F calls read_trame_id_513150 again
        ' and stores the result in TRAME_ID.
        read_trame_id_513150()
        ' The timers are re-enabled only after the frame read, in the reverse of the order in
        ' which they were switched off.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        Form2.TextBox_Ad.Text = "52"
        Form2.TextBox_Kw.Text = keywords
        ' Mid is 1-based, so Mid(keywords, 12, 5) takes five characters from position 12, two hex
        ' pairs with a space between them; the test tries both offset 12 and offset 15 so the pair
        ' is found at either position in the reply.
        If Mid(keywords, 12, 5) = "8A 85" Or Mid(keywords, 15, 5) = "8A 85" Then Form2.ComboBox_Soft.Text = "SYP X56"
        If Mid(keywords, 12, 5) = "8A 85" Or Mid(keywords, 15, 5) = "8A 85" Then Form2.ComboBox_Soft.Text = "SYP X56 PH2"
        ' Display text only; it matches the 10400 baud rate passed to dialog above.
        Form2.TextBox_Bd.Text = "10400,N,8,1"


    End Sub
    ''' <summary>
    ''' Builds the display skeleton that Fill_Fiche_32_F writes into by position: the tree under
    ''' Nodes(3), the rows of Grid_OBD_FP numbered from 0, and the option rows of Grid_OBD_Op.
    ''' Adding, removing or reordering any node or row here shifts the indices used in
    ''' Fill_Fiche_32_F and OUTPUT_FICHE_32, so both must be changed together.
    ''' </summary>
    Public Sub Tree_Fiche_32()
        ' The four top-level nodes take indices 0 to 3; index 3, "Trame 3150:", is the parent of
        ' every decoded group.
        Form2.TREE_OBD.Nodes.Add("Addres: 52")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 8A")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 85")
        Form2.TREE_OBD.Nodes.Add("Trame 3150:")
        ' Children of node 3 are indexed 0 to 11 in the order added here: the test reply, type,
        ' three PROGRAM bytes and ETAT1 to ETAT7.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("RESPONSE TEST CHAINE:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("TYPE:")
        Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes.Add("CODE:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("TYPE:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("VERSION LCD:")
        Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes.Add("LANGUAGE:")
        ' The rows of Grid_OBD_PL are added with dash placeholders and are not updated by
        ' Fill_Fiche_32_F.
        Form2.Grid_OBD_PL.Rows.Add("#02", "-", "-", "-")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("PROGRAM:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("RAZ ODOMETRE:")
        ' The "-:" entries hold positions for bits with no label, so under each byte node the
        ' child at index n-1 is the one Fill_Fiche_32_F fills from bit n.
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("SURVITESSE PROG:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("VERLOG:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("NOMBRE DE CYLINDRES:")
        Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes.Add("-:")
        Form2.Grid_OBD_PL.Rows.Add("#01", "VERLOG", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("#09", "NOMBRE DE CYLINDRES", "-", "-")
        ' Second and third PROGRAM groups become children 3 and 4 of node 3; their labels are
        ' identical, so they are told apart only by index.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("PROGRAM:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("VITESSE:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("MOTEUR:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("UNITS:")
        Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes.Add("-:")
        Form2.Grid_OBD_PL.Rows.Add("#10", "VITESSE", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("-", "MOTEUR", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("-", "UNITS", "-", "-")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("PROGRAM:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("CEINTURE:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("VIDANGE:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("VIDANGE:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("VIDANGE:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("REGIME:")
        Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes.Add("REGIME:")
        Form2.Grid_OBD_PL.Rows.Add("-", "CEINTURE", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("-", "VIDANGE", "-", "-")
        Form2.Grid_OBD_PL.Rows.Add("-", "REGIME", "-", "-")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT1:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("LANTERNES:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("LAVE GLACES:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("HUILE:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("THERMO CONTACT:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("ABS:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("FREIN A MAIN:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("DEF FREINAGE:")
        Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes.Add("PLAQ FREINAGE:")
        ' Rows of Grid_OBD_FP are numbered from 0 in the order added; ETAT1 fills rows 0 to 7, one
        ' row per bit 1 to 8.
        Form2.Grid_OBD_FP.Rows.Add("2D", "LANTERNES", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("19D", "LAVE GLACES", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("10D", "HUILE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("12D", "THERMO CONTACT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("8G", "ABS", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("15G", "FREIN A MAIN", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("19G", "DEF FREINAGE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("20G", "PLAQ FREINAGE", "-", "-")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT2:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("BVA:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("DAV:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("DEF LATERNES:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("DEF STOP D:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("DEF STOP G:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("COA:")
        Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes.Add("-:")
        ' ETAT2 has no row for its unused bit 3, so its six rows (8 to 13) are not in step with
        ' the bit numbers: row 10 receives bit 4.
        Form2.Grid_OBD_FP.Rows.Add("7D", "BVA", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("9G", "DAV", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("2G", "DEF LATERNES", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("3G", "DEF STOP D", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("3D", "DEF STOP G", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("8D", "COA", "-", "-")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT3:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("SURVITESSE ON:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("RAZ ADAC:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("VERLOG 2:") 'CODE D'EFFACEMENT VERLOG 1
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("INJECTION:")
        Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes.Add("-:")
        ' ETAT3 rows 14 to 17 receive bits 3, 5, 6 and 7 of that byte, in that order.
        Form2.Grid_OBD_FP.Rows.Add("14G", "SURVITESSE ON", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("14D", "RAZ ADAC", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("13G", "VERLOG 2", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("7G", "INJECTION", "-", "-")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT4:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("DISCRETION:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("REPETITION:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("DEFILEMENT ADAC:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("COFFRE:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("CAPOT:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("PORTE ARRIERE:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("CHARGE BATTERIE:")
        Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes.Add("-:")
        ' ETAT4 rows 18 to 24 receive bits 1 to 7.
        Form2.Grid_OBD_FP.Rows.Add("13D", "DISCRETION", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("15D", "REPETITION", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("2G", "DEFILEMENT ADAC", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("18D", "COFFRE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("18G", "CAPOT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("17D", "PORTE ARRIERE DROITE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("10G", "CHARGE BATTERIE", "-", "-")

        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT5:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("+APC:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("VITESSE 15K/H:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("PORTE ARRIERE GAUCHE:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("PORTE PASSAGER AVANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("PORTE CONDUCTEUR:")
        ' ETAT5 rows 25 to 29 receive bits 1, 2, 6, 7 and 8; bits 3 to 5 have tree placeholders
        ' but no grid row.
        Form2.Grid_OBD_FP.Rows.Add("1G", "+APC", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("11D", "VITESSE 15K/H", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("17G", "PORTE ARRIERE GAUCHE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("16D", "PORTE PASSAGER AVANT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("16G", "PORTE CONDUCTEUR", "-", "-")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT6:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("NIVEAU HUILE CONTACT OUVERT:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("NIVEAU HUILE CONTACT COURT:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("TEMPERATURE HUILE CONTACT OUVERT:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("TEMPERATURE HUILE CONTACT COURT:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("JAUGE CARBURANT CIRCUIT OUVERT:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("TEMPERATURE EAU COURT CIRCUIT:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("PRESENCE DEBIET CARBURANT:")
        Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes.Add("REGIME 500 RPM:")
        ' ETAT6 rows 30 to 37 receive bits 1 to 8 of the byte at position 54.
        Form2.Grid_OBD_FP.Rows.Add("5D", "NIVEAU HUILE CONTACT OUVERT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("5D", "NIVEAU HUILE CONTACT COURT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("4D", "TEMPERATURE HUILE CONTACT OUVERT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("4D", "TEMPERATURE HUILE CONTACT COURT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("5G", "JAUGE CARBURANT CIRCUIT OUVERT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("4G", "TEMPERATURE EAU COURT CIRCUIT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("9D", "PRESENCE DEBIET CARBURANT", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("11G", "REGIME 500 RPM", "-", "-")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ETAT7:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("NIVEAU HUILE:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("TEMPERATURE HUILE:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("TEMPERATURE EAU:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("JAUGE ESSENCE:")
        Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes.Add("DEBIMETRE:")
        ' ETAT7 rows begin at index 38, after the 38 rows above.
        Form2.Grid_OBD_FP.Rows.Add("6D", "NIVEAU HUILE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("4D", "TEMPERATURE HUILE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("4G", "TEMPERATURE EAU", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("6G", "JAUGE ESSENCE", "-", "-")
        Form2.Grid_OBD_FP.Rows.Add("-", "DEBIMETRE", "-", "-")


        ' Each option row has five cells: code, label, current value (column 2), choice list
        ' (column 3) and an action label in column 4; OUTPUT_FICHE_32 reacts to clicks on column
        ' 4.
        Form2.Grid_OBD_Op.Rows.Add("01", "CONFIGURATION LANGUE", "", "", "LANGUE")
        Form2.Grid_OBD_Op.Rows.Add("02", "CONFIGURATION VIDANGE", "", "", "VIDANGE")
        Form2.Grid_OBD_Op.Rows.Add("03", "CONFIGURATION VERLOG", "", "", "VERLOG")
        Form2.Grid_OBD_Op.Rows.Add("04", "CONFIGURATION NOMBRE CYLINDRES", "", "", "CYLINDRES")
        Form2.Grid_OBD_Op.Rows.Add("05", "CONFIGURATION ESSENCE DIESEL", "", "", "FUEL")


        ' Each Dim converts the cell to DataGridViewComboBoxCell, which throws at run time unless
        ' column 3 of Grid_OBD_Op is a combo box column.
        Dim cellLANGUE As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(0).Cells(3)
        Dim cellVIDANGE As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(1).Cells(3)
        Dim cellVERLOG As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(2).Cells(3)
        Dim cellCYLINDRES As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(3).Cells(3)
        Dim cellFUEL As DataGridViewComboBoxCell = Form2.Grid_OBD_Op.Rows(4).Cells(3)

        'ordre des options:
        cellLANGUE.Items.Add("[1] FRANCAIS")
        ' The item texts, including the bracketed prefix, are compared as exact strings in
        ' OUTPUT_FICHE_32, so renaming an item here means changing the matching comparison there.
        cellLANGUE.Items.Add("[3] ANGLAIS")
        cellLANGUE.Items.Add("[5] ALLEMAND")
        cellLANGUE.Items.Add("[7] ITALIEN")
        cellLANGUE.Items.Add("[9] ESPAGNOL")
        cellLANGUE.Items.Add("[11] HOLLANDAIS")

        cellVIDANGE.Items.Add("[1] 7500 KM")
        cellVIDANGE.Items.Add("[2] 10000 KM")
        cellVIDANGE.Items.Add("[4] 12500 KM")
        cellVIDANGE.Items.Add("[8] 15000 KM")
        cellVIDANGE.Items.Add("[16] 17500 KM")
        cellVIDANGE.Items.Add("[32] 20000 KM")

        cellVERLOG.Items.Add("[0] VERLOG 0")
        cellVERLOG.Items.Add("[1] VERLOG 1")

        cellCYLINDRES.Items.Add("[0] 4 CYLINDRES")
        cellCYLINDRES.Items.Add("[2] 6 CYLINDRES")

        cellFUEL.Items.Add("[0] ESSENCE")
        cellFUEL.Items.Add("[1] DIESEL")

        ' Each default must equal one of the item strings added above; a combo cell value that is
        ' not in its Items list raises the grid's DataError event when the cell is shown.
        Form2.Grid_OBD_Op.Rows(0).Cells(3).Value = "[1] FRANCAIS"
        Form2.Grid_OBD_Op.Rows(1).Cells(3).Value = "[1] 7500 KM"
        Form2.Grid_OBD_Op.Rows(2).Cells(3).Value = "[0] VERLOG 0"
        Form2.Grid_OBD_Op.Rows(3).Cells(3).Value = "[0] 4 CYLINDRES"
        Form2.Grid_OBD_Op.Rows(4).Cells(3).Value = "[0] ESSENCE"

        ' These four rows pass only three values, so columns 3 and 4 stay empty; OUTPUT_FICHE_32
        ' handles clicks on rows 5 and 6 only.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4000", "Date d'intervention YY MM AA", "-")

    End Sub
    ''' <summary>
    ''' Reads the identification frame and spreads its bytes over the tree, the grids and the Form2
    ''' L fields. TRAME_ID is read as space-separated hex pairs: the byte fields start at positions
    ''' 24, 27, 30, and so on in steps of 3 up to 57. Single characters at 24, 25, 27 and 28 are
    ''' read as hex digits; the other bytes are split into bits 1 to 8 by binval.
    ''' </summary>
    Public Sub Fill_Fiche_32_F()
        ' The frame is kept in the module-level TRAME_ID, so the last frame read stays available
        ' after this call returns.
        TRAME_ID = read_trame_id_513150()  '---> connaitre le VERLOG
        Dim Ti_CODE As String = ""      '1=JEAGER 2=SAGEM 5=COMBINé
        Dim LCD_VERSION As String = ""  '1=BVM 2=BVA 3=BVM_PH2
        Dim LANGUE As String = ""
        Dim CENTRALE As String = ""
        Dim VIDANGE As String = ""
        Dim VERLOGv As String = ""
        Dim REGIME As String = ""
        Dim OPTION_VIDANGE As String = ""
        Dim OPTION_LANG As String = ""
        Dim F3_F5 As String = ""
        Dim VERSION_VLOG As String = ""


        ' Frames of 40 characters or fewer leave every field as it was; nothing is cleared in that
        ' case.
        If Len(TRAME_ID) > 40 Then
            ' One hex character is converted to a number and formatted as a decimal string; for
            ' example "3" becomes 3 and then "3", giving "LCD BVM PH2". A character that is not a
            ' hex digit makes CDec throw, so these positions must hold hex digits.
            If Format(CDec("&h" & Mid(TRAME_ID, 24, 1)), "#0") = "1" Then LCD_VERSION = "LCD BVM"
            If Format(CDec("&h" & Mid(TRAME_ID, 24, 1)), "#0") = "2" Then LCD_VERSION = "LCD BVA"
            If Format(CDec("&h" & Mid(TRAME_ID, 24, 1)), "#0") = "3" Then LCD_VERSION = "LCD BVM PH2"
            ' The character at position 25 is the second digit of the same byte whose first digit
            ' gave LCD_VERSION; a value of 5 is stored as the text "5".
            If Format(CDec("&h" & Mid(TRAME_ID, 25, 1)), "#0") = "1" Then Ti_CODE = "JEAGER"
            If Format(CDec("&h" & Mid(TRAME_ID, 25, 1)), "#0") = "2" Then Ti_CODE = "SAGEM"
            If Format(CDec("&h" & Mid(TRAME_ID, 25, 1)), "#0") = "5" Then Ti_CODE = "5"
            ' Position 27 is the first digit of the next byte; it uses the same 1/2/3 mapping as
            ' position 24 but fills CENTRALE.
            If Format(CDec("&h" & Mid(TRAME_ID, 27, 1)), "#0") = "1" Then CENTRALE = "LCD BVM"
            If Format(CDec("&h" & Mid(TRAME_ID, 27, 1)), "#0") = "2" Then CENTRALE = "LCD BVA"
            If Format(CDec("&h" & Mid(TRAME_ID, 27, 1)), "#0") = "3" Then CENTRALE = "LCD BVM PH2"
            ' Position 28 selects the language from one hex digit; values with no match leave
            ' LANGUE empty.
            If Format(CDec("&h" & Mid(TRAME_ID, 28, 1)), "#0") = "1" Then LANGUE = "FRANCAIS"
            If Format(CDec("&h" & Mid(TRAME_ID, 28, 1)), "#0") = "3" Then LANGUE = "ANGLAIS"
            If Format(CDec("&h" & Mid(TRAME_ID, 28, 1)), "#0") = "5" Then LANGUE = "ALLEMAND"
            If Format(CDec("&h" & Mid(TRAME_ID, 28, 1)), "#0") = "7" Then LANGUE = "ITALIEN"
            If Format(CDec("&h" & Mid(TRAME_ID, 28, 1)), "#0") = "9" Then LANGUE = "ESPAGNOL"
            ' The "#00" format is needed here: "B" becomes 11, which formats as "11". The other
            ' tests use "#0", so for example "1" gives "1" there but "01" here, which does not
            ' match "11".
            If Format(CDec("&h" & Mid(TRAME_ID, 28, 1)), "#00") = "11" Then LANGUE = "HOLLANDAIS"
            ' The comparisons below treat each binval result as one 0/1 character; bits 3, 4 and 5
            ' of the byte at 36 are joined into a three-character pattern, so for example "011"
            ' gives VIDANGE "15000".
            VERLOGv = binval(Mid(TRAME_ID, 36, 2), 3) & binval(Mid(TRAME_ID, 36, 2), 4) & binval(Mid(TRAME_ID, 36, 2), 5)
            REGIME = binval(Mid(TRAME_ID, 36, 2), 7) & binval(Mid(TRAME_ID, 36, 2), 8)
            ' The patterns "000", "110" and "111" match none of these tests and leave VIDANGE
            ' empty.
            If VERLOGv = "001" Then VIDANGE = "10000"
            If VERLOGv = "010" Then VIDANGE = "12500"
            If VERLOGv = "011" Then VIDANGE = "15000"
            If VERLOGv = "100" Then VIDANGE = "17500"
            If VERLOGv = "101" Then VIDANGE = "20000"
            ' Bits 7 and 8 of the same byte choose OPTION_VIDANGE; "00" leaves it empty, and "11"
            ' gives "5500".
            If REGIME = "01" Then OPTION_VIDANGE = "7000"
            If REGIME = "10" Then OPTION_VIDANGE = "8000"
            If REGIME = "11" Then OPTION_VIDANGE = "5500"
            F3_F5 = binval(Mid(TRAME_ID, 30, 2), 6) 'VERLOG 0 a 1 ; VERLOG 1 a 0
            OPTION_LANG = binval(Mid(TRAME_ID, 33, 2), 5)
            ' Only the language and VIDANGE rows get a current value in column 2; the other option
            ' rows keep whatever they held before.
            Form2.Grid_OBD_Op.Rows(0).Cells(2).Value = LANGUE
            Form2.Grid_OBD_Op.Rows(1).Cells(2).Value = VIDANGE
            '-----------------------------------------------------------------
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_ID

            ' Each group heading shows the raw two-character byte; the child nodes below show the
            ' bits of that byte.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "RESPONSE TEST CHAINE:  " & Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes(0).Text = "TYPE:  " & LCD_VERSION
            Form2.TREE_OBD.Nodes(3).Nodes(0).Nodes(1).Text = "CODE:  " & Ti_CODE
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "TYPE:  " & Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(0).Text = "VERSION LCD:  " & CENTRALE
            Form2.TREE_OBD.Nodes(3).Nodes(1).Nodes(1).Text = "LANGUAGE:  " & LANGUE
            ' The byte at position 30 supplies the RAZ, SURVITESSE, VERLOG and cylinder bits; the
            ' cylinder node shows bits 7 and 8 joined, for example "10".
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "PROGRAM:  " & Mid(TRAME_ID, 30, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(0).Text = "RAZ ODOMETRE:  " & binval(Mid(TRAME_ID, 30, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(2).Text = "SURVITESSE PROG:  " & binval(Mid(TRAME_ID, 30, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(5).Text = "VERLOG:  " & binval(Mid(TRAME_ID, 30, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Nodes(6).Text = "NOMBRE DE CYLINDRES:  " & binval(Mid(TRAME_ID, 30, 2), 7) & binval(Mid(TRAME_ID, 30, 2), 8)
            ' The byte at position 33 fills children 2, 4 and 6 from bits 3, 5 and 7; the
            ' odd-numbered bits are not shown.
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "PROGRAM:  " & Mid(TRAME_ID, 33, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(2).Text = "VITESSE:  " & binval(Mid(TRAME_ID, 33, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(4).Text = "MOTEUR:  " & binval(Mid(TRAME_ID, 33, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Nodes(6).Text = "UNITS:  " & binval(Mid(TRAME_ID, 33, 2), 7)
            ' The byte at position 36 is shown here through the VIDANGE and REGIME values decoded
            ' above, not as raw bits.
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "PROGRAM:  " & Mid(TRAME_ID, 36, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(0).Text = "CEINTURE:" & binval(Mid(TRAME_ID, 36, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(2).Text = "VIDANGE:" & VIDANGE
            Form2.TREE_OBD.Nodes(3).Nodes(4).Nodes(6).Text = "REGIME:" & OPTION_VIDANGE
            ' ETAT1, the byte at position 39, fills tree children 0 to 7 from bits 1 to 8.
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "ETAT1:  " & Mid(TRAME_ID, 39, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(0).Text = "LANTERNES:  " & binval(Mid(TRAME_ID, 39, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(1).Text = "LAVE GLACES:  " & binval(Mid(TRAME_ID, 39, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(2).Text = "HUILE:  " & binval(Mid(TRAME_ID, 39, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(3).Text = "THERMO CONTACT:  " & binval(Mid(TRAME_ID, 39, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(4).Text = "ABS:  " & binval(Mid(TRAME_ID, 39, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(5).Text = "FREIN A MAIN:  " & binval(Mid(TRAME_ID, 39, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(6).Text = "DEF FREINAGE:  " & binval(Mid(TRAME_ID, 39, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Nodes(7).Text = "PLAQ FREINAGE:  " & binval(Mid(TRAME_ID, 39, 2), 8)
            ' The same ETAT1 bits go into column 2 of grid rows 0 to 7, in the row order built in
            ' Tree_Fiche_32.
            Form2.Grid_OBD_FP.Rows(0).Cells(2).Value = binval(Mid(TRAME_ID, 39, 2), 1)
            Form2.Grid_OBD_FP.Rows(1).Cells(2).Value = binval(Mid(TRAME_ID, 39, 2), 2)
            Form2.Grid_OBD_FP.Rows(2).Cells(2).Value = binval(Mid(TRAME_ID, 39, 2), 3)
            Form2.Grid_OBD_FP.Rows(3).Cells(2).Value = binval(Mid(TRAME_ID, 39, 2), 4)
            Form2.Grid_OBD_FP.Rows(4).Cells(2).Value = binval(Mid(TRAME_ID, 39, 2), 5)
            Form2.Grid_OBD_FP.Rows(5).Cells(2).Value = binval(Mid(TRAME_ID, 39, 2), 6)
            Form2.Grid_OBD_FP.Rows(6).Cells(2).Value = binval(Mid(TRAME_ID, 39, 2), 7)
            Form2.Grid_OBD_FP.Rows(7).Cells(2).Value = binval(Mid(TRAME_ID, 39, 2), 8)

            ' ETAT2 is the byte at position 42; bits 3 and 8 are not shown in the tree.
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "ETAT2:" & Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(0).Text = "BVA:  " & binval(Mid(TRAME_ID, 42, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(1).Text = "DAV:  " & binval(Mid(TRAME_ID, 42, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(3).Text = "DEF LATERNES:  " & binval(Mid(TRAME_ID, 42, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(4).Text = "DEF STOP D:  " & binval(Mid(TRAME_ID, 42, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(5).Text = "DEF STOP G:  " & binval(Mid(TRAME_ID, 42, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Nodes(6).Text = "COA:  " & binval(Mid(TRAME_ID, 42, 2), 7)

            ' Grid rows 8 to 13 take bits 1, 2, 4, 5, 6 and 7, following the six ETAT2 rows built
            ' in Tree_Fiche_32.
            Form2.Grid_OBD_FP.Rows(8).Cells(2).Value = binval(Mid(TRAME_ID, 42, 2), 1)
            Form2.Grid_OBD_FP.Rows(9).Cells(2).Value = binval(Mid(TRAME_ID, 42, 2), 2)
            Form2.Grid_OBD_FP.Rows(10).Cells(2).Value = binval(Mid(TRAME_ID, 42, 2), 4)
            Form2.Grid_OBD_FP.Rows(11).Cells(2).Value = binval(Mid(TRAME_ID, 42, 2), 5)
            Form2.Grid_OBD_FP.Rows(12).Cells(2).Value = binval(Mid(TRAME_ID, 42, 2), 6)
            Form2.Grid_OBD_FP.Rows(13).Cells(2).Value = binval(Mid(TRAME_ID, 42, 2), 7)

            ' ETAT3 is the byte at position 45; only bits 3, 5, 6 and 7 are shown, in both the
            ' tree and grid rows 14 to 17.
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "ETAT3:" & Mid(TRAME_ID, 45, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(2).Text = "SURVITESSE ON:  " & binval(Mid(TRAME_ID, 45, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(4).Text = "RAZ ADAC:  " & binval(Mid(TRAME_ID, 45, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(5).Text = "VERLOG 2:  " & binval(Mid(TRAME_ID, 45, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Nodes(6).Text = "INJECTION:  " & binval(Mid(TRAME_ID, 45, 2), 7)

            Form2.Grid_OBD_FP.Rows(14).Cells(2).Value = binval(Mid(TRAME_ID, 45, 2), 3)
            Form2.Grid_OBD_FP.Rows(15).Cells(2).Value = binval(Mid(TRAME_ID, 45, 2), 5)
            Form2.Grid_OBD_FP.Rows(16).Cells(2).Value = binval(Mid(TRAME_ID, 45, 2), 6)
            Form2.Grid_OBD_FP.Rows(17).Cells(2).Value = binval(Mid(TRAME_ID, 45, 2), 7)

            ' ETAT4 is the byte at position 48; bits 1 to 7 fill tree children 0 to 6 and grid
            ' rows 18 to 24.
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "ETAT4:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(0).Text = "DISCRETION:  " & binval(Mid(TRAME_ID, 48, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(1).Text = "REPETITION:  " & binval(Mid(TRAME_ID, 48, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(2).Text = "DEFILEMENT ADAC:  " & binval(Mid(TRAME_ID, 48, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(3).Text = "COFFRE:  " & binval(Mid(TRAME_ID, 48, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(4).Text = "CAPOT:  " & binval(Mid(TRAME_ID, 48, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(5).Text = "PORTE ARRIERE:  " & binval(Mid(TRAME_ID, 48, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Nodes(6).Text = "CHARGE BATTERIE:  " & binval(Mid(TRAME_ID, 48, 2), 7)

            Form2.Grid_OBD_FP.Rows(18).Cells(2).Value = binval(Mid(TRAME_ID, 48, 2), 1)
            Form2.Grid_OBD_FP.Rows(19).Cells(2).Value = binval(Mid(TRAME_ID, 48, 2), 2)
            Form2.Grid_OBD_FP.Rows(20).Cells(2).Value = binval(Mid(TRAME_ID, 48, 2), 3)
            Form2.Grid_OBD_FP.Rows(21).Cells(2).Value = binval(Mid(TRAME_ID, 48, 2), 4)
            Form2.Grid_OBD_FP.Rows(22).Cells(2).Value = binval(Mid(TRAME_ID, 48, 2), 5)
            Form2.Grid_OBD_FP.Rows(23).Cells(2).Value = binval(Mid(TRAME_ID, 48, 2), 6)
            Form2.Grid_OBD_FP.Rows(24).Cells(2).Value = binval(Mid(TRAME_ID, 48, 2), 7)

            ' ETAT5 is the byte at position 51; bits 1, 2, 6, 7 and 8 fill their tree children and
            ' grid rows 25 to 29.
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "ETAT5:" & Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(0).Text = "+APC:  " & binval(Mid(TRAME_ID, 51, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(1).Text = "VITESSE 15K/H:  " & binval(Mid(TRAME_ID, 51, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(5).Text = "PORTE ARRIERE GAUCHE:  " & binval(Mid(TRAME_ID, 51, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(6).Text = "PORTE PASSAGER AVANT:  " & binval(Mid(TRAME_ID, 51, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes(7).Text = "PORTE CONDUCTEUR:  " & binval(Mid(TRAME_ID, 51, 2), 8)

            Form2.Grid_OBD_FP.Rows(25).Cells(2).Value = binval(Mid(TRAME_ID, 51, 2), 1)
            Form2.Grid_OBD_FP.Rows(26).Cells(2).Value = binval(Mid(TRAME_ID, 51, 2), 2)
            Form2.Grid_OBD_FP.Rows(27).Cells(2).Value = binval(Mid(TRAME_ID, 51, 2), 6)
            Form2.Grid_OBD_FP.Rows(28).Cells(2).Value = binval(Mid(TRAME_ID, 51, 2), 7)
            Form2.Grid_OBD_FP.Rows(29).Cells(2).Value = binval(Mid(TRAME_ID, 51, 2), 8)

            ' ETAT6 is the byte at position 54, the only group whose eight bits all reach both the
            ' tree and grid rows 30 to 37.
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "ETAT6:" & Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(0).Text = "NIVEAU HUILE CONTACT OUVERT:  " & binval(Mid(TRAME_ID, 54, 2), 1)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(1).Text = "NIVEAU HUILE CONTACT COURT:  " & binval(Mid(TRAME_ID, 54, 2), 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(2).Text = "TEMPERATURE HUILE CONTACT OUVERT:  " & binval(Mid(TRAME_ID, 54, 2), 3)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(3).Text = "TEMPERATURE HUILE CONTACT COURT:  " & binval(Mid(TRAME_ID, 54, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(4).Text = "JAUGE CARBURANT CIRCUIT OUVERT:  " & binval(Mid(TRAME_ID, 54, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(5).Text = "TEMPERATURE EAU COURT CIRCUIT:  " & binval(Mid(TRAME_ID, 54, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(6).Text = "PRESENCE DEBIET CARBURANT:  " & binval(Mid(TRAME_ID, 54, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Nodes(7).Text = "REGIME 500 RPM:" & binval(Mid(TRAME_ID, 54, 2), 8)

            Form2.Grid_OBD_FP.Rows(30).Cells(2).Value = binval(Mid(TRAME_ID, 54, 2), 1)
            Form2.Grid_OBD_FP.Rows(31).Cells(2).Value = binval(Mid(TRAME_ID, 54, 2), 2)
            Form2.Grid_OBD_FP.Rows(32).Cells(2).Value = binval(Mid(TRAME_ID, 54, 2), 3)
            Form2.Grid_OBD_FP.Rows(33).Cells(2).Value = binval(Mid(TRAME_ID, 54, 2), 4)
            Form2.Grid_OBD_FP.Rows(34).Cells(2).Value = binval(Mid(TRAME_ID, 54, 2), 5)
            Form2.Grid_OBD_FP.Rows(35).Cells(2).Value = binval(Mid(TRAME_ID, 54, 2), 6)
            Form2.Grid_OBD_FP.Rows(36).Cells(2).Value = binval(Mid(TRAME_ID, 54, 2), 7)
            Form2.Grid_OBD_FP.Rows(37).Cells(2).Value = binval(Mid(TRAME_ID, 54, 2), 8)

            ' ETAT7 is the byte at position 57; bits 4 to 8 fill tree children 3 to 7.
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "ETAT7:" & Mid(TRAME_ID, 57, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(3).Text = "NIVEAU HUILE:" & binval(Mid(TRAME_ID, 57, 2), 4)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(4).Text = "TEMPERATURE HUILE:  " & binval(Mid(TRAME_ID, 57, 2), 5)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(5).Text = "TEMPERATURE EAU:  " & binval(Mid(TRAME_ID, 57, 2), 6)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(6).Text = "JAUGE ESSENCE:  " & binval(Mid(TRAME_ID, 57, 2), 7)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Nodes(7).Text = "DEBIMETRE:  " & binval(Mid(TRAME_ID, 57, 2), 8)

            ' The L fields on Form2 take single bits from the bytes decoded above, following the
            ' numbering in the first column of Grid_OBD_FP; for example L1G takes the +APC bit
            ' labelled 1G there, and L16G the bit labelled 16G.
            Form2.L1G = binval(Mid(TRAME_ID, 51, 2), 1)    '+apc
            ' L1D and L20D are set to fixed values and do not depend on the frame.
            Form2.L1D = "1"
            Form2.L2G = binval(Mid(TRAME_ID, 48, 2), 3)
            Form2.L2D = binval(Mid(TRAME_ID, 42, 2), 4)
            Form2.L3G = binval(Mid(TRAME_ID, 42, 2), 6)    'DEF STOP G
            Form2.L3D = binval(Mid(TRAME_ID, 42, 2), 5)    'DEF STOP D
            Form2.L4G = binval(Mid(TRAME_ID, 57, 2), 6)    'temperature eau
            Form2.L4D = binval(Mid(TRAME_ID, 57, 2), 5)    'temperature huile
            Form2.L5G = binval(Mid(TRAME_ID, 57, 2), 7)    'gauge carburant
            Form2.L5D = binval(Mid(TRAME_ID, 39, 2), 3)    'huile
            Form2.L6G = binval(Mid(TRAME_ID, 30, 2), 6)    'verlog
            Form2.L6D = binval(Mid(TRAME_ID, 57, 2), 4)    'niveau huile
            Form2.L7G = binval(Mid(TRAME_ID, 45, 2), 7)
            Form2.L7D = binval(Mid(TRAME_ID, 42, 2), 1)    'bva
            Form2.L8G = binval(Mid(TRAME_ID, 39, 2), 5)    'abs
            Form2.L8D = binval(Mid(TRAME_ID, 45, 2), 6)    'verlog 2
            Form2.L9G = binval(Mid(TRAME_ID, 42, 2), 2)    'dav
            Form2.L9D = binval(Mid(TRAME_ID, 57, 2), 8)    'debimetre
            Form2.L10G = binval(Mid(TRAME_ID, 48, 2), 7)
            Form2.L10D = binval(Mid(TRAME_ID, 39, 2), 3)
            Form2.L11G = binval(Mid(TRAME_ID, 54, 2), 8)   'regime 500 rpm
            Form2.L11D = binval(Mid(TRAME_ID, 51, 2), 2)
            Form2.L12G = binval(Mid(TRAME_ID, 54, 2), 7)
            Form2.L12D = binval(Mid(TRAME_ID, 45, 2), 5)
            Form2.L13G = binval(Mid(TRAME_ID, 42, 2), 7)   'coa
            Form2.L13D = binval(Mid(TRAME_ID, 48, 2), 1)   'discretion
            Form2.L14G = binval(Mid(TRAME_ID, 45, 2), 3)   'survitesse
            Form2.L14D = binval(Mid(TRAME_ID, 45, 2), 5)
            Form2.L15G = binval(Mid(TRAME_ID, 39, 2), 6)
            Form2.L15D = binval(Mid(TRAME_ID, 48, 2), 2)   'repetition
            Form2.L16G = binval(Mid(TRAME_ID, 51, 2), 8)   'porte conducteur
            Form2.L16D = binval(Mid(TRAME_ID, 51, 2), 7)   'porte passager avant
            Form2.L17G = binval(Mid(TRAME_ID, 51, 2), 6)   'porte arriere gauche
            Form2.L17D = binval(Mid(TRAME_ID, 48, 2), 6)
            Form2.L18G = binval(Mid(TRAME_ID, 48, 2), 5)   'ouverture capot
            Form2.L18D = binval(Mid(TRAME_ID, 48, 2), 4)
            Form2.L19G = binval(Mid(TRAME_ID, 39, 2), 7)
            Form2.L19D = binval(Mid(TRAME_ID, 39, 2), 2)   'laves glaces
            Form2.L20G = binval(Mid(TRAME_ID, 39, 2), 8)   'plaquettes de freinage 
            Form2.L20D = "0"

        End If


    End Sub
    ''' <summary>
    ''' Handles a click in the options grid. Only column 4 of rows 0 to 6 sends anything: rows 0 to
    ''' 4 send the frame for the choice now shown in column 3, and rows 5 and 6 send a fixed frame.
    ''' </summary>
    Public Sub OUTPUT_FICHE_32(e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' Both operands are plain integer tests, so the non-short-circuit And gives the same
        ' result as AndAlso here.
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            ' The cell value is an Object compared as a string; an empty cell or any text that
            ' matches no test sends nothing.
            If Form2.Grid_OBD_Op.Rows(0).Cells(3).Value = "[1] FRANCAIS" Then write_trame("0440010045")
            If Form2.Grid_OBD_Op.Rows(0).Cells(3).Value = "[3] ANGLAIS" Then write_trame("0440010146")
            If Form2.Grid_OBD_Op.Rows(0).Cells(3).Value = "[5] ALLEMAND" Then write_trame("0440010247")
            If Form2.Grid_OBD_Op.Rows(0).Cells(3).Value = "[7] ITALIEN" Then write_trame("0440010348")
            If Form2.Grid_OBD_Op.Rows(0).Cells(3).Value = "[9] ESPAGNOL" Then write_trame("0440010449")
            If Form2.Grid_OBD_Op.Rows(0).Cells(3).Value = "[11] HOLLANDAIS" Then write_trame("044001054A")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            ' Same pattern for the VIDANGE choices; the bracketed number in the item text is not
            ' parsed, and only the full string is matched.
            If Form2.Grid_OBD_Op.Rows(1).Cells(3).Value = "[1] 7500 KM" Then write_trame("0440020046")
            If Form2.Grid_OBD_Op.Rows(1).Cells(3).Value = "[2] 10000 KM" Then write_trame("0440020147")
            If Form2.Grid_OBD_Op.Rows(1).Cells(3).Value = "[4] 12500 KM" Then write_trame("0440020248")
            If Form2.Grid_OBD_Op.Rows(1).Cells(3).Value = "[8] 15000 KM" Then write_trame("0440020349")
            If Form2.Grid_OBD_Op.Rows(1).Cells(3).Value = "[16] 17500 KM" Then write_trame("044002044A")
            If Form2.Grid_OBD_Op.Rows(1).Cells(3).Value = "[32] 20000 KM" Then write_trame("044002054B")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            ' The VERLOG choice sends one of two frames.
            If Form2.Grid_OBD_Op.Rows(2).Cells(3).Value = "[0] VERLOG 0" Then write_trame("0440030047")
            If Form2.Grid_OBD_Op.Rows(2).Cells(3).Value = "[1] VERLOG 1" Then write_trame("0440030148")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 3 Then
            ' The cylinder row has three possible frames, one per exact item text.
            If Form2.Grid_OBD_Op.Rows(3).Cells(3).Value = "[0] 4 CYLINDRES" Then write_trame("0440040048")
            If Form2.Grid_OBD_Op.Rows(3).Cells(3).Value = "[1] 5 CYLINDRES" Then write_trame("0440040149")
            If Form2.Grid_OBD_Op.Rows(3).Cells(3).Value = "[2] 6 CYLINDRES" Then write_trame("044004024A")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 4 Then
            ' The fuel row sends the same two frames that key_fiche_32 sends for "G04*1*" and
            ' "G04*2*".
            If Form2.Grid_OBD_Op.Rows(4).Cells(3).Value = "[0] ESSENCE" Then write_trame("0440050049")
            If Form2.Grid_OBD_Op.Rows(4).Cells(3).Value = "[1] DIESEL" Then write_trame("044005014A")
        End If
        ' Rows 5 and 6 send their frame without reading column 3.
        If e.ColumnIndex = 4 And e.RowIndex = 5 Then
            write_trame("024547")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 6 Then
            write_trame("023F41")
        End If


    End Sub
    ''' <summary>
    ''' Polls Form2.key_c for one of a fixed set of key codes and sends the matching configuration
    ''' frame. Each match beeps and clears key_c to " " before sending, so the following tests in
    ''' the same call cannot match again and the same code is not handled twice. At most one frame
    ''' is sent per call.
    ''' </summary>
    Public Sub key_fiche_32()
        ' Codes are matched as exact strings, including the asterisks, so a code with or without a
        ' trailing "*" counts as a different code.
        If Form2.key_c = "G04*1*" Then
            Beep()
            Form2.key_c = " "
            ' The same frame as the "[0] ESSENCE" choice in OUTPUT_FICHE_32; "G04*2*" below
            ' matches the "[1] DIESEL" frame.
            write_trame("0440050049")
        End If
        If Form2.key_c = "G04*2*" Then
            Beep()
            Form2.key_c = " "
            write_trame("044005014A")
        End If

        ' Codes "G1*4*", "G1*5*" and "G1*6*" send the three cylinder frames that the grid sends
        ' for rows with 4, 5 and 6 cylinders.
        If Form2.key_c = "G1*4*" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440040048")
        End If
        If Form2.key_c = "G1*5*" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440040149")
        End If
        If Form2.key_c = "G1*6*" Then
            Beep()
            Form2.key_c = " "
            write_trame("044004024A")
        End If

        ' The two G20 codes send the VERLOG 0 and VERLOG 1 frames that row 2 of the options grid
        ' also uses.
        If Form2.key_c = "G20*1" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440030047")
        End If
        If Form2.key_c = "G20*2*" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440030148")
        End If
        ' G35*1 to G35*6 send the six language frames in the same order as the language items in
        ' the options grid, from FRANCAIS to HOLLANDAIS.
        If Form2.key_c = "G35*1" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440010045")
        End If
        If Form2.key_c = "G35*2" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440010146")
        End If
        If Form2.key_c = "G35*3" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440010247")
        End If
        If Form2.key_c = "G35*4" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440010348")
        End If
        If Form2.key_c = "G35*5" Then
            Beep()
            Form2.key_c = " "
            write_trame("0440010449")
        End If
        If Form2.key_c = "G35*6" Then
            Beep()
            Form2.key_c = " "
            write_trame("044001054A")
        End If


    End Sub

End Module
