' Sets up, labels and fills the diagnostic sheet for the unit at address 6E on Form2.
' Init_Fiche_63 pauses Form2's timers and opens the 10400-baud session. After the keywords come
' back it sends one byte, reads the 2180 identification frame, then restarts the timers and shows
' the address, keywords and line settings. Tree_Fiche_63 builds TREE_OBD and the two grids in a
' fixed order. Fill_Fiche_63_F writes into those nodes and rows by absolute index, so the tree
' must be built first and in the same order. OUTPUT_FICHE_63 maps clicks on the operations grid to
' frames sent with write_trame.
Imports System.Threading

Module Fiche_63

    Sub Init_Fiche_63()


        ' Once enabled at the end, Timer4A fires every 2000 ms and Timer5A every 4000 ms. Timer1
        ' and Timer2 are switched off here and only come back on after the handshake and the ID
        ' read have run.
        Form2.Timer4A.Interval = 2000           'periode de lecture vitesse moteur etc.
        Form2.Timer5A.Interval = 4000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' init_a builds, from the address "6E", the word passed to dialog. dialog opens the
        ' session at 10400 baud, the same rate shown later in TextBox_Bd.
        word1 = init_a("6E")
        dialog(10400, "6E", word1)
        ' The 300 ms pause comes before wait_00, giving the unit time to answer before the
        ' keywords line is read up to the "> " prompt.
        Thread.Sleep(300)
        wait_00()

        keywords = read_line_obd2("> ")
        Thread.Sleep(50)
        ' After a 50 ms pause the single byte 0x70 is written on FT_Handle. The length argument 1
        ' limits the write to that one byte, and the dialog box gets a log line recording it.
        txbyte = &H70
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)

        'envoi de H70
        Thread.Sleep(100)
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf + " T KW2\ 0x70"
        ' The reply to 0x70 is read but not kept; this read only clears the line before the 2180
        ' request.
        read_line_obd2("> ")

        ' idcom holds the 2180 frame read right after the handshake; Fill_Fiche_63_F requests the
        ' frame again on its own call.
        idcom = read_trame_id_6E2180()

        ' The timers are restarted only here, so all four stay off until every read above has
        ' returned.
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.TextBox_Ad.Text = "6E"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "10400,N,8,1"


    End Sub
    ''' <summary>
    ''' Adds top-level nodes in the order that Fill_Fiche_63_F assumes: 0–2 for address and
    ''' keywords, 3 for frame 2180, 4 for 2190, 5 for 21A1, 6–15 for 21A2 to 21AB, 16–19 for 21AC to
    ''' 21AF, then 21C0 to 21CC. These are absolute indexes, so TREE_OBD must be empty when this
    ''' runs.
    ''' </summary>
    Public Sub Tree_Fiche_63()

        Form2.TREE_OBD.Nodes.Add("Addres: 6E")
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 8F")


        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' The eleven children of node 3 line up one for one with rows 0–10 of Grid_OBD_ID added
        ' below; Fill_Fiche_63_F writes both by the same index.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU no:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Code diagnostic:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier no:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Renault no:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Project:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Structure Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No Version Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Indice Version Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("No BVA:")


        ' Fill_Fiche_63_F writes only Cells(2) of these rows, so the last column keeps its "-".
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU no", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "Code diagnostic", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Supplier no", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Renault no", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Project", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Version program", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Indice Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "No Structure Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("8", "No Version Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("9", "Indice Version Calibration", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("10", "No BVA", "-", "-")

        Form2.TREE_OBD.Nodes.Add("Trame 2190:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("YEAR:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("MONTH:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("DAY:")


        Form2.TREE_OBD.Nodes.Add("Trame 21A1:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Gearbox State:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Vehicule Speed:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Regime moteur:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Turbine Rev:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Oil Temperature:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Torque Turbine calculated:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Torque Engine:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Torque Turbine measured:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Position Pedal:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Position Pedal:")

        'FLAG SORTIE
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Sortie:")
        ' The indexes 0, 1, 2 and 14 used in this block count children of node 5 in the order they
        ' were added above. Inserting a child earlier in that list moves the node each group of
        ' labels attaches to.
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Estompage actif:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Climatisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Demande de retro:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Alimentation EVS:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Huile veille:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Temperature huile extreme:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")

        'FLAG SYSTEM
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Systeme:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Regime turbine max:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Anticalage:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Emballement turbine:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Alimentation EVS:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Pontage phase 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Pontage phasw 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")

        'FLAGS ASR 
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Systeme:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Freinage o:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Detection roue glisante:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Info pied leger:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Fontion anti a-acoup:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Detection blocage de roue:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Mode manuel:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Mode neige:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Pressure:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Oil Pressure:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Pressure:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temporisation 1:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temporisation 2:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Temporisation 3:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Correction 1-2:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Correction 3-4:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Correction:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags:")
        Form2.TREE_OBD.Nodes(5).Nodes(14).Nodes.Add("ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(14).Nodes.Add("Neige ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(14).Nodes.Add("Montants ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(14).Nodes.Add("Descendants ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(14).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(14).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes.Add("Trame 21A2:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A3:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A4:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A5:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A6:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A7:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A8:")
        Form2.TREE_OBD.Nodes.Add("Trame 21A9:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AA:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AB:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AC:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AD:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AE:")
        Form2.TREE_OBD.Nodes.Add("Trame 21AF:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C1:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C2:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C3:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C4:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C5:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C6:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C7:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C8:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C9:")
        Form2.TREE_OBD.Nodes.Add("Trame 21CA:")
        Form2.TREE_OBD.Nodes.Add("Trame 21CB:")
        Form2.TREE_OBD.Nodes.Add("Trame 21CC:")

        ' OUTPUT_FICHE_63 tests rows 0 and 1 of Grid_OBD_Op in this order, so reordering these
        ' rows changes which frame a click sends.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")

    End Sub


    ''' <summary>
    ''' Reads the identification frame and the frames 2190 through 21AB, and writes each accepted
    ''' reply into the tree nodes built by Tree_Fiche_63. It then sets Form2's L values from the
    ''' stored 3152–3154 frames.
    ''' </summary>
    Public Sub Fill_Fiche_63_F()
        TRAME_ID = read_trame_id_6E2180()
        ' The 2180 frame is parsed only when it is longer than 80 characters; shorter replies
        ' leave node 3 and the grid as they were. Mid is one-based and returns an empty string for
        ' a start past the end instead of failing. A frame of 81–87 characters therefore gives
        ' blank or short last fields.
        If Len(TRAME_ID) > 80 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: " & TRAME_ID
            ' Positions are character offsets in the frame string. Mid(TRAME_ID, 36, 14) takes
            ' characters 36 through 49, and Mid(TRAME_ID, 87, 2) takes 87 and 88. Node 4 and grid
            ' row 4 are not written, so they keep their placeholders.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU no:" & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Code diagnostic:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier no:" & Mid(TRAME_ID, 51, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Renault no:" & Mid(TRAME_ID, 57, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version program:" & Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Indice Version:" & Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "No Structure Calibration:" & Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "No Version Calibration:" & Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Indice Version Calibration:" & Mid(TRAME_ID, 84, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "No BVA:" & Mid(TRAME_ID, 87, 2)

            ' These use the same offsets as the tree nodes above, so moving a field's position
            ' means changing it in both places.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 36, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 48, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 51, 8)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 57, 14)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 72, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 75, 2)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 78, 2)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(TRAME_ID, 81, 2)
            Form2.Grid_OBD_ID.Rows(9).Cells(2).Value = Mid(TRAME_ID, 84, 2)
            Form2.Grid_OBD_ID.Rows(10).Cells(2).Value = Mid(TRAME_ID, 87, 2)
        End If

        ' Frames 2190 through 21AB are all requested, one after another in this order, before any
        ' of them is shown.
        TRAME_2190 = read_trame_6E2190()
        TRAME_21A1 = read_trame_6E21A1()
        TRAME_21A2 = read_trame_6E21A2()
        TRAME_21A3 = read_trame_6E21A3()
        TRAME_21A4 = read_trame_6E21A4()
        TRAME_21A5 = read_trame_6E21A5()
        TRAME_21A6 = read_trame_6E21A6()
        TRAME_21A7 = read_trame_6E21A7()
        TRAME_21A8 = read_trame_6E21A8()
        TRAME_21A9 = read_trame_6E21A9()
        TRAME_21AA = read_trame_6E21AA()
        TRAME_21AB = read_trame_6E21AB()

        ' A reply longer than 10 characters counts as valid; otherwise the node keeps its earlier
        ' text. For 2190 only the raw frame is shown, and its YEAR, MONTH and DAY children are
        ' reset to bare labels.
        If Len(TRAME_2190) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 2190:" & TRAME_2190
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "YEAR:"
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "MONTH:"
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "DAY:"
        End If

        If Len(TRAME_21A1) > 10 Then Form2.TREE_OBD.Nodes(5).Text = "Trame 21A1:" & TRAME_21A1
        If Len(TRAME_21A2) > 10 Then Form2.TREE_OBD.Nodes(6).Text = "Trame 21A2:" & TRAME_21A2
        If Len(TRAME_21A3) > 10 Then Form2.TREE_OBD.Nodes(7).Text = "Trame 21A3:" & TRAME_21A3
        If Len(TRAME_21A4) > 10 Then Form2.TREE_OBD.Nodes(8).Text = "Trame 21A4:" & TRAME_21A4

        If Len(TRAME_21A5) > 10 Then Form2.TREE_OBD.Nodes(9).Text = "Trame 21A5:" & TRAME_21A5
        If Len(TRAME_21A6) > 10 Then Form2.TREE_OBD.Nodes(10).Text = "Trame 21A6:" & TRAME_21A6

        If Len(TRAME_21A7) > 10 Then Form2.TREE_OBD.Nodes(11).Text = "Trame 21A7:" & TRAME_21A7
        If Len(TRAME_21A8) > 10 Then Form2.TREE_OBD.Nodes(12).Text = "Trame 21A8:" & TRAME_21A8
        If Len(TRAME_21A9) > 10 Then Form2.TREE_OBD.Nodes(13).Text = "Trame 21A9:" & TRAME_21A9
        If Len(TRAME_21AA) > 10 Then Form2.TREE_OBD.Nodes(14).Text = "Trame 21AA:" & TRAME_21AA
        If Len(TRAME_21AB) > 10 Then Form2.TREE_OBD.Nodes(15).Text = "Trame 21AB:" & TRAME_21AB


        ' Nodes 16–19 are reset to labels only, since no frame is read for them here.
        Form2.TREE_OBD.Nodes(16).Text = "Trame 21AC:"
        Form2.TREE_OBD.Nodes(17).Text = "Trame 21AD:"
        Form2.TREE_OBD.Nodes(18).Text = "Trame 21AE:"
        Form2.TREE_OBD.Nodes(19).Text = "Trame 21AF:"


        ' The L values come from TRAME_3152, TRAME_3153 and TRAME_3154 as they stand; this routine
        ' does not refresh them. Each binval call takes a slice of one frame and a position, e.g.
        ' Mid(TRAME_3154, 24, 2) is characters 24 and 25.
        Form2.L1G = "0"
        Form2.L1D = "1"
        ' L2G is set to "1" only when the value is "0". There is no Else, so otherwise it keeps
        ' whatever it held before.
        If binval(Mid(TRAME_3154, 24, 2), 7) = "0" Then Form2.L2G = "1"
        Form2.L2D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L3G = "0"
        Form2.L3D = binval(Mid(TRAME_3154, 24, 2), 8)
        Form2.L4G = "0"
        Form2.L4D = "0"
        Form2.L5G = binval(Mid(TRAME_3153, 27, 2), 8)
        Form2.L5D = binval(Mid(TRAME_3152, 24, 3), 1)
        Form2.L6G = "0"
        Form2.L6D = "0"
        Form2.L7G = "0"
        Form2.L7D = binval(Mid(TRAME_3153, 27, 2), 7)

        ' The fixed "0" entries are rewritten on every call, overwriting any value set elsewhere.
        Form2.L8G = binval(Mid(TRAME_3153, 27, 2), 5)
        Form2.L8D = binval(Mid(TRAME_3153, 27, 2), 4)
        Form2.L9G = "0"
        Form2.L9D = binval(Mid(TRAME_3154, 24, 2), 7)
        Form2.L10G = "0"
        Form2.L10D = binval(Mid(TRAME_3153, 24, 2), 2)
        Form2.L11G = "0"
        Form2.L11D = binval(Mid(TRAME_3153, 27, 2), 2)
        Form2.L12G = "0"
        Form2.L12D = binval(Mid(TRAME_3153, 24, 2), 8)
        Form2.L13G = "0"
        Form2.L13D = binval(Mid(TRAME_3153, 24, 2), 5)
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
    End Sub

    ''' <summary>
    ''' Reacts only to column 4 of rows 0 and 1 of the operations grid; any other cell does nothing.
    ''' A matching click sends its frame once through write_trame. The two tests are independent,
    ''' and a single cell can satisfy only one of them.
    ''' </summary>
    Public Sub OUTPUT_FICHE_63(e As System.Windows.Forms.DataGridViewCellEventArgs)
        If (e.ColumnIndex = 4 And e.RowIndex = 0) Then
            write_trame("024547")
        End If
        If (e.ColumnIndex = 4 And e.RowIndex = 1) Then
            write_trame("023F41")
        End If
    End Sub


End Module
