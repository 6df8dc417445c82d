' Talks to the ECU at address "07" over a 10400-baud link and shows what it reads on Form2.
' Init_Fiche_54 opens the session and reads the keyword reply. Tree_Fiche_54 builds fixed tree
' nodes and grid rows. Fill_Fiche_54_F then reads the frames again and writes decoded values into
' those nodes and rows by position, so Tree_Fiche_54 must run before it. Fill_Fiche_54_F also sets
' the L*G/L*D flags on Form2 from the flag bytes of the 21C4 and 21C7 frames, using the shared
' TRAME_* and flgpp1/flgpm1 globals.
Option Explicit On
Imports System.Threading
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks.DataRepeater

Module Fiche_54

    ''' <summary>
    ''' Timer1 and Timer2 are stopped for the whole handshake and restarted only after the
    ''' identification read, so any work they drive begins once the link is open. Timer4A and
    ''' Timer5A get their intervals here but are enabled only at the end.
    ''' </summary>
    Public Sub Init_Fiche_54()
        ' Intervals are in milliseconds: 4 s for Timer4A and 2 s for Timer5A.
        Form2.Timer4A.Interval = 4000
        Form2.Timer5A.Interval = 2000
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False
        ' The address "07" given to init_a and dialog matches the "07" shown in TextBox_Ad below.
        ' 10400 is the baud rate, which TextBox_Bd repeats.
        word1 = init_a("07")
        dialog(10400, "07", word1)
        ' The 300 ms pause and wait_00 come before the read up to the "> " prompt. That reply text
        ' is kept as keywords and later shown in TextBox_Kw.
        Thread.Sleep(300)
        wait_00()
        keywords = read_line_obd2("> ")
        Thread.Sleep(50)
        txbyte = &H70 'vers 183 TesterPresent
        ' Sends exactly one byte, the value held in txbyte, through FT_Handle. It is then logged
        ' in the dialog box.
        FT_Write_Bytes(FT_Handle, txbyte, 1, 1)
        Thread.Sleep(100)
        Form2.TextBox_Dialog.Text = Form2.TextBox_Dialog.Text + vbCrLf + " T KW2\ 0x70"
        ' The reply is read up to the prompt but not kept.
        read_line_obd2("> ")
        ' The identification frame is read once here and its result is discarded. Fill_Fiche_54_F
        ' reads it again for display.
        read_trame_id_072180()
        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True
        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True
        Form2.ComboBox_Soft.Text = "Head light"
        Form2.TextBox_Ad.Text = "07"
        Form2.TextBox_Kw.Text = keywords
        ' Standard serial notation: 10400 baud, no parity, 8 data bits, 1 stop bit.
        Form2.TextBox_Bd.Text = "10400,N,8,1"


    End Sub
    ''' <summary>
    ''' Fill_Fiche_54_F finds every node and row by index, so the order of these Add calls fixes the
    ''' layout. Top nodes 0 to 8 are Address, Keyword1, Keyword2, 2180, 21C0, 21C1, 21C4, 21C6 and
    ''' 21C7. Inserting a node before index 8 shifts every index Fill_Fiche_54_F uses. Calling
    ''' Fill_Fiche_54_F first makes the index lookups fail.
    ''' </summary>
    Public Sub Tree_Fiche_54()
        Form2.TREE_OBD.Nodes.Add("Addres: 07")
        ' Both keyword nodes hold fixed text. They are not taken from the keywords read in
        ' Init_Fiche_54, and nothing in this module updates them.
        Form2.TREE_OBD.Nodes.Add("Keyword1: D0")
        Form2.TREE_OBD.Nodes.Add("Keyword2: 8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' These eight labels are only initial text. Fill_Fiche_54_F overwrites all eight with its
        ' own labels (ECU, VDiag, Supplier, Day, Month, Year, Version, Calibration), the same ones
        ' the Grid_OBD_ID rows use.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Model:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.Grid_OBD_ID.Rows.Add("0", "ECU", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("1", "VDiag", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("2", "Supplier", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("3", "Day", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("4", "Month", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("5", "Year", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("6", "Version", "-", "-")
        Form2.Grid_OBD_ID.Rows.Add("7", "Calibration", "-", "-")
        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        ' Thirteen children, indices 0 to 12. They map one-to-one to the thirteen two-character
        ' fields Fill_Fiche_54_F reads at positions 36, 39, … 72.
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Front height:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Rear height:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C1: (init)")
        ' Fill_Fiche_54_F writes only children 0 and 1. "Calculator calibrated" keeps this text.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Initial front height:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Initial rear height:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Calculator calibrated:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C4:")
        ' FLGPP1 sits at Nodes(6).Nodes(0). Its eight children are filled with binval indices 1 to
        ' 8, in order.
        Form2.TREE_OBD.Nodes(6).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Motor circuit CC1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Motor circuit CO0:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Power supply CC1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Power supply CO0:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Sensor rear CC1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Sensor rear CO0:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Sensor front CC1:")
        Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes.Add("Sensor front CO0:")
        ' 21C6 gets no children, so Fill_Fiche_54_F only updates its own text. Node 8 (21C7)
        ' mirrors node 6's layout.
        Form2.TREE_OBD.Nodes.Add("Trame 21C6:")
        Form2.TREE_OBD.Nodes.Add("Trame 21C7:")
        Form2.TREE_OBD.Nodes(8).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Motor circuit CC1:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Motor circuit CO0:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Power supply CC1:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Power supply CO0:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Sensor rear CC1:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Sensor rear CO0:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Sensor front CC1:")
        Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes.Add("Sensor front CO0:")
        ' Rows 0 to 3 receive frontHeight, rearHeight, initialFrontHeight and initialRearHeight in that order.
        Form2.Grid_OBD_PL.Rows.Add("#02", "Front height", "-", "val")  '21C0
        Form2.Grid_OBD_PL.Rows.Add("#03", "Rear height", "-", "val")  '21C0
        Form2.Grid_OBD_PL.Rows.Add("#04", "Initial front height", "-", "val")
        Form2.Grid_OBD_PL.Rows.Add("#05", "Initial rear height", "-", "val")
        ' The first column holds hex request strings with a label, and the third column starts as
        ' "-". This module only lists them.
        Form2.Grid_OBD_Op.Rows.Add("30800003", "Debut pilotage voyant", "-")
        Form2.Grid_OBD_Op.Rows.Add("30810001", "Debut pilotage actionneurs", "-")
        Form2.Grid_OBD_Op.Rows.Add("30810014", "Debut pilotage actionneurs", "-")
        Form2.Grid_OBD_Op.Rows.Add("3081000A", "Debut pilotage actionneurs", "-")
        Form2.Grid_OBD_Op.Rows.Add("3BC0FFFFFF", "Derniere intervention", "-")
        Form2.Grid_OBD_Op.Rows.Add("7BC0", "Parameter", "-")
        Form2.Grid_OBD_Op.Rows.Add("308200", "Debut calibration", "-")
        Form2.Grid_OBD_Op.Rows.Add("14FF00", "Clear diagnostic info", "-")
        Form2.Grid_OBD_Op.Rows.Add("54FF00", "", "-")
        Form2.Grid_OBD_Op.Rows.Add("82", "Stop communication", "-")
    End Sub
    ''' <summary>
    ''' Reads six frames: the identification frame, then 21C0, 21C1, 21C4, 21C6 and 21C7. Each frame
    ''' updates its subtree only if it passes a length check. A short or empty frame leaves that
    ''' subtree's text from the previous call.
    ''' </summary>
    Public Sub Fill_Fiche_54_F()
        TRAME_ID = read_trame_id_072180()
        ' "255" is what the four height cells show when 21C0 or 21C1 is too short to decode.
        Dim frontHeight As String = "255"
        Dim initialFrontHeight As String = "255"
        Dim initialRearHeight As String = "255"
        Dim rearHeight As String = "255"
        ' Mid is 1-based. The fields read go up to position 88, past the >60 guard. A start
        ' position beyond the string's end makes Mid return an empty string rather than fail.
        If Len(TRAME_ID) > 60 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 2180: (identification) " & TRAME_ID
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "VDiag:  " & Mid(TRAME_ID, 51, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(TRAME_ID, 54, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text = "Day:  " & Mid(TRAME_ID, 72, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text = "Month:  " & Mid(TRAME_ID, 75, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text = "Year:  " & Mid(TRAME_ID, 78, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text = "Version:  " & Mid(TRAME_ID, 81, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text = "Calibration:  " & Mid(TRAME_ID, 87, 2)
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 36, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 51, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 54, 8)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 72, 2)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 75, 2)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 78, 2)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 81, 2)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 87, 2)
        End If
        TRAME_07_21C0 = read_trame_0721c0()
        ' Requiring more than 72 characters guarantees the last field, positions 72–73, is
        ' complete, since Mid needs at least 73 characters for it. Fields step by three
        ' characters.
        If Len(TRAME_07_21C0) > 72 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 21C0:  " & TRAME_07_21C0
            ' Worked example: "7F" becomes "&h7F", CDec gives 127, and "#000" formats it as "127".
            ' "0A" gives 10, formatted as "010". Two characters that are not hex digits make CDec
            ' throw.
            frontHeight = Format(CDec("&h" & Mid(TRAME_07_21C0, 36, 2)), "#000")
            rearHeight = Format(CDec("&h" & Mid(TRAME_07_21C0, 39, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Front height:  " & frontHeight
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Rear height:  " & rearHeight
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 42, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(3).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 45, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(4).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 48, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(5).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 51, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(6).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 54, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(7).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 57, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(8).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 60, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(9).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 63, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(10).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 66, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(11).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 69, 2)), "#000")
            Form2.TREE_OBD.Nodes(4).Nodes(12).Text = "-:  " & Format(CDec("&h" & Mid(TRAME_07_21C0, 72, 2)), "#000")
        End If
        TRAME_07_21C1 = read_trame_0721c1()
        ' More than 39 characters ensures the second field, at positions 39–40, is complete.
        If Len(TRAME_07_21C1) > 39 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 21C1:  " & TRAME_07_21C1
            initialFrontHeight = Format(CDec("&h" & Mid(TRAME_07_21C1, 36, 2)), "#000")
            initialRearHeight = Format(CDec("&h" & Mid(TRAME_07_21C1, 39, 2)), "#000")
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "Initial front height:  " & initialFrontHeight
            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "Initial rear height:  " & initialRearHeight
        End If
        ' All three frames are read before any of them is checked.
        TRAME_07_21C4 = read_trame_0721c4()
        TRAME_07_21C6 = read_trame_0721c6()
        TRAME_07_21C7 = read_trame_0721c7()
        If Len(TRAME_07_21C4) > 10 Then
            Form2.TREE_OBD.Nodes(6).Text = "Trame 21C4:  " & TRAME_07_21C4
            ' The byte at positions 36–37 is shown raw after "FLGPP1:". Each child then gets
            ' binval of that same byte with index 1 to 8.
            Form2.TREE_OBD.Nodes(6).Nodes(0).Text = "FLGPP1:" & Mid(TRAME_07_21C4, 36, 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(0).Text = "Motor circuit CC1:  " & binval(Mid(TRAME_07_21C4, 36, 2), 1)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(1).Text = "Motor circuit CO0:  " & binval(Mid(TRAME_07_21C4, 36, 2), 2)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(2).Text = "Power supply CC1:  " & binval(Mid(TRAME_07_21C4, 36, 2), 3)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(3).Text = "Power supply CO0:  " & binval(Mid(TRAME_07_21C4, 36, 2), 4)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(4).Text = "Sensor rear CC1:  " & binval(Mid(TRAME_07_21C4, 36, 2), 5)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(5).Text = "Sensor rear CO0:  " & binval(Mid(TRAME_07_21C4, 36, 2), 6)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(6).Text = "Sensor front CC1:  " & binval(Mid(TRAME_07_21C4, 36, 2), 7)
            Form2.TREE_OBD.Nodes(6).Nodes(0).Nodes(7).Text = "Sensor front CO0:  " & binval(Mid(TRAME_07_21C4, 36, 2), 8)

        End If
        If Len(TRAME_07_21C6) > 10 Then
            Form2.TREE_OBD.Nodes(7).Text = "Trame 21C6:  " & TRAME_07_21C6
        End If
        If Len(TRAME_07_21C7) > 10 Then
            Form2.TREE_OBD.Nodes(8).Text = "Trame 21C7:  " & TRAME_07_21C7
            Form2.TREE_OBD.Nodes(8).Nodes(0).Text = "FLGPM1:" & Mid(TRAME_07_21C7, 36, 2)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(0).Text = "Motor circuit CC1:  " & binval(Mid(TRAME_07_21C7, 36, 2), 1)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(1).Text = "Motor circuit CO0:  " & binval(Mid(TRAME_07_21C7, 36, 2), 2)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(2).Text = "Power supply CC1:  " & binval(Mid(TRAME_07_21C7, 36, 2), 3)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(3).Text = "Power supply CO0:  " & binval(Mid(TRAME_07_21C7, 36, 2), 4)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(4).Text = "Sensor rear CC1:  " & binval(Mid(TRAME_07_21C7, 36, 2), 5)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(5).Text = "Sensor rear CO0:  " & binval(Mid(TRAME_07_21C7, 36, 2), 6)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(6).Text = "Sensor front CC1:  " & binval(Mid(TRAME_07_21C7, 36, 2), 7)
            Form2.TREE_OBD.Nodes(8).Nodes(0).Nodes(7).Text = "Sensor front CO0:  " & binval(Mid(TRAME_07_21C7, 36, 2), 8)
        End If
        ' These run whatever the guards above decided. flgpp1 and flgpm1 are read below one
        ' character at a time, at positions 1 to 8.
        flgpp1 = HexToBin(Mid(TRAME_07_21C4, 36, 2))
        flgpm1 = HexToBin(Mid(TRAME_07_21C7, 36, 2))
        Form2.Grid_OBD_PL.Rows(0).Cells(2).Value = frontHeight
        Form2.Grid_OBD_PL.Rows(1).Cells(2).Value = rearHeight
        Form2.Grid_OBD_PL.Rows(2).Cells(2).Value = initialFrontHeight
        Form2.Grid_OBD_PL.Rows(3).Cells(2).Value = initialRearHeight


        ' L1G, L1D, L2G and L2D are set to fixed values on every call.
        Form2.L1G = "0" 'p1a 
        Form2.L1D = "1"

        Form2.L2G = "0"   'p1b
        Form2.L2D = "0"

        ' Characters 3–4 drive L3G. A "1" in flgpp1 sets "1". A "1" in flgpm1 sets "0" while
        ' Timer2 runs, and "1" when it is stopped. The string "1" converts to True, so comparing
        ' Enabled with it tests whether Timer2 is running. If none of the four characters is "1",
        ' L3G keeps its value from an earlier call.
        If Mid(flgpp1, 3, 1) = 1 Or Mid(flgpp1, 4, 1) = 1 Then Form2.L3G = "1" 'p2a
        If (Mid(flgpm1, 3, 1) = "1" Or Mid(flgpm1, 4, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L3G = "0"
        Else
            If Mid(flgpm1, 3, 1) = "1" Or Mid(flgpm1, 4, 1) = "1" Then Form2.L3G = "1"
        End If
        ' The right-hand flags L3D to L6D are always "0".
        Form2.L3D = "0"   'p3a

        ' Same rule as for L3G, using characters 5–6 for L4G.
        If Mid(flgpp1, 5, 1) = 1 Or Mid(flgpp1, 6, 1) = 1 Then Form2.L4G = "1" 'p3b
        If (Mid(flgpm1, 5, 1) = "1" Or Mid(flgpm1, 6, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L4G = "0"
        Else
            If Mid(flgpm1, 5, 1) = "1" Or Mid(flgpm1, 6, 1) = "1" Then Form2.L4G = "1"
        End If
        Form2.L4D = "0"   'p4a

        ' Same rule, using characters 1–2 for L5G.
        If Mid(flgpp1, 1, 1) = 1 Or Mid(flgpp1, 2, 1) = 1 Then Form2.L5G = "1"  'p4
        If (Mid(flgpm1, 1, 1) = "1" Or Mid(flgpm1, 2, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L5G = "0"
        Else
            If Mid(flgpm1, 1, 1) = "1" Or Mid(flgpm1, 2, 1) = "1" Then Form2.L5G = "1"
        End If
        Form2.L5D = "0"   'p5a

        ' Same rule, using characters 7–8 for L6G.
        If Mid(flgpp1, 7, 1) = 1 Or Mid(flgpp1, 8, 1) = 1 Then Form2.L6G = "1"  'p7
        If (Mid(flgpm1, 7, 1) = "1" Or Mid(flgpm1, 8, 1) = "1") And Form2.Timer2.Enabled = "1" Then
            Form2.L6G = "0"
        Else
            If Mid(flgpm1, 7, 1) = "1" Or Mid(flgpm1, 8, 1) = "1" Then Form2.L6G = "1"
        End If
        Form2.L6D = "0"

        ' The box is cleared and rebuilt on every call. It holds only the latest identification
        ' and 21C0 frames, one per line.
        Form2.TextBox_Frame.Text = ""
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_ID & vbCrLf
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_07_21C0 & vbCrLf
    End Sub


End Module
