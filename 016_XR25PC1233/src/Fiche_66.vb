' Sets up and refreshes the display for one ECU profile at address 01. Init_Fiche_66 runs the link
' handshake at 10400, reads the keywords and an identification frame, then starts four Form2
' timers and fills the connection text boxes. tree_Fiche_66 builds fixed tree nodes and grid rows,
' and Fill_Fiche_66_F overwrites them by position with slices of the frames it reads, so it must
' run after tree_Fiche_66 on an initially empty tree and grids. Fill_Fiche_66_F also sets the
' Form2 L-fields from shared frame variables that it reads but does not refresh.
Imports System.Threading.Thread
Module Fiche_66
    ''' <summary>
    ''' The handshake runs in a fixed order: init_a builds a value for "01", dialog sends it at
    ''' 10400, and after a 300 ms pause wait_00 runs and read_line_obd2 is called with "&gt; ", its
    ''' result kept as keywords.
    ''' </summary>
    Public Sub Init_Fiche_66()
        ' Intervals are set before the timers are enabled below, giving Timer4A a 2 s tick and
        ' Timer5A a 4 s tick.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        word1 = init_a("01")
        dialog(10400, "01", word1)
        Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ")
        Sleep(50)
        ' idcom keeps the identification frame read straight after the handshake; the timers are
        ' enabled only once this exchange is done.
        idcom = read_trame_id_0151()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.ComboBox_Soft.Text = "Bosch 5.0"
        Form2.TextBox_Ad.Text = "01"
        Form2.TextBox_Kw.Text = keywords
        ' The 10400 here matches the rate passed to dialog above.
        Form2.TextBox_Bd.Text = "10400,N,8,1"
    End Sub
    ''' <summary>
    ''' Top-level nodes are added in a fixed order, so on an empty tree index 3 is frame 51, 4 is
    ''' frame 58 and 5 is frame 71; Fill_Fiche_66_F addresses them by those indices, and each child
    ''' list matches the order of the fields written there.
    ''' </summary>
    Public Sub tree_Fiche_66()
        Form2.TREE_OBD.Nodes.Add("Addres: 01")
        Form2.TREE_OBD.Nodes.Add("Keyword1: DC")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 83")
        Form2.TREE_OBD.Nodes.Add("Trame 51: (identification)")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification Calculateur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification Fourniseur:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification SAV:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification MPR:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice MPR:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Identification du logiciel:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Reference Bosch:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Your fabrication:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Mois fabrication:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Anneé fabrication:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Your sav:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Mois sav:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Anneé sav:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")
        ' Row n, column 2, later gets the same slice as child n of node 3; the "-" stays until a
        ' frame longer than 10 characters arrives.
        Form2.Grid_OBD_ID.Rows.Add("0", "Identification Calculateur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Identification Fourniseur", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Identification SAV", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Identification MPR", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Indice MPR", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Identification du logiciel", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Reference Bosch", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Your fabrication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "Mois fabrication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("9", "Anneé fabrication", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("10", "Your sav", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("11", "Mois sav", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("12", "Anneé sav", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("13", "Nclient", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("14", "Signature programme", "-", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 58: (Defaut M)")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut memoire1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etats:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse de reference:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Tension 1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Compteur memoire1:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut memoire2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etats:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse de reference:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Tension 2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Compteur memoire2:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Defaut memoire3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Etats:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Vitesse de reference:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Tension 3:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Compteur memoire3:")
        ' Fill_Fiche_66_F updates only the text of this node and of node 4, so their children keep
        ' these labels.
        Form2.TREE_OBD.Nodes.Add("Trame 71: (system)")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse roue AVG:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse roue AVD:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse roue ARG:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse roue ARD:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Tension alimentation +APC:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat contacteur de stop:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Information ratation de pompe:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat du relais EV:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vitesse vehicule:")
        ' Only five parameter rows exist, numbered #01 to #04 and #06; nothing in this module
        ' writes their value column.
        Form2.Grid_OBD_PL.Rows.Add("#01", "Front Wheel Left Speed", "-", "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#02", "Front Wheel Right Speed", "-", "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#03", "Rear Wheel Left Speed", "-", "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#04", "Rear Wheel Right Speed", "-", "km/h")
        Form2.Grid_OBD_PL.Rows.Add("#06", "Power Supply +APC", "-", "Volt")
    End Sub
    Public Sub Fill_Fiche_66_F()
        TRAME_ID = read_trame_id_0151()
        ' Frames of 10 characters or fewer leave the earlier ID texts in place. Positions are
        ' 1-based and mostly three apart: Mid(TRAME_ID, 18, 2) takes characters 18 and 19, and the
        ' next field starts at 21. Mid returns a shorter or empty string when the frame ends
        ' early, so a 50-character frame fills fields up to Indice MPR, gives Identification du
        ' logiciel only characters 45 to 50, and leaves later fields empty.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 51: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(TRAME_ID, 18, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(TRAME_ID, 21, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(TRAME_ID, 24, 2)
            ' Two fields are wider: MPR takes 15 characters, 27 to 41, and the software
            ' identification takes 8, 45 to 52, which shifts the next fields to 42 and 54.
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(TRAME_ID, 27, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(TRAME_ID, 42, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " & Mid(TRAME_ID, 45, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Reference Bosch:  " & Mid(TRAME_ID, 54, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Your fabrication:  " & Mid(TRAME_ID, 69, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "Mois fabrication:  " & Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " & Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "Your sav:  " & Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(11).Text = "Mois sav:  " & Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(12).Text = "Anneé sav:  " & Mid(TRAME_ID, 84, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(13).Text = "Nclient:  " & Mid(TRAME_ID, 87, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(14).Text = "Signature programme:  " & Mid(TRAME_ID, 90, 2)
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 18, 2)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 21, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 24, 2)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 27, 15)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 42, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 45, 8)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 54, 15)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 69, 2)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(TRAME_ID, 72, 2)
            Form2.Grid_OBD_ID.Rows(9).Cells(2).Value = Mid(TRAME_ID, 75, 2)
            Form2.Grid_OBD_ID.Rows(10).Cells(2).Value = Mid(TRAME_ID, 78, 2)
            Form2.Grid_OBD_ID.Rows(11).Cells(2).Value = Mid(TRAME_ID, 81, 2)
            Form2.Grid_OBD_ID.Rows(12).Cells(2).Value = Mid(TRAME_ID, 84, 2)
            Form2.Grid_OBD_ID.Rows(13).Cells(2).Value = Mid(TRAME_ID, 87, 2)
            Form2.Grid_OBD_ID.Rows(14).Cells(2).Value = Mid(TRAME_ID, 90, 2)
        End If
        ' Frames 58 and 71 are shown whole with no length check, so an empty result leaves just
        ' the label prefix.
        TRAME_01_58 = read_trame_01_58() ' Defauts memoises. 58
        Form2.TREE_OBD.Nodes(4).Text = "Trame 58:  " & TRAME_01_58
        TRAME_01_71 = read_trame_01_71()
        Form2.TREE_OBD.Nodes(5).Text = "Trame 71:  " & TRAME_01_71
        ' The box is cleared first so each call shows only this cycle's three frames, one per
        ' line, in read order.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_ID & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_58 & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_01_71 & vbCrLf

        ' Each L pair gets either a constant "0" or "1" or a binval result on a slice of
        ' TRAME_3152, TRAME_3153 or TRAME_3154, as those frames stand at call time.
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' L2G is written only when binval gives "0", so otherwise it keeps the value from an
        ' earlier call.
        If binval(Mid(TRAME_3154, 24, 2), 7) = "0" Then Form2.L2G = "1"
        Form2.L2D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L3G = "0"
        Form2.L3D = binval(Mid(TRAME_3154, 24, 2), 8)
        Form2.L4G = "0" '' not use
        Form2.L4D = "0" '' not use
        Form2.L5G = binval(Mid(TRAME_3153, 27, 2), 8)
        ' This slice takes three characters from position 24, unlike the two-character slices
        ' elsewhere.
        Form2.L5D = binval(Mid(TRAME_3152, 24, 3), 1)
        Form2.L6G = "0" '' not use
        Form2.L6D = "0" '' not use
        Form2.L7G = "0"
        Form2.L7D = binval(Mid(TRAME_3153, 27, 2), 7)
        Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)
        Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)
        Form2.L9G = "0"
        ' L9D uses the same slice and second argument as L2D.
        Form2.L9D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L10G = "0"
        Form2.L10D = binval(Mid(TRAME_3153, 24, 2), 2)
        Form2.L11G = "0"
        Form2.L11D = binval(Mid(TRAME_3153, 27, 2), 2)
        Form2.L12G = "0"
        Form2.L12D = binval(Mid(TRAME_3153, 24, 2), 8)
        Form2.L13G = "0"
        Form2.L13D = binval(Mid(TRAME_3153, 24, 2), 5)
        Form2.L14G = "0" '' not use
        Form2.L14D = "0" '' not use
        Form2.L15G = "0" '' not use
        Form2.L15D = "0" '' not use
        Form2.L16G = "0" '' not use
        Form2.L16D = "0" '' not use
        Form2.L17G = "0"
        Form2.L17D = binval(Mid(TRAME_3153, 24, 2), 6)
        ' From L18 on, the values go to the left side, read from position 30 of TRAME_3153, while
        ' L18D and L19D stay "0".
        Form2.L18G = binval(Mid(TRAME_3153, 30, 2), 5)
        Form2.L18D = "0" '' not use
        Form2.L19G = binval(Mid(TRAME_3153, 30, 2), 6)
        Form2.L19D = "0" '' not use
        Form2.L20G = "0"
        Form2.L20D = binval(Mid(TRAME_3153, 30, 2), 2)
    End Sub
End Module
