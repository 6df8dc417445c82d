' Refreshes a diagnostic display from hex-text frames on a timer, and builds the tree and grid
' layout for an ABS unit. On each Timer1 tick, Form2.ComboBox1 and this form's ComboBox1 together
' choose one of two decoders. The Sirius 32 decoder slices the read_trame values from character
' 36, fills fixed TreeView1 node indices and pushes single fault bits into Form2's L fields. The
' Fenix 5 decoder fetches two frames by call, slices them from character 24 and fills the same
' first two nodes. tree_ABS_Bendix appends the nodes and grid rows those labels describe, so node
' positions depend on what the tree already holds.
Imports System.Drawing.Color
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Private h As Integer

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Gray resolves through the Imports of System.Drawing.Color, so each Timer5 tick only puts
        ' TextBox6 back to that colour.
        TextBox6.BackColor = Gray
    End Sub

    ''' <summary>
    ''' Decodes from scratch on every tick: all locals start empty and the fault bytes start as
    ''' "00", so only the tree text and Form2's fields carry over between ticks. Nothing happens
    ''' unless Form2.ComboBox1 reads 27-1 or 27-2. The Sirius 32 and Fenix 5 branches can't both
    ''' run, since they test different values of this form's ComboBox1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Trame21A0, Trame21A1, Trame21A2, Trame21A3, Trame21A4, Trame21A5, Trame21A6, Trame21A7, Trame21A8, TRAME21Ab, TRAME21Ac, TRAME21Ad, TRAME21Ae, TRAME21Af, Trameid As String
        Dim Trame3150, Trame3151, Trame7A_3151, Frame_id As String
        Dim VNFP1, VNFP2, VNFP3, VNFP4, VNFP5, Renault_No As String
        Dim GDVG2, GPDVG2, GDVD2, GPDVD2, GDAR2, GPDAR2, GTROG2 As String
        Trame21A0 = "" : Trame21A1 = "" : Trame21A2 = "" : Trame21A3 = "" : Trame21A4 = "" : Trame21A5 = "" : Trame21A6 = "" : Trame21A7 = "" : Trame21A8 = "" : TRAME21Ab = "" : TRAME21Ac = "" : TRAME21Ad = "" : TRAME21Ae = "" : TRAME21Af = "" : Trameid = ""
        Trame3150 = "" : Trame3151 = "" : Trame7A_3151 = "" : Frame_id = ""
        ' The "00" defaults matter for the bit mapping. Mid starting past the end returns an empty
        ' string, so if 21A0 is too short, Mid(GDVG2, 5, 1) gives "" while Mid(GDVG2, 1, 1) gives
        ' "0". GTROG2 is not reassigned here, so L2G gets "" and L20D gets "0".
        GDVG2 = "00" : GPDVG2 = "00" : GDVD2 = "00" : GPDVD2 = "00" : GDAR2 = "00" : GPDAR2 = "00" : GTROG2 = "00"
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Sirius 32" Then
            ' Fields below step by three characters, so each byte takes two hex digits plus a
            ' separator. The first 35 characters are skipped, and each length keeps whole bytes,
            ' e.g. 33 characters is 11 bytes for 21A0 and 69 is 23 bytes for 21A2. A short source
            ' just yields a shorter result.
            Trame21A0 = Mid(read_trame_A0, 36, 33)
            Trame21A1 = Mid(read_trame_A1, 36, 66)
            Trame21A2 = Mid(read_trame_A2, 36, 69)
            Trame21A3 = Mid(read_trame_A3, 36, 45)
            Trame21A4 = Mid(read_trame_A4, 36, 54)
            Trame21A5 = Mid(read_trame_A5, 36, 45)
            Trame21A6 = Mid(read_trame_A6, 36, 69)
            Trame21A7 = Mid(read_trame_A7, 36, 54)
            Trame21A8 = Mid(read_trame_A8, 36, 30)
            TRAME21Ab = Mid(read_trame_Ab, 36, 36)
            TRAME21Ac = Mid(read_trame_AC, 36, 18)
            TRAME21Ad = Mid(read_trame_AD, 36, 66)
            TRAME21Ae = Mid(read_trame_AE, 36, 18)
            TRAME21Af = Mid(read_trame_AF, 36, 69)



            ' The identity frame is cut to 78 characters (26 bytes). The test for more than 20
            ' characters keeps a missing or partial frame from overwriting the previous breakdown.
            Trameid = Mid(read_trame_id, 36, 78)
            If Len(Trameid) > 20 Then
                TreeView1.Nodes(0).Text = "Trame 2180:" & Trameid
                ' Positions are 1-based offsets into the trimmed frame. Diag repeats characters
                ' 13–14, which also end the 14-character ECU slice.
                TreeView1.Nodes(0).Nodes(0).Text = "ECU:" & Mid(Trameid, 1, 14)
                TreeView1.Nodes(0).Nodes(1).Text = "Diag:" & Mid(Trameid, 13, 2)
                TreeView1.Nodes(0).Nodes(2).Text = "Supplier:" & Mid(Trameid, 16, 4)
                TreeView1.Nodes(0).Nodes(3).Text = "Hardware:" & Mid(Trameid, 20, 8)
                TreeView1.Nodes(0).Nodes(4).Text = "Program:" & Mid(Trameid, 28, 14)
                TreeView1.Nodes(0).Nodes(5).Text = "Version:" & Mid(Trameid, 43, 5)
                TreeView1.Nodes(0).Nodes(6).Text = "Calibration:" & Mid(Trameid, 49, 5)
                TreeView1.Nodes(0).Nodes(7).Text = "Calibration:" & Mid(Trameid, 55, 2)
                TreeView1.Nodes(0).Nodes(8).Text = "Calibration:" & Mid(Trameid, 58, 2)
            End If

            ' 21A0 holds six fault bytes, alternating permanent and intermittent. Each is shown as
            ' hex and as its HexToBin form, and the binary strings are kept in the G variables for
            ' the Form2 mapping. For a frame starting "A5 0C", child 0 shows "A5- " followed by
            ' HexToBin("A5").
            If Len(Trame21A0) > 20 Then
                TreeView1.Nodes(1).Text = "Trame 21A0:" & Trame21A0
                TreeView1.Nodes(1).Nodes(0).Text = "Pannes permanente 1:" & Mid(Trame21A0, 1, 2) & "- " & HexToBin(Mid(Trame21A0, 1, 2))
                TreeView1.Nodes(1).Nodes(1).Text = "Pannes fugitive 1:" & Mid(Trame21A0, 4, 2) & "- " & HexToBin(Mid(Trame21A0, 4, 2))
                TreeView1.Nodes(1).Nodes(2).Text = "Pannes permanente 2:" & Mid(Trame21A0, 7, 2) & "- " & HexToBin(Mid(Trame21A0, 7, 2))
                TreeView1.Nodes(1).Nodes(3).Text = "Pannes fugitive 2:" & Mid(Trame21A0, 10, 2) & "- " & HexToBin(Mid(Trame21A0, 10, 2))
                TreeView1.Nodes(1).Nodes(4).Text = "Pannes permanente 3:" & Mid(Trame21A0, 13, 2) & "- " & HexToBin(Mid(Trame21A0, 13, 2))
                TreeView1.Nodes(1).Nodes(5).Text = "Pannes fugitive 3:" & Mid(Trame21A0, 16, 2) & "- " & HexToBin(Mid(Trame21A0, 16, 2))
                GDVG2 = HexToBin(Mid(Trame21A0, 1, 2))
                GPDVG2 = HexToBin(Mid(Trame21A0, 4, 2))
                GDVD2 = HexToBin(Mid(Trame21A0, 7, 2))
                GPDVD2 = HexToBin(Mid(Trame21A0, 10, 2))
                GDAR2 = HexToBin(Mid(Trame21A0, 13, 2))
                GPDAR2 = HexToBin(Mid(Trame21A0, 16, 2))
            End If
            ' These nodes take the raw frame text whatever its length. TreeView1 therefore needs
            ' at least 17 root nodes before this runs, and roots 0 and 1 need at least nine
            ' children, or the indexing throws. Roots 10 and 11 are not touched.
            TreeView1.Nodes(2).Text = "Trame 21A1:" & Trame21A1
            TreeView1.Nodes(3).Text = "Trame 21A2:" & Trame21A2
            TreeView1.Nodes(4).Text = "Trame 21A3:" & Trame21A3
            TreeView1.Nodes(5).Text = "Trame 21A4:" & Trame21A4
            TreeView1.Nodes(6).Text = "Trame 21A5:" & Trame21A5
            TreeView1.Nodes(7).Text = "Trame 21A6:" & Trame21A6
            TreeView1.Nodes(8).Text = "Trame 21A7:" & Trame21A7
            TreeView1.Nodes(9).Text = "Trame 21A8:" & Trame21A8
            TreeView1.Nodes(12).Text = "Trame 21AB:" & TRAME21Ab
            TreeView1.Nodes(13).Text = "Trame 21AC:" & TRAME21Ac
            TreeView1.Nodes(14).Text = "Trame 21AD:" & TRAME21Ad
            TreeView1.Nodes(15).Text = "Trame 21AE:" & TRAME21Ae
            TreeView1.Nodes(16).Text = "Trame 21AF:" & TRAME21Af

            'pannes tredaux
            Form2.L1G = "0" : Form2.L1D = "1" : Form2.L2G = Mid(GTROG2, 3, 1) : Form2.L2D = Mid(GDVD2, 5, 1) : Form2.L3G = Mid(GDVG2, 6, 1)
            ' Each Form2 L field, in G and D pairs 1 to 20, gets either a fixed "0"/"1" or one
            ' character of a binary string, where position 1 is the leftmost. With GDVG2 =
            ' "10100101", L5G takes character 3 = "1", L4G character 5 = "0", L3G and L6G both
            ' take character 6 = "1", and L7G character 8 = "1". GDVD2 and GDAR2 feed L2D, L4D,
            ' L3D and L15D the same way.
            Form2.L3D = Mid(GDAR2, 1, 1) : Form2.L4G = Mid(GDVG2, 5, 1) : Form2.L4D = Mid(GDVD2, 1, 1) : Form2.L5G = Mid(GDVG2, 3, 1) : Form2.L5D = "0"
            Form2.L6G = Mid(GDVG2, 6, 1) : Form2.L6D = Mid(GDVG2, 4, 1) : Form2.L7G = Mid(GDVG2, 8, 1) : Form2.L7D = "0" : Form2.L8G = "0"
            Form2.L8D = "0" : Form2.L9G = "0" : Form2.L9D = "0" : Form2.L10G = "0" : Form2.L10D = "0" : Form2.L11G = "0"
            Form2.L11D = Mid(GDVG2, 7, 1) : Form2.L12G = "0" : Form2.L12D = "0" : Form2.L13G = "0" : Form2.L13D = "0" : Form2.L14G = "0"
            Form2.L14D = "0" : Form2.L15G = "0" : Form2.L15D = Mid(GDAR2, 3, 1) : Form2.L16G = "0" : Form2.L16D = "0" : Form2.L17G = "0"
            Form2.L17D = "0" : Form2.L18G = "0" : Form2.L18D = "0" : Form2.L19G = "0" : Form2.L19D = "0" : Form2.L20G = "0"
            Form2.L20D = Mid(GTROG2, 2, 1)
        End If

        ' Reset each tick, so a 3150 frame under 49 characters shows an empty Renault number
        ' rather than the previous one.
        Renault_No = "" : VNFP1 = "" : VNFP2 = "" : VNFP3 = "" : VNFP4 = "" : VNFP5 = ""
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Fenix 5" Then
            ' Unlike the Sirius branch, these frames come from calls and are used untrimmed, which
            ' is why the fields start at character 24.
            Trame3150 = read_trame_id_7A3150()
            Trame3151 = read_trame_7A_3151()
            If Len(Trame3150) > 20 Then
                TreeView1.Nodes(0).Text = "Trame 3150:" & Trame3150
                TreeView1.Nodes(0).Nodes(0).Text = "Supplier:" & Mid(Trame3150, 24, 14)
                TreeView1.Nodes(0).Nodes(1).Text = "Program:" & Mid(Trame3150, 27, 2)
                TreeView1.Nodes(0).Nodes(2).Text = "Version:" & Mid(Trame3150, 30, 4)
                TreeView1.Nodes(0).Nodes(3).Text = "Calibration:" & Mid(Trame3150, 33, 8)
                ' The five bytes at 36, 39, 42, 45 and 48 need characters up to 49, hence the
                ' length test. Each is parsed as hex through the &h prefix, stored as decimal text
                ' and joined with no separator: bytes 01 0A FF give "1", "10" and "255", so
                ' Renault_No is "110255". Non-hex text at those spots makes the conversion fail.
                If Len(Trame3150) >= 49 Then
                    VNFP1 = (CDec("&h" & Mid(Trame3150, 36, 2)))
                    VNFP2 = (CDec("&h" & Mid(Trame3150, 39, 2)))
                    VNFP3 = (CDec("&h" & Mid(Trame3150, 42, 2)))
                    VNFP4 = (CDec("&h" & Mid(Trame3150, 45, 2)))
                    VNFP5 = (CDec("&h" & Mid(Trame3150, 48, 2)))
                    Renault_No = VNFP1 & VNFP2 & VNFP3 & VNFP4 & VNFP5
                End If
                ' Written even for frames of 21 to 48 characters, in which case only the label
                ' shows.
                TreeView1.Nodes(0).Nodes(4).Text = "No Renault:" & Renault_No
                ' Slices that run past the end of the frame show empty or shortened text instead
                ' of throwing.
                TreeView1.Nodes(0).Nodes(5).Text = "Configuration:" & Mid(Trame3150, 51, 5)
                TreeView1.Nodes(0).Nodes(6).Text = "FLGPP9:" & Mid(Trame3150, 54, 5)
            End If
            ' 3151 holds nine FLGPP/FLGPM pairs of two hex digits each, at a three-character
            ' stride from 24 to 75, so root node 1 needs 18 children.
            If Len(Trame3151) > 20 Then
                TreeView1.Nodes(1).Text = "Trame 3151:" & Trame3151
                TreeView1.Nodes(1).Nodes(0).Text = "FLGPP1:" & Mid(Trame3151, 24, 2)
                TreeView1.Nodes(1).Nodes(1).Text = "FLGPM1:" & Mid(Trame3151, 27, 2)
                TreeView1.Nodes(1).Nodes(2).Text = "FLGPP2:" & Mid(Trame3151, 30, 2)
                TreeView1.Nodes(1).Nodes(3).Text = "FLGPM2:" & Mid(Trame3151, 33, 2)
                TreeView1.Nodes(1).Nodes(4).Text = "FLGPP3:" & Mid(Trame3151, 36, 2)
                TreeView1.Nodes(1).Nodes(5).Text = "FLGPM3:" & Mid(Trame3151, 39, 2)
                TreeView1.Nodes(1).Nodes(6).Text = "FLGPP4:" & Mid(Trame3151, 42, 2)
                TreeView1.Nodes(1).Nodes(7).Text = "FLGPM4:" & Mid(Trame3151, 45, 2)
                TreeView1.Nodes(1).Nodes(8).Text = "FLGPP5:" & Mid(Trame3151, 48, 2)
                TreeView1.Nodes(1).Nodes(9).Text = "FLGPM5:" & Mid(Trame3151, 51, 2)
                TreeView1.Nodes(1).Nodes(10).Text = "FLGPP6:" & Mid(Trame3151, 54, 2)
                TreeView1.Nodes(1).Nodes(11).Text = "FLGPM6:" & Mid(Trame3151, 57, 2)
                TreeView1.Nodes(1).Nodes(12).Text = "FLGPP7:" & Mid(Trame3151, 60, 2)
                TreeView1.Nodes(1).Nodes(13).Text = "FLGPM7:" & Mid(Trame3151, 63, 2)
                TreeView1.Nodes(1).Nodes(14).Text = "FLGPP8:" & Mid(Trame3151, 66, 2)
                TreeView1.Nodes(1).Nodes(15).Text = "FLGPM8:" & Mid(Trame3151, 69, 2)
                TreeView1.Nodes(1).Nodes(16).Text = "FLGPP9:" & Mid(Trame3151, 72, 2)
                TreeView1.Nodes(1).Nodes(17).Text = "FLGPM9:" & Mid(Trame3151, 75, 2)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends the ABS layout: three header nodes, then an identification frame, two fault frames
    ''' and a system frame, each with labelled children, plus matching rows in three grids.
    ''' Nodes.Add appends, so the index notes and the Nodes(3) to Nodes(6) lookups hold only when
    ''' TreeView1 starts empty. A second call would add duplicate roots and attach new children to
    ''' the earlier nodes.
    ''' </summary>
    Sub tree_ABS_Bendix()
        TreeView1.Nodes.Add("Addres: 01")
        TreeView1.Nodes.Add("Keyword1: C8")
        TreeView1.Nodes.Add("Keyword1: 86") 'nodes 2
        TreeView1.Nodes.Add("Trame 51: (identification)") 'node 3
        TreeView1.Nodes(3).Nodes.Add("Identification Calculateur:")
        TreeView1.Nodes(3).Nodes.Add("Identification Fourniseur:")
        TreeView1.Nodes(3).Nodes.Add("Identification SAV:")
        TreeView1.Nodes(3).Nodes.Add("Identification MPR:")
        TreeView1.Nodes(3).Nodes.Add("Indice MPR:")
        TreeView1.Nodes(3).Nodes.Add("Identification du logiciel:")
        TreeView1.Nodes(3).Nodes.Add("Reference Bosch:")
        TreeView1.Nodes(3).Nodes.Add("Your fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Mois fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Anneé fabrication:")
        TreeView1.Nodes(3).Nodes.Add("Your sav:")
        TreeView1.Nodes(3).Nodes.Add("Mois sav:")
        TreeView1.Nodes(3).Nodes.Add("Annee sav:")
        TreeView1.Nodes(3).Nodes.Add("Nclient:")
        TreeView1.Nodes(3).Nodes.Add("Signature programme:")
        ' Fifteen rows numbered 0 to 14, in the same order as node 3's children, so on an empty
        ' grid a child's index equals its row's first cell.
        DataGridView3.Rows.Add("0", "Identification Calculateur", "-", "-")
        DataGridView3.Rows.Add("1", "Identification Fourniseur", "-", "-")
        DataGridView3.Rows.Add("2", "Identification SAV", "-", "-")
        DataGridView3.Rows.Add("3", "Identification MPR", "-", "-")
        DataGridView3.Rows.Add("4", "Indice MPR", "-", "-")
        DataGridView3.Rows.Add("5", "Identification du logiciel", "-", "-")
        DataGridView3.Rows.Add("6", "Reference Bosch", "-", "-")
        DataGridView3.Rows.Add("7", "Your fabrication", "-", "-")
        DataGridView3.Rows.Add("8", "Mois fabrication", "-", "-")
        DataGridView3.Rows.Add("9", "Anneé fabrication", "-", "-")
        DataGridView3.Rows.Add("10", "Your sav", "-", "-")
        DataGridView3.Rows.Add("11", "Mois sav", "-", "-")
        DataGridView3.Rows.Add("12", "Annee sav", "-", "-")
        DataGridView3.Rows.Add("13", "Nclient", "-", "-")
        DataGridView3.Rows.Add("14", "Signature programme", "-", "-")


        TreeView1.Nodes.Add("Trame 58: (Defaut M)") 'node4
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(4).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(4).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(4).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(4).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(4).Nodes.Add("Defaut calculateur:")
        ' The first column names the flag group a row belongs to. The FLGPP1 rows follow node 4's
        ' eight children in order and start as Not Defect, except Calculator, which starts as "-".
        DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Front Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Rear Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Electro Vanes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Tachometry", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Power Supply", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPP1", "Calculator", "-", "-")

        TreeView1.Nodes.Add("Trame 59: (Defaut P)") 'node5
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur AVD:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARG:")
        TreeView1.Nodes(5).Nodes.Add("Defaut capteur ARD:")
        TreeView1.Nodes(5).Nodes.Add("Defauts electrovannes:")
        TreeView1.Nodes(5).Nodes.Add("Defaut tachymetrie:")
        TreeView1.Nodes(5).Nodes.Add("Defaut alimentation:")
        TreeView1.Nodes(5).Nodes.Add("Defaut calculateur:")
        ' The same eight labels repeat under FLGPM1 for node 5, so an initially empty
        ' DataGridView2 ends with 16 rows, with the FLGPM1 block at rows 8 to 15.
        DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Front Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Left", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Rear Wheel Sensor Right", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Electro Vanes", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Tachometry", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Power Supply", "Not Defect", "-")
        DataGridView2.Rows.Add("FLGPM1", "Calculator", "-", "-")

        TreeView1.Nodes.Add("Trame 71: (system)") 'node6
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue AVD:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARG:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse roue ARD:")
        TreeView1.Nodes(6).Nodes.Add("Tension alimentation +APC:")
        TreeView1.Nodes(6).Nodes.Add("Etat contacteur de stop:")
        TreeView1.Nodes(6).Nodes.Add("Information ratation de pompe:")
        TreeView1.Nodes(6).Nodes.Add("Etat du relais EV:")
        TreeView1.Nodes(6).Nodes.Add("Vitesse vehicule:")
        ' Node 6 has nine children but DataGridView1 gets eight rows, coded #01–#04, #06, #08, #09
        ' and System. Grid rows and tree children match one to one only for the four wheel speeds.
        DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-")
        DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-")
        DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-")
        DataGridView1.Rows.Add("#06", "Power Supply", "-", "Volt")
        DataGridView1.Rows.Add("#08", "Tachometry", "-", "-")
        DataGridView1.Rows.Add("#09", "Power Supply", "Not Defect", "-")
        DataGridView1.Rows.Add("System", "Calculator", "-", "-")
    End Sub


End Class
