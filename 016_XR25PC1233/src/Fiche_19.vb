''' <summary>
''' Runs a diagnostic session with the unit at address 04 over a 9600 baud serial link and shows its
''' data on Form2. Init_Fiche_19 does the wake-up exchange, reads the keyword reply to choose the
''' software label, and starts the form's timers. Tree_Fiche_19 builds a fixed tree and grid layout.
''' The other routines address that layout by position, so it must exist before Fill_Fiche_19_F
''' runs. Fill_Fiche_19_F reads frames 3150 to 3154 into shared TRAME_ variables and writes decoded
''' bytes into that layout. OUTPUT_FICHE_19 sends a command frame when an operation cell is clicked.
''' </summary>
Module Fiche_19

    ''' <summary>
    ''' The link is opened in a fixed order: the init exchange, the dialog at 9600 baud, wait_00 and
    ''' a 200 ms pause all happen before the keyword line is read. The timers are enabled only after
    ''' the first 3150 read.
    ''' </summary>
    Public Sub Init_Fiche_19()

        ' Timer4A fires every 2 s and Timer5A every 4 s once they are enabled below. Both stay off
        ' until the handshake and the first frame read are done.
        Form2.Timer4A.Interval = 2000
        Form2.Timer5A.Interval = 4000
        ' init_a returns word1 for address 04, and it is passed straight to dialog, so these two
        ' calls must stay together and in this order.
        word1 = init_a("04")
        dialog(9600, "04", word1)
        wait_00()
        Threading.Thread.Sleep(200)

        ' The whole returned line is kept in keywords and shown later in TextBox_Kw.
        keywords = read_line_obd2("> ")
        ' A line of 12 characters or fewer skips identification and leaves ComboBox_Soft as it
        ' was.
        If Len(keywords) > 12 Then
            ' Offsets 12 and 15 are one 3-character "XX " group apart, so each byte pair is
            ' accepted in either of two adjacent byte positions. These are separate Ifs, so when
            ' several match the last one wins, and when none match the combo is unchanged.
            If Mid(keywords, 12, 5) = "DA 83" Or Mid(keywords, 15, 5) = "DA 83" Then Form2.ComboBox_Soft.Text = "DAV X54"
            If Mid(keywords, 12, 5) = "5B 83" Or Mid(keywords, 15, 5) = "5B 83" Then Form2.ComboBox_Soft.Text = "DAV X54 PH2"
            If Mid(keywords, 12, 5) = "A7 52" Or Mid(keywords, 15, 5) = "A7 52" Then Form2.ComboBox_Soft.Text = "DAV X56"
            If Mid(keywords, 12, 5) = "AD 07" Or Mid(keywords, 15, 5) = "AD 07" Then Form2.ComboBox_Soft.Text = "DAV X56 PH2"

        End If
        ' The returned frame is not kept here. Fill_Fiche_19_F reads 3150 again and stores it in
        ' TRAME_3150.
        read_trame_id_ae3150()

        Form2.Timer4A.Enabled = True
        Form2.Timer5A.Enabled = True

        'start acquisition

        Form2.Timer1.Enabled = True
        Form2.Timer2.Enabled = True

        ' These boxes only display the settings used above; "9600,N,8,1" mirrors the 9600 passed
        ' to dialog.
        Form2.TextBox_Ad.Text = "04"
        Form2.TextBox_Kw.Text = keywords
        Form2.TextBox_Bd.Text = "9600,N,8,1"

    End Sub
    ''' <summary>
    ''' Top-level nodes are added in a fixed order: 0 is the address, 1 and 2 are keywords, and 3 to
    ''' 7 are frames 3150 to 3154. Fill_Fiche_19_F and the grid loops below use these indices, so
    ''' inserting or reordering a node shifts every frame after it.
    ''' </summary>
    Public Sub Tree_Fiche_19()

        Form2.TREE_OBD.Nodes.Add("Addres: 04")
        Form2.TREE_OBD.Nodes.Add("Keyword1: C8")
        Form2.TREE_OBD.Nodes.Add("Keyword1: 86")
        '3RD level
        'trame 3150
        Form2.TREE_OBD.Nodes.Add("Trame 3150: (identification)")
        ' Nodes(3) is the 3150 node only because exactly three nodes were added before it.
        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Nclient:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("Signature programme:")
        Form2.TREE_OBD.Nodes(3).Nodes.Add("NRenault:")
        'trame 3151
        Form2.TREE_OBD.Nodes.Add("Trame 3151:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Program:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Driving speed:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("Engine speed:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(4).Nodes.Add("-:")
        'trame 3152
        Form2.TREE_OBD.Nodes.Add("Trame 3152:")
        ' Frame 3152 carries four flag bytes. Each gets a child with eight bit labels, one for
        ' each binval position 1 to 8 used in Fill_Fiche_19_F.
        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM1:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("motor coil CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("motor coil CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Speed differences:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Speed signal error:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Speed signal lost:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("Speed error:")
        Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes.Add("No speed:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPM2:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Temporary voltage lost:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Calculator defect:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Calculator defect:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Calculator defect:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Circuit light CP:")
        Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes.Add("Circuit light CO:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP1:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("motor coil CO:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("motor coil CC:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Speed differences:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Speed signal error:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Speed signal lost:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("Speed error:")
        Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes.Add("No speed:")

        Form2.TREE_OBD.Nodes(5).Nodes.Add("FLGPP2:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("-:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Temporary voltage lost:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Calculator defect:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Calculator defect:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Calculator defect:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Circuit light CP:")
        Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes.Add("Circuit light CO:")

        'trame 3153
        Form2.TREE_OBD.Nodes.Add("Trame 3153:")
        'trame 3154
        Form2.TREE_OBD.Nodes.Add("Trame 3154:")

        ' Each loop adds eight rows copied from the tree's bit labels, so Grid_OBD_FP ends with 32
        ' rows: 0-7 FLGPM1, 8-15 FLGPM2, 16-23 FLGPP1 and 24-31 FLGPP2.
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM1", Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(y).Text, "-", "binary")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPM2", Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(y).Text, "-", "binary")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP1", Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(y).Text, "-", "binary")
        Next y
        For y = 0 To 7
            Form2.Grid_OBD_FP.Rows.Add("FLGPP2", Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(y).Text, "-", "binary")
        Next y


        ' y runs from 1 to 4 as the displayed row number, while y - 1 picks the tree child, so row
        ' 1 shows child 0.
        For y = 1 To 4
            Form2.Grid_OBD_ID.Rows.Add(y, Form2.TREE_OBD.Nodes(3).Nodes(y - 1).Text, "-", "-")
        Next y

        ' Only children 0 to 3 of the 3151 node get rows: Program, Driving speed, Engine speed and
        ' the first "-:".
        For y = 1 To 4
            Form2.Grid_OBD_PL.Rows.Add(y, Form2.TREE_OBD.Nodes(4).Nodes(y - 1).Text, "-", "-")
        Next y

        ' OUTPUT_FICHE_19 matches on this row order by RowIndex: row 0 is 45, row 1 is 3F and row
        ' 2 is 44.
        Form2.Grid_OBD_Op.Rows.Add("45", "Effacement EEPROM", "-")
        Form2.Grid_OBD_Op.Rows.Add("3F", "Fin de program", "-")
        Form2.Grid_OBD_Op.Rows.Add("44", "Clean ECU", "-")
        Form2.Grid_OBD_Op.Rows.Add("4001", "Date d'intervention YY MM AA", "-")
        Form2.Grid_OBD_Op.Rows.Add("6104", "Max enforced", "-")
        Form2.Grid_OBD_Op.Rows.Add("6105", "Min enforced", "-")

    End Sub

    ''' <summary>
    ''' All five frames are read on every call, then the tree, the frame box and the indicator
    ''' values are refreshed. Node indices come from Tree_Fiche_19.
    ''' </summary>
    Public Sub Fill_Fiche_19_F()
        TRAME_3150 = read_trame_id_ae3150()
        TRAME_3151 = read_trame_ae3151()
        TRAME_3152 = read_trame_ae3152()
        TRAME_3153 = read_trame_ae3153()
        TRAME_3154 = read_trame_ae3154()

        '--------------------------------


        Form2.TextBox_Frame.Text = ""
        ' Only frame 3150 goes into the frame box. The box is cleared first so that repeated calls
        ' don't append.
        Form2.TextBox_Frame.Text = Form2.TextBox_Frame.Text & TRAME_3150 & vbCrLf
        ' A frame of 10 characters or fewer counts as no reply and leaves the previous node texts
        ' in place.
        If Len(TRAME_3150) > 10 Then
            Form2.TREE_OBD.Nodes(3).Text = "Trame 3150: (identification) " & TRAME_3150

            ' Fields are cut by character position in the frame text: characters 36 to 50 become
            ' NRenault and 51 to 52 become Nclient. Children 2 and 3 under 3150 keep their
            ' placeholder labels.
            Form2.TREE_OBD.Nodes(3).Nodes(0).Text = "NRenault:  " + Mid(TRAME_3150, 36, 15)
            Form2.TREE_OBD.Nodes(3).Nodes(1).Text = "Nclient:  " + Mid(TRAME_3150, 51, 2)
        End If
        If Len(TRAME_3151) > 10 Then
            Form2.TREE_OBD.Nodes(4).Text = "Trame 3151:" & TRAME_3151

            ' Byte fields sit three characters apart, which is two hex digits plus a separator per
            ' byte. For example, if the text from position 36 reads "0A 14 1E", this gives Program
            ' 0A, Driving speed 14 and Engine speed 1E, shown raw.
            Form2.TREE_OBD.Nodes(4).Nodes(0).Text = "Program:  " + Mid(TRAME_3151, 36, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(1).Text = "Driving speed:  " + Mid(TRAME_3151, 39, 2)
            Form2.TREE_OBD.Nodes(4).Nodes(2).Text = "Engine speed:  " + Mid(TRAME_3151, 42, 2)

        End If
        If Len(TRAME_3152) > 10 Then
            Form2.TREE_OBD.Nodes(5).Text = "Trame 3152:" & TRAME_3152

            ' The flag bytes start at 36, 39, 42 and 45. Each parent node shows the byte's two hex
            ' digits, and child n shows binval of that same byte at position n + 1.
            Form2.TREE_OBD.Nodes(5).Nodes(0).Text = "FLGPM1:" + Mid(TRAME_3152, 36, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(0).Text = "motor coil CO:  " + binval(Mid(TRAME_3152, 36, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(1).Text = "motor coil CC:  " + binval(Mid(TRAME_3152, 36, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(2).Text = "-:  " + binval(Mid(TRAME_3152, 36, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(3).Text = "Speed differences:" + binval(Mid(TRAME_3152, 36, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(4).Text = "Speed signal error:" + binval(Mid(TRAME_3152, 36, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(5).Text = "Speed signal lost:" + binval(Mid(TRAME_3152, 36, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(6).Text = "Speed error:" + binval(Mid(TRAME_3152, 36, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(0).Nodes(7).Text = "No speed:" + binval(Mid(TRAME_3152, 36, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(1).Text = "FLGPM2:" + Mid(TRAME_3152, 39, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(0).Text = "-:" + binval(Mid(TRAME_3152, 39, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(1).Text = "-:" + binval(Mid(TRAME_3152, 39, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(2).Text = "Temporary voltage lost:" + binval(Mid(TRAME_3152, 39, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(3).Text = "Calculator defect:" + binval(Mid(TRAME_3152, 39, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(4).Text = "Calculator defect:" + binval(Mid(TRAME_3152, 39, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(5).Text = "Calculator defect:" + binval(Mid(TRAME_3152, 39, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(6).Text = "Circuit light CP:" + binval(Mid(TRAME_3152, 39, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(1).Nodes(7).Text = "Circuit light CO:" + binval(Mid(TRAME_3152, 39, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(2).Text = "FLGPP1:" + Mid(TRAME_3152, 42, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(0).Text = "motor coil CO:" + binval(Mid(TRAME_3152, 42, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(1).Text = "motor coil CC:" + binval(Mid(TRAME_3152, 42, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(2).Text = "-:" + binval(Mid(TRAME_3152, 42, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(3).Text = "Speed differences:" + binval(Mid(TRAME_3152, 42, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(4).Text = "Speed signal error:" + binval(Mid(TRAME_3152, 42, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(5).Text = "Speed signal lost:" + binval(Mid(TRAME_3152, 42, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(6).Text = "Speed error:" + binval(Mid(TRAME_3152, 42, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(2).Nodes(7).Text = "No speed:" + binval(Mid(TRAME_3152, 42, 2), 8)

            Form2.TREE_OBD.Nodes(5).Nodes(3).Text = "FLGPP2:" + Mid(TRAME_3152, 45, 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(0).Text = "-:" + binval(Mid(TRAME_3152, 45, 2), 1)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(1).Text = "-:" + binval(Mid(TRAME_3152, 45, 2), 2)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(2).Text = "Temporary voltage lost:" + binval(Mid(TRAME_3152, 45, 2), 3)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(3).Text = "Calculator defect:" + binval(Mid(TRAME_3152, 45, 2), 4)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(4).Text = "Calculator defect:" + binval(Mid(TRAME_3152, 45, 2), 5)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(5).Text = "Calculator defect:" + binval(Mid(TRAME_3152, 45, 2), 6)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(6).Text = "Circuit light CP:" + binval(Mid(TRAME_3152, 45, 2), 7)
            Form2.TREE_OBD.Nodes(5).Nodes(3).Nodes(7).Text = "Circuit light CO:" + binval(Mid(TRAME_3152, 45, 2), 8)

        End If

        ' Frames 3153 and 3154 are shown as raw text only; no fields are decoded from them.
        If Len(TRAME_3153) > 10 Then Form2.TREE_OBD.Nodes(6).Text = "Trame 3153:" & TRAME_3153
        If Len(TRAME_3154) > 10 Then Form2.TREE_OBD.Nodes(7).Text = "Trame 3154:" & TRAME_3154

        ' These use the same four byte positions as above, converted with HexToBin so that single
        ' characters can be picked out with Mid below.
        flgm1 = HexToBin(Mid(TRAME_3152, 36, 2))
        flgm2 = HexToBin(Mid(TRAME_3152, 39, 2))
        flgp1 = HexToBin(Mid(TRAME_3152, 42, 2))
        flgp2 = HexToBin(Mid(TRAME_3152, 45, 2))

        ' Each G/D pair gets either a fixed "0"/"1" or one character of a converted flag byte. For
        ' example, L11G takes character 8 of flgp2 and L11D takes character 7. L1D is the only
        ' fixed "1", and pairs 13 to 20 are fixed "0".
        Form2.L1G = "0"
        Form2.L1D = "1"
        Form2.L2G = Mid(flgp2, 5, 1)
        Form2.L2D = "0"
        Form2.L3G = "0"
        Form2.L3D = "0"
        Form2.L4G = Mid(flgp2, 3, 1)
        Form2.L4D = "0"
        Form2.L5G = "0"
        Form2.L5D = "0"
        Form2.L6G = Mid(flgp1, 4, 1)
        Form2.L6D = "0"
        Form2.L7G = Mid(flgp1, 7, 1)
        Form2.L7D = "0"
        Form2.L8G = Mid(flgp1, 4, 1)
        Form2.L8D = "0"
        Form2.L9G = Mid(flgp1, 6, 1)
        Form2.L9D = "0"
        Form2.L10G = Mid(flgp1, 5, 1)
        Form2.L10D = "0"
        Form2.L11G = Mid(flgp2, 8, 1)
        Form2.L11D = Mid(flgp2, 7, 1)
        Form2.L12G = Mid(flgp1, 1, 1)
        Form2.L12D = Mid(flgp1, 2, 1)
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
        Form2.L19G = "0"
        Form2.L19D = "0"
        Form2.L20G = "0"
        Form2.L20D = "0"

    End Sub
    ''' <summary>
    ''' Only column 4 on rows 0 to 2 sends a frame; any other cell does nothing. Each frame is 02,
    ''' then that row's code from Tree_Fiche_19, then a byte equal to the sum of the two: 02+45=47,
    ''' 02+3F=41 and 02+44=46.
    ''' </summary>
    Public Sub OUTPUT_FICHE_19(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 4 And e.RowIndex = 0 Then
            write_trame("024547")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 1 Then
            write_trame("023F41")
        End If
        If e.ColumnIndex = 4 And e.RowIndex = 2 Then
            write_trame("024446")
        End If
    End Sub

End Module
