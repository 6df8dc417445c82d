Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer4 handler. On each tick it reads the frames for the unit chosen in Form2.ComboBox1, and
    ''' for some units also the variant chosen in this form's ComboBox1. It decodes them into
    ''' TreeView1, the data grids, TextBox8 and the Form2 lamp values. The unit tests are separate
    ''' If blocks, not ElseIf. Every block tests a different selector value or selector/variant
    ''' pair, so at most one block runs per tick. Each block indexes fixed TreeView1 nodes and fixed
    ''' grid rows, and these must exist in the designer layout: the TreeNodeCollection and
    ''' DataGridViewRowCollection indexers throw ArgumentOutOfRangeException for a missing index.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' All frame strings are locals reset to "" on every tick. Data from a previous tick
        ' survives only in the controls and in variables declared outside this method.
        Dim trame_A9 As String = ""
        ' trame_A9 and trame_AA are filled only by the Sirius 32 branch of units 27-1 and 27-2.
        ' They hold a slice of the reply, not the whole reply, so the positions used on them
        ' follow a different numbering from every other frame in this method.
        Dim trame_AA As String = ""
        ' trame_id is shared by most units and filled by several different readers. Its slot
        ' layout, and so every Mid position applied to it, depends on which unit block filled it
        ' on this tick.
        Dim trame_id As String = ""
        ' trame_01_58 and trame_01_71 are filled only in units 5, 11, 1 and 53. There they are
        ' shown raw in nodes 4 and 5 and logged to TextBox8.
        Dim trame_01_58 As String = ""
        Dim trame_01_71 As String = ""
        ' trame_07_21C0 belongs to unit 54 alone. It is decoded into node 4 and into DataGridView1
        ' rows 0 to 8.
        Dim trame_07_21C0 As String = ""
        ' trame_293152 and trame_293250 are shared by units 7 and 17. In unit 17, trame_293250 is
        ' filled only for the X56 variant, while the later lamp code reads it for every variant,
        ' so for the X54 variants it is read with its "" start value.
        Dim trame_293152 As String = ""
        Dim trame_293250 As String = ""
        ' trame_id_7A holds the identification reply for unit 23 and for the Motronic 4.4.2 and
        ' 1.7 variants of unit 47. Unit 23 and Motronic 4.4.2 decode it with the same child
        ' layout.
        Dim trame_id_7A As String = ""
        ' trame_7A_31 and trame_7A_32 are reused by units 23, 27 (Fenix 5, 3152 only), 39 (3152
        ' only), 45, 47, 48, 49 and 58, each through its own reader. The slot layout of these two
        ' strings is therefore set by whichever block ran.
        Dim trame_7A_31 As String = ""
        Dim trame_7A_32 As String = ""
        ' trame_3153 is used only by units 45-1 and 45-2, shown raw in node 6.
        Dim trame_3153 As String = ""
        ' trame_51 to trame_54 are read only by units 6, 16-1 and 16-2. Each one fills one of
        ' nodes 4 to 7 when it is longer than 10 characters.
        Dim trame_51 As String = ""
        Dim trame_52 As String = ""
        Dim trame_53 As String = ""
        Dim trame_54 As String = ""
        Dim trame_id_21 As String = ""
        Dim trame_id_22 As String = ""
        Dim trame_id_23 As String = ""
        Dim trame_id_24 As String = ""
        Dim trame_id_26 As String = ""

        ' The renault_ strings start as "" on each tick. In unit 23, a reply of 21 to 48
        ' characters passes the identification check but skips the five CDec lines. renault_no
        ' then joins five empty strings, and both child node 4 and grid row 4 show it empty.
        Dim renault_no As String = ""
        Dim renault_year As String = ""
        Dim renault_month As String = ""
        Dim renault_day As String = ""
        Dim renault_program As String = ""
        Dim renault_version As String = ""

        ' The logg_ strings start as eight "0" characters, so Mid(logg_n, k, 1) for k from 1 to 8
        ' yields "0" in any path where no frame replaced them this tick.
        Dim logg_1 As String = "00000000"
        Dim logg_2 As String = "00000000"
        Dim logg_3 As String = "00000000"
        Dim logg_4 As String = "00000000"
        Dim logg_5 As String = "00000000"
        Dim logg_6 As String = "00000000"
        Dim logg_7 As String = "00000000"
        ' logg_1 to logg_8 feed lamp values only in units 7, 17 and 23. A unit whose block does
        ' not assign a lamp leaves that lamp as it was, whatever these strings hold.
        Dim logg_8 As String = "00000000"

        ' This runs on every tick before any unit test, whichever unit is selected.
        TextBox6.BackColor = Color.Red
        ' Timer5 and Timer1 are enabled on every tick before the unit is even looked at, so
        ' disabling either one elsewhere lasts only until Timer4 fires again. TextBox6 is turned
        ' red just above, and this handler never gives it another colour.
        Timer5.Enabled = True
        Timer1.Enabled = True

        ' Units 5, 11, 1 and 53 repeat the same identification decode, slot for slot. A change to
        ' one layout has to be copied to the other three.
        If Form2.ComboBox1.Text = "5" Then

            ' The line-settings text is rewritten on every tick while this unit is selected, so
            ' anything typed into TextBox4 is replaced on the next tick. Units 1, 5, 6, 7, 11, 16,
            ' 17, 23 and 39 write "9600,N,8,1". The other units with a block write "10400,N,8,1".
            TextBox4.Text = "9600,N,8,1"
            ' The reply is read once and then reused by the tree, DataGridView3 and TextBox8. All
            ' three therefore show the same frame, even if the unit answers differently on the
            ' next read.
            trame_id = read_trame_id_0151()
            ' Field positions step by three characters and each read takes two, so every byte in a
            ' frame is two hex digits followed by one character that is skipped. Mid is 1-based. A
            ' read longer than two characters spans several slots: 15 characters here covers five
            ' slots with the last separator, and 8 covers three slots without it. Anything over
            ' ten characters counts as a reply. A shorter reply leaves the tree and grid showing
            ' whatever an earlier tick wrote.
            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 51: (identification) " & trame_id
                ' The first 17 characters are not split into child nodes. They appear only in the
                ' node title above, which carries the whole reply, and position 18 is the first
                ' field taken.
                TreeView1.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(trame_id, 18, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(trame_id, 21, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(trame_id, 24, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(trame_id, 27, 15)
                TreeView1.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(trame_id, 42, 2)
                ' The software identifier takes the slots at 45, 48 and 51 and stops before the
                ' separator at 53. Reference Bosch then begins at 54, so no character is lost or
                ' shared between the two fields.
                TreeView1.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " & Mid(trame_id, 45, 8)
                ' Reference Bosch spans five slots from 54 and ends with the separator at 68, so
                ' the date fields start exactly at 69.
                TreeView1.Nodes(3).Nodes(6).Text = "Reference Bosch:  " & Mid(trame_id, 54, 15)
                TreeView1.Nodes(3).Nodes(7).Text = "Your fabrication:  " & Mid(trame_id, 69, 2)
                ' Children 7 to 9 and 10 to 12 each take three consecutive single slots (69, 72,
                ' 75 and 78, 81, 84). These stay as raw hex text and are not converted to numbers
                ' here.
                TreeView1.Nodes(3).Nodes(8).Text = "Mois fabrication:  " & Mid(trame_id, 72, 2)
                TreeView1.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " & Mid(trame_id, 75, 2)
                TreeView1.Nodes(3).Nodes(10).Text = "Your sav:  " & Mid(trame_id, 78, 2)
                TreeView1.Nodes(3).Nodes(11).Text = "Mois sav:  " & Mid(trame_id, 81, 2)
                TreeView1.Nodes(3).Nodes(12).Text = "Anneé sav:  " & Mid(trame_id, 84, 2)
                TreeView1.Nodes(3).Nodes(13).Text = "Nclient:  " & Mid(trame_id, 87, 2)
                ' The last field reads characters 90 and 91, so only a reply of 91 characters or
                ' more fills every child with a full two-character value.
                TreeView1.Nodes(3).Nodes(14).Text = "Signature programme:  " & Mid(trame_id, 90, 2)

                ' DataGridView3 column 2, rows 0 to 14, mirror the fifteen child nodes above in
                ' the same order. Keep both lists aligned when moving or adding a field.
                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 18, 2)
                ' Once the length check passes, Mid returns "" for any field past the end of a
                ' short reply, and that row is blanked. This differs from a failed check, which
                ' leaves every row with its old value.
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 21, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 24, 2)
                ' Rows 3 and 6 receive the 15-character multi-slot text with its separators, and
                ' row 5 receives the 8-character one. The other rows hold single two-character
                ' slots.
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 27, 15)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 42, 2)
                DataGridView3.Rows(5).Cells(2).Value = Mid(trame_id, 45, 8)
                DataGridView3.Rows(6).Cells(2).Value = Mid(trame_id, 54, 15)
                DataGridView3.Rows(7).Cells(2).Value = Mid(trame_id, 69, 2)
                DataGridView3.Rows(8).Cells(2).Value = Mid(trame_id, 72, 2)
                DataGridView3.Rows(9).Cells(2).Value = Mid(trame_id, 75, 2)
                DataGridView3.Rows(10).Cells(2).Value = Mid(trame_id, 78, 2)
                DataGridView3.Rows(11).Cells(2).Value = Mid(trame_id, 81, 2)
                DataGridView3.Rows(12).Cells(2).Value = Mid(trame_id, 84, 2)
                DataGridView3.Rows(13).Cells(2).Value = Mid(trame_id, 87, 2)
                DataGridView3.Rows(14).Cells(2).Value = Mid(trame_id, 90, 2)

            End If


            ' Frames 58 and 71 are shown with no length check. An empty read therefore resets the
            ' node text to its label on that tick.
            trame_01_58 = read_trame_01_58()
            TreeView1.Nodes(4).Text = "Trame 58:  " & trame_01_58

            ' Node 4 is written before the frame 71 read starts, so the two nodes are filled one
            ' after the other within the same tick.
            trame_01_71 = read_trame_01_71()
            TreeView1.Nodes(5).Text = "Trame 71:  " & trame_01_71


            ' TextBox8 is cleared first and then refilled, so it holds only this tick's raw
            ' frames, one per line, in read order.
            TextBox8.Text = ""
            ' String + String concatenates here. Each frame is followed by vbNewLine, so TextBox8
            ' ends with a line break after the last frame, and an empty read still adds an empty
            ' line.
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_01_58 + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_01_71 + vbNewLine

        End If

        ' Units 6 and 16 run the same five reads and the same node updates.
        If Form2.ComboBox1.Text = "6" Then

            TextBox4.Text = "9600,N,8,1"
            ' All five frames are read before any of them is shown. A node keeps its text from an
            ' earlier tick when its frame comes back with 10 characters or fewer.
            trame_id = read_trame_id_2A50()
            trame_51 = read_trame_51()
            trame_52 = read_trame_52()
            trame_53 = read_trame_53()
            trame_54 = read_trame_54()

            ' Each test stands alone. If only trame_52 is longer than 10 characters, node 5
            ' changes and nodes 3, 4, 6 and 7 keep their previous titles.
            If Len(trame_id) > 10 Then
                ' The title joins the label with the whole reply. In units 6 and 16 the
                ' identification frame has no child decode and no DataGridView3 rows.
                TreeView1.Nodes(3).Text = "Trame 50: (identification) " & trame_id
            End If

            If Len(trame_51) > 10 Then
                TreeView1.Nodes(4).Text = "Trame 51: (Information générales) " & trame_51
            End If

            If Len(trame_52) > 10 Then
                TreeView1.Nodes(5).Text = "Trame 52: (Etats des entrées)" & trame_52
            End If

            If Len(trame_53) > 10 Then
                TreeView1.Nodes(6).Text = "Trame 53: (Défauts Présents)" & trame_53
            End If

            If Len(trame_54) > 10 Then
                TreeView1.Nodes(7).Text = "Trame 54: (Défauts Mémorisées)" & trame_54
            End If


        End If

        ' Unit 7 reads the same three frames as the X56 variant of unit 17 and uses the same
        ' scales. It does not test the variant, and its lamp mapping differs from unit 17 from L6D
        ' onward.
        If Form2.ComboBox1.Text = "7" Then

            TextBox4.Text = "9600,N,8,1"
            trame_id = read_trame_id_293251()
            trame_293250 = read_trame_293250()
            trame_293152 = read_trame_293152()

            ' The 3250 and 3152 decodes run inside the same If, so it also checks that each of
            ' those replies reaches its last field, at 75 and 60.
            If Len(trame_id) > 20 And Len(trame_293250) > 75 And Len(trame_293152) > 60 Then
                ' The three nodes are refreshed together or not at all, so one short reply keeps
                ' all three showing the last full decode. And evaluates every Len call, which does
                ' no harm because Len on a String always returns a count.
                TreeView1.Nodes(3).Text = "Trame 3251: (identification) " & trame_id


                ' This identification layout starts at 24, where the unit 5 layout starts at 18.
                ' The five one-byte fields are the consecutive slots 24, 27, 30, 33 and 36, so the
                ' last one needs 37 characters.
                TreeView1.Nodes(3).Nodes(0).Text = "CODE:   " & Mid(trame_id, 24, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "REPONSE TRAME 51H:   " & Mid(trame_id, 27, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "DIRECTION/VERSION:   " & Mid(trame_id, 30, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "SOFT:   " & Mid(trame_id, 33, 2)
                TreeView1.Nodes(3).Nodes(4).Text = "HARD:   " & Mid(trame_id, 36, 2)

                ' DataGridView3 rows 0 to 4 mirror children 0 to 4. Rows 5 and up are not written
                ' by this unit and keep whatever an earlier unit put there, such as unit 5 with
                ' its 15 rows.
                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 24, 2)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 27, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 30, 2)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 33, 2)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 36, 2)

                TreeView1.Nodes(4).Text = "Trame 3151:  " & trame_293250
                ' The code and response bytes are shown as raw hex. Scaled decoding begins with
                ' the slot at 24.
                TreeView1.Nodes(4).Nodes(0).Text = "CODE:   " & Mid(trame_293250, 18, 2)
                TreeView1.Nodes(4).Nodes(1).Text = "REPONSE TRAME 50H:   " & Mid(trame_293250, 21, 2)
                ' The "&h" prefix makes CDec parse the two-character slot as hexadecimal. An empty
                ' or non-hex slot makes that conversion throw instead of producing zero. Setpoint
                ' scale is raw × 0.1 + 10: 0x64 = 100 gives 20.0, shown "20". "#00" rounds and
                ' pads to at least two digits.
                TreeView1.Nodes(4).Nodes(2).Text = "CONSIGNE TEMPERATURE: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 24, 2)))) * 0.1) + 10), "#00")
                ' Evaporator scale is raw × 0.1254 − 6: 0x50 = 80 gives 4.03, shown "04".
                TreeView1.Nodes(4).Nodes(3).Text = "TEMPERATURE EVAPORATEUR FILTREE: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 27, 2)))) * 0.1254) - 6), "#00")
                ' Outside temperature is raw × 0.3912 − 50: 0x80 = 128 gives 0.07, shown "00". The
                ' full byte range covers about −50 to +49.8.
                TreeView1.Nodes(4).Nodes(4).Text = "TEMPERATURE EXTERIEUR: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 30, 2)))) * 0.3912) - 50), "#00")
                TreeView1.Nodes(4).Nodes(5).Text = "TEMPERATURE EXTERIEUR CORRIGE: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 33, 2)))) * 0.3912) - 50), "#00")
                ' Inside temperature is raw × 0.113 + 10: 0x5A = 90 gives 20.17, shown "20".
                TreeView1.Nodes(4).Nodes(6).Text = "TEMPERATURE INTERIEUR: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 36, 2)))) * 0.113) + 10), "#00")
                ' Two neighbouring slots are joined with no separator before parsing, giving one
                ' 16-bit value with the first slot as the high byte. "1F" & "40" = 0x1F40 = 8000,
                ' and × 0.001 gives 8.00, shown "08.00".
                TreeView1.Nodes(4).Nodes(7).Text = "TEMPERATURE INTERIEUR CORRIGE: (°C)   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 39, 2)) + (Mid(trame_293250, 42, 2)))) * 0.001), "#00.00")
                ' Same 16-bit join of two slots. 0x2710 = 10000, and × 0.0001 gives 1.00, shown
                ' "01.00".
                TreeView1.Nodes(4).Nodes(8).Text = "TEMPERATURE ECART DE REGULATION: (°C)   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 45, 2)) + (Mid(trame_293250, 48, 2)))) * 0.0001), "#00.00")
                ' Flap position is raw × 0.00694, so even 0xFF = 255 gives only 1.77, which "#000"
                ' shows as "002".
                TreeView1.Nodes(4).Nodes(9).Text = "POS DES VOLETS: (%)   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 51, 2)))) * 0.00694), "#000")
                ' The factor 0.0039215 maps the byte onto about 0 to 1: 0xFF = 255 gives 0.99998,
                ' which "#00" rounds to "01".
                TreeView1.Nodes(4).Nodes(10).Text = "CONSIGNE GMV: ()   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 54, 2)))) * 0.0039215), "#00")
                ' 16-bit value from the two slots at 57 and 60, × 0.005. 0x0FA0 = 4000 gives 20,
                ' shown "20".
                TreeView1.Nodes(4).Nodes(11).Text = "CONSIGNE CALCULE: ()   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 57, 2)) + (Mid(trame_293250, 60, 2)))) * 0.005), "#00")
                ' The mixing flap uses the nearly equal factor 0.006944. 0x90 = 144 gives 0.99994,
                ' shown "01".
                TreeView1.Nodes(4).Nodes(12).Text = "POS VOLET DE MIXAGE: ()   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 63, 2)))) * 0.006944), "#00")
                ' The mode byte appears three ways: raw hex, the HexToBin string, and eight child
                ' nodes. Children 0 to 7 pass indices 1 to 8 to binval in order. The second mode
                ' byte below follows the same layout.
                TreeView1.Nodes(4).Nodes(13).Text = "MODE: (&H)   " & Mid(trame_293250, 66, 2) & " HEX -> " & HexToBin(Mid(trame_293250, 66, 2))
                ' The same slot text goes to binval in all eight child lines, and to HexToBin in
                ' the node title and in logg_7 further down. Moving this field means changing
                ' every one of those calls.
                TreeView1.Nodes(4).Nodes(13).Nodes(0).Text = "MODE AC: (&B)   " & binval(Mid(trame_293250, 66, 2), 1)
                TreeView1.Nodes(4).Nodes(13).Nodes(1).Text = "MODE STOP: (&B)   " & binval(Mid(trame_293250, 66, 2), 2)
                TreeView1.Nodes(4).Nodes(13).Nodes(2).Text = "SELECTION AUTO: (&B)   " & binval(Mid(trame_293250, 66, 2), 3)
                TreeView1.Nodes(4).Nodes(13).Nodes(3).Text = "PIEDS DEGI: (&B)   " & binval(Mid(trame_293250, 66, 2), 4)
                TreeView1.Nodes(4).Nodes(13).Nodes(4).Text = "PIEDS: (&B)   " & binval(Mid(trame_293250, 66, 2), 5)
                TreeView1.Nodes(4).Nodes(13).Nodes(5).Text = "VENTILATION: (&B)   " & binval(Mid(trame_293250, 66, 2), 6)
                TreeView1.Nodes(4).Nodes(13).Nodes(6).Text = "BILEVEL: (&B)   " & binval(Mid(trame_293250, 66, 2), 7)
                TreeView1.Nodes(4).Nodes(13).Nodes(7).Text = "DEGIVRAGE: (&B)   " & binval(Mid(trame_293250, 66, 2), 8)
                ' The second mode byte at 69 is the source of logg_8, which drives L7G and L7D in
                ' this unit.
                TreeView1.Nodes(4).Nodes(14).Text = "MODE: (&H)   " & Mid(trame_293250, 69, 2) & " HEX -> " & HexToBin(Mid(trame_293250, 69, 2))
                ' Children 0 and 1 carry the label "---" but are still filled from binval indices
                ' 1 and 2 of the slot.
                TreeView1.Nodes(4).Nodes(14).Nodes(0).Text = "---: (&B)   " & binval(Mid(trame_293250, 69, 2), 1)
                TreeView1.Nodes(4).Nodes(14).Nodes(1).Text = "---: (&B)   " & binval(Mid(trame_293250, 69, 2), 2)
                TreeView1.Nodes(4).Nodes(14).Nodes(2).Text = "BLOCAGE A FROID: (&B)   " & binval(Mid(trame_293250, 69, 2), 3)
                TreeView1.Nodes(4).Nodes(14).Nodes(3).Text = "MOTOR DIESEL/ESSENC: (&B)   " & binval(Mid(trame_293250, 69, 2), 4)
                TreeView1.Nodes(4).Nodes(14).Nodes(4).Text = "RECYCLAGE: (&B)   " & binval(Mid(trame_293250, 69, 2), 5)
                TreeView1.Nodes(4).Nodes(14).Nodes(5).Text = "ETAT INJECTION: (&B)   " & binval(Mid(trame_293250, 69, 2), 6)
                TreeView1.Nodes(4).Nodes(14).Nodes(6).Text = "AC CYCLE: (&B)   " & binval(Mid(trame_293250, 69, 2), 7)
                TreeView1.Nodes(4).Nodes(14).Nodes(7).Text = "COMPRESSEUR: (&B)   " & binval(Mid(trame_293250, 69, 2), 8)
                ' Speed is raw × 30.075: 0x20 = 32 gives 962.4, shown "0962".
                TreeView1.Nodes(4).Nodes(15).Text = "VITESSE: (RPM)   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 72, 2)))) * 30.075), "#0000")
                ' Temperature is raw × 0.549 − 20: 0x64 = 100 gives 34.9, shown "35". The water
                ' temperature in frame 3152 uses the same scale.
                TreeView1.Nodes(4).Nodes(16).Text = "TEMPERATURE: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 75, 2)))) * 0.549) - 20), "#00")

                ' Frame 3152 begins at 18 with the code and response bytes, like frame 3250. The
                ' six FLGP bytes follow at 24 to 39, and the measurements start at 42.
                TreeView1.Nodes(5).Text = "Trame 3152:  " & trame_293152
                TreeView1.Nodes(5).Nodes(0).Text = "CODE:   " & Mid(trame_293152, 18, 2)
                TreeView1.Nodes(5).Nodes(1).Text = "REPONSE TRAME 50H:   " & Mid(trame_293152, 21, 2)
                ' FLGP1 to FLGP6 are shown raw here and turned into logg_1 to logg_6 further down.
                ' The two lists must use the same positions.
                TreeView1.Nodes(5).Nodes(2).Text = "FLGP1:   " & Mid(trame_293152, 24, 2)
                TreeView1.Nodes(5).Nodes(3).Text = "FLGP2:   " & Mid(trame_293152, 27, 2)
                TreeView1.Nodes(5).Nodes(4).Text = "FLGP3:   " & Mid(trame_293152, 30, 2)
                TreeView1.Nodes(5).Nodes(5).Text = "FLGP4:   " & Mid(trame_293152, 33, 2)
                TreeView1.Nodes(5).Nodes(6).Text = "FLGP5:   " & Mid(trame_293152, 36, 2)
                TreeView1.Nodes(5).Nodes(7).Text = "FLGP6:   " & Mid(trame_293152, 39, 2)
                ' Multiplying the Decimal by 1 leaves it unscaled, and "#000" pads it: 0x15 shows
                ' as "021".
                TreeView1.Nodes(5).Nodes(8).Text = "TEMPERATURE EXTERIEUR:   " & Format(CDec("&h" + (Mid(trame_293152, 42, 2))) * 1, "#000")
                ' The evaporator temperature in this frame is the raw byte, not the scaled value
                ' of frame 3250. 0x50 shows "080" here, while the node 4 child shows "04" for the
                ' same byte.
                TreeView1.Nodes(5).Nodes(9).Text = "TEMPERATURE EVAPORATEUR:   " & Format(CDec("&h" + (Mid(trame_293152, 45, 2))) * 1, "#000")
                ' Water temperature is shown with three digits, where the TEMPERATURE child of
                ' node 4 uses two, so 0x64 shows "035" here. The full byte range runs from −20 to
                ' about 120.
                TreeView1.Nodes(5).Nodes(10).Text = "TEMPERATURE EAU:   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293152, 48, 2)))) * 0.549) - 20), "#000")
                TreeView1.Nodes(5).Nodes(11).Text = "TEMPERATURE INTERIEUR:   " & Format(CDec("&h" + (Mid(trame_293152, 51, 2))) * 1, "#000")
                TreeView1.Nodes(5).Nodes(12).Text = "VITESSE GMV:   " & Format(CDec("&h" + (Mid(trame_293152, 54, 2))) * 1, "#000")
                ' With factor 0.006944, 0x90 gives 0.99994, shown "001" in this three-digit
                ' format.
                TreeView1.Nodes(5).Nodes(13).Text = "POS VOLET DE MIXAGE:   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293152, 57, 2)))) * 0.006944), "#000")
                TreeView1.Nodes(5).Nodes(14).Text = "COMPENSATEUR DE SURFACE:   " & Format(CDec("&h" + (Mid(trame_293152, 60, 2))) * 1, "#000")

                ' logg_1 to logg_6 hold the six FLGP slots of frame 3152. logg_7 and logg_8 hold
                ' the two mode slots of frame 3250, at 66 and 69. The lamp assignments below read
                ' only from these eight strings.
                logg_1 = HexToBin(Mid(trame_293152, 24, 2))
                logg_2 = HexToBin(Mid(trame_293152, 27, 2))
                logg_3 = HexToBin(Mid(trame_293152, 30, 2))
                logg_4 = HexToBin(Mid(trame_293152, 33, 2))
                logg_5 = HexToBin(Mid(trame_293152, 36, 2))
                logg_6 = HexToBin(Mid(trame_293152, 39, 2))
                logg_7 = HexToBin(Mid(trame_293250, 66, 2))
                logg_8 = HexToBin(Mid(trame_293250, 69, 2))

                ' Each lamp pair L1..L20 (G and D) gets a one-character string, "0" or "1". Lamps
                ' fed with a constant do not follow the unit. The others copy character k of a
                ' HexToBin string, where k counts character positions in that text.
                Form2.L1G = "0"
                ' L1G "0" and L1D "1" are the same constants that every lamp-setting unit in this
                ' method writes.
                Form2.L1D = "1"
                Form2.L2G = "0"
                Form2.L2D = "0"
                Form2.L3G = "0"
                Form2.L3D = "0"
                Form2.L4G = "0"
                Form2.L4D = "0"
                ' L5G and L6G both copy character 1 of logg_2, so these two lamps always agree in
                ' this unit.
                Form2.L5G = Mid(logg_2, 1, 1)
                ' L5D, L8G, L8D, L9D and L10G to L12D read logg_7, the first mode byte of frame
                ' 3250. L7G and L7D read logg_8, the second.
                Form2.L5D = Mid(logg_7, 3, 1)
                Form2.L6G = Mid(logg_2, 1, 1)
                Form2.L6D = "0"
                Form2.L7G = Mid(logg_8, 8, 1)
                Form2.L7D = Mid(logg_8, 5, 1)
                Form2.L8G = Mid(logg_7, 8, 1)
                Form2.L8D = Mid(logg_7, 2, 1)
                Form2.L9G = "0"
                Form2.L9D = Mid(logg_7, 5, 1)
                ' L10, L11 and L12 each take character 7 of logg_7 for G and character 8 for D, so
                ' the three pairs always show the same values. L8G also copies character 8.
                Form2.L10G = Mid(logg_7, 7, 1)
                Form2.L10D = Mid(logg_7, 8, 1)
                Form2.L11G = Mid(logg_7, 7, 1)
                Form2.L11D = Mid(logg_7, 8, 1)
                Form2.L12G = Mid(logg_7, 7, 1)
                Form2.L12D = Mid(logg_7, 8, 1)
                Form2.L13G = "0"
                ' L13D is the only lamp here fed from character 4 of logg_2. L14 to L20 are all
                ' constant "0" for this unit.
                Form2.L13D = Mid(logg_2, 4, 1)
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

            End If

        End If


        ' Unit 11 repeats unit 5 line for line, including the 58 and 71 reads and the TextBox8
        ' log. Only the selector value differs.
        If Form2.ComboBox1.Text = "11" Then

            TextBox4.Text = "9600,N,8,1"
            'DPF
            trame_id = read_trame_id_0151()
            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 51: (identification) " & trame_id
                TreeView1.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(trame_id, 18, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(trame_id, 21, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(trame_id, 24, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(trame_id, 27, 15)
                TreeView1.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(trame_id, 42, 2)
                TreeView1.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " & Mid(trame_id, 45, 8)
                TreeView1.Nodes(3).Nodes(6).Text = "Reference Bosch:  " & Mid(trame_id, 54, 15)
                TreeView1.Nodes(3).Nodes(7).Text = "Your fabrication:  " & Mid(trame_id, 69, 2)
                TreeView1.Nodes(3).Nodes(8).Text = "Mois fabrication:  " & Mid(trame_id, 72, 2)
                TreeView1.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " & Mid(trame_id, 75, 2)
                TreeView1.Nodes(3).Nodes(10).Text = "Your sav:  " & Mid(trame_id, 78, 2)
                TreeView1.Nodes(3).Nodes(11).Text = "Mois sav:  " & Mid(trame_id, 81, 2)
                TreeView1.Nodes(3).Nodes(12).Text = "Anneé sav:  " & Mid(trame_id, 84, 2)
                TreeView1.Nodes(3).Nodes(13).Text = "Nclient:  " & Mid(trame_id, 87, 2)
                TreeView1.Nodes(3).Nodes(14).Text = "Signature programme:  " & Mid(trame_id, 90, 2)

                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 18, 2)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 21, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 24, 2)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 27, 15)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 42, 2)
                DataGridView3.Rows(5).Cells(2).Value = Mid(trame_id, 45, 8)
                DataGridView3.Rows(6).Cells(2).Value = Mid(trame_id, 54, 15)
                DataGridView3.Rows(7).Cells(2).Value = Mid(trame_id, 69, 2)
                DataGridView3.Rows(8).Cells(2).Value = Mid(trame_id, 72, 2)
                DataGridView3.Rows(9).Cells(2).Value = Mid(trame_id, 75, 2)
                DataGridView3.Rows(10).Cells(2).Value = Mid(trame_id, 78, 2)
                DataGridView3.Rows(11).Cells(2).Value = Mid(trame_id, 81, 2)
                DataGridView3.Rows(12).Cells(2).Value = Mid(trame_id, 84, 2)
                DataGridView3.Rows(13).Cells(2).Value = Mid(trame_id, 87, 2)
                DataGridView3.Rows(14).Cells(2).Value = Mid(trame_id, 90, 2)

            End If


            trame_01_58 = read_trame_01_58()
            TreeView1.Nodes(4).Text = "Trame 58:  " & trame_01_58

            trame_01_71 = read_trame_01_71()
            TreeView1.Nodes(5).Text = "Trame 71:  " & trame_01_71


            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_01_58 + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_01_71 + vbNewLine

        End If

        ' Unit 1 is a third copy of the unit 5 block, with the same reader, positions and log
        ' order.
        If Form2.ComboBox1.Text = "1" Then

            TextBox4.Text = "9600,N,8,1"

            'DPF
            trame_id = read_trame_id_0151()
            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 51: (identification) " & trame_id
                TreeView1.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(trame_id, 18, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(trame_id, 21, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(trame_id, 24, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(trame_id, 27, 15)
                TreeView1.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(trame_id, 42, 2)
                TreeView1.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " & Mid(trame_id, 45, 8)
                TreeView1.Nodes(3).Nodes(6).Text = "Reference Bosch:  " & Mid(trame_id, 54, 15)
                TreeView1.Nodes(3).Nodes(7).Text = "Your fabrication:  " & Mid(trame_id, 69, 2)
                TreeView1.Nodes(3).Nodes(8).Text = "Mois fabrication:  " & Mid(trame_id, 72, 2)
                TreeView1.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " & Mid(trame_id, 75, 2)
                TreeView1.Nodes(3).Nodes(10).Text = "Your sav:  " & Mid(trame_id, 78, 2)
                TreeView1.Nodes(3).Nodes(11).Text = "Mois sav:  " & Mid(trame_id, 81, 2)
                TreeView1.Nodes(3).Nodes(12).Text = "Anneé sav:  " & Mid(trame_id, 84, 2)
                TreeView1.Nodes(3).Nodes(13).Text = "Nclient:  " & Mid(trame_id, 87, 2)
                TreeView1.Nodes(3).Nodes(14).Text = "Signature programme:  " & Mid(trame_id, 90, 2)

                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 18, 2)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 21, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 24, 2)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 27, 15)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 42, 2)
                DataGridView3.Rows(5).Cells(2).Value = Mid(trame_id, 45, 8)
                DataGridView3.Rows(6).Cells(2).Value = Mid(trame_id, 54, 15)
                DataGridView3.Rows(7).Cells(2).Value = Mid(trame_id, 69, 2)
                DataGridView3.Rows(8).Cells(2).Value = Mid(trame_id, 72, 2)
                DataGridView3.Rows(9).Cells(2).Value = Mid(trame_id, 75, 2)
                DataGridView3.Rows(10).Cells(2).Value = Mid(trame_id, 78, 2)
                DataGridView3.Rows(11).Cells(2).Value = Mid(trame_id, 81, 2)
                DataGridView3.Rows(12).Cells(2).Value = Mid(trame_id, 84, 2)
                DataGridView3.Rows(13).Cells(2).Value = Mid(trame_id, 87, 2)
                DataGridView3.Rows(14).Cells(2).Value = Mid(trame_id, 90, 2)

            End If


            trame_01_58 = read_trame_01_58()
            TreeView1.Nodes(4).Text = "Trame 58:  " & trame_01_58

            trame_01_71 = read_trame_01_71()
            TreeView1.Nodes(5).Text = "Trame 71:  " & trame_01_71


            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_01_58 + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_01_71 + vbNewLine

        End If

        ' 16-1 and 16-2 take the same path, and nothing in the block depends on which of the two
        ' is selected. Like unit 6, these units write no TextBox8 log.
        If Form2.ComboBox1.Text = "16-1" Or Form2.ComboBox1.Text = "16-2" Then
            TextBox4.Text = "9600,N,8,1"
            trame_id = read_trame_id_2A50()
            trame_51 = read_trame_51()
            trame_52 = read_trame_52()
            trame_53 = read_trame_53()
            trame_54 = read_trame_54()

            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 50: (identification) " & trame_id
            End If

            If Len(trame_51) > 10 Then
                TreeView1.Nodes(4).Text = "Trame 51: (Information générales) " & trame_51
            End If

            If Len(trame_52) > 10 Then
                TreeView1.Nodes(5).Text = "Trame 52: (Etats des entrées)" & trame_52
            End If

            If Len(trame_53) > 10 Then
                TreeView1.Nodes(6).Text = "Trame 53: (Défauts Présents)" & trame_53
            End If

            If Len(trame_54) > 10 Then
                TreeView1.Nodes(7).Text = "Trame 54: (Défauts Mémorisées)" & trame_54
            End If

        End If

        If Form2.ComboBox1.Text = "17" Then

            ' With a variant other than the three names tested below, both read blocks are skipped
            ' and every frame stays "". No length check passes, so only TextBox4 changes.
            TextBox4.Text = "9600,N,8,1"

            ' Variant X56 reads identification 3251 plus frames 3250 and 3152. The X54 variants
            ' read identification 3150 and frame 3152 only, so trame_293250 stays "" for them.
            If ComboBox1.Text = "CLIM X56" Then

                ' X56 reads in the same order as unit 7: identification, then 3250, then 3152.
                trame_id = read_trame_id_293251()
                trame_293250 = read_trame_293250()
                trame_293152 = read_trame_293152()

                ' TextBox8 is cleared and refilled only inside a variant block, so the log always
                ' matches the frames this variant read on this tick.
                TextBox8.Text = ""
                TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
                TextBox8.Text = TextBox8.Text + trame_293250 + vbNewLine
                TextBox8.Text = TextBox8.Text + trame_293152 + vbNewLine

            End If

            ' Both X54 names take the same path. The identification decode further down is shared
            ' with X56, and only the node title differs.
            If ComboBox1.Text = "CLIM X54 PH2" Or ComboBox1.Text = "CLIM X54" Then

                ' The X54 identification comes from read_trame_id_293150, the same reader unit 58
                ' uses. Here it is decoded with the 24-to-36 layout instead.
                trame_id = read_trame_id_293150()
                trame_293152 = read_trame_293152()

                TextBox8.Text = ""
                TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
                TextBox8.Text = TextBox8.Text + trame_293152 + vbNewLine

            End If

            ' The identification check needs more than 20 characters, compared with 10 for most
            ' other units. The five slots read stop at position 37.
            If Len(trame_id) > 20 Then

                If ComboBox1.Text = "CLIM X56" Then
                    TreeView1.Nodes(3).Text = "Trame 3251: (identification) " & trame_id
                End If

                If ComboBox1.Text = "CLIM X54 PH2" Or ComboBox1.Text = "CLIM X54" Then
                    TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_id
                End If

                TreeView1.Nodes(3).Nodes(0).Text = "CODE:   " & Mid(trame_id, 24, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "REPONSE TRAME 51H:   " & Mid(trame_id, 27, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "DIRECTION/VERSION:   " & Mid(trame_id, 30, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "SOFT:   " & Mid(trame_id, 33, 2)
                TreeView1.Nodes(3).Nodes(4).Text = "HARD:   " & Mid(trame_id, 36, 2)

                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 24, 2)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 27, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 30, 2)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 33, 2)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 36, 2)

            End If


            ' Frame 3250 is decoded only for X56, the one variant that read it this tick.
            If Len(trame_293250) > 75 And ComboBox1.Text = "CLIM X56" Then
                ' Len of "" is 0, so for the X54 variants the length test alone already fails. And
                ' still evaluates both sides.
                TreeView1.Nodes(4).Text = "Trame 3250:  " & trame_293250
                TreeView1.Nodes(4).Nodes(0).Text = "CODE:   " & Mid(trame_293250, 18, 2)
                TreeView1.Nodes(4).Nodes(1).Text = "REPONSE TRAME 50H:   " & Mid(trame_293250, 21, 2)
                TreeView1.Nodes(4).Nodes(2).Text = "CONSIGNE TEMPERATURE: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 24, 2)))) * 0.1) + 10), "#00")
                TreeView1.Nodes(4).Nodes(3).Text = "TEMPERATURE EVAPORATEUR FILTREE: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 27, 2)))) * 0.1254) - 6), "#00")
                TreeView1.Nodes(4).Nodes(4).Text = "TEMPERATURE EXTERIEUR: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 30, 2)))) * 0.3912) - 50), "#00")
                TreeView1.Nodes(4).Nodes(5).Text = "TEMPERATURE EXTERIEUR CORRIGE: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 33, 2)))) * 0.3912) - 50), "#00")
                TreeView1.Nodes(4).Nodes(6).Text = "TEMPERATURE INTERIEUR: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 36, 2)))) * 0.113) + 10), "#00")
                TreeView1.Nodes(4).Nodes(7).Text = "TEMPERATURE INTERIEUR CORRIGE: (°C)   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 39, 2)) + (Mid(trame_293250, 42, 2)))) * 0.001), "#00.00")
                TreeView1.Nodes(4).Nodes(8).Text = "TEMPERATURE ECART DE REGULATION: (°C)   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 45, 2)) + (Mid(trame_293250, 48, 2)))) * 0.0001), "#00.00")
                TreeView1.Nodes(4).Nodes(9).Text = "POS DES VOLETS: (%)   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 51, 2)))) * 0.00694), "#000")
                TreeView1.Nodes(4).Nodes(10).Text = "CONSIGNE GMV: ()   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 54, 2)))) * 0.0039215), "#00")
                TreeView1.Nodes(4).Nodes(11).Text = "CONSIGNE CALCULE: ()   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 57, 2)) + (Mid(trame_293250, 60, 2)))) * 0.005), "#00")
                TreeView1.Nodes(4).Nodes(12).Text = "POS VOLET DE MIXAGE: ()   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 63, 2)))) * 0.006944), "#00")
                TreeView1.Nodes(4).Nodes(13).Text = "MODE: (&H)   " & Mid(trame_293250, 66, 2) & " HEX -> " & HexToBin(Mid(trame_293250, 66, 2))
                TreeView1.Nodes(4).Nodes(13).Nodes(0).Text = "MODE AC: (&B)   " & binval(Mid(trame_293250, 66, 2), 1)
                TreeView1.Nodes(4).Nodes(13).Nodes(1).Text = "MODE STOP: (&B)   " & binval(Mid(trame_293250, 66, 2), 2)
                TreeView1.Nodes(4).Nodes(13).Nodes(2).Text = "SELECTION AUTO: (&B)   " & binval(Mid(trame_293250, 66, 2), 3)
                TreeView1.Nodes(4).Nodes(13).Nodes(3).Text = "PIEDS DEGI: (&B)   " & binval(Mid(trame_293250, 66, 2), 4)
                TreeView1.Nodes(4).Nodes(13).Nodes(4).Text = "PIEDS: (&B)   " & binval(Mid(trame_293250, 66, 2), 5)
                TreeView1.Nodes(4).Nodes(13).Nodes(5).Text = "VENTILATION: (&B)   " & binval(Mid(trame_293250, 66, 2), 6)
                TreeView1.Nodes(4).Nodes(13).Nodes(6).Text = "BILEVEL: (&B)   " & binval(Mid(trame_293250, 66, 2), 7)
                TreeView1.Nodes(4).Nodes(13).Nodes(7).Text = "DEGIVRAGE: (&B)   " & binval(Mid(trame_293250, 66, 2), 8)
                TreeView1.Nodes(4).Nodes(14).Text = "MODE: (&H)   " & Mid(trame_293250, 69, 2) & " HEX -> " & HexToBin(Mid(trame_293250, 69, 2))
                TreeView1.Nodes(4).Nodes(14).Nodes(0).Text = "---: (&B)   " & binval(Mid(trame_293250, 69, 2), 1)
                TreeView1.Nodes(4).Nodes(14).Nodes(1).Text = "---: (&B)   " & binval(Mid(trame_293250, 69, 2), 2)
                TreeView1.Nodes(4).Nodes(14).Nodes(2).Text = "BLOCAGE A FROID: (&B)   " & binval(Mid(trame_293250, 69, 2), 3)
                TreeView1.Nodes(4).Nodes(14).Nodes(3).Text = "MOTOR DIESEL/ESSENC: (&B)   " & binval(Mid(trame_293250, 69, 2), 4)
                TreeView1.Nodes(4).Nodes(14).Nodes(4).Text = "RECYCLAGE: (&B)   " & binval(Mid(trame_293250, 69, 2), 5)
                TreeView1.Nodes(4).Nodes(14).Nodes(5).Text = "ETAT INJECTION: (&B)   " & binval(Mid(trame_293250, 69, 2), 6)
                TreeView1.Nodes(4).Nodes(14).Nodes(6).Text = "AC CYCLE: (&B)   " & binval(Mid(trame_293250, 69, 2), 7)
                TreeView1.Nodes(4).Nodes(14).Nodes(7).Text = "COMPRESSEUR: (&B)   " & binval(Mid(trame_293250, 69, 2), 8)
                TreeView1.Nodes(4).Nodes(15).Text = "VITESSE: (RPM)   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 72, 2)))) * 30.075), "#0000")
                TreeView1.Nodes(4).Nodes(16).Text = "TEMPERATURE: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293250, 75, 2)))) * 0.549) - 20), "#00")
            End If

            ' Frame 3152 is decoded for every variant, as long as that reply alone reaches its
            ' last field, at 60.
            If Len(trame_293152) > 60 Then

                TreeView1.Nodes(5).Text = "Trame 3152:  " & trame_293152
                TreeView1.Nodes(5).Nodes(0).Text = "CODE:   " & Mid(trame_293152, 18, 2)
                TreeView1.Nodes(5).Nodes(1).Text = "REPONSE TRAME 50H:   " & Mid(trame_293152, 21, 2)
                TreeView1.Nodes(5).Nodes(2).Text = "FLGP1:   " & Mid(trame_293152, 24, 2)
                TreeView1.Nodes(5).Nodes(3).Text = "FLGP2:   " & Mid(trame_293152, 27, 2)
                TreeView1.Nodes(5).Nodes(4).Text = "FLGP3:   " & Mid(trame_293152, 30, 2)
                TreeView1.Nodes(5).Nodes(5).Text = "FLGP4:   " & Mid(trame_293152, 33, 2)
                TreeView1.Nodes(5).Nodes(6).Text = "FLGP5:   " & Mid(trame_293152, 36, 2)
                TreeView1.Nodes(5).Nodes(7).Text = "FLGP6:   " & Mid(trame_293152, 39, 2)
                TreeView1.Nodes(5).Nodes(8).Text = "TEMPERATURE EXTERIEUR:   " & Format(CDec("&h" + (Mid(trame_293152, 42, 2))) * 1, "#000")
                TreeView1.Nodes(5).Nodes(9).Text = "TEMPERATURE EVAPORATEUR:   " & Format(CDec("&h" + (Mid(trame_293152, 45, 2))) * 1, "#000")
                TreeView1.Nodes(5).Nodes(10).Text = "TEMPERATURE EAU:   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_293152, 48, 2)))) * 0.549) - 20), "#000")
                TreeView1.Nodes(5).Nodes(11).Text = "TEMPERATURE INTERIEUR:   " & Format(CDec("&h" + (Mid(trame_293152, 51, 2))) * 1, "#000")
                TreeView1.Nodes(5).Nodes(12).Text = "VITESSE GMV:   " & Format(CDec("&h" + (Mid(trame_293152, 54, 2))) * 1, "#000")
                TreeView1.Nodes(5).Nodes(13).Text = "POS VOLET DE MIXAGE:   " & Format((Convert.ToDouble(CDec("&h" + (Mid(trame_293152, 57, 2)))) * 0.006944), "#000")
                TreeView1.Nodes(5).Nodes(14).Text = "COMPENSATEUR DE SURFACE:   " & Format(CDec("&h" + (Mid(trame_293152, 60, 2))) * 1, "#000")

                ' logg_1 to logg_6 are built from the same six slots that the FLGP children show,
                ' so moving an FLGP slot means changing both places.
                logg_1 = HexToBin(Mid(trame_293152, 24, 2))
                logg_2 = HexToBin(Mid(trame_293152, 27, 2))
                logg_3 = HexToBin(Mid(trame_293152, 30, 2))
                logg_4 = HexToBin(Mid(trame_293152, 33, 2))
                logg_5 = HexToBin(Mid(trame_293152, 36, 2))
                logg_6 = HexToBin(Mid(trame_293152, 39, 2))
                ' logg_7 and logg_8 are taken from frame 3250 even inside this 3152 block. Among
                ' the variants, only X56 reads that frame on this tick.
                logg_7 = HexToBin(Mid(trame_293250, 66, 2))
                logg_8 = HexToBin(Mid(trame_293250, 69, 2))

                ' The unit 17 map matches unit 7 for L1 to L10, except L6D, which here copies
                ' character 1 of logg_7. From L11 on, it also draws on logg_1, logg_3, logg_5 and
                ' logg_8.
                Form2.L1G = "0"
                Form2.L1D = "1"
                Form2.L2G = "0"
                Form2.L2D = "0"
                Form2.L3G = "0"
                Form2.L3D = "0"
                Form2.L4G = "0"
                Form2.L4D = "0"
                Form2.L5G = Mid(logg_2, 1, 1)
                Form2.L5D = Mid(logg_7, 3, 1)
                Form2.L6G = Mid(logg_2, 1, 1)
                Form2.L6D = Mid(logg_7, 1, 1)
                Form2.L7G = Mid(logg_8, 8, 1)
                Form2.L7D = Mid(logg_8, 5, 1)
                Form2.L8G = Mid(logg_7, 8, 1)
                Form2.L8D = Mid(logg_7, 2, 1)
                Form2.L9G = "0"
                Form2.L9D = Mid(logg_7, 5, 1)
                Form2.L10G = Mid(logg_7, 7, 1)
                Form2.L10D = Mid(logg_7, 8, 1)
                ' The lamp is "1" when either of two characters of logg_1 is "1". L11D, L12G, L12D
                ' and L16D below use the same two-character OR on other characters of logg_1,
                ' logg_5 and logg_3.
                If Mid(logg_1, 7, 1) = "1" Or Mid(logg_1, 8, 1) = "1" Then
                    Form2.L11G = "1"
                Else
                    Form2.L11G = "0"
                End If
                ' Example: logg_1 = "00001100" sets L11D to "1" through character 5. L11G stays
                ' "0" because characters 7 and 8 are both "0".
                If Mid(logg_1, 5, 1) = "1" Or Mid(logg_1, 6, 1) = "1" Then
                    Form2.L11D = "1"
                Else
                    Form2.L11D = "0"
                End If
                ' L12G tests characters 2 and 3 of logg_1, so with logg_1 = "00001100" it stays
                ' "0".
                If Mid(logg_1, 2, 1) = "1" Or Mid(logg_1, 3, 1) = "1" Then
                    Form2.L12G = "1"
                Else
                    Form2.L12G = "0"
                End If
                If Mid(logg_5, 7, 1) = "1" Or Mid(logg_5, 8, 1) = "1" Then
                    Form2.L12D = "1"
                Else
                    Form2.L12D = "0"
                End If
                Form2.L13G = "0"
                Form2.L13D = Mid(logg_2, 4, 1)
                Form2.L14G = "0"
                Form2.L14D = "0"
                Form2.L15G = "0"
                Form2.L15D = "0"
                ' L16D tests characters 6 and 7 of logg_3, the only use of logg_3 in the lamp map
                ' of this unit.
                If Mid(logg_3, 6, 1) = "1" Or Mid(logg_3, 7, 1) = "1" Then
                    Form2.L16D = "1"
                Else
                    Form2.L16D = "0"
                End If
                Form2.L16G = "0"
                ' L17 to L19 copy single characters of logg_2. L17G and L17D take characters 2 and
                ' 3, L18G and L18D both take 5 so they always match, and L19G takes 4, the same
                ' character as L13D.
                Form2.L17G = Mid(logg_2, 2, 1)
                Form2.L17D = Mid(logg_2, 3, 1)
                Form2.L18G = Mid(logg_2, 5, 1)
                Form2.L18D = Mid(logg_2, 5, 1)
                Form2.L19G = Mid(logg_2, 4, 1)
                ' L19D takes character 4 of logg_1, which none of the two-character OR tests above
                ' use.
                Form2.L19D = Mid(logg_1, 4, 1)
                ' L20G is the only lamp that reads character 6 of logg_8. L20D is always "0" for
                ' this unit.
                Form2.L20G = Mid(logg_8, 6, 1)
                Form2.L20D = "0"

            End If

        End If
        If Form2.ComboBox1.Text = "23" Then

            ' Unit 23 reads identification 3150, then 3151 and 3152, and logs all three raw before
            ' decoding. Each decode block has its own length check.
            TextBox4.Text = "9600,N,8,1"
            'MANUAL EOBD
            trame_id_7A = read_trame_id_7A3150()

            ' All three reads finish before anything is displayed, so the log, the tree and the
            ' lamps below all work from the same set of replies.
            trame_7A_31 = read_trame_7A_3151()
            trame_7A_32 = read_trame_7A_3152()


            ' The raw log is written before the length checks, so failed or short replies also
            ' show up in TextBox8.
            TextBox8.Text = ""
            ' The log lines follow the read order: identification, 3151, then 3152.
            TextBox8.Text = TextBox8.Text + trame_id_7A + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_31 + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_32 + vbNewLine

            ' The fields run up to position 58, so a reply of 21 to 57 characters passes this
            ' check. Mid then returns shorter or empty strings for the later fields, and those
            ' children show little or nothing after their labels.
            If Len(trame_id_7A) > 20 Then
                TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_id_7A
                ' Software, Day, Year and Month are raw hex slots at 24, 27, 30 and 33. Unlike the
                ' next five slots, they are not converted to decimal.
                TreeView1.Nodes(3).Nodes(0).Text = "Software:   " & Mid((trame_id_7A), 24, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "Day:   " & Mid((trame_id_7A), 27, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Year:   " & Mid((trame_id_7A), 30, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "Month:   " & Mid((trame_id_7A), 33, 2)

                ' CDec of a hex slot yields a Decimal, which is stored in a String variable as
                ' unpadded decimal text. 0x07 becomes "7" and 0x1F becomes "31", so the parts
                ' differ in width. CDec needs a hex pair at each of the five positions, so the
                ' frame must reach position 49.
                If Len(trame_id_7A) >= 49 Then
                    renault_year = CDec("&h" + Mid((trame_id_7A), 36, 2))
                    renault_month = CDec("&h" + Mid((trame_id_7A), 39, 2))
                    renault_day = CDec("&h" + Mid((trame_id_7A), 42, 2))
                    renault_program = CDec("&h" + Mid((trame_id_7A), 45, 2))
                    renault_version = CDec("&h" + Mid((trame_id_7A), 48, 2))
                End If

                ' All five parts are Strings, so + joins text and does not add numbers. For
                ' example "7", "12", "31", "2", "5" give "71231" & "25" = "7123125". Once joined,
                ' the boundaries between parts can no longer be recovered.
                renault_no = renault_year + renault_month + renault_day + renault_program + renault_version

                TreeView1.Nodes(3).Nodes(4).Text = "Renault No:   " & renault_no
                ' Program, Version and Calibration, at 51, 54 and 57, follow directly after the
                ' five converted slots, which end at 49.
                TreeView1.Nodes(3).Nodes(5).Text = "Program:   " & Mid((trame_id_7A), 51, 2)
                TreeView1.Nodes(3).Nodes(6).Text = "Version:   " & Mid((trame_id_7A), 54, 2)
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration:   " & Mid((trame_id_7A), 57, 2)

                ' DataGridView3 rows 0 to 7 follow children 0 to 7, with the joined renault_no in
                ' row 4 in place of a single slot.
                DataGridView3.Rows(0).Cells(2).Value = Mid((trame_id_7A), 24, 2)
                DataGridView3.Rows(1).Cells(2).Value = Mid((trame_id_7A), 27, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid((trame_id_7A), 30, 2)
                DataGridView3.Rows(3).Cells(2).Value = Mid((trame_id_7A), 33, 2)
                DataGridView3.Rows(4).Cells(2).Value = renault_no
                DataGridView3.Rows(5).Cells(2).Value = Mid((trame_id_7A), 51, 2)
                DataGridView3.Rows(6).Cells(2).Value = Mid((trame_id_7A), 54, 2)
                DataGridView3.Rows(7).Cells(2).Value = Mid((trame_id_7A), 57, 2)

            End If

            ' The check needs only 21 characters, while the last FLGPM slot ends at 76. The
            ' children alternate: child 2k takes FLGPP(k+1) at 24 + 6k, and child 2k+1 takes
            ' FLGPM(k+1) three characters later. For example, k = 2 gives FLGPP3 at 36 and FLGPM3
            ' at 39.
            If Len(trame_7A_31) > 20 Then
                TreeView1.Nodes(4).Text = "Trame 3151:  " & trame_7A_31
                TreeView1.Nodes(4).Nodes(0).Text = "FLGPP1:" & Mid((trame_7A_31), 24, 2)
                TreeView1.Nodes(4).Nodes(1).Text = "FLGPM1:" & Mid((trame_7A_31), 27, 2)
                TreeView1.Nodes(4).Nodes(2).Text = "FLGPP2:" & Mid((trame_7A_31), 30, 2)
                TreeView1.Nodes(4).Nodes(3).Text = "FLGPM2:" & Mid((trame_7A_31), 33, 2)
                TreeView1.Nodes(4).Nodes(4).Text = "FLGPP3:" & Mid((trame_7A_31), 36, 2)
                TreeView1.Nodes(4).Nodes(5).Text = "FLGPM3:" & Mid((trame_7A_31), 39, 2)
                TreeView1.Nodes(4).Nodes(6).Text = "FLGPP4:" & Mid((trame_7A_31), 42, 2)
                TreeView1.Nodes(4).Nodes(7).Text = "FLGPM4:" & Mid((trame_7A_31), 45, 2)
                TreeView1.Nodes(4).Nodes(8).Text = "FLGPP5:" & Mid((trame_7A_31), 48, 2)
                TreeView1.Nodes(4).Nodes(9).Text = "FLGPM5:" & Mid((trame_7A_31), 51, 2)
                TreeView1.Nodes(4).Nodes(10).Text = "FLGPP6:" & Mid((trame_7A_31), 54, 2)
                TreeView1.Nodes(4).Nodes(11).Text = "FLGPM6:" & Mid((trame_7A_31), 57, 2)
                TreeView1.Nodes(4).Nodes(12).Text = "FLGPP7:" & Mid((trame_7A_31), 60, 2)
                TreeView1.Nodes(4).Nodes(13).Text = "FLGPM7:" & Mid((trame_7A_31), 63, 2)
                TreeView1.Nodes(4).Nodes(14).Text = "FLGPP8:" & Mid((trame_7A_31), 66, 2)
                TreeView1.Nodes(4).Nodes(15).Text = "FLGPM8:" & Mid((trame_7A_31), 69, 2)
                TreeView1.Nodes(4).Nodes(16).Text = "FLGPP9:" & Mid((trame_7A_31), 72, 2)
                TreeView1.Nodes(4).Nodes(17).Text = "FLGPM9:" & Mid((trame_7A_31), 75, 2)

                ' logg_1 and logg_2 take the slots at 24 and 30, the first and second FLGPP bytes.
                ' The lamp block after this If reads them.
                logg_1 = HexToBin(Mid(trame_7A_31, 24, 2))
                logg_2 = HexToBin(Mid(trame_7A_31, 30, 2))

            End If

            ' More than 102 characters covers the last slot read, at 102, which needs 103
            ' characters.
            If Len(trame_7A_32) > 102 Then

                ' The key_ variables are not declared in this method, so they keep values from an
                ' earlier tick or another unit until assigned here. MAP is raw × 3.7 + 103: 0x40 =
                ' 64 gives 339.8, shown "0340".
                key_01 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 51, 2)))) * 3.7) + 103), "#0000")
                ' Coolant scale is raw × 0.625 − 40: 0xC8 = 200 gives 85, shown "085", and 0x00
                ' gives −40. The air temperature on the next line uses the same scale.
                key_02 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 60, 2)))) * 0.625) - 40), "#000")
                ' Intake air uses the coolant scale on the slot at 63: 0x80 = 128 gives 40, shown
                ' "040".
                key_03 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 63, 2)))) * 0.625) - 40), "#000")
                ' Battery scale is raw × 0.0312 + 8: 0xC0 = 192 gives 13.99, shown "14.0".
                key_04 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 66, 2)))) * 0.0312) + 8), "#00.0")
                ' Lambda is raw × 9.7: 0x50 = 80 gives 776, shown "0776".
                key_05 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 57, 2)))) * 9.7)), "#0000")
                ' RPM is the unscaled 16-bit value from slots 36 and 39: "03" & "20" = 0x0320 =
                ' 800, shown "0800".
                key_06 = Format(CDec("&h" + (Mid(trame_7A_32, 36, 2) + Mid(trame_7A_32, 39, 2))), "#0000")
                ' key_13, key_15, key_17, key_18 and key_51 are single unscaled bytes shown in
                ' decimal with three digits: 0x3C = 60 shows "060".
                key_13 = Format(CDec("&h" + (Mid(trame_7A_32, 72, 2))), "#000")
                key_15 = Format(CDec("&h" + (Mid(trame_7A_32, 75, 2))), "#000")
                ' The negative factor makes the shown pressure fall as the raw value rises. 0x10 =
                ' 16 gives 1043 − 59.2 = 983.8, shown "0984", and 0x00 gives 1043.
                key_16 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 99, 2)))) * -3.7) + 1043), "#0000")
                key_17 = Format(CDec("&h" + (Mid(trame_7A_32, 54, 2))), "#000")
                key_18 = Format(CDec("&h" + (Mid(trame_7A_32, 69, 2))), "#000")
                ' Injection is the 16-bit value × 0.004: 0x0FA0 = 4000 gives 16.00, shown
                ' "016.00".
                key_50 = Format((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 42, 2)) + Mid(trame_7A_32, 45, 2))) * 0.004), "#000.00")
                key_51 = Format(CDec("&h" + (Mid(trame_7A_32, 48, 2))), "#000")

                ' The tree lines below read the key_ values just computed, so they must stay after
                ' the assignments. Moved above them, they would show values left by an earlier
                ' tick or another unit, because the key_ variables are not reset on each tick.
                TreeView1.Nodes(5).Text = "Trame 3152:  " & trame_7A_32
                TreeView1.Nodes(5).Nodes(0).Text = "FLGPP1:" & Mid((trame_7A_32), 24, 2)
                TreeView1.Nodes(5).Nodes(1).Text = "FLGPM1:" & Mid((trame_7A_32), 27, 2)
                TreeView1.Nodes(5).Nodes(2).Text = "FLGPP2:" & Mid((trame_7A_32), 30, 2)
                TreeView1.Nodes(5).Nodes(3).Text = "FLGPM2:" & Mid((trame_7A_32), 33, 2)
                ' Child order does not follow frame order. RPM, INJ, AVC and MAP come first
                ' although their slots lie at 36 to 51, and THROTTLE at 54 and LAMBDA at 57 come
                ' after them.
                TreeView1.Nodes(5).Nodes(4).Text = "RPM:   " & key_06
                TreeView1.Nodes(5).Nodes(5).Text = "INJ:   " & key_50
                TreeView1.Nodes(5).Nodes(6).Text = "AVC:   " & key_51
                TreeView1.Nodes(5).Nodes(7).Text = "MAP: (mB)   " & key_01
                TreeView1.Nodes(5).Nodes(8).Text = "THROTTLE: (Pos)   " & key_17
                TreeView1.Nodes(5).Nodes(9).Text = "LAMBDA: (mV)   " & key_05
                TreeView1.Nodes(5).Nodes(10).Text = "ECT: (°C)   " & key_02
                TreeView1.Nodes(5).Nodes(11).Text = "IAT: (°C)   " & key_03
                TreeView1.Nodes(5).Nodes(12).Text = "VBAT: (V)   " & key_04
                TreeView1.Nodes(5).Nodes(13).Text = "VS: (km/h)   " & key_18
                TreeView1.Nodes(5).Nodes(14).Text = "CLIQ: (val)   " & key_13
                TreeView1.Nodes(5).Nodes(15).Text = "CORR CLIQ: (val)   " & key_15
                ' The RICHESSE, RR, RCO RR, APR RR and CORR RR children are computed inline and
                ' not kept in key_ variables. They appear only in the tree, never in
                ' DataGridView1.
                TreeView1.Nodes(5).Nodes(16).Text = "RICHESSE: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 78, 2))), "#000")
                TreeView1.Nodes(5).Nodes(17).Text = "RICHESSE OFFSET: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 81, 2))), "#000")
                TreeView1.Nodes(5).Nodes(18).Text = "RICHESSE GAIN: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 84, 2))), "#000")
                ' RR joins the slots at 87 and 90 unscaled: "01" & "F4" = 0x01F4 = 500, shown
                ' "0500".
                TreeView1.Nodes(5).Nodes(19).Text = "RR:   " & Format(CDec("&h" + (Mid(trame_7A_32, 87, 2) + Mid(trame_7A_32, 90, 2))), "#0000")
                TreeView1.Nodes(5).Nodes(20).Text = "RCO RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 93, 2))), "#000")
                TreeView1.Nodes(5).Nodes(21).Text = "APR RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 96, 2))), "#000")
                TreeView1.Nodes(5).Nodes(22).Text = "AAP: (mB)   " & key_16
                TreeView1.Nodes(5).Nodes(23).Text = "CORR RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 102, 2))), "#000")

                ' DataGridView1 rows 0 to 12 follow this fixed order: MAP, ECT, IAT, VBAT, key_05,
                ' key_06, -, -, CLIQ, -, -, AAP, key_17. Rows without a source here are set to
                ' "-", which replaces any earlier content. The Sirius 32 and Fenix 5 blocks write
                ' the same row map.
                DataGridView1.Rows(0).Cells(2).Value = key_01
                DataGridView1.Rows(1).Cells(2).Value = key_02
                DataGridView1.Rows(2).Cells(2).Value = key_03
                DataGridView1.Rows(3).Cells(2).Value = key_04
                DataGridView1.Rows(4).Cells(2).Value = key_05
                DataGridView1.Rows(5).Cells(2).Value = key_06
                DataGridView1.Rows(6).Cells(2).Value = "-"
                DataGridView1.Rows(7).Cells(2).Value = "-"
                DataGridView1.Rows(8).Cells(2).Value = key_13
                DataGridView1.Rows(9).Cells(2).Value = "-"
                DataGridView1.Rows(10).Cells(2).Value = "-"
                DataGridView1.Rows(11).Cells(2).Value = key_16
                DataGridView1.Rows(12).Cells(2).Value = key_17

            End If

            ' These lamp values are assigned after both frame blocks whether or not the frames
            ' arrived. With a 3151 reply of 20 characters or fewer, logg_1 and logg_2 keep their
            ' "00000000" start value, and every lamp taken from them reads "0".
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"
            Form2.L5G = Mid(logg_2, 1, 1)
            ' L5D, L6D, L8G, L8D, L9D, L10G and L10D take characters 5, 4, 3, 1, 6, 2 and 7 of
            ' logg_1. Character 8 of logg_1 drives no lamp in this unit.
            Form2.L5D = Mid(logg_1, 5, 1)
            Form2.L6G = "0"
            Form2.L6D = Mid(logg_1, 4, 1)
            Form2.L7G = "0"
            Form2.L7D = "0"
            Form2.L8G = Mid(logg_1, 3, 1)
            Form2.L8D = Mid(logg_1, 1, 1)
            Form2.L9G = "0"
            Form2.L9D = Mid(logg_1, 6, 1)
            Form2.L10G = Mid(logg_1, 2, 1)
            Form2.L10D = Mid(logg_1, 7, 1)
            Form2.L11G = "0"
            Form2.L11D = "0"
            Form2.L12G = "0"
            Form2.L12D = "0"
            Form2.L13G = "0"
            Form2.L13D = "0"
            ' L14G repeats L5G: both copy character 1 of logg_2, the only character of logg_2 read
            ' in this unit.
            Form2.L14G = Mid(logg_2, 1, 1)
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

        End If

        ' The parentheses make Or apply only to the two selector values. Without them And would
        ' bind first, and 27-1 would match with any variant.
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Sirius 32" Then

            ' The Sirius 32 and Fenix 5 variants of units 27-1 and 27-2 show "10400,N,8,1" instead
            ' of "9600,N,8,1".
            TextBox4.Text = "10400,N,8,1"
            ' Only the characters from position 36 onward are kept, 78 of them, which is 26
            ' three-character slots. Every position used on trame_A9 below counts from this slice,
            ' so position 1 is character 36 of the full reply.
            trame_A9 = Mid(read_trame_A9(), 36, 78)
            ' Same cut from character 36 for the AA reply, keeping 66 characters, which is 22
            ' slots. Positions on trame_AA below are relative to this slice.
            trame_AA = Mid(read_trame_AA(), 36, 66)

            ' A slice longer than 50 characters needs a full A9 reply longer than 85 characters,
            ' because the first 35 were dropped.
            If Len(trame_A9) > 50 Then

                ' TextBox8 is cleared only when the A9 slice passes its check. If only AA passes,
                ' its line is appended to the previous contents.
                TextBox8.Text = ""
                TextBox8.Text = TextBox8.Text + "TRAME_A9:  " + trame_A9 + vbNewLine

                ' The scales are those of the unit 23 block, but positions count from the slice.
                ' Slice position 10 is character 45 of the full A9 reply.
                key_01 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_A9, 10, 2)))) * 3.7) + 103), "#0000")
                key_02 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_A9, 16, 2)))) * 0.625) - 40), "#000")
                key_03 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_A9, 19, 2)))) * 0.625) - 40), "#000")
                ' Battery voltage sits at slice position 7, before MAP, so the field order in this
                ' frame differs from the unit 23 frame 3152.
                key_04 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_A9, 7, 2)))) * 0.0312) + 8), "#00.0")
                key_05 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_A9, 22, 2)))) * 9.7)), "#0000")

                ' RPM is the 16-bit value from slice positions 1 and 4: "03" & "20" gives 800.
                key_06 = Format(CDec("&h" + (Mid(trame_A9, 1, 2) + Mid(trame_A9, 4, 2))), "#0000")
                ' The highest slice position read in this block is 40, for key_51, which needs 41
                ' characters, so the more-than-50 test covers every field.
                key_13 = Format(CDec("&h" + (Mid(trame_A9, 37, 2))), "#000")
                ' Same inverted pressure scale as the unit 23 AAP: raw 16 gives 983.8.
                key_16 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_A9, 34, 2)))) * -3.7) + 1043), "#0000")
                key_17 = Format(CDec("&h" + (Mid(trame_A9, 13, 2))), "#000")
                key_18 = Format(CDec("&h" + (Mid(trame_A9, 28, 2))), "#000")
                key_51 = Format(CDec("&h" + (Mid(trame_A9, 40, 2))), "#000")

                ' Sirius 32 writes only nodes 10 and 11. Nodes 3 to 5, which units 23 and 47
                ' write, keep whatever they showed before.
                TreeView1.Nodes(10).Text = "Trame 21A9:" & trame_A9
                TreeView1.Nodes(10).Nodes(0).Text = "RPM:   " & key_06
                TreeView1.Nodes(10).Nodes(1).Text = "VBAT: (V)   " & key_04
                TreeView1.Nodes(10).Nodes(2).Text = "MAP: (mB)   " & key_01
                TreeView1.Nodes(10).Nodes(3).Text = "THROTTLE: (Pos)   " & key_17
                TreeView1.Nodes(10).Nodes(4).Text = "ECT: (°C)   " & key_02
                TreeView1.Nodes(10).Nodes(5).Text = "IAT: (°C)   " & key_03
                TreeView1.Nodes(10).Nodes(6).Text = "LAMBDA 1: (mV)   " & key_05
                ' LAMBDA 2 at slice 25 uses the lambda scale but is not stored in a key_ variable:
                ' 0x64 = 100 gives 970, shown "0970".
                TreeView1.Nodes(10).Nodes(7).Text = "LAMBDA 2: (mV)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_A9, 25, 2)))) * 9.7)), "#0000")
                TreeView1.Nodes(10).Nodes(8).Text = "VS: (km/h)   " & key_18
                TreeView1.Nodes(10).Nodes(9).Text = "STAT: (pos)   " & Format(CDec("&h" + (Mid(trame_A9, 31, 2))), "#000")
                TreeView1.Nodes(10).Nodes(10).Text = "AAP: (mB)   " & key_16
                TreeView1.Nodes(10).Nodes(11).Text = "CLIQ: (val)   " & key_13
                TreeView1.Nodes(10).Nodes(12).Text = "AVC: (°)   " & key_51

                ' In this block row 4 holds lambda 1 and row 5 holds RPM, the same meanings as in
                ' unit 23.
                DataGridView1.Rows(0).Cells(2).Value = key_01
                DataGridView1.Rows(1).Cells(2).Value = key_02
                DataGridView1.Rows(2).Cells(2).Value = key_03
                DataGridView1.Rows(3).Cells(2).Value = key_04
                DataGridView1.Rows(4).Cells(2).Value = key_05
                DataGridView1.Rows(5).Cells(2).Value = key_06
                DataGridView1.Rows(6).Cells(2).Value = "-"
                DataGridView1.Rows(7).Cells(2).Value = "-"
                DataGridView1.Rows(8).Cells(2).Value = key_13
                DataGridView1.Rows(9).Cells(2).Value = "-"
                DataGridView1.Rows(10).Cells(2).Value = "-"
                DataGridView1.Rows(11).Cells(2).Value = key_16
                DataGridView1.Rows(12).Cells(2).Value = key_17

            End If

            ' The last slice position read is 34, which needs 35 characters, so more than 34 is
            ' the smallest length that covers every field.
            If Len(trame_AA) > 34 Then

                TextBox8.Text = TextBox8.Text + "TRAME_AA:  " + trame_AA + vbNewLine

                ' Injection is the 16-bit value from slice positions 16 and 19, × 0.004. 0x0FA0
                ' gives 16.00.
                key_50 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_AA, 16, 2) + Mid(trame_AA, 19, 2)))) * 0.004)), "#000.00")

                TreeView1.Nodes(11).Text = "Trame 21AA:" & trame_AA
                ' RPM is computed inline here from slice positions 1 and 4 of the AA slice and is
                ' not stored in key_06. DataGridView1 row 5 therefore keeps the A9 value.
                TreeView1.Nodes(11).Nodes(0).Text = "RPM:   " & Format(CDec("&h" + (Mid(trame_AA, 1, 2) + Mid(trame_AA, 4, 2))), "#0000")
                TreeView1.Nodes(11).Nodes(1).Text = "RR:   " & Format(CDec("&h" + (Mid(trame_AA, 7, 2))), "#000")
                TreeView1.Nodes(11).Nodes(2).Text = "RR OFS:   " & Format(CDec("&h" + (Mid(trame_AA, 10, 2))), "#000")
                TreeView1.Nodes(11).Nodes(3).Text = "RR GAIN:   " & Format(CDec("&h" + (Mid(trame_AA, 13, 2))), "#000")
                TreeView1.Nodes(11).Nodes(4).Text = "INJ:   " & key_50
                TreeView1.Nodes(11).Nodes(5).Text = "AVC:   " & Format(CDec("&h" + (Mid(trame_AA, 22, 2))), "#000")
                TreeView1.Nodes(11).Nodes(6).Text = "EGR:   " & Format(CDec("&h" + (Mid(trame_AA, 25, 2))), "#000")
                TreeView1.Nodes(11).Nodes(7).Text = "RCO CAN:   " & Format(CDec("&h" + (Mid(trame_AA, 28, 2))), "#000")
                ' Consumption is the 16-bit value × 0.1: 0x0064 = 100 gives 10.0, shown "010.00".
                TreeView1.Nodes(11).Nodes(8).Text = "CONS: (l/h)  " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_AA, 31, 2) + Mid(trame_AA, 34, 2)))) * 0.1)), "#000.00")

            End If

        End If

        ' Fenix 5 reads only frame 3152.
        If (Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2") And ComboBox1.Text = "Fenix 5" Then

            ' Fenix 5 writes the same 10400 setting as Sirius 32. If this form's ComboBox1 holds
            ' neither variant name, no unit 27 block runs, and nothing after the common first
            ' lines changes on that tick.
            TextBox4.Text = "10400,N,8,1"
            'MANUAL EOBD

            trame_7A_32 = read_trame_7A_3152()
            ' TextBox8 is not cleared in this block, so it gains one line on every tick while this
            ' unit and variant stay selected.
            TextBox8.Text = TextBox8.Text + trame_7A_32 + vbNewLine

            ' The check asks for 124 characters, exactly what the slot at 123 needs. A shorter
            ' reply leaves every node, grid row and key_ value as it was before.
            If Len(trame_7A_32) > 123 Then

                ' The scales match the unit 23 block, but every slot sits three characters later:
                ' MAP at 54 here versus 51 there.
                key_01 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 54, 2)))) * 3.7) + 103), "#0000")
                key_02 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 63, 2)))) * 0.625) - 40), "#000")
                key_03 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 66, 2)))) * 0.625) - 40), "#000")
                key_04 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 69, 2)))) * 0.0312) + 8), "#00.0")
                ' In this block key_05 holds the 16-bit RPM and key_06 the lambda value × 9.7.
                ' That is the reverse of the unit 23 and Sirius 32 blocks. The grid below still
                ' writes key_05 to row 4 and key_06 to row 5, so the meaning of those two rows
                ' depends on which block ran.
                key_05 = Format(CDec("&h" + (Mid(trame_7A_32, 39, 2) + Mid(trame_7A_32, 42, 2))), "#0000")
                key_06 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 60, 2)))) * 9.7)), "#0000")

                ' RR is the unscaled 16-bit value from slots 90 and 93.
                key_12 = Format(CDec("&h" + (Mid(trame_7A_32, 90, 2) + Mid(trame_7A_32, 93, 2))), "#0000")

                key_13 = Format(CDec("&h" + (Mid(trame_7A_32, 75, 2))), "#000")
                key_15 = Format(CDec("&h" + (Mid(trame_7A_32, 78, 2))), "#000")
                key_16 = Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 102, 2)))) * -3.7) + 1043), "#0000")
                key_17 = Format(CDec("&h" + (Mid(trame_7A_32, 57, 2))), "#000")
                key_18 = Format(CDec("&h" + (Mid(trame_7A_32, 72, 2))), "#000")
                key_50 = Format((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 45, 2) + Mid(trame_7A_32, 48, 2)))) * 0.004), "#000.00")
                key_51 = Format(CDec("&h" + (Mid(trame_7A_32, 51, 2))), "#000")

                ' Fenix 5 writes node 2 and its 30 children, not nodes 3 to 5 as the unit 23
                ' decode of a frame from the same reader does.
                TreeView1.Nodes(2).Text = "Trame 3152:" & trame_7A_32
                ' Children 0 to 4 are raw hex slots at 24 to 36. The 16-bit RPM at 39 and 42 comes
                ' right after them.
                TreeView1.Nodes(2).Nodes(0).Text = "DEF:   " & Mid((trame_7A_32), 24, 2)
                TreeView1.Nodes(2).Nodes(1).Text = "ETALOG:   " & Mid((trame_7A_32), 27, 2)
                TreeView1.Nodes(2).Nodes(2).Text = "ETAIN1:   " & Mid((trame_7A_32), 30, 2)
                TreeView1.Nodes(2).Nodes(3).Text = "ETAIN2:   " & Mid((trame_7A_32), 33, 2)
                TreeView1.Nodes(2).Nodes(4).Text = "ETAOUT:   " & Mid((trame_7A_32), 36, 2)

                TreeView1.Nodes(2).Nodes(5).Text = "RPM:   " & key_05
                TreeView1.Nodes(2).Nodes(6).Text = "INJ:   " & key_50
                TreeView1.Nodes(2).Nodes(7).Text = "AVANCE:   " & key_51
                TreeView1.Nodes(2).Nodes(8).Text = "MAP: (mB)   " & key_01
                TreeView1.Nodes(2).Nodes(9).Text = "POS: (step)   " & key_17
                TreeView1.Nodes(2).Nodes(10).Text = "LAMBDA: (mV)   " & key_06
                TreeView1.Nodes(2).Nodes(11).Text = "ECT: (°C)   " & key_02
                TreeView1.Nodes(2).Nodes(12).Text = "IAT: (°C)   " & key_03
                TreeView1.Nodes(2).Nodes(13).Text = "VBAT: (V)   " & key_04
                TreeView1.Nodes(2).Nodes(14).Text = "VITESSE: (km/h)   " & key_18
                TreeView1.Nodes(2).Nodes(15).Text = "CLIQ: (val)   " & key_13
                TreeView1.Nodes(2).Nodes(16).Text = "CORR CLIQ: (val)   " & key_15
                TreeView1.Nodes(2).Nodes(17).Text = "RICHESSE: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 81, 2))), "#000")
                TreeView1.Nodes(2).Nodes(18).Text = "RICHESSE OFFSET: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 84, 2))), "#000")
                TreeView1.Nodes(2).Nodes(19).Text = "RICHESSE GAIN: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 87, 2))), "#000")
                ' RR comes from key_12, and this is the only block in this method that assigns
                ' key_12.
                TreeView1.Nodes(2).Nodes(20).Text = "RR:   " & key_12
                TreeView1.Nodes(2).Nodes(21).Text = "RCO RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 96, 2))), "#000")
                TreeView1.Nodes(2).Nodes(22).Text = "APR RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 99, 2))), "#000")
                TreeView1.Nodes(2).Nodes(23).Text = "AAP: (mB)   " & key_16
                TreeView1.Nodes(2).Nodes(24).Text = "CORR RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 105, 2))), "#000")
                TreeView1.Nodes(2).Nodes(25).Text = "RCO RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 108, 2))), "#000")
                TreeView1.Nodes(2).Nodes(26).Text = "RCO PURGE: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 111, 2))), "#000")
                ' Consumption is the 16-bit value from slots 114 and 117, × 0.1. This block reads
                ' as far as position 124.
                TreeView1.Nodes(2).Nodes(27).Text = "CONS: (l/h)  " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 114, 2) + Mid(trame_7A_32, 117, 2)))) * 0.1)), "#000.00")
                ' OFFSET RR and GAIN RR at 120 and 123 are raw bytes shown in decimal: 0x0A shows
                ' "010".
                TreeView1.Nodes(2).Nodes(28).Text = "OFFSET RR:   " & Format(CDec("&h" + (Mid(trame_7A_32, 120, 2))), "#000")
                TreeView1.Nodes(2).Nodes(29).Text = "GAIN RR:   " & Format(CDec("&h" + (Mid(trame_7A_32, 123, 2))), "#000")

                DataGridView1.Rows(0).Cells(2).Value = key_01
                DataGridView1.Rows(1).Cells(2).Value = key_02
                DataGridView1.Rows(2).Cells(2).Value = key_03
                DataGridView1.Rows(3).Cells(2).Value = key_04
                DataGridView1.Rows(4).Cells(2).Value = key_05
                DataGridView1.Rows(5).Cells(2).Value = key_06
                DataGridView1.Rows(6).Cells(2).Value = "-"
                DataGridView1.Rows(7).Cells(2).Value = "-"
                DataGridView1.Rows(8).Cells(2).Value = key_13
                DataGridView1.Rows(9).Cells(2).Value = "-"
                DataGridView1.Rows(10).Cells(2).Value = "-"
                DataGridView1.Rows(11).Cells(2).Value = key_16
                DataGridView1.Rows(12).Cells(2).Value = key_17

            End If

        End If

        ' Unit 32 shows only the raw identification reply, with no field breakdown.
        If Form2.ComboBox1.Text = "32" Then

            TextBox4.Text = "10400,N,8,1"
            trame_id = read_trame_id_513150()
            ' On a reply of 10 characters or fewer, node 3 keeps its earlier title. No child node
            ' or grid row is written by this unit.
            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_id
            End If

        End If
        If Form2.ComboBox1.Text = "33" Then

            TextBox4.Text = "10400,N,8,1"

        End If

        If Form2.ComboBox1.Text = "39" Then

            TextBox4.Text = "9600,N,8,1"
            ' There is no length check for this unit. On an empty reply Mid returns "", so every
            ' child node shows just its label.
            trame_id = read_trame_id_2F_3150()
            TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_id
            ' A 14-character read covers five slots and the separators between them, 8 covers
            ' three slots, and 5 covers two slots.
            TreeView1.Nodes(3).Nodes(0).Text = "No Renault:   " & Mid((trame_id), 24, 14)
            ' Supplier takes three slots from 39 and Hardware five slots from 48, so the separator
            ' at 47 between them is left out.
            TreeView1.Nodes(3).Nodes(1).Text = "No Supplier:   " & Mid((trame_id), 39, 8)
            TreeView1.Nodes(3).Nodes(4).Text = "No Hardware:   " & Mid((trame_id), 48, 14)
            ' Program, Version and Calibration each take two slots with the separator between
            ' them: characters 63 to 67, 69 to 73 and 75 to 79.
            TreeView1.Nodes(3).Nodes(5).Text = "No Program:   " & Mid((trame_id), 63, 5)
            TreeView1.Nodes(3).Nodes(6).Text = "Version Program:   " & Mid((trame_id), 69, 5)
            TreeView1.Nodes(3).Nodes(7).Text = "No Calibration:   " & Mid((trame_id), 75, 5)
            TreeView1.Nodes(3).Nodes(8).Text = "Other:   " & Mid((trame_id), 80, 13)

            ' 007's tree holds no node for frames 3151 and 3353: 3152 is node 4, 3251 node 5.
            trame_7A_32 = read_trame_2F_3152()
            ' There is no length check here either. An empty 3152 reply leaves only the title text
            ' in node 4, and the children show only their labels.
            TreeView1.Nodes(4).Text = "Trame 3152: " & trame_7A_32
            ' Three-character reads take a slot together with its trailing separator.
            TreeView1.Nodes(4).Nodes(0).Text = "Configuration:   " & Mid((trame_7A_32), 24, 3)
            TreeView1.Nodes(4).Nodes(1).Text = "Configuration:   " & Mid((trame_7A_32), 27, 3)
            TreeView1.Nodes(4).Nodes(2).Text = "TMPDESAC:   " & Mid((trame_7A_32), 30, 3)
            TreeView1.Nodes(4).Nodes(3).Text = "TMPANTSCAM:   " & Mid((trame_7A_32), 33, 3)
            TreeView1.Nodes(4).Nodes(4).Text = "DT2:   " & Mid((trame_7A_32), 36, 3)
            TreeView1.Nodes(4).Nodes(5).Text = "DT3:   " & Mid((trame_7A_32), 39, 3)
            TreeView1.Nodes(4).Nodes(6).Text = "DT4:   " & Mid((trame_7A_32), 42, 3)
            ' The 3251 reply is read and shown in one expression and never stored, so unlike the
            ' two frames above it does not reach TextBox8.
            TreeView1.Nodes(5).Text = "Trame 3251: " & read_trame_2F_3251()


            ' The raw frames are appended without clearing TextBox8, so its contents grow on every
            ' tick while this unit is selected.
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_32 + vbNewLine

        End If

        If Form2.ComboBox1.Text = "40-1" Or Form2.ComboBox1.Text = "40-2" Then

            TextBox4.Text = "10400,N,8,1"

            TreeView1.Nodes(3).Text = "Trame 2180:" & trame_id
            TreeView1.Nodes(3).Nodes(0).Text = "ECU:" & Mid((trame_id), 1, 14)
            TreeView1.Nodes(3).Nodes(1).Text = "Diag:" & Mid((trame_id), 13, 2)
            TreeView1.Nodes(3).Nodes(2).Text = "Supplier:" & Mid((trame_id), 16, 4)
            TreeView1.Nodes(3).Nodes(3).Text = "Hardware:" & Mid((trame_id), 20, 8)
            TreeView1.Nodes(3).Nodes(4).Text = "Program:" & Mid((trame_id), 28, 14)
            TreeView1.Nodes(3).Nodes(5).Text = "Version:" & Mid((trame_id), 43, 5)
            TreeView1.Nodes(3).Nodes(6).Text = "Calibration:" & Mid((trame_id), 49, 5)

        End If

        If Form2.ComboBox1.Text = "41" Then

            TextBox4.Text = "10400,N,8,1"

            TreeView1.Nodes(3).Text = "Trame 2180:" & trame_id
            TreeView1.Nodes(3).Nodes(0).Text = "ECU:" & Mid((trame_id), 1, 14)
            TreeView1.Nodes(3).Nodes(1).Text = "Diag:" & Mid((trame_id), 13, 2)
            TreeView1.Nodes(3).Nodes(2).Text = "Supplier:" & Mid((trame_id), 16, 4)
            TreeView1.Nodes(3).Nodes(3).Text = "Hardware:" & Mid((trame_id), 20, 8)
            TreeView1.Nodes(3).Nodes(4).Text = "Program:" & Mid((trame_id), 28, 14)
            TreeView1.Nodes(3).Nodes(5).Text = "Version:" & Mid((trame_id), 43, 5)
            TreeView1.Nodes(3).Nodes(6).Text = "Calibration:" & Mid((trame_id), 49, 5)

        End If

        ' Unit 45 reads four frames and shows them raw. The identification children get labels
        ' only, with no values.
        If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then

            TextBox4.Text = "10400,N,8,1"
            ' All four reads run before any display, and none of the titles is length-checked. An
            ' empty reply clears that frame's text from its node on this tick.
            trame_id = read_trame_id_ae50()
            trame_7A_31 = read_trame_3151()
            trame_7A_32 = read_trame_3152()
            trame_3153 = read_trame_3153()

            TreeView1.Nodes(3).Text = "Trame 50: (identification) " & trame_id
            ' The identification children get only fixed labels, so any value text an earlier unit
            ' left there is replaced by the bare label.
            TreeView1.Nodes(3).Nodes(0).Text = "Reference Renault:"
            TreeView1.Nodes(3).Nodes(1).Text = "Numero client:"
            TreeView1.Nodes(3).Nodes(2).Text = "Numero application:"
            TreeView1.Nodes(3).Nodes(3).Text = "Version soft:"
            TreeView1.Nodes(3).Nodes(4).Text = "Version hard:"
            TreeView1.Nodes(3).Nodes(5).Text = "Indice evolution:"

            ' Frames 51, 52 and 53 are shown raw in nodes 4 to 6, with no child decode.
            TreeView1.Nodes(4).Text = "Trame 51:" & trame_7A_31
            TreeView1.Nodes(5).Text = "Trame 52:" & trame_7A_32
            TreeView1.Nodes(6).Text = "Trame 53:" & trame_3153

        End If

        ' Motronic 4.4.2 reads the same three frames as unit 23. Its 3152 decode uses a different
        ' slot layout and its own scales.
        If (Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2") And ComboBox1.Text = "Motronic 4.4.2" Then

            ' If this form's ComboBox1 holds none of the three Motronic names, no unit 47 block
            ' runs. TextBox4 and the tree then keep what the last block that ran left in them.
            TextBox4.Text = "10400,N,8,1"
            trame_id_7A = read_trame_id_7A3150()
            trame_7A_31 = read_trame_7A_3151()
            ' The three reads use the same readers as unit 23, so a change to those readers
            ' affects both units.
            trame_7A_32 = read_trame_7A_3152()

            ' The log is refilled with all three raw frames before any length check.
            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id_7A + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_31 + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_32 + vbNewLine

            If Len(trame_id_7A) > 20 Then

                TreeView1.Nodes(3).Text = "Trame 3150:" & trame_id_7A
                ' Software, Day, Year and Month use the same positions as in unit 23.
                TreeView1.Nodes(3).Nodes(0).Text = "Software:   " & Mid((trame_id_7A), 24, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "Day:   " & Mid((trame_id_7A), 27, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Year:   " & Mid((trame_id_7A), 30, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "Month:   " & Mid((trame_id_7A), 33, 2)

                ' These stay as raw hex text, not converted as in the unit 23 block. Slots 07 0C
                ' 1F 02 05 give renault_no "070C1F0205", always ten characters when all five slots
                ' are present.
                renault_year = Mid((trame_id_7A), 36, 2)
                renault_month = Mid((trame_id_7A), 39, 2)
                renault_day = Mid((trame_id_7A), 42, 2)
                renault_program = Mid((trame_id_7A), 45, 2)
                renault_version = Mid((trame_id_7A), 48, 2)

                renault_no = renault_year + renault_month + renault_day + renault_program + renault_version

                TreeView1.Nodes(3).Nodes(4).Text = "Renault No:   " & renault_no
                ' Program, Version and Calibration use the same slots 51, 54 and 57 as unit 23.
                ' Unlike unit 23, this block writes nothing to DataGridView3.
                TreeView1.Nodes(3).Nodes(5).Text = "Program:   " & Mid((trame_id_7A), 51, 2)
                TreeView1.Nodes(3).Nodes(6).Text = "Version:   " & Mid((trame_id_7A), 54, 2)
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration:   " & Mid((trame_id_7A), 57, 2)

            End If

            ' The 3151 decode follows the unit 23 layout: 18 alternating FLGPP and FLGPM slots
            ' from 24 to 75.
            If Len(trame_7A_31) > 20 Then

                TreeView1.Nodes(4).Text = "Trame 3151:  " & trame_7A_31
                TreeView1.Nodes(4).Nodes(0).Text = "FLGPP1:" & Mid((trame_7A_31), 24, 2)
                TreeView1.Nodes(4).Nodes(1).Text = "FLGPM1:" & Mid((trame_7A_31), 27, 2)
                TreeView1.Nodes(4).Nodes(2).Text = "FLGPP2:" & Mid((trame_7A_31), 30, 2)
                TreeView1.Nodes(4).Nodes(3).Text = "FLGPM2:" & Mid((trame_7A_31), 33, 2)
                TreeView1.Nodes(4).Nodes(4).Text = "FLGPP3:" & Mid((trame_7A_31), 36, 2)
                TreeView1.Nodes(4).Nodes(5).Text = "FLGPM3:" & Mid((trame_7A_31), 39, 2)
                TreeView1.Nodes(4).Nodes(6).Text = "FLGPP4:" & Mid((trame_7A_31), 42, 2)
                TreeView1.Nodes(4).Nodes(7).Text = "FLGPM4:" & Mid((trame_7A_31), 45, 2)
                TreeView1.Nodes(4).Nodes(8).Text = "FLGPP5:" & Mid((trame_7A_31), 48, 2)
                TreeView1.Nodes(4).Nodes(9).Text = "FLGPM5:" & Mid((trame_7A_31), 51, 2)
                TreeView1.Nodes(4).Nodes(10).Text = "FLGPP6:" & Mid((trame_7A_31), 54, 2)
                TreeView1.Nodes(4).Nodes(11).Text = "FLGPM6:" & Mid((trame_7A_31), 57, 2)
                TreeView1.Nodes(4).Nodes(12).Text = "FLGPP7:" & Mid((trame_7A_31), 60, 2)
                TreeView1.Nodes(4).Nodes(13).Text = "FLGPM7:" & Mid((trame_7A_31), 63, 2)
                TreeView1.Nodes(4).Nodes(14).Text = "FLGPP8:" & Mid((trame_7A_31), 66, 2)
                TreeView1.Nodes(4).Nodes(15).Text = "FLGPM8:" & Mid((trame_7A_31), 69, 2)
                TreeView1.Nodes(4).Nodes(16).Text = "FLGPP9:" & Mid((trame_7A_31), 72, 2)
                TreeView1.Nodes(4).Nodes(17).Text = "FLGPM9:" & Mid((trame_7A_31), 75, 2)

                logg_1 = HexToBin(Mid(trame_7A_31, 24, 2))
                logg_2 = HexToBin(Mid(trame_7A_31, 30, 2))

            End If

            ' Same threshold as unit 23 for this frame. It covers the CORR RR slot at 102, the
            ' last one read below.
            If Len(trame_7A_32) > 102 Then

                TreeView1.Nodes(5).Text = "Trame 3152:  " & trame_7A_32
                ' This layout starts at 27 and never shows the slot at 24. The state bytes and the
                ' first FLGP pair come before the measurements, which start with RPM at 48.
                TreeView1.Nodes(5).Nodes(0).Text = "ETAIN1:  " & Mid((trame_7A_32), 27, 2)
                TreeView1.Nodes(5).Nodes(1).Text = "ETAIN2:  " & Mid((trame_7A_32), 30, 2)
                TreeView1.Nodes(5).Nodes(2).Text = "ETALOG1:  " & Mid((trame_7A_32), 33, 2)
                TreeView1.Nodes(5).Nodes(3).Text = "ETALOG2:  " & Mid((trame_7A_32), 36, 2)
                TreeView1.Nodes(5).Nodes(4).Text = "ETAOUT:  " & Mid((trame_7A_32), 39, 2)
                ' FLGPP1 and FLGPM1 sit at 42 and 45 in this frame, after the five state bytes.
                TreeView1.Nodes(5).Nodes(5).Text = "FLGPP1:  " & Mid((trame_7A_32), 42, 2)
                TreeView1.Nodes(5).Nodes(6).Text = "FLGPM1:  " & Mid((trame_7A_32), 45, 2)
                ' RPM here is a single byte × 40: 0x14 = 20 gives 800, shown "0800".
                TreeView1.Nodes(5).Nodes(7).Text = "RPM: (RPM)   " & Format(CDec("&h" + (Mid((trame_7A_32), 48, 2))) * 40, "#0000")
                ' VBAT uses the battery scale: 0xA0 = 160 gives 12.99, shown "13.0".
                TreeView1.Nodes(5).Nodes(8).Text = "VBAT: (V)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 51, 2)))) * 0.0312) + 8), "#00.0")
                TreeView1.Nodes(5).Nodes(9).Text = "VITESSE: (km/h)   " & Format(CDec("&h" + (Mid((trame_7A_32), 54, 2))), "#000")
                ' ECT and IAT use the coolant scale: 0x90 = 144 gives 50, shown "050".
                TreeView1.Nodes(5).Nodes(10).Text = "ECT: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 57, 2)))) * 0.625) - 40), "#000")
                TreeView1.Nodes(5).Nodes(11).Text = "IAT: (°C)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 60, 2)))) * 0.625) - 40), "#000")
                TreeView1.Nodes(5).Nodes(12).Text = "POS: (step)   " & Format(CDec("&h" + (Mid(trame_7A_32, 63, 2))), "#000")
                ' MAP and AAP use the same scales as in the unit 23 block, read from other slots:
                ' raw 64 gives 339.8 for MAP.
                TreeView1.Nodes(5).Nodes(13).Text = "MAP: (mB)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 66, 2)))) * 3.7) + 103), "#0000")
                TreeView1.Nodes(5).Nodes(14).Text = "AAP: (mB)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 69, 2)))) * -3.7) + 1043), "#0000")
                ' CHARGE MOTEUR through CORR RR, except the AAP child, are single unscaled bytes
                ' shown with three digits: 0x3C shows "060".
                TreeView1.Nodes(5).Nodes(15).Text = "CHARGE MOTEUR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 72, 2))), "#000")
                TreeView1.Nodes(5).Nodes(16).Text = "CONSIGNE RALENTI: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 75, 2))), "#000")
                TreeView1.Nodes(5).Nodes(17).Text = "CORR CLIQ: (°d)   " & Format(CDec("&h" + (Mid(trame_7A_32, 78, 2))), "#000")
                TreeView1.Nodes(5).Nodes(18).Text = "RICHESSE: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 81, 2))), "#000")
                TreeView1.Nodes(5).Nodes(19).Text = "RICHESSE OFFSET: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 84, 2))), "#000")
                TreeView1.Nodes(5).Nodes(20).Text = "RICHESSE GAIN: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 87, 2))), "#000")
                ' RR here is a single unscaled byte, where unit 23 joins two slots into a 16-bit
                ' RR value.
                TreeView1.Nodes(5).Nodes(21).Text = "RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 90, 2))), "#000")
                TreeView1.Nodes(5).Nodes(22).Text = "RCO RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 93, 2))), "#000")
                TreeView1.Nodes(5).Nodes(23).Text = "APR RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 96, 2))), "#000")
                TreeView1.Nodes(5).Nodes(24).Text = "AAP: (mB)   " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 99, 2)))) * -3.7) + 1043), "#0000")
                TreeView1.Nodes(5).Nodes(25).Text = "CORR RR: (val)   " & Format(CDec("&h" + (Mid(trame_7A_32, 102, 2))), "#000")

            End If

            ' Only L1 to L4 are assigned here. The other lamp values stay as an earlier tick or
            ' another unit set them.
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"

        End If

        ' Motronic 1.7 only shows the raw identification frame 3150 in node 2.
        If (Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2") And ComboBox1.Text = "Motronic 1.7" Then

            TextBox4.Text = "10400,N,8,1"
            trame_id_7A = read_trame_id_7A3150()

            ' On a reply of 20 characters or fewer, node 2 keeps its earlier text.
            If Len(trame_id_7A) > 20 Then

                TreeView1.Nodes(2).Text = "Trame 3150:" & trame_id_7A

            End If

        End If

        ' Motronic 7.0 reads with read_trame_id and shows the raw reply in node 2.
        If (Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2") And ComboBox1.Text = "Motronic 7.0" Then

            TextBox4.Text = "10400,N,8,1"
            ' read_trame_id is shared with units 60-1 and 60-2, which decode the reply into child
            ' nodes. Here it is shown raw in node 2.
            trame_id = read_trame_id()

            If Len(trame_id) > 20 Then

                TreeView1.Nodes(2).Text = "Trame 2180:" & trame_id

            End If

        End If

        ' Units 48 and 49 use the same reader and labels. From the 3151 frame onward, unit 49
        ' reads every slot three characters later than unit 48.
        If Form2.ComboBox1.Text = "48" Then

            TextBox4.Text = "10400,N,8,1"
            ' Units 48 and 49 have no length checks. Every node below is rewritten on each tick,
            ' so an empty reply leaves each child showing only its label.
            trame_id = read_trame_id_2C3150()
            TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_id

            ' Child 0 is not written. Child 1 reads five characters from 18, two slots and the
            ' separator between them, and the next field starts at 24.
            TreeView1.Nodes(3).Nodes(1).Text = "Selection Salve 1:   " & Mid((trame_id), 18, 5)
            TreeView1.Nodes(3).Nodes(2).Text = "Numero fournisseur:   " & Mid((trame_id), 24, 2)
            TreeView1.Nodes(3).Nodes(3).Text = "Version electronique et logiciele:   " & Mid((trame_id), 27, 2)
            ' No Renault takes five slots from 30 with the trailing separator, 15 characters, so
            ' Indice No Renault starts at 45.
            TreeView1.Nodes(3).Nodes(4).Text = "No Renault:   " & Mid((trame_id), 30, 15)
            TreeView1.Nodes(3).Nodes(5).Text = "Indice No Renault:   " & Mid((trame_id), 45, 2)
            TreeView1.Nodes(3).Nodes(6).Text = "Configuration du systeme:   " & Mid((trame_id), 48, 2)
            TreeView1.Nodes(3).Nodes(7).Text = "Type vehicule hote:   " & Mid((trame_id), 51, 2)
            ' The EEPROM date is three raw hex slots at 54, 57 and 60.
            TreeView1.Nodes(3).Nodes(8).Text = "Your EEPROM:   " & Mid((trame_id), 54, 2)
            TreeView1.Nodes(3).Nodes(9).Text = "Mois EEPROM:   " & Mid((trame_id), 57, 2)
            TreeView1.Nodes(3).Nodes(10).Text = "Annee EEPROM:   " & Mid((trame_id), 60, 2)


            trame_7A_31 = read_trame_2C_3151()
            TreeView1.Nodes(4).Text = "Trame 3151: (Defaut M) " & trame_7A_31
            ' Child 1 reads the slot at 16, and the fault states start at 22, so the slot at 19 is
            ' not shown.
            TreeView1.Nodes(4).Nodes(1).Text = "Selection Salve 1:   " & Mid((trame_7A_31), 16, 2)
            TreeView1.Nodes(4).Nodes(2).Text = "Etat defauts permanents des lignes airbags fronteux:    " & Mid((trame_7A_31), 22, 2)
            TreeView1.Nodes(4).Nodes(3).Text = "Etat defauts permanents des lignes airbags lateral:    " & Mid((trame_7A_31), 25, 2)
            TreeView1.Nodes(4).Nodes(4).Text = "Etat defauts permanents des lignes prentensioneurs:    " & Mid((trame_7A_31), 28, 2)
            TreeView1.Nodes(4).Nodes(5).Text = "Etat defauts permanents internes:    " & Mid((trame_7A_31), 31, 2)
            TreeView1.Nodes(4).Nodes(6).Text = "Etat defauts permanents systeme DPP:    " & Mid((trame_7A_31), 34, 2)
            TreeView1.Nodes(4).Nodes(7).Text = "Etat defauts permanents configuration:    " & Mid((trame_7A_31), 37, 2)
            TreeView1.Nodes(4).Nodes(8).Text = "Etat defauts permanents satellites avant:    " & Mid((trame_7A_31), 40, 2)
            TreeView1.Nodes(4).Nodes(9).Text = "Etat defauts fugitives des lignes airbags fronteux:    " & Mid((trame_7A_31), 43, 2)
            TreeView1.Nodes(4).Nodes(10).Text = "Etat defauts fugitives des lignes airbags lateral:    " & Mid((trame_7A_31), 46, 2)
            TreeView1.Nodes(4).Nodes(11).Text = "Etat defauts fugitives des lignes prentensioneurs:    " & Mid((trame_7A_31), 49, 2)
            TreeView1.Nodes(4).Nodes(12).Text = "Etat defauts fugitives internes:    " & Mid((trame_7A_31), 52, 2)
            TreeView1.Nodes(4).Nodes(13).Text = "Etat defauts fugitives systeme DPP:    " & Mid((trame_7A_31), 55, 2)
            TreeView1.Nodes(4).Nodes(14).Text = "Etat defauts fugitives configuration:    " & Mid((trame_7A_31), 58, 2)
            TreeView1.Nodes(4).Nodes(15).Text = "Etat defauts fugitives satellites avant:    " & Mid((trame_7A_31), 61, 2)

            trame_7A_32 = read_trame_2C_3152()
            ' Frame 3152 appears only raw in the node title, with no child decode.
            TreeView1.Nodes(5).Text = "Trame 3152: (Defaut P) " & trame_7A_32

            ' The log is rebuilt each tick from the three frames read in this block.
            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_31 + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_32 + vbNewLine

        End If

        If Form2.ComboBox1.Text = "49" Then

            TextBox4.Text = "10400,N,8,1"
            trame_id = read_trame_id_2C3150()
            TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_id

            TreeView1.Nodes(3).Nodes(1).Text = "Selection Salve 1:   " & Mid((trame_id), 18, 5)
            TreeView1.Nodes(3).Nodes(2).Text = "Numero fournisseur:   " & Mid((trame_id), 24, 2)
            TreeView1.Nodes(3).Nodes(3).Text = "Version electronique et logiciele:   " & Mid((trame_id), 27, 2)
            TreeView1.Nodes(3).Nodes(4).Text = "No Renault:   " & Mid((trame_id), 30, 15)
            TreeView1.Nodes(3).Nodes(5).Text = "Indice No Renault:   " & Mid((trame_id), 45, 2)
            TreeView1.Nodes(3).Nodes(6).Text = "Configuration du systeme:   " & Mid((trame_id), 48, 2)
            TreeView1.Nodes(3).Nodes(7).Text = "Type vehicule hote:   " & Mid((trame_id), 51, 2)
            TreeView1.Nodes(3).Nodes(8).Text = "Your EEPROM:   " & Mid((trame_id), 54, 2)
            TreeView1.Nodes(3).Nodes(9).Text = "Mois EEPROM:   " & Mid((trame_id), 57, 2)
            TreeView1.Nodes(3).Nodes(10).Text = "Anneé EEPROM:   " & Mid((trame_id), 60, 2)


            trame_7A_31 = read_trame_2C_3151()
            TreeView1.Nodes(4).Text = "Trame 3151: (Defaut M) " & trame_7A_31
            ' Child 1 still reads position 16 as in unit 48. Only the fault states move, starting
            ' at 24 instead of 22.
            TreeView1.Nodes(4).Nodes(1).Text = "Selection Salve 2:   " & Mid((trame_7A_31), 16, 2)
            TreeView1.Nodes(4).Nodes(2).Text = "Etat defauts permanents des lignes airbags fronteux:    " & Mid((trame_7A_31), 24, 2)
            TreeView1.Nodes(4).Nodes(3).Text = "Etat defauts permanents des lignes airbags lateral:    " & Mid((trame_7A_31), 27, 2)
            TreeView1.Nodes(4).Nodes(4).Text = "Etat defauts permanents des lignes prentensioneurs:    " & Mid((trame_7A_31), 30, 2)
            TreeView1.Nodes(4).Nodes(5).Text = "Etat defauts permanents internes:    " & Mid((trame_7A_31), 33, 2)
            TreeView1.Nodes(4).Nodes(6).Text = "Etat defauts permanents systeme DPP:    " & Mid((trame_7A_31), 36, 2)
            TreeView1.Nodes(4).Nodes(7).Text = "Etat defauts permanents configuration:    " & Mid((trame_7A_31), 39, 2)
            TreeView1.Nodes(4).Nodes(8).Text = "Etat defauts permanents satellites avant:    " & Mid((trame_7A_31), 42, 2)
            TreeView1.Nodes(4).Nodes(9).Text = "Etat defauts fugitives des lignes airbags fronteux:    " & Mid((trame_7A_31), 45, 2)
            TreeView1.Nodes(4).Nodes(10).Text = "Etat defauts fugitives des lignes airbags lateral:    " & Mid((trame_7A_31), 48, 2)
            TreeView1.Nodes(4).Nodes(11).Text = "Etat defauts fugitives des lignes prentensioneurs:    " & Mid((trame_7A_31), 51, 2)
            TreeView1.Nodes(4).Nodes(12).Text = "Etat defauts fugitives internes:    " & Mid((trame_7A_31), 54, 2)
            TreeView1.Nodes(4).Nodes(13).Text = "Etat defauts fugitives systeme DPP:    " & Mid((trame_7A_31), 57, 2)
            TreeView1.Nodes(4).Nodes(14).Text = "Etat defauts fugitives configuration:    " & Mid((trame_7A_31), 60, 2)
            TreeView1.Nodes(4).Nodes(15).Text = "Etat defauts fugitives satellites avant:    " & Mid((trame_7A_31), 63, 2)

            trame_7A_32 = read_trame_2C_3152()
            TreeView1.Nodes(5).Text = "Trame 3152: (Defaut P) " & trame_7A_32

            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_31 + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_7A_32 + vbNewLine

        End If

        ' Unit 53 repeats the unit 5 decode, but the selector shows "10400,N,8,1" for it.
        If Form2.ComboBox1.Text = "53" Then

            TextBox4.Text = "10400,N,8,1"

            'DPF
            trame_id = read_trame_id_0151()
            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 51: (identification) " & trame_id
                TreeView1.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(trame_id, 18, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(trame_id, 21, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(trame_id, 24, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(trame_id, 27, 15)
                TreeView1.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(trame_id, 42, 2)
                TreeView1.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " & Mid(trame_id, 45, 8)
                TreeView1.Nodes(3).Nodes(6).Text = "Reference Bosch:  " & Mid(trame_id, 54, 15)
                TreeView1.Nodes(3).Nodes(7).Text = "Your fabrication:  " & Mid(trame_id, 69, 2)
                TreeView1.Nodes(3).Nodes(8).Text = "Mois fabrication:  " & Mid(trame_id, 72, 2)
                TreeView1.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " & Mid(trame_id, 75, 2)
                TreeView1.Nodes(3).Nodes(10).Text = "Your sav:  " & Mid(trame_id, 78, 2)
                TreeView1.Nodes(3).Nodes(11).Text = "Mois sav:  " & Mid(trame_id, 81, 2)
                TreeView1.Nodes(3).Nodes(12).Text = "Anneé sav:  " & Mid(trame_id, 84, 2)
                TreeView1.Nodes(3).Nodes(13).Text = "Nclient:  " & Mid(trame_id, 87, 2)
                TreeView1.Nodes(3).Nodes(14).Text = "Signature programme:  " & Mid(trame_id, 90, 2)

                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 18, 2)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 21, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 24, 2)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 27, 15)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 42, 2)
                DataGridView3.Rows(5).Cells(2).Value = Mid(trame_id, 45, 8)
                DataGridView3.Rows(6).Cells(2).Value = Mid(trame_id, 54, 15)
                DataGridView3.Rows(7).Cells(2).Value = Mid(trame_id, 69, 2)
                DataGridView3.Rows(8).Cells(2).Value = Mid(trame_id, 72, 2)
                DataGridView3.Rows(9).Cells(2).Value = Mid(trame_id, 75, 2)
                DataGridView3.Rows(10).Cells(2).Value = Mid(trame_id, 78, 2)
                DataGridView3.Rows(11).Cells(2).Value = Mid(trame_id, 81, 2)
                DataGridView3.Rows(12).Cells(2).Value = Mid(trame_id, 84, 2)
                DataGridView3.Rows(13).Cells(2).Value = Mid(trame_id, 87, 2)
                DataGridView3.Rows(14).Cells(2).Value = Mid(trame_id, 90, 2)

            End If


            trame_01_58 = read_trame_01_58()
            TreeView1.Nodes(4).Text = "Trame 58:  " & trame_01_58

            trame_01_71 = read_trame_01_71()
            TreeView1.Nodes(5).Text = "Trame 58:  " & trame_01_71


            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_01_58 + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_01_71 + vbNewLine

        End If

        ' Unit 54 reads identification 2180 and frame 21C0. Each has its own length threshold, set
        ' by its last slice.
        If Form2.ComboBox1.Text = "54" Then

            TextBox4.Text = "10400,N,8,1"
            trame_id = read_trame_id_072180()
            ' More than 60 characters guarantees that the last slice read, two characters from
            ' position 60, is complete, since it needs 61 characters.
            If Len(trame_id) > 60 Then

                TreeView1.Nodes(3).Text = "Trame 2180: (identification) " & trame_id
                ' ECU starts at 21 here. Supplier takes three slots from 27 and Hardware five from
                ' 36, leaving out the separators at 35 and 50, and the four one-byte fields follow
                ' at 51 to 60.
                TreeView1.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(trame_id, 21, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(trame_id, 24, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(trame_id, 27, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Hardware:  " & Mid(trame_id, 36, 14)
                TreeView1.Nodes(3).Nodes(4).Text = "Program:  " & Mid(trame_id, 51, 2)
                TreeView1.Nodes(3).Nodes(5).Text = "Version:  " & Mid(trame_id, 54, 2)
                TreeView1.Nodes(3).Nodes(6).Text = "Model:  " & Mid(trame_id, 57, 2)
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration:  " & Mid(trame_id, 60, 2)

                ' DataGridView3 rows 0 to 7 mirror children 0 to 7 with identical slices.
                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 21, 2)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 24, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 27, 8)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 36, 14)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 51, 2)
                DataGridView3.Rows(5).Cells(2).Value = Mid(trame_id, 54, 2)
                DataGridView3.Rows(6).Cells(2).Value = Mid(trame_id, 57, 2)
                DataGridView3.Rows(7).Cells(2).Value = Mid(trame_id, 60, 2)

            End If

            ' Frame 21C0 is read whether or not the identification passed its check.
            trame_07_21C0 = read_trame_0721C0()
            ' More than 63 characters covers the last slice at position 63, which needs 64
            ' characters.
            If Len(trame_07_21C0) > 63 Then
                ' The node title carries the whole reply, and the children decode slots from 21 to
                ' 63.
                TreeView1.Nodes(4).Text = "Trame 21C0:  " & trame_07_21C0
                ' Height is the 16-bit value × 72 / 3275, computed in Decimal until Format rounds
                ' it. 0x0CCB = 3275 gives exactly 72, shown "0072".
                TreeView1.Nodes(4).Nodes(0).Text = "Front height:  " & Format(((CDec("&h" + (Mid(trame_07_21C0, 21, 2) + Mid(trame_07_21C0, 24, 2)))) * 72) / 3275, "#0000")
                ' Rear height uses the same Decimal scale on the slots at 27 and 30: 0x1996 = 6550
                ' gives exactly 144, shown "0144".
                TreeView1.Nodes(4).Nodes(1).Text = "Rear height:  " & Format(((CDec("&h" + (Mid(trame_07_21C0, 27, 2) + Mid(trame_07_21C0, 30, 2)))) * 72) / 3275, "#0000")
                ' An empty format string gives general formatting, so the speed is shown without
                ' padding: 0x32 shows as "50".
                TreeView1.Nodes(4).Nodes(2).Text = "Vehicle speed:  " & Format((CDec("&h" + (Mid(trame_07_21C0, 33, 2)))), "")
                ' Both actuator values are unscaled 16-bit numbers: "02" & "58" = 0x0258 = 600,
                ' shown "0600".
                TreeView1.Nodes(4).Nodes(3).Text = "Actuator filtered:  " & Format((CDec("&h" + (Mid(trame_07_21C0, 36, 2) + Mid(trame_07_21C0, 39, 2)))), "#0000")
                TreeView1.Nodes(4).Nodes(4).Text = "Actuator non filtered:  " & Format((CDec("&h" + (Mid(trame_07_21C0, 42, 2) + Mid(trame_07_21C0, 45, 2)))), "#0000")
                ' The initialised heights use the same 72/3275 scale as the live heights, taken
                ' from the slot pairs 48 and 51 and 54 and 57.
                TreeView1.Nodes(4).Nodes(5).Text = "Front height initialised:  " & Format(((CDec("&h" + (Mid(trame_07_21C0, 48, 2) + Mid(trame_07_21C0, 51, 2)))) * 72) / 3275, "#0000")
                TreeView1.Nodes(4).Nodes(6).Text = "Rear height initialised:  " & Format(((CDec("&h" + (Mid(trame_07_21C0, 54, 2) + Mid(trame_07_21C0, 57, 2)))) * 72) / 3275, "#0000")
                ' Initialisation and Etats are shown as raw hex, both here and in grid rows 7 and
                ' 8.
                TreeView1.Nodes(4).Nodes(7).Text = "Initialisation:  " & Mid(trame_07_21C0, 60, 2)
                TreeView1.Nodes(4).Nodes(8).Text = "Etats:  " & Mid(trame_07_21C0, 63, 2)

                ' The grid rows repeat the tree computations field for field. A change to a scale
                ' or a slot must be made in both places.
                DataGridView1.Rows(0).Cells(2).Value = Format(((CDec("&h" + (Mid(trame_07_21C0, 21, 2) + Mid(trame_07_21C0, 24, 2)))) * 72) / 3275, "#0000")
                DataGridView1.Rows(1).Cells(2).Value = Format(((CDec("&h" + (Mid(trame_07_21C0, 27, 2) + Mid(trame_07_21C0, 30, 2)))) * 72) / 3275, "#0000")
                DataGridView1.Rows(2).Cells(2).Value = Format((CDec("&h" + (Mid(trame_07_21C0, 33, 2)))), "")
                DataGridView1.Rows(3).Cells(2).Value = Format((CDec("&h" + (Mid(trame_07_21C0, 36, 2) + Mid(trame_07_21C0, 39, 2)))), "#0000")
                DataGridView1.Rows(4).Cells(2).Value = Format((CDec("&h" + (Mid(trame_07_21C0, 42, 2) + Mid(trame_07_21C0, 45, 2)))), "#0000")
                DataGridView1.Rows(5).Cells(2).Value = Format(((CDec("&h" + (Mid(trame_07_21C0, 48, 2) + Mid(trame_07_21C0, 51, 2)))) * 72) / 3275, "#0000")
                DataGridView1.Rows(6).Cells(2).Value = Format(((CDec("&h" + (Mid(trame_07_21C0, 54, 2) + Mid(trame_07_21C0, 57, 2)))) * 72) / 3275, "#0000")
                DataGridView1.Rows(7).Cells(2).Value = Mid(trame_07_21C0, 60, 2)
                DataGridView1.Rows(8).Cells(2).Value = Mid(trame_07_21C0, 63, 2)

            End If

            ' Only L1 to L6 are assigned for this unit. Lamps L7 to L20 keep whatever value an
            ' earlier tick or another unit left in them.
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"
            Form2.L5G = "0"
            Form2.L5D = "0"
            Form2.L6G = "0"
            Form2.L6D = "0"


            ' The log is rebuilt after both frames are processed and always lists both replies,
            ' even when a length check failed.
            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine
            TextBox8.Text = TextBox8.Text + trame_07_21C0 + vbNewLine


        End If

        If Form2.ComboBox1.Text = "55" Then

            TextBox4.Text = "10400,N,8,1"

            ' Units 55, 56 and 57 call the same reader but slice different positions. Each layout
            ' belongs to its own unit number.
            trame_id = read_trame_id_262180()
            ' The fields read here go up to position 91, so this check only rules out empty or
            ' near-empty replies.
            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 2180: (identification) " & trame_id
                ' ECU takes five slots from 24. Character 38 is a separator, so Diag begins at 39,
                ' and each later field likewise starts one past the end of the previous one:
                ' Supplier at 42, Hardware at 51, Program at 66, Version at 72, Model at 78 and
                ' Calibration at 84.
                TreeView1.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(trame_id, 24, 14)
                TreeView1.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(trame_id, 39, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(trame_id, 42, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Hardware:  " & Mid(trame_id, 51, 14)
                TreeView1.Nodes(3).Nodes(4).Text = "Program:  " & Mid(trame_id, 66, 5)
                TreeView1.Nodes(3).Nodes(5).Text = "Version:  " & Mid(trame_id, 72, 5)
                TreeView1.Nodes(3).Nodes(6).Text = "Model:  " & Mid(trame_id, 78, 5)
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration:  " & Mid(trame_id, 84, 8)

                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 24, 14)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 39, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 42, 8)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 51, 14)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 66, 5)
                DataGridView3.Rows(5).Cells(2).Value = Mid(trame_id, 72, 5)
                DataGridView3.Rows(6).Cells(2).Value = Mid(trame_id, 78, 5)
                DataGridView3.Rows(7).Cells(2).Value = Mid(trame_id, 84, 8)

            End If

            ' L1 to L6 follow the pattern of units 54, 56 and 61: L1D is "1" and the other eleven
            ' values are "0". L7 to L20 are left unchanged.
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"
            Form2.L5G = "0"
            Form2.L5D = "0"
            Form2.L6G = "0"
            Form2.L6D = "0"

            ' Only the identification frame is logged for this unit.
            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine

        End If

        If Form2.ComboBox1.Text = "56" Then

            TextBox4.Text = "10400,N,8,1"
            ' Unit 56 starts its fields at 42, where unit 55 starts at 24, and reads two-character
            ' fields where unit 55 reads five.
            trame_id = read_trame_id_262180()
            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 2180: (identification) " & trame_id
                ' ECU and Diag are single slots at 42 and 45. Supplier takes three slots from 48
                ' and Hardware five from 57, then four one-byte fields follow at 72 to 81.
                TreeView1.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(trame_id, 42, 2)
                TreeView1.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(trame_id, 45, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(trame_id, 48, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Hardware:  " & Mid(trame_id, 57, 14)
                TreeView1.Nodes(3).Nodes(4).Text = "Program:  " & Mid(trame_id, 72, 2)
                TreeView1.Nodes(3).Nodes(5).Text = "Version:  " & Mid(trame_id, 75, 2)
                TreeView1.Nodes(3).Nodes(6).Text = "Calibration:  " & Mid(trame_id, 78, 2)
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration nr:  " & Mid(trame_id, 81, 2)

                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 42, 2)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 45, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 48, 8)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 57, 14)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 72, 2)
                DataGridView3.Rows(5).Cells(2).Value = Mid(trame_id, 75, 2)
                DataGridView3.Rows(6).Cells(2).Value = Mid(trame_id, 78, 2)
                DataGridView3.Rows(7).Cells(2).Value = Mid(trame_id, 81, 2)

            End If

            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"
            Form2.L5G = "0"
            Form2.L5D = "0"
            Form2.L6G = "0"
            Form2.L6D = "0"

            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine

        End If

        If Form2.ComboBox1.Text = "57" Then

            TextBox4.Text = "10400,N,8,1"
            ' Unit 57 fills only ECU, Diag and Supplier. The remaining children are set to bare
            ' labels, which replaces earlier values.
            trame_id = read_trame_id_262180()
            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 2180: (identification) " & trame_id
                TreeView1.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(trame_id, 24, 14)
                TreeView1.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(trame_id, 39, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(trame_id, 42, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Hardware:  "
                TreeView1.Nodes(3).Nodes(4).Text = "Program:  "
                TreeView1.Nodes(3).Nodes(5).Text = "Version:  "
                TreeView1.Nodes(3).Nodes(6).Text = "Calibration:  "
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration nr:  "

            End If

            ' Only L1G and L1D are set for unit 57. The other lamps keep their previous values.
            Form2.L1G = "0"
            Form2.L1D = "1"

        End If

        If Form2.ComboBox1.Text = "58" Then

            TextBox4.Text = "10400,N,8,1"
            ' Unit 58 reads identification 3150, then frames 3151 and 3152. Each read is checked
            ' against more than 10 characters.
            trame_id = read_trame_id_293150()
            If Len(trame_id) > 10 Then

                TreeView1.Nodes(3).Text = "Trame 3150: (identification) " & trame_id
                ' ECU no takes five slots from 24. Version, Etat, Day, Month, Year and Eeprom
                ' follow as single slots from 39 to 54.
                TreeView1.Nodes(3).Nodes(0).Text = "ECU no:  " & Mid(trame_id, 24, 14)
                TreeView1.Nodes(3).Nodes(1).Text = "Version:  " & Mid(trame_id, 39, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Etat:  " & Mid(trame_id, 42, 2)
                TreeView1.Nodes(3).Nodes(3).Text = "Day:  " & Mid(trame_id, 45, 2)
                TreeView1.Nodes(3).Nodes(4).Text = "Month:  " & Mid(trame_id, 48, 2)
                TreeView1.Nodes(3).Nodes(5).Text = "Year:  " & Mid(trame_id, 51, 2)
                TreeView1.Nodes(3).Nodes(6).Text = "Eeprom:  " & Mid(trame_id, 54, 2)

                DataGridView3.Rows(0).Cells(2).Value = Mid(trame_id, 24, 14)
                DataGridView3.Rows(1).Cells(2).Value = Mid(trame_id, 39, 2)
                DataGridView3.Rows(2).Cells(2).Value = Mid(trame_id, 42, 2)
                DataGridView3.Rows(3).Cells(2).Value = Mid(trame_id, 45, 2)
                DataGridView3.Rows(4).Cells(2).Value = Mid(trame_id, 48, 2)
                DataGridView3.Rows(5).Cells(2).Value = Mid(trame_id, 51, 2)
                DataGridView3.Rows(6).Cells(2).Value = Mid(trame_id, 54, 2)

            End If


            ' read_trame_3151 and read_trame_3152 are also the readers unit 45 uses. Here each
            ' reply gets its own length check.
            trame_7A_31 = read_trame_3151()
            If Len(trame_7A_31) > 10 Then

                TreeView1.Nodes(4).Text = "Trame 3151:  " & trame_7A_31
                ' The FLGPP and FLGPM slots appear raw here and bit by bit in DataGridView2.
                TreeView1.Nodes(4).Nodes(0).Text = "FLGPP:  " & Mid(trame_7A_31, 24, 2)
                TreeView1.Nodes(4).Nodes(1).Text = "FLGPM:  " & Mid(trame_7A_31, 27, 2)
                TreeView1.Nodes(4).Nodes(2).Text = "Desactivation:  " & Mid(trame_7A_31, 30, 2)

                ' DataGridView2 rows 0 to 7 take binval indices 1 to 8 of the FLGPP slot. Rows 8
                ' to 15 take the same indices of the FLGPM slot.
                DataGridView2.Rows(0).Cells(2).Value = binval(Mid(trame_7A_31, 24, 2), 1)
                DataGridView2.Rows(1).Cells(2).Value = binval(Mid(trame_7A_31, 24, 2), 2)
                DataGridView2.Rows(2).Cells(2).Value = binval(Mid(trame_7A_31, 24, 2), 3)
                DataGridView2.Rows(3).Cells(2).Value = binval(Mid(trame_7A_31, 24, 2), 4)
                DataGridView2.Rows(4).Cells(2).Value = binval(Mid(trame_7A_31, 24, 2), 5)
                DataGridView2.Rows(5).Cells(2).Value = binval(Mid(trame_7A_31, 24, 2), 6)
                DataGridView2.Rows(6).Cells(2).Value = binval(Mid(trame_7A_31, 24, 2), 7)
                DataGridView2.Rows(7).Cells(2).Value = binval(Mid(trame_7A_31, 24, 2), 8)

                DataGridView2.Rows(8).Cells(2).Value = binval(Mid(trame_7A_31, 27, 2), 1)
                DataGridView2.Rows(9).Cells(2).Value = binval(Mid(trame_7A_31, 27, 2), 2)
                DataGridView2.Rows(10).Cells(2).Value = binval(Mid(trame_7A_31, 27, 2), 3)
                DataGridView2.Rows(11).Cells(2).Value = binval(Mid(trame_7A_31, 27, 2), 4)
                DataGridView2.Rows(12).Cells(2).Value = binval(Mid(trame_7A_31, 27, 2), 5)
                DataGridView2.Rows(13).Cells(2).Value = binval(Mid(trame_7A_31, 27, 2), 6)
                DataGridView2.Rows(14).Cells(2).Value = binval(Mid(trame_7A_31, 27, 2), 7)
                DataGridView2.Rows(15).Cells(2).Value = binval(Mid(trame_7A_31, 27, 2), 8)

            End If

            trame_7A_32 = read_trame_3152()

            ' The speed joins the slots at 24 and 27, which need 28 characters, so more than 27
            ' covers it.
            If Len(trame_7A_32) > 27 Then

                TreeView1.Nodes(5).Text = "Trame 3152:  " & trame_7A_32
                ' Speed is the 16-bit value × 0.01: 0x2710 = 10000 gives 100, shown "0100".
                TreeView1.Nodes(5).Nodes(0).Text = "Vitesse:  " & Format(((Convert.ToDouble(CDec("&h" + (Mid(trame_7A_32, 24, 2) + Mid(trame_7A_32, 27, 2)))) * 0.01)), "#0000")
                TreeView1.Nodes(5).Nodes(1).Text = "Status:  " & Mid(trame_7A_32, 30, 2)

                ' The grid row holds the four raw hex digits, not the scaled speed shown in the
                ' tree.
                DataGridView1.Rows(0).Cells(2).Value = Mid(trame_7A_32, 24, 2) + Mid(trame_7A_32, 27, 2)
                ' DataGridView5 rows 0 to 7 take binval indices 1 to 8 of the status slot.
                DataGridView5.Rows(0).Cells(2).Value = binval(Mid(trame_7A_32, 30, 2), 1)
                DataGridView5.Rows(1).Cells(2).Value = binval(Mid(trame_7A_32, 30, 2), 2)
                DataGridView5.Rows(2).Cells(2).Value = binval(Mid(trame_7A_32, 30, 2), 3)
                DataGridView5.Rows(3).Cells(2).Value = binval(Mid(trame_7A_32, 30, 2), 4)
                DataGridView5.Rows(4).Cells(2).Value = binval(Mid(trame_7A_32, 30, 2), 5)
                DataGridView5.Rows(5).Cells(2).Value = binval(Mid(trame_7A_32, 30, 2), 6)
                DataGridView5.Rows(6).Cells(2).Value = binval(Mid(trame_7A_32, 30, 2), 7)
                DataGridView5.Rows(7).Cells(2).Value = binval(Mid(trame_7A_32, 30, 2), 8)

            End If


            ' Only L1G and L1D are assigned for this unit. All other lamp values are left
            ' unchanged.
            Form2.L1G = "0"
            Form2.L1D = "1"

        End If

        ' Units 57, 59, 60 and 61 fill ECU, Diag and Supplier from positions 24, 39 and 42 and set
        ' the remaining five children to bare labels. They differ in the reader they call.
        If Form2.ComboBox1.Text = "59" Then

            TextBox4.Text = "10400,N,8,1"
            trame_id = read_trame_id_1C2180()

            If Len(trame_id) > 10 Then
                TreeView1.Nodes(3).Text = "Trame 2180: (identification) " & trame_id
                TreeView1.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(trame_id, 24, 14)
                TreeView1.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(trame_id, 39, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(trame_id, 42, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Hardware:  "
                TreeView1.Nodes(3).Nodes(4).Text = "Program:  "
                TreeView1.Nodes(3).Nodes(5).Text = "Version:  "
                TreeView1.Nodes(3).Nodes(6).Text = "Model:  "
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration:  "

            End If

            Form2.L1G = "0"
            Form2.L1D = "1"

        End If

        If Form2.ComboBox1.Text = "60-1" Or Form2.ComboBox1.Text = "60-2" Then

            TextBox4.Text = "10400,N,8,1"
            ' read_trame_id is also the reader for the Motronic 7.0 variant of unit 47.
            trame_id = read_trame_id()

            If Len(trame_id) > 10 Then

                TreeView1.Nodes(3).Text = "Trame 2180: (identification) " & trame_id
                TreeView1.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(trame_id, 24, 14)
                TreeView1.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(trame_id, 39, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(trame_id, 42, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Hardware:  "
                TreeView1.Nodes(3).Nodes(4).Text = "Program:  "
                TreeView1.Nodes(3).Nodes(5).Text = "Version:  "
                TreeView1.Nodes(3).Nodes(6).Text = "Model:  "
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration:  "

            End If

            Form2.L1G = "0"
            Form2.L1D = "1"

        End If

        ' Unit 61 uses read_trame_id_292180 with the same slice layout as unit 60.
        If Form2.ComboBox1.Text = "61" Then

            TextBox4.Text = "10400,N,8,1"
            trame_id = read_trame_id_292180()

            If Len(trame_id) > 10 Then

                TreeView1.Nodes(3).Text = "Trame 2180: (identification) " & trame_id
                TreeView1.Nodes(3).Nodes(0).Text = "ECU:  " & Mid(trame_id, 24, 14)
                TreeView1.Nodes(3).Nodes(1).Text = "Diag:  " & Mid(trame_id, 39, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier:  " & Mid(trame_id, 42, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Hardware:  "
                TreeView1.Nodes(3).Nodes(4).Text = "Program:  "
                TreeView1.Nodes(3).Nodes(5).Text = "Version:  "
                TreeView1.Nodes(3).Nodes(6).Text = "Model:  "
                TreeView1.Nodes(3).Nodes(7).Text = "Calibration:  "

            End If

            ' L1 to L6 are assigned here. L7 to L20 keep their earlier values.
            Form2.L1G = "0"
            Form2.L1D = "1"
            Form2.L2G = "0"
            Form2.L2D = "0"
            Form2.L3G = "0"
            Form2.L3D = "0"
            Form2.L4G = "0"
            Form2.L4D = "0"
            Form2.L5G = "0"
            Form2.L5D = "0"
            Form2.L6G = "0"
            Form2.L6D = "0"

            TextBox8.Text = ""
            TextBox8.Text = TextBox8.Text + trame_id + vbNewLine

        End If

        ' Units 62 and 63 use the same reader and identification layout. Unit 63 also writes fixed
        ' titles for nodes 4 to 19.
        If Form2.ComboBox1.Text = "62" Then

            TextBox4.Text = "10400,N,8,1"
            trame_id = read_trame_id_6E2180()

            If Len(trame_id) > 10 Then

                TreeView1.Nodes(3).Text = "Trame 2180: " & trame_id

                ' ECU no, Code diagnostic and Supplier no use the same positions as units 57 to
                ' 61.
                TreeView1.Nodes(3).Nodes(0).Text = "ECU no:" & Mid(trame_id, 24, 14)
                TreeView1.Nodes(3).Nodes(1).Text = "Code diagnostic:" & Mid(trame_id, 39, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier no:" & Mid(trame_id, 42, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Renault no:" & Mid(trame_id, 52, 14)
                TreeView1.Nodes(3).Nodes(4).Text = "Version program:" & Mid(trame_id, 69, 2)
                TreeView1.Nodes(3).Nodes(5).Text = "Indice Version:" & Mid(trame_id, 72, 2)
                TreeView1.Nodes(3).Nodes(6).Text = "No Structure Calibration:" & Mid(trame_id, 75, 2)
                TreeView1.Nodes(3).Nodes(7).Text = "No Version Calibration:" & Mid(trame_id, 78, 2)
                TreeView1.Nodes(3).Nodes(8).Text = "Indice Version Calibration:" & Mid(trame_id, 81, 2)
                TreeView1.Nodes(3).Nodes(9).Text = "No BVA:" & Mid(trame_id, 84, 2)

            End If

        End If

        If Form2.ComboBox1.Text = "63-1" Or Form2.ComboBox1.Text = "63-2" Then
            TextBox4.Text = "10400,N,8,1"
            trame_id = read_trame_id_6E2180()

            If Len(trame_id) > 10 Then

                TreeView1.Nodes(3).Text = "Trame 2180: " & trame_id

                TreeView1.Nodes(3).Nodes(0).Text = "ECU no:" & Mid(trame_id, 24, 14)
                TreeView1.Nodes(3).Nodes(1).Text = "Code diagnostic:" & Mid(trame_id, 39, 2)
                TreeView1.Nodes(3).Nodes(2).Text = "Supplier no:" & Mid(trame_id, 42, 8)
                TreeView1.Nodes(3).Nodes(3).Text = "Renault no:" & Mid(trame_id, 52, 14)
                TreeView1.Nodes(3).Nodes(5).Text = "Version program:" & Mid(trame_id, 69, 2)
                TreeView1.Nodes(3).Nodes(6).Text = "Indice Version:" & Mid(trame_id, 72, 2)
                TreeView1.Nodes(3).Nodes(7).Text = "No Structure Calibration:" & Mid(trame_id, 75, 2)
                TreeView1.Nodes(3).Nodes(8).Text = "No Version Calibration:" & Mid(trame_id, 78, 2)
                TreeView1.Nodes(3).Nodes(9).Text = "Indice Version Calibration:" & Mid(trame_id, 81, 2)
                TreeView1.Nodes(3).Nodes(10).Text = "No BVA:" & Mid(trame_id, 84, 2)

            End If

            ' Nodes 4 to 19, and the first three children of node 4, get fixed titles with no
            ' frame data on every tick. This replaces anything another unit left in them.
            TreeView1.Nodes(4).Text = "Trame 2190:"
            TreeView1.Nodes(4).Nodes(0).Text = "YEAR:"
            TreeView1.Nodes(4).Nodes(1).Text = "MONTH:"
            TreeView1.Nodes(4).Nodes(2).Text = "DAY:"

            TreeView1.Nodes(5).Text = "Trame 21A1:"
            TreeView1.Nodes(6).Text = "Trame 21A2:"
            TreeView1.Nodes(7).Text = "Trame 21A3:"
            TreeView1.Nodes(8).Text = "Trame 21A4:"
            TreeView1.Nodes(9).Text = "Trame 21A5:"
            TreeView1.Nodes(10).Text = "Trame 21A6:"
            TreeView1.Nodes(11).Text = "Trame 21A7:"
            TreeView1.Nodes(12).Text = "Trame 21A8:"
            TreeView1.Nodes(13).Text = "Trame 21A9:"
            TreeView1.Nodes(14).Text = "Trame 21AA:"
            TreeView1.Nodes(15).Text = "Trame 21AB:"
            TreeView1.Nodes(16).Text = "Trame 21AC:"
            TreeView1.Nodes(17).Text = "Trame 21AD:"
            TreeView1.Nodes(18).Text = "Trame 21AE:"
            TreeView1.Nodes(19).Text = "Trame 21AF:"

        End If

    End Sub

End Class
