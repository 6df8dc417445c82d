' Opens a diagnostic session with the unit at address 2C over a 10400-baud serial link, then shows
' its response frames in Form2's tree view. Init_Fiche_48 runs the wake-up and keyword exchange.
' When the reply carries the keywords D0 8F, it sends one extra byte and reads the identification
' frame, and it then starts Form2's timers. Tree_Fiche_48 builds a fixed skeleton of nodes.
' Fill_Fiche_48_F requests each frame and writes the results into that skeleton by fixed index, so
' it needs the tree to be built first. State passes through shared globals such as keywords,
' TRAME_ID and TRAME_3151.
Imports System.Threading.Thread

Module Fiche_48
    Public Sub Init_Fiche_48()
        ' Both intervals are in milliseconds and are set before the timers are enabled at the end
        ' of this sub.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        word1 = init_a("2C")
        ' The value init_a returns for address 2C goes to dialog along with 10400 baud, the same
        ' rate later shown in TextBox_Bd as "10400,N,8,1".
        Call dialog(10400, "2C", word1)
        Sleep(300)

        wait_00()
        Sleep(50)

        ' keywords keeps the raw text read up to the "> " prompt. It is shown in TextBox_Kw at the
        ' end whether or not the keyword test below matches.
        keywords = read_line_obd2("> ")
        ' Mid is 1-based. The two start positions, 9 and 12, differ by three characters, the width
        ' of one hex byte plus its separator space, so the D0 8F pair is accepted at either of two
        ' adjacent byte slots. If neither matches, the 0x70 byte and the identification read are
        ' skipped, but the timers and form fields below are still set.
        If Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F" Then
            Sleep(50)
            ' Begin, mode normal + assistance
            txbyte = &H70 'mode normal + assistance 
            ' Sends exactly one byte, txbyte, through the open FT_Handle.
            Call FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            Sleep(100)
            ' Adds the sent byte to the dialog log on a new line (CR LF) so the exchange can be
            ' followed on screen.
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + Chr(13) + Chr(10) + " T KW2\ 0x70"
            ' The text returned here is discarded. The read only consumes the reply up to the
            ' prompt before the identification request.
            read_line_obd2("> ")
            Sleep(50)
            '"2180"
            idcom = read_trame_id_2C()
        End If
        'Global_variable for programmation
        Form2.Timer4A.Enabled = True
        ' All four timers are enabled after the handshake, whatever its outcome.
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        ' These labels for the unit are fixed strings and are written whether or not the keywords
        ' matched.
        Form2.ComboBox_Soft.Text = "Bosch AB"
        Form2.TextBox7.Text = "2.AB"
        Form2.TextBox_Ad.Text = "2C"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub

    Public Sub Tree_Fiche_48()
        ' Nodes.Add appends, so the order of the top-level adds fixes their indices. These are 0
        ' address, 1 and 2 keywords, 3 frame 2180, 4 frame 2183, 5 frame 2184, 6 frame 2185, 7
        ' frame 21C0, and 8 frame 21C1. Fill_Fiche_48_F addresses them by these numbers, so the
        ' tree must be empty before this runs, and inserting or reordering nodes here shifts every
        ' later index.
        Form2.TREE_OBD.Nodes.Add("Addres: 2C")
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180: (identification)") 'ID OF ECU
        ' Configuration is the tenth child added, so it sits at index 9, which the next group of
        ' adds relies on.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero Renault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Numero fournisseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Code fournisseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Type vehicule hote:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Configuration:")
        ' Configuration gets eight sub-entries. The "-:" entries are placeholders for positions
        ' that carry no label.
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Charger calculateur:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Etat lignes de MAF:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Configuration DPP:")
        Form2.TREE_OBD.Nodes(3).Nodes(9).Nodes.Add("Configuration airbag passager:")
        Form2.TREE_OBD.Nodes.Add("Trame 2183: ") 'DEFAULT DEFINE STATES
        ' Frame 2183 gets two groups of eight entries at indices 0 and 1, both labelled FLGPP1,
        ' then a single node for the EEPROM reinit count at index 2.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:") 'defaut actif
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Seuls alerte modifies:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Calculateur verrouille sur demande de messagerie:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Calculateur verrouille par demande de messagerie:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Voyant allume au moment du choc:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Pannes fugitives memorisees:")
        Form2.TREE_OBD.Nodes(4).Nodes(0).Nodes.Add("Pannes presentes:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("FLGPP1:") 'defaut actif
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("AB_PSG inhibe par DPP:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("AB_PSG inhibe par DPP lors du choc:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Compteur de crash:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Compteur de crash:")
        Form2.TREE_OBD.Nodes(4).Nodes(1).Nodes.Add("Compteur de crash:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Nombre de reinit EEPROM")
        Form2.TREE_OBD.Nodes.Add("Trame 2184: ")
        ' Frame 2184 gets eight groups of eight entries. The four FLGPP groups take indices 0 to
        ' 3, and the four FLGPM groups take indices 4 to 7.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Airbag conducteur ou passager fuite au 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Airbag conducteur ou passager fuite au 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Airbag conducteur CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Airbag conducteur CC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Airbag conducteur ou passager fuite au 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Airbag conducteur ou passager fuite au 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Airbag passager CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Airbag passager CC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Pretensioner conducteur ou passager fuite au 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Pretensioner conducteur ou passager fuite au 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Pretensioner passager CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Pretensioner passager CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Pretensioner conducteur ou passager fuite au 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Pretensioner conducteur ou passager fuite au 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Pretensioner conducteur CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Pretensioner conducteur CC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Anomalie interne botier:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Trop de microcoupures:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Tension alimentation trop elevee:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Tension alimentation trop faible:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Voyant dpp CO 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Voyant dpp CC 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Voyant CO 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Voyant CC 12V:")
        ' The FLGPM groups at indices 4 to 7 repeat the labels of the FLGPP groups at 0 to 3 in
        ' the same order.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM:") 'snapshot
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Airbag conducteur ou passager fuite au 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Airbag conducteur ou passager fuite au 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Airbag conducteur CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("Airbag conducteur CC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("Airbag conducteur ou passager fuite au 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("Airbag conducteur ou passager fuite au 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("Airbag conducteur CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("Airbag conducteur CC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("Pretensioner passager ou conducteur fuite au 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("Pretensioner passager ou conducteur fuite au 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("Pretensioner passager CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("Pretensioner passager CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("Pretensioner passager ou conducteur fuite au 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("Pretensioner passager ou conducteur fuite au 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("Pretensioner conducteur CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("Pretensioner conducteur CC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("Anomalie interne boitier:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("Trop de microcoupures:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("Tension alimentation trop elevee:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("Tension alimentation trop faible:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("Voyant dpp CO 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("Voyant dpp CC 12V:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("Voyant CO 0V:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("Voyant CC 12V:")
        Form2.TREE_OBD.Nodes.Add("Trame 2185: ") 'memory default
        ' Frame 2185 gets three groups of eight placeholder entries, at indices 0 to 2.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(6).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C0: ") 'Dealer programming date
        ' The three children of frame 21C0 are at indices 0 to 2.
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Your:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Mois:")
        Form2.TREE_OBD.Nodes(7).Nodes.Add("Annee:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C1: ") 'Dealer IMMO DATA BIN
        ' Frame 21C1 gets seven placeholder children.
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("-:")
    End Sub

    Public Sub Fill_Fiche_48_F()

        ' Any reply of 10 characters or fewer counts as no data, and the node keeps the label set
        ' by Tree_Fiche_48. Mid returns an empty or shorter string when the start or length goes
        ' past the end of the text, so a short reply gives blank fields rather than an error.
        TRAME_ID = read_trame_id_2C()
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification)" + " " + TRAME_ID
            ' Each field is a fixed character window into the hex text. For example, the Renault
            ' number takes 14 characters starting at character 36, which is characters 36 to 49.
            ' Only the first seven children receive values. Indice, Type vehicule hote and
            ' Configuration with its sub-entries keep their bare labels.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Numero Renault:" + "   " + Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Numero fournisseur:" + "   " + Mid(TRAME_ID, 24, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Code fournisseur:" + "   " + Mid(TRAME_ID, 27, 1)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "No Hardware:" + "   " + Mid(TRAME_ID, 27, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "No Logiciel:" + "   " + Mid(TRAME_ID, 28, 1)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "No Version:" + "   " + Mid(TRAME_ID, 30, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "No Calibration:" + "   " + Mid(TRAME_ID, 45, 2)
        End If

        ' Frames 2183 through 21C1 use the same length guard but only update the top-level node
        ' text with the raw frame. Their sub-entries are not filled here.
        TRAME_2183 = read_trame_2C_2183()
        If Len(TRAME_2183) > 10 Then Form2.TREE_OBD.Nodes(4).Text = "Trame 2183: " + " " + TRAME_2183
        TRAME_2184 = read_trame_2C_2184()
        If Len(TRAME_2184) > 10 Then Form2.TREE_OBD.Nodes(5).Text = "Trame 2184: " + " " + TRAME_2184
        TRAME_2185 = read_trame_2C_2185()
        If Len(TRAME_2185) > 10 Then Form2.TREE_OBD.Nodes(6).Text = "Trame 2185: " + " " + TRAME_2185
        TRAME_21C0 = read_trame_2C_21C0()
        If Len(TRAME_21C0) > 10 Then Form2.TREE_OBD.Nodes(7).Text = "Trame 21C0: " + " " + TRAME_21C0

        TRAME_21C1 = read_trame_2C_21C1()
        If Len(TRAME_21C1) > 10 Then Form2.TREE_OBD.Nodes(8).Text = "Trame 21C1: " + " " + TRAME_21C1

        'data Lines on/off  

        Form2.L1G = "1"
        Form2.L1D = "1"
        Form2.L2G = "1"
        Form2.L2D = "0"
        Form2.L3G = "0"
        Form2.L3D = "0"
        Form2.L4G = "0"
        Form2.L4D = "0"
        Form2.L5G = "0"
        Form2.L5D = "0"
        ' TRAME_3151 is not requested in this sub, so these calls use whatever the shared variable
        ' holds at the time. L6D and L10G are computed from the same two characters with the same
        ' second argument, so they always get equal values.
        Form2.L6G = binval(Mid(TRAME_3151, 24, 2), 3)
        Form2.L6D = binval(Mid(TRAME_3151, 24, 2), 1)
        Form2.L7G = "0"
        Form2.L7D = "0"
        Form2.L8G = binval(Mid(TRAME_3151, 30, 2), 7)
        Form2.L8D = "0"
        Form2.L9G = binval(Mid(TRAME_3151, 30, 2), 3)
        Form2.L9D = "0"
        Form2.L10G = binval(Mid(TRAME_3151, 24, 2), 1)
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
        ' L19G is the only line value taken from the identification frame, using the two
        ' characters starting at position 48.
        Form2.L19G = binval(Mid(TRAME_ID, 48, 2), 7)
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"


        ' Clearing the box first means it ends up holding only TRAME_ID followed by CR LF, not
        ' text left from earlier calls.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text + TRAME_ID + Chr(13) + Chr(10)

    End Sub

End Module
