' Opens a diagnostic session with the unit at address 26 over a 10400-baud link, lays out its
' display, and fills that display from the frames read. Init_Fiche_57 keeps Timer1 and Timer2 off
' during the handshake and ID read, then enables all four timers it touches and shows the
' connection settings. Tree_Fiche_57 builds the fixed layout of TREE_OBD and Grid_OBD_ID.
' Fill_Fiche_57_F addresses that layout by node index, so it needs Tree_Fiche_57 to have run first
' on an empty tree. Fill_Fiche_57_F writes identification text and sets Form2's L1G to L20D flags
' from bits of the TRAME_3152, TRAME_3153 and TRAME_3154 strings, which it reads as they stand at
' call time.
Imports System.Threading


Module Fiche_57
    ''' <summary>
    ''' Runs the address-26 handshake while Timer1 and Timer2 are off, and enables the timers only
    ''' after the ID read returns, so their periodic work starts on an open session.
    ''' </summary>
    Public Sub Init_Fiche_57()

        ' Intervals are in milliseconds, so Timer4A fires every 2 s and Timer5A every 4 s once
        ' they are enabled at the end of this method.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 are switched off so their ticks cannot run in the middle of the
        ' handshake sequence below.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        '**** Ouverture de la communication KeyWord2
        word1 = init_a("26")
        dialog(10400, "26", word1)
        ' Leaves the unit 300 ms after the opening dialog before wait_00 and the keyword read.
        Thread.Sleep(300)
        '*****
        wait_00()
        ' keywords receives the text read up to the "> " prompt, and TextBox_Kw later shows it
        ' unchanged.
        keywords = read_line_obd2("> ")
        '----  trame d'Id
        Thread.Sleep(50)
        read_trame_id()
        '*****
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        '******************
        '=================================
        Form2.ComboBox_Soft.Text = "UCH X65"
        Form2.TextBox_Ad.Text = "26"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"
        '****************

    End Sub

    ''' <summary>
    ''' Every later access to the tree uses fixed positions: Nodes(0) to Nodes(2) are the header
    ''' lines, Nodes(3) is Trame 2180, and Nodes(4) to Nodes(10) are 21A0, 21A1, 21A2, 21A3, 21A4,
    ''' 21A7 and 21A8. Adding nodes in another order, or onto a tree that already has nodes, shifts
    ''' these indexes, and Fill_Fiche_57_F would then write into the wrong nodes.
    ''' </summary>
    Public Sub Tree_Fiche_57()

        ' The header nodes are static text, and their keyword values are literals rather than the
        ' keywords read in Init_Fiche_57.
        Form2.TREE_OBD.Nodes.Add("Addres: 26")
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")
        '***********************************************************************************************
        '0101--4183bf04---ID1----4C58365A5A5A5A5858526A372020202020202020302020-----2101------2180
        '
        '0101----4183
        'bf04--ID1---------36---4C58365A5A5A5A5858526A3720202020202020203020

        'bf04--ID1------------2B---33393533323130302E34353554303832363030313000--1.35. 26. 28
        '0580  B0173BA7 B08E3BA7C027F180C4095A0190B0173BA7

        'bf04--ID1------------50---20202020654D3518--------------------2101-28----30313037313660CAFFAF001BA25A5A5A5A4545453200000000

        'bf04--ID1------------79---303130203131203033203030203032203130-2240
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' Children 0 to 8 of Nodes(3) match grid rows "0" to "8", and Fill_Fiche_57_F rewrites
        ' children 0 to 7 by index.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration nr:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration sys:")
        '*****************************************  LINE II aff new line
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Diag", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Calibration nr", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "Calibration sys", "-", "-")
        '-----------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21A0:")
        '-----------------------
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat1:")
        '-----------------------
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Essuie glace arriere en arret fixe:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Essuie glace avant en arret fixe:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Commande de decondamnation CPE:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Commande de condamnation CPE:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Commande maintenu Montée LVE:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Commande maintenu Descente LVE:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Commande lave vitre arriere:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Commande lave vitre avant:")
        '------Etat2--------------
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat2:")
        ' Etat2 has only seven children, unlike the eight in the other Etat groups of Trame 21A0.
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Bit Sagem test:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Commande en programmation survitesse:")
        '------Etat3--------------
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Vehicule roulant:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Info choc:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Embrayage piloté:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Etat ouvrant portes arriere:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Etat ouvrant portes avant:")
        Form2.TREE_OBD.Nodes(4).Nodes(2).Nodes.Add("Etat mano pression huile:")
        '------Etat4--------------
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat4:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Commande feux de route:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Commande feux de clignotant:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Commande feux de detresse:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Commande des laternes:")
        Form2.TREE_OBD.Nodes(4).Nodes(3).Nodes.Add("Commande feux de croissement:")
        '****************************************************************
        '------Etat5--------------
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etat5:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Marche arriere enclenchée:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Demande de cadencement AR:")
        Form2.TREE_OBD.Nodes(4).Nodes(4).Nodes.Add("Demande de cadencement AV:")

        '****************************************************************
        '****************************************************************
        '-----------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21A1:")
        '-----------------------
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat1:")
        '-----------------------
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Carclient:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Cadbagav:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Boutcpeimp:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Warningchoc:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Trf:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Ap1cle:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Calverdi:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Caltermi:")
        '------Etat2--------------
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Condtmpo:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Running light:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Calvermi:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Tempolaf:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alarmeled CPE:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Condroul:")
        '-----------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21A2:")
        '-----------------------
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Position de la bague de cadencement avant:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Valeur de la tension batterie filtrée:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Valeur de courant dans le shunt clignotant:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Valeur du courant LVI:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("Vitesse de vehicule:")
        '-----------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21A3:")
        '-----------------------
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat1:")
        '-----------------------
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("DCODCOND:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("CODEIRAPP2:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("CODEIRAPP1:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("APPTIR:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("TIR RF OK:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("TIR RF VAL:")
        Form2.TREE_OBD.Nodes(7).Nodes(0).Nodes.Add("TIR RF RECU:")
        '------Etat2--------------
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("CONDAROUL:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("CONDATMPO:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("LF:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("LO:")
        Form2.TREE_OBD.Nodes(7).Nodes(1).Nodes.Add("CPE TIR:")
        '------Etat3--------------
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("-:")
        ' The last two children of this Etat3 both carry the label "CODAPV:" but remain separate
        ' nodes at positions 6 and 7.
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CODAPV:")
        Form2.TREE_OBD.Nodes(7).Nodes(2).Nodes.Add("CODAPV:")
        '****************************************************************
        '-----------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21A4:")
        '-----------------------
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat1:")
        '-----------------------
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("ACC PRESENT:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("LED ALLUME:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("VERLOGI:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("ACKI:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("ANTSCANM:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("VHPRO:")
        '-----------------------
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("BAGUESTARC:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("INTCLE:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("DEP DIAG OK:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("TRP OK:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("TRP VAL:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("TRP RECU:")
        Form2.TREE_OBD.Nodes(8).Nodes(1).Nodes.Add("APC PRESENT:")
        '-----------------------
        Form2.TREE_OBD.Nodes(8).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(8).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes(2).Nodes.Add("COD2TRAP:")
        Form2.TREE_OBD.Nodes(8).Nodes(2).Nodes.Add("COD1TRAP:")
        Form2.TREE_OBD.Nodes(8).Nodes(2).Nodes.Add("APPTRP:")
        Form2.TREE_OBD.Nodes(8).Nodes(2).Nodes.Add("VH PROTF:")
        '****************************************************************

        Form2.TREE_OBD.Nodes.Add("Trame 21A7:")
        '-----------------------
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Etat1:")
        '-----------------------
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Code running light:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Laterne running light:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Montée moteur LVE:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Descente moteur LVE:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Decomdanation moteur CPE:")
        Form2.TREE_OBD.Nodes(9).Nodes(0).Nodes.Add("Condamnation moteur CPE:")
        '-----------------------
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Etat2:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Temoin ouvrant:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Relais lave projecteur:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add(":")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Relais flashing:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Relais APC:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Relais cadancement arriere:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Relais cadancement avant:")
        Form2.TREE_OBD.Nodes(9).Nodes(1).Nodes.Add("Relais clignotant:")
        '-----------------------
        Form2.TREE_OBD.Nodes(9).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(9).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(9).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(9).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(9).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(9).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(9).Nodes(2).Nodes.Add("Clignotant frequence double:")
        Form2.TREE_OBD.Nodes(9).Nodes(2).Nodes.Add("Clignotant frequence nominale:")
        Form2.TREE_OBD.Nodes(9).Nodes(2).Nodes.Add("Etat sortie plafonnier:")


        '****************************************************************
        '-----------------------
        Form2.TREE_OBD.Nodes.Add("Trame 21A8:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut1:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Defaut present CC a la masse ou CC de la ligne de reception TRP:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Defaut ULQ detectée:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Defaut présent mano huile:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Defaut présent bouton lave vitre arriere:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Defaut présent bouton lave vitre avant:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Defaut présent bouton CPEF:")
        Form2.TREE_OBD.Nodes(10).Nodes(0).Nodes.Add("Defaut présent bouton CPEO:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut2:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("Defaut présent CC au 12V de la ligne reception TRP:")
        Form2.TREE_OBD.Nodes(10).Nodes(1).Nodes.Add("-:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut3:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Defaut ligne choc:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Defaut présent courant leve vitre:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Defaut présent bouton descente:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Defaut présent bouton montée:")
        Form2.TREE_OBD.Nodes(10).Nodes(2).Nodes.Add("Defaut présent feux de croisement:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut4:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Defaut mémorisé CC a la masse ou CC de la ligne de reception TRP:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Defaut mémorisé mano huile:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Defaut mémorisé bouton lave vitre arriere:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Defaut mémorisé bouton lave vitre avant:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Defaut mémorisé bouton CPEF:")
        Form2.TREE_OBD.Nodes(10).Nodes(3).Nodes.Add("Defaut mémorisé bouton CPEO:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut5:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Defaut mémorisé courant leve vitre:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Defaut mémorisé bouton descente:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Defaut mémorisé bouton montée:")
        Form2.TREE_OBD.Nodes(10).Nodes(4).Nodes.Add("Defaut mémorisé feux de croisement:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes.Add("Defaut6:")
        '-----------------------
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Flag F2M:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Flag F2P:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Flag F1M:")
        Form2.TREE_OBD.Nodes(10).Nodes(5).Nodes.Add("Flag F1P:")
        ' The two counter nodes follow Defaut6 at Nodes(10).Nodes(6) and Nodes(10).Nodes(7) and
        ' have no children.
        Form2.TREE_OBD.Nodes(10).Nodes.Add("CT1 Compteur de défauts de ligne:")
        Form2.TREE_OBD.Nodes(10).Nodes.Add("CT2 Compteur de défauts d´acquitement:")

    End Sub

    ''' <summary>
    ''' Refreshes the identification text first and then every L flag, and it writes into Nodes(3)
    ''' by index, so it needs the layout from Tree_Fiche_57.
    ''' </summary>
    Public Sub Fill_Fiche_57_F()
        '====================================================================
        '*****************  Trame Id    *******************
        TRAME_ID = read_trame_id_262180()

        ' Only a reply longer than 10 characters updates the tree. Mid returns an empty string
        ' when the start lies past the end, so a 20-character reply passes this test yet leaves
        ' the ECU, Diag and Supplier values empty.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification) " & TRAME_ID
            ' Mid counts from 1: ECU takes characters 36 to 49, Diag takes 51 to 52, and Supplier
            ' takes 42 to 49, the last eight characters of the ECU text. For example, a
            ' 45-character TRAME_ID gives ECU characters 36 to 45, Supplier characters 42 to 45
            ' and an empty Diag.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(TRAME_ID, 42, 8)
            ' Hardware through Calibration nr are reset to bare labels on each call, and child 8
            ' (Calibration sys) is not written here.
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Hardware:  "
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Program:  "
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version:  "
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Calibration:  "
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration nr:  "

        End If
        '-- end version
        '---AVARIE
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' L2G is "1" when that bit is "0" and "0" when it is "1". L2D reads the same bit, so L2G
        ' and L2D are always opposite.
        If binval(Mid(TRAME_3154, 24, 2), 7) = "0" Then Form2.L2G = "1" Else Form2.L2G = "0"

        Form2.L2D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L3G = "0"
        ' L3D uses bit 8 of the same slice, characters 24 and 25 of TRAME_3154, whose bit 7 sets
        ' L2G and L2D.
        Form2.L3D = binval(Mid(TRAME_3154, 24, 2), 8)
        Form2.L4G = "0"
        Form2.L4D = "0"
        ' Characters 27 and 28 of TRAME_3153 feed L5G (bit 8), L7D (bit 7), L8G (bit 5), L8D (bit
        ' 4) and L11D (bit 2).
        Form2.L5G = binval(Mid(TRAME_3153, 27, 2), 8)
        ' L5D is the only flag read from a three-character slice, positions 24 to 26 of
        ' TRAME_3152, at bit 1.
        Form2.L5D = binval(Mid(TRAME_3152, 24, 3), 1)
        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = binval(Mid(TRAME_3153, 27, 2), 7)

        Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)
        Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)
        Form2.L9G = "0"
        ' L9D reads the same slice and bit as L2D, so the two flags always hold the same value.
        Form2.L9D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L10G = "0"
        ' Characters 24 and 25 of TRAME_3153 feed L10D (bit 2), L12D (bit 8), L13D (bit 5) and
        ' L17D (bit 6).
        Form2.L10D = binval(Mid(TRAME_3153, 24, 2), 2)
        Form2.L11G = "0"
        Form2.L11D = binval(Mid(TRAME_3153, 27, 2), 2)
        Form2.L12G = "0"
        Form2.L12D = binval(Mid(TRAME_3153, 24, 2), 8)
        Form2.L13G = "0"
        Form2.L13D = binval(Mid(TRAME_3153, 24, 2), 5)
        Form2.L14G = "0"
        ' L14, L15 and L16 are "0" on both sides on every call, whatever the frames contain.
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = binval(Mid(TRAME_3153, 24, 2), 6)
        ' Characters 30 and 31 of TRAME_3153 feed L18G (bit 5), L19G (bit 6) and L20D (bit 2), and
        ' L18D and L19D stay fixed at "0".
        Form2.L18G = binval(Mid(TRAME_3153, 30, 2), 5)
        Form2.L18D = "0"
        Form2.L19G = binval(Mid(TRAME_3153, 30, 2), 6)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = binval(Mid(TRAME_3153, 30, 2), 2)

        '*****************************************************
    End Sub
End Module
