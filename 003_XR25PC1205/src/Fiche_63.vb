''' <summary>
''' Runs one diagnostic profile for the unit at address 6E. Init_Fiche_63 pauses the live-data
''' timers, performs the 10400-baud wake-up and keyword exchange, reads the 2180 identification
''' frame and restarts the timers. Tree_Fiche_63 builds the tree and grid layout, and
''' Fill_Fiche_63_F re-reads the 2180 frame and slices it into that layout. Fill addresses nodes and
''' rows by fixed index, so Tree_Fiche_63 must have run first on an empty tree and grid, and any
''' node inserted in Tree_Fiche_63 shifts every index Fill relies on. State is shared through
''' Form2's controls and the variables word1, keywords, txbyte, idcom and TRAME_ID.
''' </summary>
Module Fiche_63

    Public Sub Init_Fiche_63()

        ' Intervals are in milliseconds, so 2 s and 4 s; both are set before the timers are
        ' switched on at the end of this routine.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' Timer1 and Timer2 stay off for the whole handshake and come back on only after the 2180
        ' frame has been read.
        Form2.Timer1.Enabled = False       ' stoped live data
        Form2.Timer2.Enabled = False

        ' word1 from init_a goes straight into dialog together with the address and the 10400
        ' rate, the same rate later shown as 10400,N,8,1.
        word1 = init_a("6E")               ' initialisation L---OK-----1st KW=50 or 8F 2nd KW=E9 or ED
        dialog(10400, "6E", word1)
        ' Fixed pauses pace the exchange: 300 ms after dialog, 50 ms after the keyword read, and
        ' 100 ms after the one-byte write.
        System.Threading.Thread.Sleep(300)
        wait_00()

        ' The text returned for the "> " prompt is kept in keywords and is shown unchanged in
        ' TextBox_Kw at the end.
        keywords = read_line_obd2("> ")
        System.Threading.Thread.Sleep(50)
        txbyte = &H70                      ' 0X70      ACK
        ' txbyte is written through FT_Handle only after the keywords have come back, and the
        ' dialog box line below records it as sent.
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
        System.Threading.Thread.Sleep(100)
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text & vbCrLf & " T KW2\ 0x70"

        ' The returned text is not kept; this read only moves the exchange past the next prompt
        ' before the 2180 frame is requested.
        read_line_obd2("> ")
        ' idcom gets the same kind of 2180 frame that Fill_Fiche_63_F later stores in TRAME_ID.
        idcom = read_trame_id_6E2180()

        Form2.Timer4A.Enabled = True       ' start counter live data
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True        ' start live data
        Form2.Timer2.Enabled = True


        Form2.TextBox_Ad.Text = "6E"                  ' Addresse fixe
        Form2.TextBox_Kw.Text = keywords              ' keyword
        Form2.TextBox_Bd.Text = "10400,N,8,1"

    End Sub

    ''' <summary>
    ''' Builds the skeleton that Fill_Fiche_63_F writes into by position: top-level nodes 0-2 are
    ''' fixed labels, 3 is frame 2180, 4 is 2190, 5 is 21A1, and 6 onward are 21A2 to 21CC (21AF
    ''' lands at 19, 21C0 at 20, 21CC at 32). Each Add appends, so on a second call the new nodes
    ''' land after the old ones and index 3 still points at the first 2180 node.
    ''' </summary>
    Public Sub Tree_Fiche_63()

        Form2.TREE_OBD.Nodes.Add("Addres: 6E") ' 0
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0") ' 1
        Form2.TREE_OBD.Nodes.Add("Keyword1: 8F") '2

        Form2.TREE_OBD.Nodes.Add("Trame 2180:") ' 3
        ' The eleven children of node 3 and grid rows 0 to 10 are added in the same order, so
        ' child n and row n hold the same field.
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

        ' Column 0 holds the field index and column 1 its name; Fill_Fiche_63_F writes values into
        ' column 2, and column 3 keeps its "-".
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
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Sortie:")
        ' Nodes(10) is Flags Sortie, counted from Gearbox State at 0; each flag group gets eight
        ' child labels, with "-:" at positions that have no name.
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Estompage actif:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Climatisation:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Demande de retro:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Alimentation EVS:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Huile veille:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("Temperature huile extreme:")
        Form2.TREE_OBD.Nodes(5).Nodes(10).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Systeme:")
        ' Nodes(11) and Nodes(12) are the two Flags Systeme entries, added one after the other.
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Regime turbine max:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Anticalage:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Emballement turbine:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Alimentation EVS:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Pontage phase 2:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("Pontage phasw 1:")
        Form2.TREE_OBD.Nodes(5).Nodes(11).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Flags Systeme:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Freinage o:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Detection roue glisante:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Info pied leger:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Fontion anti a-acoup:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Detection blocage de roue:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Mode manuel:")
        Form2.TREE_OBD.Nodes(5).Nodes(12).Nodes.Add("Mode neige:")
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
        ' Counting on from the second Flags Systeme at 12 gives Pressure 13, Oil Pressure 14,
        ' Pressure 15, Temporisation 16 to 18, Correction 19 and 20, Program 21 and Correction 22,
        ' so Flags is 23.
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("Neige ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("Montants ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("Descendants ESP:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(23).Nodes.Add("-:")




        ' These frame nodes get no children, so Fill_Fiche_63_F can only change their own label
        ' text.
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

    End Sub

    ''' <summary>
    ''' Reads the 2180 frame and cuts fixed 1-based character positions out of it with Mid, writing
    ''' each slice both to a child of tree node 3 and to column 2 of the matching grid row.
    ''' </summary>
    Public Sub Fill_Fiche_63_F()

        TRAME_ID = read_trame_id_6E2180() ' trame 2180

        ' A frame of 80 characters or fewer leaves the tree and grid as they were. An 84-character
        ' frame passes, and then Mid(TRAME_ID, 84, 2) returns one character and Mid(TRAME_ID, 87,
        ' 2) an empty string, because Mid returns what is available instead of raising an error.
        If Len(TRAME_ID) > 80 Then

            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: " & TRAME_ID
            ' The slices overlap: ECU no covers characters 36-49 and Code diagnostic repeats
            ' 48-49, while Supplier no covers 51-58 and Renault no starts at 57 and covers 57-70.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU no:" & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Code diagnostic:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier no:" & Mid(TRAME_ID, 51, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Renault no:" & Mid(TRAME_ID, 57, 14)
            ' From here on each slice is two characters long and the start positions step by three
            ' (72, 75, 78, 81, 84, 87), so one character between fields is skipped.
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Version program:" & Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Indice Version:" & Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "No Structure Calibration:" & Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text = "No Version Calibration:" & Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(9).Text = "Indice Version Calibration:" & Mid(TRAME_ID, 84, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(10).Text = "No BVA:" & Mid(TRAME_ID, 87, 2)

            '-------------------------------------------------------------------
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

            '------------------------------------------------------------------
            Form2.TREE_OBD.Nodes(4).Text = "Trame 2190:"
            ' The 2190 children and nodes 5 to 19 (21A1 to 21AF) are reset to their bare labels,
            ' which drops any value text. Nodes 20 to 32 (21C0 to 21CC) keep their text, and none
            ' of this runs when the frame fails the length check.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "YEAR:"
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "MONTH:"
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "DAY:"

            Form2.TREE_OBD.Nodes(5).Text = "Trame 21A1:"
            Form2.TREE_OBD.Nodes(6).Text = "Trame 21A2:"
            Form2.TREE_OBD.Nodes(7).Text = "Trame 21A3:"
            Form2.TREE_OBD.Nodes(8).Text = "Trame 21A4:"
            Form2.TREE_OBD.Nodes(9).Text = "Trame 21A5:"
            Form2.TREE_OBD.Nodes(10).Text = "Trame 21A6:"
            Form2.TREE_OBD.Nodes(11).Text = "Trame 21A7:"
            Form2.TREE_OBD.Nodes(12).Text = "Trame 21A8:"
            Form2.TREE_OBD.Nodes(13).Text = "Trame 21A9:"
            Form2.TREE_OBD.Nodes(14).Text = "Trame 21AA:"
            Form2.TREE_OBD.Nodes(15).Text = "Trame 21AB:"
            Form2.TREE_OBD.Nodes(16).Text = "Trame 21AC:"
            Form2.TREE_OBD.Nodes(17).Text = "Trame 21AD:"
            Form2.TREE_OBD.Nodes(18).Text = "Trame 21AE:"
            Form2.TREE_OBD.Nodes(19).Text = "Trame 21AF:"

        End If

    End Sub

End Module
