Module Fiche_59
    ''' <summary>
    ''' Opens the session with the unit at address 1C at 10400 baud and reads its keyword reply.
    ''' When that reply contains D0 8F, it sends an extra 0x70 byte. It then reads the 2180
    ''' identification trame, restarts the four timers and shows the address, keywords and line
    ''' settings on Form2.
    ''' </summary>
    Public Sub Init_Fiche_59()
        ' Interval values are milliseconds: Timer4A fires every 2 s and Timer5A every 4 s. They
        ' are only configured here and start at the end of this method.
        Form2.Timer4A.Interval() = 2000
        Form2.Timer5A.Interval() = 4000
        ' Timer1 and Timer2 stay off for the whole exchange below and are switched back on only
        ' after the identification read, so their handlers do not run while the handshake is in
        ' progress.
        Form2.Timer1.Enabled = False
        Form2.Timer2.Enabled = False

        ' The word built by init_a from the address goes to dialog with the same address and the
        ' rate 10400, which matches the "10400,N,8,1" shown in TextBox_Bd at the end.
        Word1 = init_a("1C")
        Call dialog(10400, "1C", Word1)
        ' The 300 ms pause and wait_00 run before the keyword read, which collects the reply up to
        ' the "> " prompt.
        Threading.Thread.Sleep(300)
        wait_00()

        keywords = read_line_obd2("> ")
        Threading.Thread.Sleep(50)

        ' error kwp2000 communication
        If Mid(keywords, 9, 5) = "D0 8F" Or Mid(keywords, 12, 5) = "D0 8F" Then

            ' Reached when D0 8F appears at character 9 or 12 of the reply. The two positions are
            ' three characters apart, one "XX " group, so the pair is caught in either alignment.
            Threading.Thread.Sleep(50)
            txbyte = &H70
            ' A single raw byte, 0x70, is written straight to the device handle rather than
            ' through dialog, and is logged in the dialog text box. The read_line_obd2 call after
            ' it consumes the answer up to the prompt and discards it.
            Call FT_Write_Bytes(FT_Handle, txbyte, 1, 1)

            Threading.Thread.Sleep(100)
            Form2.TextBox_Dialog.Text() = Form2.TextBox_Dialog.Text() & vbCrLf & " T KW2\ 0x70"
            read_line_obd2("> ")
            ' The software combo box gets this label only in the D0 8F case; otherwise it keeps
            ' whatever text it already had.
            Form2.ComboBox_Soft.Text() = "CABRIO HOOD"
            Threading.Thread.Sleep(50)
            idcom = read_trame_id_1C2180()
        End If
        ' Runs in both cases, so after the D0 8F branch the identification trame is read a second
        ' time and this later result is the one idcom keeps.
        idcom = read_trame_id_1C2180()

        ' read infos
        Form2.Timer4A.Enabled() = True
        Form2.Timer5A.Enabled() = True
        Form2.Timer1.Enabled() = True
        Form2.Timer2.Enabled() = True
        Form2.TextBox_Ad.Text() = "1C"
        ' keywords holds the whole raw reply line as read, not only the two keyword bytes.
        Form2.TextBox_Kw.Text() = keywords
        Form2.TextBox_Bd.Text() = "10400,N,8,1"

    End Sub
    ''' <summary>
    ''' Builds the fixed display layout. Root nodes are, in order: 0 address, 1 and 2 keywords, 3
    ''' Trame 2180, 4 Trame 2183, 5 Trame 21C0. Fill_Fiche_59_F reaches nodes by these positions, so
    ''' inserting or reordering a root node here shifts what it writes.
    ''' </summary>
    Public Sub Tree_Fiche_59()

        Form2.TREE_OBD.Nodes.Add("Addres: 1C")
        Form2.TREE_OBD.Nodes.Add("Keyword1: DO")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 8F")
        Form2.TREE_OBD.Nodes.Add("Trame 2180:")
        ' The nine children of node 3 and grid rows 0 to 8 are in the same order. Fill_Fiche_59_F
        ' writes child k and row k from the same substring, so both lists must be changed
        ' together.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("ECU:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Diag:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Supplier:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Hardware:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Version:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration nr:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Calibration sys:")
        ' Column 2, which starts as "-", is the cell the fill replaces with the extracted field;
        ' the other columns keep these values.
        Form2.Grid_OBD_ID.Rows.Add({"0", "ECU", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"1", "Diag", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"2", "Supplier", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"3", "Hardware", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"4", "Program", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"5", "Version", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"6", "Calibration", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"7", "Calibration nr", "-", "-"})
        Form2.Grid_OBD_ID.Rows.Add({"8", "Calibration sys", "-", "-"})

        Form2.TREE_OBD.Nodes.Add("Trame 2183:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")

        ' Node 5 gets eight state groups, Etat1 to Etat8, each with exactly eight entries,
        ' labelled "-:" where unnamed. Groups are reached by index, so Nodes(5).Nodes(n) is Etat
        ' n+1.
        Form2.TREE_OBD.Nodes.Add("Trame 21C0:")
        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat1 switch:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("S1 close:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("S2 open:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("S3:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("S4:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("S5:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("S6:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("S7:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("S8:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat2: switch")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("S9:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("S11:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat3:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("closed:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("hand open:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("high pos:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("lock open:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("head open:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("head low:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("head opening:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("head closing:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat4:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("head lock:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("brake:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat5:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("S1:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("S2:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("S3:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("S4:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("S5:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("S6:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("S7:")
        Form2.TREE_OBD.Nodes(5).Nodes(4).Nodes.Add("S8:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat6:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("S11:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(5).Nodes.Add("-:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat7:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("A1:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("A2:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("A5:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("D1:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("A4:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("A6:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("A7:")
        Form2.TREE_OBD.Nodes(5).Nodes(6).Nodes.Add("D12:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("Etat8:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("D11:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(7).Nodes.Add("-:")

    End Sub
    ''' <summary>
    ''' Refreshes the display. It reads three trames and writes the 2180 fields into the tree and
    ''' grid. The 2183 and 21C0 trames go into their root node text. It then sets the L flags on
    ''' Form2 from status trames 3152, 3153 and 3154.
    ''' </summary>
    Public Sub Fill_Fiche_59_F()

        ' read trame id 2180 without request
        TRAME_ID = read_trame_id_1C2180()                               ' read trame
        ' A trame of 10 characters or fewer counts as no answer and leaves the previous texts in
        ' place. Longer but short trames still pass, and Mid returns a shorter or empty string
        ' past the end. For example, a 60-character trame fills ECU, Diag and Supplier, gives
        ' Hardware only 7 characters (54 to 60) and leaves Program onwards empty. Every field
        ' needs at least 94 characters.
        If Len(TRAME_ID) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text() = "Trame 2180:" & TRAME_ID
            ' Offsets are 1-based character positions in the text trame. ECU takes 36 to 49, so
            ' Diag (48 to 49) repeats its last two characters. Supplier (51 to 54) and Hardware
            ' (54 to 61) share character 54.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text() = "ECU:" & Mid(TRAME_ID, 36, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text() = "Diag:" & Mid(TRAME_ID, 48, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(2).Text() = "Supplier:" & Mid(TRAME_ID, 51, 4)
            Form2.TREE_OBD.Nodes(3).Nodes(3).Text() = "Hardware:" & Mid(TRAME_ID, 54, 8)
            Form2.TREE_OBD.Nodes(3).Nodes(4).Text() = "Program:" & Mid(TRAME_ID, 63, 14)
            Form2.TREE_OBD.Nodes(3).Nodes(5).Text() = "Version:" & Mid(TRAME_ID, 78, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(6).Text() = "Calibration:" & Mid(TRAME_ID, 84, 5)
            Form2.TREE_OBD.Nodes(3).Nodes(7).Text() = "Calibration nr:" & Mid(TRAME_ID, 90, 2)
            Form2.TREE_OBD.Nodes(3).Nodes(8).Text() = "Calibration sys:" & Mid(TRAME_ID, 93, 2)

            ' Same offsets as the tree lines above, so changing one offset means changing it in
            ' both places.
            Form2.Grid_OBD_ID.Rows(0).Cells(2).Value = Mid(TRAME_ID, 36, 14)
            Form2.Grid_OBD_ID.Rows(1).Cells(2).Value = Mid(TRAME_ID, 48, 2)
            Form2.Grid_OBD_ID.Rows(2).Cells(2).Value = Mid(TRAME_ID, 51, 4)
            Form2.Grid_OBD_ID.Rows(3).Cells(2).Value = Mid(TRAME_ID, 54, 8)
            Form2.Grid_OBD_ID.Rows(4).Cells(2).Value = Mid(TRAME_ID, 63, 14)
            Form2.Grid_OBD_ID.Rows(5).Cells(2).Value = Mid(TRAME_ID, 78, 5)
            Form2.Grid_OBD_ID.Rows(6).Cells(2).Value = Mid(TRAME_ID, 84, 5)
            Form2.Grid_OBD_ID.Rows(7).Cells(2).Value = Mid(TRAME_ID, 90, 2)
            Form2.Grid_OBD_ID.Rows(8).Cells(2).Value = Mid(TRAME_ID, 93, 2)
        End If

        ' read trame 2183 without request
        TRAME_2183 = read_trame_1C2183()                               ' read trame
        ' Only the root text shows the whole 2183 trame; its three "-:" children are not filled
        ' here.
        If Len(TRAME_2183) > 10 Then Form2.TREE_OBD.Nodes(4).Text() = "Trame 2183: " & TRAME_2183

        ' read trame 21C0 without request
        TRAME_21C0 = read_trame_1C21C0()                               ' read trame
        ' Likewise only the 21C0 root text changes; the Etat groups and their entries keep their
        ' labels.
        If Len(TRAME_21C0) > 10 Then Form2.TREE_OBD.Nodes(5).Text() = "Trame 21C0: " & TRAME_21C0

        ' The L flags come in G and D pairs. Entries set to "0" or "1" are constant whatever the
        ' trames hold. The rest take binval of a fixed substring of TRAME_3152, TRAME_3153 or
        ' TRAME_3154, which this method does not read, so they reflect whatever those variables
        ' hold at the time of the call.
        Form2.L1G() = "0" ' open hand lock
        Form2.L1D() = "1" ' brake
        ' L2G is written only when the index-7 value of this 3154 field is "0". Otherwise L2G
        ' keeps its previous value, so it is not always the opposite of L2D.
        If binval(Mid(TRAME_3154, 24, 2), 7) = "0" Then Form2.L2G() = "1" ' hand close
        ' Same expression as L9D below, so both always show the same value.
        Form2.L2D() = binval(Mid(TRAME_3154, 24, 2), 7) '  low pos
        Form2.L3G() = "0" ' high pos
        Form2.L3D() = binval(Mid(TRAME_3154, 24, 2), 8) ' lock open
        Form2.L4G() = "0" ' head open
        Form2.L4D() = "0"
        ' Mid(TRAME_3153, 27, 2) feeds L5G, L7D, L8G, L8D and L11D with indices 8, 7, 5, 4 and 2.
        ' Mid(TRAME_3153, 24, 2) feeds L10D, L12D, L13D and L17D.
        Form2.L5G() = binval(Mid(TRAME_3153, 27, 2), 8) '  hand open
        ' Unlike the other fields, this one is three characters wide and comes from TRAME_3152 at
        ' position 24.
        Form2.L5D() = binval(Mid(TRAME_3152, 24, 3), 1) ' head closed
        Form2.L6G() = "0" ' full open
        Form2.L6D() = "0" ' full open
        Form2.L7G() = "0"
        Form2.L7D() = binval(Mid(TRAME_3153, 27, 2), 7) '  lock closing
        Form2.L8G() = binval(Mid(TRAME_3153, 27, 2), 5) '  lock opening

        Form2.L8D() = binval(Mid(TRAME_3153, 27, 2), 4) ' lock closed
        Form2.L9G() = "0"
        Form2.L9D() = binval(Mid(TRAME_3154, 24, 2), 7) '  head low close
        Form2.L10G() = "0"
        Form2.L10D() = binval(Mid(TRAME_3153, 24, 2), 2) ' head low open
        Form2.L11G() = "0"
        Form2.L11D() = binval(Mid(TRAME_3153, 27, 2), 2) ' head high open
        Form2.L12G() = "0"
        Form2.L12D() = binval(Mid(TRAME_3153, 24, 2), 8) '  open
        Form2.L13G() = "0"
        Form2.L13D() = binval(Mid(TRAME_3153, 24, 2), 5) '  closed
        Form2.L14G() = "0"
        Form2.L14D() = "0"
        Form2.L15G() = "0"
        Form2.L15D() = "0"
        Form2.L16G() = "0"
        Form2.L16D() = "0"
        Form2.L17G() = "0"
        Form2.L17D() = binval(Mid(TRAME_3153, 24, 2), 6) ' - closed
        ' The 3153 field at position 30 feeds L18G, L19G and L20D with indices 5, 6 and 2.
        Form2.L18G() = binval(Mid(TRAME_3153, 30, 2), 5) '  + opening
        Form2.L18D() = "0"
        Form2.L19G() = binval(Mid(TRAME_3153, 30, 2), 6) '  opening closing
        Form2.L19D() = "0"
        Form2.L20G() = "0"
        Form2.L20D() = binval(Mid(TRAME_3153, 30, 2), 2) ' closing
    End Sub

End Module
