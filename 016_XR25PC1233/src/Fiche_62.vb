' Runs the diagnostic session with the unit at address 6E and shows its identification and status
' data on Form2. Init_Fiche_62 stops the polling timers, opens the link at 10400 baud, checks the
' keyword reply and then restarts the timers. Tree_Fiche_62 builds the tree and grid skeleton, and
' Fill_Fiche_62_F writes into that skeleton by fixed node index, so the tree must be built first.
' Frames are hex text, and each field is picked out with a 1-based Mid offset. The status flags
' come from TRAME_3152, TRAME_3153 and TRAME_3154, which this module only reads.
Imports System.Data.OleDb
Imports System.IO.File
Imports System.Threading
Imports System.IO.Ports

Module Fiche_62
    ''' <summary>
    ''' Timer4A and Timer5A get new intervals here and are only enabled at the end, together with
    ''' Timer1 and Timer2.
    ''' </summary>
    Public Sub Init_Fiche_62()
        'Réglages généraux
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False          'ne pas lire le com en même temps 
        Form2.Timer2.Enabled = False

        ' The pause and wait_00 come before the reply line is collected up to the "> " prompt.
        word1 = init_a("6E")
        dialog(10400, "6E", word1)
        Thread.Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ")
        Thread.Sleep(50)
        ' The two offsets are three characters apart, which is one spaced hex byte. "D0 8F"
        ' matches at 9, or at 12 when the reply carries one more leading byte. Only then is the
        ' extra byte sent and the soft label set.
        If Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F" Then
            Thread.Sleep(50)
            txbyte = &H70
            ' The byte is written straight to the device handle and echoed into the dialog log.
            ' The reply that follows is read but not kept.
            FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
            Thread.Sleep(100)
            Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf + " T KW2\ 0x70"
            read_line_obd2("> ")
            Form2.ComboBox_Soft.Text = "BVA LMO"
            Thread.Sleep(50)
        End If

        ' The 2180 frame is read before the timers restart, so their polling cannot interleave
        ' with this exchange.
        idcom = read_trame_id_6E2180() 'lecture de la trame 2180
        Form2.Timer4A.Enabled = True          'relance du com
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True          'relance du com
        Form2.Timer2.Enabled = True
        ' The text boxes show the link settings used above. The keyword box gets the whole reply
        ' line, not just the two bytes.
        Form2.TextBox_Ad.Text = "6E"          'refeences de com
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub
    ''' <summary>
    ''' Top-level nodes land at fixed indices 0 to 7, with 2180 at 3 and 21A1 to 21C1 at 4 to 7. Ten
    ''' child nodes sit under 2180. Fill_Fiche_62_F depends on these indices, so they only hold if
    ''' the tree starts empty.
    ''' </summary>
    Public Sub Tree_Fiche_62()
        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration sys:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration nr:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("BVA group:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice Version Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No BVA:")
        ' The grid rows repeat the first eight child labels and are not updated by
        ' Fill_Fiche_62_F.
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Hardware", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Calibration sys", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Calibration nr", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "BVA group", "-", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 21A1:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A2:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A3:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C1:")
    End Sub
    ''' <summary>
    ''' Each call re-reads the 2180 and 21A frames, relabels the matching nodes, then sets every L
    ''' flag to a "0" or "1" string.
    ''' </summary>
    Public Sub Fill_Fiche_62_F()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Affichage des données dans EDSA alias la peur de ma vie
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        TRAME_ID = read_trame_id_6E2180()
        ' Short or empty replies leave the earlier labels as they were. Mid past the end of the
        ' string returns an empty or shorter string, so a 50-character reply fills the first
        ' labels and leaves later values blank.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: " + TRAME_ID
            ' Mid(TRAME_ID, 36, 14) takes characters 36 to 49. The two-character fields further on
            ' sit three apart (78, 81, 84, 87, 90, 93): two hex digits plus a space.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU no:" + Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Code diagnostic:" + Mid(TRAME_ID, 54, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier no:" + Mid(TRAME_ID, 57, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Renault no:" + Mid(TRAME_ID, 63, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Version program:" + Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Indice Version:" + Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "No Structure Calibration:" + Mid(TRAME_ID, 84, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "No Version Calibration:" + Mid(TRAME_ID, 87, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Indice Version Calibration:" + Mid(TRAME_ID, 90, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "No BVA:" + Mid(TRAME_ID, 93, 2)
        End If


        ' All three frames are read before any of them is displayed.
        TRAME_21A1 = read_trame_6E21A1()
        TRAME_21A2 = read_trame_6E21A2()
        TRAME_21A3 = read_trame_6E21A3()

        If Len(TRAME_21A1) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 21A1:" + TRAME_21A1
        End If
        If Len(TRAME_21A2) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 21A2:" + TRAME_21A2
        End If
        If Len(TRAME_21A3) > 10 Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 21A3:" + TRAME_21A3
        End If
        ' TRAME_21C1 is not read in this routine, so it shows whatever value it already holds.
        If Len(TRAME_21C1) > 10 Then
            Form2.TREE_OBD.Nodes(7).Text = "Trame 21C1:" + TRAME_21C1
        End If


        ' Flags set to a fixed "0" never change. The others each take one bit of a hex slice from
        ' a status frame.
        Form2.L1G = "0"
        Form2.L1D = "1"             'Roue intelligente
        ' L2G is "1" when the bit is "0" and "0" otherwise. L2D and L9D show that same bit.
        If binval(Mid(TRAME_3154, 24, 2), 7) = "0" Then Form2.L2G = "1" Else Form2.L2G = "0"
        Form2.L2D = binval(Mid(TRAME_3154, 24, 2), 7)       'Mode Economie
        Form2.L3G = "0"
        Form2.L3D = binval(Mid(TRAME_3154, 24, 2), 8)       ' Stop Automatique 
        Form2.L4G = "0"
        Form2.L4D = "0"
        Form2.L5G = binval(Mid(TRAME_3153, 27, 2), 8)   'Appuyer sur le volant
        ' This flag takes three characters of TRAME_3152 instead of two.
        Form2.L5D = binval(Mid(TRAME_3152, 24, 3), 1)  ' Avertisseur sonore
        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = binval(Mid(TRAME_3153, 27, 2), 7)  ' Assistance à la montée
        Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)  ' Allumer autres phares
        Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4) '	aide au stationnement
        Form2.L9G = "0"
        Form2.L9D = binval(Mid(TRAME_3154, 24, 2), 7) 'feux de signalisation
        Form2.L10G = "0"
        Form2.L10D = binval(Mid(TRAME_3153, 24, 2), 2)      'Assistance montee en Dynamique
        Form2.L11G = "0"
        Form2.L11D = binval(Mid(TRAME_3153, 27, 2), 2) 'Assistance demarage en cote
        Form2.L12G = "0"
        Form2.L12D = binval(Mid(TRAME_3153, 24, 2), 8) 'Heure
        Form2.L13G = "0"
        Form2.L13D = binval(Mid(TRAME_3153, 24, 2), 5) 'Saveur
        Form2.L14G = "0"
        Form2.L14D = "0"
        Form2.L15G = "0"
        Form2.L15D = "0"
        Form2.L16G = "0"
        Form2.L16D = "0"
        Form2.L17G = "0"
        Form2.L17D = binval(Mid(TRAME_3153, 24, 2), 6)      'Tempo clignotants
        ' The slices at 24, 27 and 30 of TRAME_3153 are consecutive bytes, three characters apart.
        Form2.L18G = binval(Mid(TRAME_3153, 30, 2), 5)      'Demarrage
        Form2.L18D = "0"
        Form2.L19G = binval(Mid(TRAME_3153, 30, 2), 6)      'Mode sport
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = binval(Mid(TRAME_3153, 30, 2), 2)      'Assistance accroche remorque        
    End Sub
End Module
