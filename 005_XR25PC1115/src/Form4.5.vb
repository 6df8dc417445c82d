' On each tick of Timer4, this code polls the control unit picked in Form2's ComboBox1 and writes
' the decoded replies into TreeView1's nodes. The combo value chooses which read_trame_* helpers
' run and which serial setting text goes into TextBox4. Replies are handled as text of two-digit
' hex bytes, and fields are cut out with Mid at fixed character positions. Numeric fields are
' parsed as hexadecimal, scaled linearly and formatted. A node is rewritten only while its text
' still begins with its expected label, and each new text keeps that label, so the same nodes
' refresh on every tick. Nodes are addressed by fixed index, so the tree layout must match the
' selected model.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The locals start as empty strings on every tick, so a reply is never carried over from an
    ''' earlier tick. Only the text already shown in the tree persists between polls.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' datatrame1 holds the identification reply and is shared by several model branches.
        ' datatrame2 to datatrame9 each hold one other reply.
        Dim datatrame1 As String = ""
        Dim datatrame2 As String = ""
        Dim datatrame3 As String = ""
        Dim datatrame4 As String = ""
        Dim datatrame5 As String = ""
        Dim datatrame6 As String = ""
        Dim datatrame7 As String = ""
        Dim datatrame8 As String = ""
        Dim datatrame9 As String = ""
        ' These three steps run on every tick, before any model branch. Timer4 itself is not
        ' disabled here, so polling repeats at its interval.
        TextBox6.BackColor = Color.Red
        Timer5.Enabled = True
        Timer1.Enabled = True
        ' Each branch compares the combo text for exact equality with one value. Only the "27" and
        ' "45" pairs join two values with Or, so at most one branch does work per tick. Values 6,
        ' 7, 11, 12 and 16 only set the serial text and read no frame.
        If Form2.ComboBox1.Text = "6" Then
            ' The text follows the usual serial notation: baud rate, no parity, eight data bits,
            ' one stop bit.
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "7" Then
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "11" Then
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "12" Then
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "16" Then
            TextBox4.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "17" Then
            TextBox4.Text = "9600,N,8,1"
            ' The identification reply gates everything else in this branch. A reply of five
            ' characters or fewer skips the 3251 fields and both later reads.
            datatrame1 = read_trame_id_293251()
            If Len(datatrame1) > 5 Then
                ' The node is updated only if its first eleven characters match the label. The new
                ' text starts with the same label, so the check passes again on the next tick and
                ' the node keeps refreshing.
                If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3251:" Then
                    TreeView1.Nodes(3).Text = "Trame 3251: " & "(identification) " & datatrame1

                End If
                If Mid(TreeView1.Nodes(3).Nodes(0).Text, 1, 4) = "CODE" Then
                    ' The fields in these replies sit at three-character steps (24, 27, 30, 33,
                    ' 36). Each byte is two hex digits followed by one separator character, and
                    ' Mid takes only the two digits.
                    TreeView1.Nodes(3).Nodes(0).Text = "CODE:   " & Mid(datatrame1, 24, 2)

                End If
                If Mid(TreeView1.Nodes(3).Nodes(1).Text, 1, 7) = "REPONSE" Then
                    TreeView1.Nodes(3).Nodes(1).Text = "REPONSE TRAME 51H:   " & Mid(datatrame1, 27, 2)

                End If
                If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 9) = "DIRECTION" Then
                    TreeView1.Nodes(3).Nodes(2).Text = "DIRECTION/VERSION:   " & Mid(datatrame1, 30, 2)

                End If
                If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 4) = "SOFT" Then
                    TreeView1.Nodes(3).Nodes(3).Text = "SOFT:   " & Mid(datatrame1, 33, 2)

                End If
                If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 4) = "HARD" Then
                    TreeView1.Nodes(3).Nodes(4).Text = "HARD:   " & Mid(datatrame1, 36, 2)

                End If
                ' The 3151 and 3152 reads sit inside the identification length check, so they run
                ' only when identification returned more than five characters. The 3151 and 3152
                ' fields are decoded only when each reply reaches its own last field.
                datatrame2 = read_trame_293250()
                ' The header line has no length check, so the raw 3151 reply is shown even when it
                ' is short or empty. Only the decoded children below wait for a full reply.
                If Mid(TreeView1.Nodes(4).Text, 1, 5) = "Trame" Then
                    TreeView1.Nodes(4).Text = "Trame 3151:  " & datatrame2
                End If
                ' The last field read is Mid at 75 with length 2, which needs at least 76
                ' characters. Length above 75 is exactly that bound, so no CDec below gets a bare
                ' "&h".
                If Len(datatrame2) > 75 Then
                If Mid(TreeView1.Nodes(4).Nodes(0).Text, 1, 4) = "CODE" Then
                    TreeView1.Nodes(4).Nodes(0).Text = "CODE:   " & Mid(datatrame2, 18, 2)
                End If

                If Mid(TreeView1.Nodes(4).Nodes(1).Text, 1, 7) = "REPONSE" Then
                    TreeView1.Nodes(4).Nodes(1).Text = "REPONSE TRAME 50H:   " & Mid(datatrame2, 21, 2)
                End If
                If Mid(TreeView1.Nodes(4).Nodes(2).Text, 1, 8) = "CONSIGNE" Then
                    ' The byte is parsed as hex, then multiplied by 0.1 and raised by 10. For
                    ' example, "64" is 100, giving 100 × 0.1 + 10 = 20, shown as "20" by the "#00"
                    ' format.
                    TreeView1.Nodes(4).Nodes(2).Text = "CONSIGNE TEMPERATURE: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 24, 2)) * 0.1 + 10), ("#00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(3).Text, 1, 11) = "TEMPERATURE" Then
                    ' For example, "50" is 80, giving 80 × 0.1254 − 6 = 4.032, shown as "04".
                    TreeView1.Nodes(4).Nodes(3).Text = "TEMPERATURE EVAPORATEUR FILTREE: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 27, 2)) * 0.1254 - 6.0), ("#00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(4).Text, 1, 11) = "TEMPERATURE" Then
                    ' For example, "80" is 128, giving 128 × 0.3912 − 50 = 0.0736, shown as "00".
                    ' A byte of "00" gives −50, shown as "-50".
                    TreeView1.Nodes(4).Nodes(4).Text = "TEMPERATURE EXTERIEUR: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 30, 2)) * 0.3912 - 50.0), ("#00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(5).Text, 1, 11) = "TEMPERATURE" Then
                    ' This uses the same scale and offset as the field above, applied to the next
                    ' byte.
                    TreeView1.Nodes(4).Nodes(5).Text = "TEMPERATURE EXTERIEUR CORRIGE: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 33, 2)) * 0.3912 - 50.0), ("#00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(6).Text, 1, 11) = "TEMPERATURE" Then
                    ' For example, "64" is 100, giving 100 × 0.113 + 10 = 21.3, shown as "21".
                    TreeView1.Nodes(4).Nodes(6).Text = "TEMPERATURE INTERIEUR: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 36, 2)) * 0.113 + 10.0), ("#00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(7).Text, 1, 11) = "TEMPERATURE" Then
                    ' Two bytes are joined high first into one hex number before scaling. For
                    ' example, "01" and "F4" make &h01F4 = 500, and 500 × 0.001 = 0.5 is shown as
                    ' "00.50".
                    TreeView1.Nodes(4).Nodes(7).Text = "TEMPERATURE INTERIEUR CORRIGE: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 39, 2) & Mid(datatrame2, 42, 2)) * 0.001), ("#00.00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(8).Text, 1, 11) = "TEMPERATURE" Then
                    ' This is the same two-byte join with a scale of 0.0001. For example, "27" and
                    ' "10" make 10000, shown as "01.00".
                    TreeView1.Nodes(4).Nodes(8).Text = "TEMPERATURE ECART DE REGULATION: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 45, 2) & Mid(datatrame2, 48, 2)) * 0.0001), ("#00.00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(9).Text, 1, 3) = "POS" Then
                    ' For example, "90" is 144, giving 144 × 0.00694 = 0.99936, which "#000"
                    ' rounds to "001".
                    TreeView1.Nodes(4).Nodes(9).Text = "POS DES VOLETS: " & "(%)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 51, 2)) * 0.00694), ("#000"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(10).Text, 1, 8) = "CONSIGNE" Then
                    ' For example, "FF" is 255, giving 255 × 0.0039215 ≈ 0.99998, shown as "01".
                    TreeView1.Nodes(4).Nodes(10).Text = "CONSIGNE GMV: " & "()   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 54, 2)) * 0.0039215), ("#00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(11).Text, 1, 8) = "CONSIGNE" Then
                    ' This is a two-byte value scaled by 0.005. For example, "01" and "90" make
                    ' 400, giving 2, shown as "02".
                    TreeView1.Nodes(4).Nodes(11).Text = "CONSIGNE CALCULE: " & "()   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 57, 2) & Mid(datatrame2, 60, 2)) * 0.005), ("#00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(12).Text, 1, 3) = "POS" Then
                    ' For example, "90" is 144, giving 144 × 0.006944 ≈ 0.99994, shown as "01".
                    TreeView1.Nodes(4).Nodes(12).Text = "POS VOLET DE MIXAGE: " & "()   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 63, 2)) * 0.006944), ("#00"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(13).Text, 1, 4) = "MODE" Then
                    ' No arithmetic is done here. The raw hex pair is shown next to what HexToBin
                    ' returns for it, so this node does not go through CDec.
                    TreeView1.Nodes(4).Nodes(13).Text = "MODE: " & "(&H)   " & Mid(datatrame2, 66, 2) & " HEX -> " & HexToBin(Mid(datatrame2, 66, 2))

                End If
                If Mid(TreeView1.Nodes(4).Nodes(14).Text, 1, 4) = "MODE" Then
                    TreeView1.Nodes(4).Nodes(14).Text = "MODE: " & "(&H)   " & Mid(datatrame2, 69, 2) & " HEX -> " & HexToBin(Mid(datatrame2, 69, 2))

                End If
                If Mid(TreeView1.Nodes(4).Nodes(15).Text, 1, 7) = "VITESSE" Then
                    ' For example, "21" is 33, giving 33 × 30.075 = 992.475, shown as "0992" by
                    ' "#0000".
                    TreeView1.Nodes(4).Nodes(15).Text = "VITESSE: " & "(RPM)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 72, 2)) * 30.075), ("#0000"))
                End If
                If Mid(TreeView1.Nodes(4).Nodes(16).Text, 1, 11) = "TEMPERATURE" Then
                    ' For example, "50" is 80, giving 80 × 0.549 − 20 = 23.92, shown as "24".
                    TreeView1.Nodes(4).Nodes(16).Text = "TEMPERATURE: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame2, 75, 2)) * 0.549 - 20.0), ("#00"))
                End If

                End If
                ' This read runs whether or not the 3151 reply was long enough. It depends only on
                ' the identification gate that encloses it.
                datatrame3 = read_trame_293152()
                If Mid(TreeView1.Nodes(5).Text, 1, 5) = "Trame" Then
                    TreeView1.Nodes(5).Text = "Trame 3152:  " & datatrame3

                End If
                ' The last field read is Mid at 60 with length 2, which needs 61 characters.
                ' Length above 60 guarantees it.
                If Len(datatrame3) > 60 Then
                If Mid(TreeView1.Nodes(5).Nodes(0).Text, 1, 4) = "CODE" Then
                    TreeView1.Nodes(5).Nodes(0).Text = "CODE:   " & Mid(datatrame3, 18, 2)

                End If
                If Mid(TreeView1.Nodes(5).Nodes(1).Text, 1, 7) = "REPONSE" Then
                    TreeView1.Nodes(5).Nodes(1).Text = "REPONSE TRAME 50H:   " & Mid(datatrame3, 21, 2)

                End If
                If Mid(TreeView1.Nodes(5).Nodes(2).Text, 1, 6) = "FLGP1:" Then
                    ' FLGP1 to FLGP6 are shown as raw hex pairs, without conversion.
                    TreeView1.Nodes(5).Nodes(2).Text = "FLGP1:   " & Mid(datatrame3, 24, 2)

                End If
                If Mid(TreeView1.Nodes(5).Nodes(3).Text, 1, 6) = "FLGP2:" Then
                    TreeView1.Nodes(5).Nodes(3).Text = "FLGP2:   " & Mid(datatrame3, 27, 2)

                End If
                If Mid(TreeView1.Nodes(5).Nodes(4).Text, 1, 6) = "FLGP3:" Then
                    TreeView1.Nodes(5).Nodes(4).Text = "FLGP3:   " & Mid(datatrame3, 30, 2)

                End If
                If Mid(TreeView1.Nodes(5).Nodes(5).Text, 1, 6) = "FLGP4:" Then
                    TreeView1.Nodes(5).Nodes(5).Text = "FLGP4:   " & Mid(datatrame3, 33, 2)

                End If
                If Mid(TreeView1.Nodes(5).Nodes(6).Text, 1, 6) = "FLGP5:" Then
                    TreeView1.Nodes(5).Nodes(6).Text = "FLGP5:   " & Mid(datatrame3, 36, 2)

                End If
                If Mid(TreeView1.Nodes(5).Nodes(7).Text, 1, 6) = "FLGP6:" Then
                    TreeView1.Nodes(5).Nodes(7).Text = "FLGP6:   " & Mid(datatrame3, 39, 2)

                End If

                If Mid(TreeView1.Nodes(5).Nodes(8).Text, 1, 11) = "TEMPERATURE" Then
                    ' Multiplying by 1 keeps the raw byte value, shown in decimal and padded to
                    ' three digits. For example, "1A" becomes "026".
                    TreeView1.Nodes(5).Nodes(8).Text = "TEMPERATURE EXTERIEUR:   " & Format(CDec("&h" & Mid(datatrame3, 42, 2)) * 1, ("#000"))
                End If
                If Mid(TreeView1.Nodes(5).Nodes(9).Text, 1, 11) = "TEMPERATURE" Then
                    TreeView1.Nodes(5).Nodes(9).Text = "TEMPERATURE EVAPORATEUR:   " & Format(CDec("&h" & Mid(datatrame3, 45, 2)) * 1, ("#000"))
                End If
                If Mid(TreeView1.Nodes(5).Nodes(10).Text, 1, 11) = "TEMPERATURE" Then
                    ' This uses the same formula as the last 3151 temperature, but three-digit
                    ' padding. For example, "50" gives 23.92, shown as "024".
                    TreeView1.Nodes(5).Nodes(10).Text = "TEMPERATURE EAU:   " & Format(CDbl(CDec("&h" & Mid(datatrame3, 48, 2)) * 0.549 - 20.0), ("#000"))
                End If
                If Mid(TreeView1.Nodes(5).Nodes(11).Text, 1, 11) = "TEMPERATURE" Then
                    TreeView1.Nodes(5).Nodes(11).Text = "TEMPERATURE INTERIEUR:   " & Format(CDec("&h" & Mid(datatrame3, 51, 2)) * 1, ("#000"))
                End If
                If Mid(TreeView1.Nodes(5).Nodes(12).Text, 1, 7) = "VITESSE" Then
                    TreeView1.Nodes(5).Nodes(12).Text = "VITESSE GMV:   " & Format(CDec("&h" & Mid(datatrame3, 54, 2)) * 1, ("#000"))
                End If
                If Mid(TreeView1.Nodes(5).Nodes(13).Text, 1, 3) = "POS" Then
                    ' This uses the same scale as the 3151 mixing flap field, padded to three
                    ' digits instead of two.
                    TreeView1.Nodes(5).Nodes(13).Text = "POS VOLET DE MIXAGE:   " & Format(CDbl(CDec("&h" & Mid(datatrame3, 57, 2)) * 0.006944), ("#000"))
                End If
                If Mid(TreeView1.Nodes(5).Nodes(14).Text, 1, 12) = "COMPENSATEUR" Then
                    TreeView1.Nodes(5).Nodes(14).Text = "COMPENSATEUR DE SURFACE:   " & Format(CDec("&h" & Mid(datatrame3, 60, 2)) * 1, ("#000"))
                End If
                End If
            End If
        End If

        If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then
            ' This branch and every branch after it use the 10400 setting.
            TextBox4.Text = "10400,N,8,1"
            ' Mid drops the first 35 characters of the reply and keeps up to 78. All offsets below
            ' count from the start of that cut, and a reply of 35 characters or fewer leaves an
            ' empty string.
            datatrame4 = Mid(read_trame_A9(), 36, 78)
            ' The 21AA reply is cut the same way but keeps up to 66 characters.
            datatrame5 = Mid(read_trame_AA(), 36, 66)
            ' The last field read is Mid at 40 with length 2, so any length above 41 covers every
            ' field. The 50 bound is stricter than that.
            If Len(datatrame4) > 50 Then
                If Mid(TreeView1.Nodes(10).Text, 1, 11) = "Trame 21A9:" Then
                    ' The label is kept with no space after the colon, so the prefix check still
                    ' matches on the next tick.
                    TreeView1.Nodes(10).Text = "Trame 21A9:" & datatrame4
                End If
                If Mid(TreeView1.Nodes(10).Nodes(0).Text, 1, 3) = "RPM" Then
                    ' Two bytes are joined high first and shown unscaled. For example, "0C" and
                    ' "80" make &h0C80 = 3200, shown as "3200".
                    TreeView1.Nodes(10).Nodes(0).Text = "RPM:   " & Format(CDec("&h" & Mid(datatrame4, 1, 2) & Mid(datatrame4, 4, 2)), ("#0000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(1).Text, 1, 4) = "VBAT" Then
                    ' For example, "80" is 128, giving 128 × 0.0312 + 8 = 11.9936, shown as "12.0"
                    ' by "#00.0".
                    TreeView1.Nodes(10).Nodes(1).Text = "VBAT: " & "(V)   " & Format(CDbl(CDec("&h" & Mid(datatrame4, 7, 2)) * 0.0312 + 8.0), ("#00.0"))

                End If
                'map(B7)= c2*3,7 +103 mbar (pression aspiration)
                If Mid(TreeView1.Nodes(10).Nodes(2).Text, 1, 3) = "MAP" Then
                    ' For example, "64" is 100, giving 100 × 3.7 + 103 = 473, shown as "0473".
                    TreeView1.Nodes(10).Nodes(2).Text = "MAP: " & "(mB)   " & Format(CDbl(CDec("&h" & Mid(datatrame4, 10, 2)) * 3.7 + 103.0), ("#0000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(3).Text, 1, 8) = "THROTTLE" Then
                    ' The throttle, speed, stat, CLIQ and AVC fields are raw byte values shown in
                    ' decimal, with no scaling.
                    TreeView1.Nodes(10).Nodes(3).Text = "THROTTLE: " & "(Pos)   " & Format(CDec("&h" & Mid(datatrame4, 13, 2)), ("#000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(4).Text, 1, 3) = "ECT" Then
                    ' For example, "60" is 96, giving 96 × 0.625 − 40 = 20, shown as "020". A byte
                    ' of "00" gives −40, shown as "-040". IAT below uses the same formula.
                    TreeView1.Nodes(10).Nodes(4).Text = "ECT: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame4, 16, 2)) * 0.625 - 40.0), ("#000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(5).Text, 1, 3) = "IAT" Then
                    TreeView1.Nodes(10).Nodes(5).Text = "IAT: " & "(°C)   " & Format(CDbl(CDec("&h" & Mid(datatrame4, 19, 2)) * 0.625 - 40.0), ("#000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(6).Text, 1, 8) = "LAMBDA 1" Then
                    ' For example, "32" is 50, giving 50 × 9.7 = 485, shown as "0485". LAMBDA 2
                    ' uses the same scale on the next byte.
                    TreeView1.Nodes(10).Nodes(6).Text = "LAMBDA 1: " & "(mV)   " & Format(CDbl(CDec("&h" & Mid(datatrame4, 22, 2)) * 9.7), ("#0000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(7).Text, 1, 8) = "LAMBDA 2" Then
                    TreeView1.Nodes(10).Nodes(7).Text = "LAMBDA 2: " & "(mV)   " & Format(CDbl(CDec("&h" & Mid(datatrame4, 25, 2)) * 9.7), ("#0000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(8).Text, 1, 2) = "VS" Then
                    TreeView1.Nodes(10).Nodes(8).Text = "VS: " & "(km/h)   " & Format(CDec("&h" & Mid(datatrame4, 28, 2)), ("#000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(9).Text, 1, 4) = "STAT" Then
                    TreeView1.Nodes(10).Nodes(9).Text = "STAT: " & "(pos)   " & Format(CDec("&h" & Mid(datatrame4, 31, 2)), ("#000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(10).Text, 1, 3) = "AAP" Then
                    ' The negative factor makes the value fall as the byte rises. For example,
                    ' "64" is 100, giving −370 + 1043 = 673, shown as "0673", while "00" gives
                    ' "1043".
                    TreeView1.Nodes(10).Nodes(10).Text = "AAP: " & "(mB)   " & Format(CDbl(CDec("&h" & Mid(datatrame4, 34, 2)) * -3.7 + 1043.0), ("#0000"))
                End If
                If Mid(TreeView1.Nodes(10).Nodes(11).Text, 1, 4) = "CLIQ" Then
                    TreeView1.Nodes(10).Nodes(11).Text = "CLIQ: " & "(val)   " & Format(CDec("&h" & Mid(datatrame4, 37, 2)), ("#000"))

                End If
                If Mid(TreeView1.Nodes(10).Nodes(12).Text, 1, 3) = "AVC" Then
                    TreeView1.Nodes(10).Nodes(12).Text = "AVC: " & "(°)   " & Format(CDec("&h" & Mid(datatrame4, 40, 2)), ("#000"))

                End If
            End If
            ' Passing this check ensures every field is present. The last field read
            ' starts at position 34, and a missing field makes CDec of "&h" throw.
            If Len(datatrame5) > 34 Then
                If Mid(TreeView1.Nodes(11).Text, 1, 11) = "Trame 21AA:" Then
                    TreeView1.Nodes(11).Text = "Trame 21AA:" & datatrame5

                End If
                If Mid(TreeView1.Nodes(11).Nodes(0).Text, 1, 3) = "RPM" Then
                    ' This uses the same two-byte RPM layout as the first two bytes of the 21A9
                    ' cut.
                    TreeView1.Nodes(11).Nodes(0).Text = "RPM:   " & Format(CDec("&h" & Mid(datatrame5, 1, 2) & Mid(datatrame5, 4, 2)), ("#0000"))

                End If
                'rr = (D7)
                If Mid(TreeView1.Nodes(11).Nodes(1).Text, 1, 2) = "RR" Then
                    TreeView1.Nodes(11).Nodes(1).Text = "RR:   " & Format(CDec("&h" & Mid(datatrame5, 7, 2)), ("#000"))

                End If
                If Mid(TreeView1.Nodes(11).Nodes(2).Text, 1, 6) = "RR OFS" Then
                    TreeView1.Nodes(11).Nodes(2).Text = "RR OFS:   " & Format(CDec("&h" & Mid(datatrame5, 10, 2)), ("#000"))

                End If
                'rr gain (D13)
                If Mid(TreeView1.Nodes(11).Nodes(3).Text, 1, 7) = "RR GAIN" Then
                    TreeView1.Nodes(11).Nodes(3).Text = "RR GAIN:   " & Format(CDec("&h" & Mid(datatrame5, 13, 2)), ("#000"))

                End If
                'inj (D16&D19)*0.004 
                If Mid(TreeView1.Nodes(11).Nodes(4).Text, 1, 3) = "INJ" Then
                    ' For example, "03" and "E8" make 1000, and 1000 × 0.004 = 4 is shown as
                    ' "004.00".
                    TreeView1.Nodes(11).Nodes(4).Text = "INJ:   " & Format(CDbl(CDec("&h" & Mid(datatrame5, 16, 2) & Mid(datatrame5, 19, 2)) * 0.004), ("#000.00"))

                End If
                If Mid(TreeView1.Nodes(11).Nodes(5).Text, 1, 3) = "AVC" Then
                    TreeView1.Nodes(11).Nodes(5).Text = "AVC:   " & Format(CDec("&h" & Mid(datatrame5, 22, 2)), ("#000"))

                End If
                If Mid(TreeView1.Nodes(11).Nodes(6).Text, 1, 3) = "EGR" Then
                    TreeView1.Nodes(11).Nodes(6).Text = "EGR:   " & Format(CDec("&h" & Mid(datatrame5, 25, 2)), ("#000"))

                End If
                'rco can(D28)
                If Mid(TreeView1.Nodes(11).Nodes(7).Text, 1, 7) = "RCO CAN" Then
                    TreeView1.Nodes(11).Nodes(7).Text = "RCO CAN:   " & Format(CDec("&h" & Mid(datatrame5, 28, 2)), ("#000"))

                End If
                'cons(l/h)=(D31&D34)*0.1
                If Mid(TreeView1.Nodes(11).Nodes(8).Text, 1, 4) = "CONS" Then
                    ' For example, "01" and "2C" make 300, and 300 × 0.1 = 30 is shown as
                    ' "030.00".
                    TreeView1.Nodes(11).Nodes(8).Text = "CONS: " & "(l/h)  " & Format(CDbl(CDec("&h" & Mid(datatrame5, 31, 2) & Mid(datatrame5, 34, 2)) * 0.1), ("#000.00"))

                End If
            End If
        End If

        If Form2.ComboBox1.Text = "32" Then
            TextBox4.Text = "10400,N,8,1"
            ' This branch only slices strings and does no hex conversion. A short reply therefore
            ' shows less text and does not raise an exception.
            datatrame1 = read_trame_id_513150()
            If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3150:" Then
                TreeView1.Nodes(3).Text = "Trame 3150: " & "(identification) " & datatrame1

            End If
        End If

        If Form2.ComboBox1.Text = "33" Then
            ' Model 33 only sets the serial text.
            TextBox4.Text = "10400,N,8,1"


        End If

        If Form2.ComboBox1.Text = "39" Then
            TextBox4.Text = "10400,N,8,1"
            ' Identification is shown raw on node 3, without field decoding.
            datatrame1 = read_trame_id_2F_2180()
            If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 2180:" Then
                TreeView1.Nodes(3).Text = "Trame 2180: " & "(identification) " & datatrame1

            End If

        End If

        If Form2.ComboBox1.Text = "40" Then
            TextBox4.Text = "10400,N,8,1"
            ' Branches 40 and 41 apply the same fixed slices to node 0 and its first seven
            ' children. The slices are ECU 1–14, Diag 13–14, Supplier 16–19, Hardware 20–27,
            ' Program 28–41, Version 43–47 and Calibration 49–53.
            If Mid(TreeView1.Nodes(0).Text, 1, 11) = "Trame 2180:" Then
                TreeView1.Nodes(0).Text = "Trame 2180:" & datatrame1

            End If
            If Mid(TreeView1.Nodes(0).Nodes(0).Text, 1, 3) = "ECU" Then
                TreeView1.Nodes(0).Nodes(0).Text = "ECU:" & Mid(datatrame1, 1, 14)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(1).Text, 1, 4) = "Diag" Then
                TreeView1.Nodes(0).Nodes(1).Text = "Diag:" & Mid(datatrame1, 13, 2)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(2).Text, 1, 8) = "Supplier" Then
                TreeView1.Nodes(0).Nodes(2).Text = "Supplier:" & Mid(datatrame1, 16, 4)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(3).Text, 1, 8) = "Hardware" Then
                TreeView1.Nodes(0).Nodes(3).Text = "Hardware:" & Mid(datatrame1, 20, 8)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(4).Text, 1, 7) = "Program" Then
                TreeView1.Nodes(0).Nodes(4).Text = "Program:" & Mid(datatrame1, 28, 14)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(5).Text, 1, 7) = "Version" Then
                TreeView1.Nodes(0).Nodes(5).Text = "Version:" & Mid(datatrame1, 43, 5)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(6).Text, 1, 11) = "Calibration" Then
                TreeView1.Nodes(0).Nodes(6).Text = "Calibration:" & Mid(datatrame1, 49, 5)

            End If
        End If

        If Form2.ComboBox1.Text = "41" Then
            TextBox4.Text = "10400,N,8,1"
            ' This repeats branch 40's node 0 slices field for field.
            If Mid(TreeView1.Nodes(0).Text, 1, 11) = "Trame 2180:" Then
                TreeView1.Nodes(0).Text = "Trame 2180:" & datatrame1

            End If
            If Mid(TreeView1.Nodes(0).Nodes(0).Text, 1, 3) = "ECU" Then
                TreeView1.Nodes(0).Nodes(0).Text = "ECU:" & Mid(datatrame1, 1, 14)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(1).Text, 1, 4) = "Diag" Then
                TreeView1.Nodes(0).Nodes(1).Text = "Diag:" & Mid(datatrame1, 13, 2)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(2).Text, 1, 8) = "Supplier" Then
                TreeView1.Nodes(0).Nodes(2).Text = "Supplier:" & Mid(datatrame1, 16, 4)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(3).Text, 1, 8) = "Hardware" Then
                TreeView1.Nodes(0).Nodes(3).Text = "Hardware:" & Mid(datatrame1, 20, 8)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(4).Text, 1, 7) = "Program" Then
                TreeView1.Nodes(0).Nodes(4).Text = "Program:" & Mid(datatrame1, 28, 14)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(5).Text, 1, 7) = "Version" Then
                TreeView1.Nodes(0).Nodes(5).Text = "Version:" & Mid(datatrame1, 43, 5)

            End If
            If Mid(TreeView1.Nodes(0).Nodes(6).Text, 1, 11) = "Calibration" Then
                TreeView1.Nodes(0).Nodes(6).Text = "Calibration:" & Mid(datatrame1, 49, 5)

            End If
        End If

        If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then
            TextBox4.Text = "10400,N,8,1"
            datatrame1 = read_trame_id_ae50()
            ' The prefix test here accepts any text starting with "Trame". Whatever such text node
            ' 3 holds is replaced with the "Trame 50:" label and the raw reply.
            If Mid(TreeView1.Nodes(3).Text, 1, 5) = "Trame" Then
                TreeView1.Nodes(3).Text = "Trame 50: " & "(identification) " & datatrame1

            End If
        End If

        If Form2.ComboBox1.Text = "48" Then
            TextBox4.Text = "10400,N,8,1"
            ' Branches 48 and 49 read the same three frames. They differ only in the 3151 offsets
            ' and one label spelling.
            datatrame1 = read_trame_id_2C3150() ' Lecture trame ID
            If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3150:" Then
                TreeView1.Nodes(3).Text = "Trame 3150: " & "(identification) " & datatrame1

            End If

            ' Both this check and the next look at the same child, Nodes(2). Its current label
            ' decides which field it shows, and after one update the text no longer matches the
            ' other label, so at most one of the two applies.
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 18) = "Selection Salve 1:" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Selection Salve 1:   " & Mid(datatrame1, 18, 5)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 19) = "Numero fournisseur:" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Numero fournisseur:   " & Mid(datatrame1, 24, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 21) = "Version electronique:" Then
                ' These three version fields slice the same pair of characters at 27–28 in
                ' different ways. One takes the first digit, one takes both, and one takes the
                ' second digit.
                TreeView1.Nodes(3).Nodes(3).Text = "Version electronique:   " & Mid(datatrame1, 27, 1)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 18) = "Version logiciele:" Then
                TreeView1.Nodes(3).Nodes(4).Text = "Version logiciele:   " & Mid(datatrame1, 27, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(5).Text, 1, 18) = "Version logiciele:" Then
                TreeView1.Nodes(3).Nodes(5).Text = "Version logiciele:   " & Mid(datatrame1, 28, 1)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(6).Text, 1, 11) = "No Renault:" Then
                ' Fifteen characters starting at 30 cover five byte pairs together with their
                ' separators (30, 33, 36, 39, 42).
                TreeView1.Nodes(3).Nodes(6).Text = "No Renault:   " & Mid(datatrame1, 30, 15)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(7).Text, 1, 18) = "Indice No Renault:" Then
                TreeView1.Nodes(3).Nodes(7).Text = "Indice No Renault:   " & Mid(datatrame1, 45, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(8).Text, 1, 25) = "Configuration du systeme:" Then
                TreeView1.Nodes(3).Nodes(8).Text = "Configuration du systeme:   " & Mid(datatrame1, 48, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(9).Text, 1, 19) = "Type vehicule hote:" Then
                TreeView1.Nodes(3).Nodes(9).Text = "Type vehicule hote:   " & Mid(datatrame1, 51, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(10).Text, 1, 12) = "Your EEPROM:" Then
                TreeView1.Nodes(3).Nodes(10).Text = "Your EEPROM:   " & Mid(datatrame1, 54, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(11).Text, 1, 12) = "Mois EEPROM:" Then
                TreeView1.Nodes(3).Nodes(11).Text = "Mois EEPROM:   " & Mid(datatrame1, 57, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(12).Text, 1, 13) = "Annee EEPROM:" Then
                TreeView1.Nodes(3).Nodes(12).Text = "Annee EEPROM:   " & Mid(datatrame1, 60, 2)

            End If
            ' There is no length gate on the 3151 fault reply. Every field is a plain slice, so a
            ' short reply only leaves the fields blank.
            datatrame6 = read_trame_2C_3151()
            If Mid(TreeView1.Nodes(4).Text, 1, 11) = "Trame 3151:" Then
                TreeView1.Nodes(4).Text = "Trame 3151: " & "(Defaut M) " & datatrame6

            End If
            If Mid(TreeView1.Nodes(4).Nodes(1).Text, 1, 18) = "Selection Salve 1:" Then
                ' This field sits at 16. The fault-state fields after it start at 22 and step by
                ' three up to 61, across fourteen children.
                TreeView1.Nodes(4).Nodes(1).Text = "Selection Salve 1:   " & Mid(datatrame6, 16, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(2).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(2).Text = "Etat defauts permanents des lignes airbags fronteux:    " & Mid(datatrame6, 22, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(3).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(3).Text = "Etat defauts permanents des lignes airbags lateral:    " & Mid(datatrame6, 25, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(4).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(4).Text = "Etat defauts permanents des lignes prentensioneurs:    " & Mid(datatrame6, 28, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(5).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(5).Text = "Etat defauts permanents internes:    " & Mid(datatrame6, 31, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(6).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(6).Text = "Etat defauts permanents systeme DPP:    " & Mid(datatrame6, 34, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(7).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(7).Text = "Etat defauts permanents configuration:    " & Mid(datatrame6, 37, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(8).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(8).Text = "Etat defauts permanents satellites avant:    " & Mid(datatrame6, 40, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(9).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(9).Text = "Etat defauts fugitives des lignes airbags fronteux:    " & Mid(datatrame6, 43, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(10).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(10).Text = "Etat defauts fugitives des lignes airbags lateral:    " & Mid(datatrame6, 46, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(11).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(11).Text = "Etat defauts fugitives des lignes prentensioneurs:    " & Mid(datatrame6, 49, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(12).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(12).Text = "Etat defauts fugitives internes:    " & Mid(datatrame6, 52, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(13).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(13).Text = "Etat defauts fugitives systeme DPP:    " & Mid(datatrame6, 55, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(14).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(14).Text = "Etat defauts fugitives configuration:    " & Mid(datatrame6, 58, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(15).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(15).Text = "Etat defauts fugitives satellites avant:    " & Mid(datatrame6, 61, 2)

            End If

            ' The 3152 fault reply is shown only as raw text on node 5.
            datatrame7 = read_trame_2C_3152()
            If Mid(TreeView1.Nodes(5).Text, 1, 11) = "Trame 3152:" Then
                TreeView1.Nodes(5).Text = "Trame 3152: " & "(Defaut P) " & datatrame7

            End If

        End If

        If Form2.ComboBox1.Text = "49" Then
            TextBox4.Text = "10400,N,8,1"
            datatrame1 = read_trame_id_2C3150() ' Lecture trame ID
            If Mid(TreeView1.Nodes(3).Text, 1, 11) = "Trame 3150:" Then
                TreeView1.Nodes(3).Text = "Trame 3150: " & "(identification) " & datatrame1

            End If

            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 18) = "Selection Salve 1:" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Selection Salve 1:   " & Mid(datatrame1, 18, 5)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 19) = "Numero fournisseur:" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Numero fournisseur:   " & Mid(datatrame1, 24, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 21) = "Version electronique:" Then
                TreeView1.Nodes(3).Nodes(3).Text = "Version electronique:   " & Mid(datatrame1, 27, 1)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 18) = "Version logiciele:" Then
                TreeView1.Nodes(3).Nodes(4).Text = "Version logiciele:   " & Mid(datatrame1, 27, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(5).Text, 1, 18) = "Version logiciele:" Then
                TreeView1.Nodes(3).Nodes(5).Text = "Version logiciele:   " & Mid(datatrame1, 28, 1)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(6).Text, 1, 11) = "No Renault:" Then
                TreeView1.Nodes(3).Nodes(6).Text = "No Renault:   " & Mid(datatrame1, 30, 15)
            End If
            If Mid(TreeView1.Nodes(3).Nodes(7).Text, 1, 18) = "Indice No Renault:" Then
                TreeView1.Nodes(3).Nodes(7).Text = "Indice No Renault:   " & Mid(datatrame1, 45, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(8).Text, 1, 25) = "Configuration du systeme:" Then
                TreeView1.Nodes(3).Nodes(8).Text = "Configuration du systeme:   " & Mid(datatrame1, 48, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(9).Text, 1, 19) = "Type vehicule hote:" Then
                TreeView1.Nodes(3).Nodes(9).Text = "Type vehicule hote:   " & Mid(datatrame1, 51, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(10).Text, 1, 12) = "Your EEPROM:" Then
                TreeView1.Nodes(3).Nodes(10).Text = "Your EEPROM:   " & Mid(datatrame1, 54, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(11).Text, 1, 12) = "Mois EEPROM:" Then
                TreeView1.Nodes(3).Nodes(11).Text = "Mois EEPROM:   " & Mid(datatrame1, 57, 2)

            End If
            ' The prefix compare is exact, so the accented label must match the node text
            ' character for character. The matching node in branch 48 uses the unaccented form.
            If Mid(TreeView1.Nodes(3).Nodes(12).Text, 1, 13) = "Anneé EEPROM:" Then
                TreeView1.Nodes(3).Nodes(12).Text = "Anneé EEPROM:   " & Mid(datatrame1, 60, 2)

            End If
            datatrame6 = read_trame_2C_3151()
            If Mid(TreeView1.Nodes(4).Text, 1, 11) = "Trame 3151:" Then
                TreeView1.Nodes(4).Text = "Trame 3151: " & "(Defaut M) " & datatrame6

            End If
            If Mid(TreeView1.Nodes(4).Nodes(1).Text, 1, 18) = "Selection Salve 1:" Then
                ' The 3151 fields in this branch start at 24 and run to 63. For the same labels,
                ' each is two characters later than in branch 48.
                TreeView1.Nodes(4).Nodes(1).Text = "Selection Salve 1:   " & Mid(datatrame6, 16, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(2).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(2).Text = "Etat defauts permanents des lignes airbags fronteux:    " & Mid(datatrame6, 24, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(3).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(3).Text = "Etat defauts permanents des lignes airbags lateral:    " & Mid(datatrame6, 27, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(4).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(4).Text = "Etat defauts permanents des lignes prentensioneurs:    " & Mid(datatrame6, 30, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(5).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(5).Text = "Etat defauts permanents internes:    " & Mid(datatrame6, 33, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(6).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(6).Text = "Etat defauts permanents systeme DPP:    " & Mid(datatrame6, 36, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(7).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(7).Text = "Etat defauts permanents configuration:    " & Mid(datatrame6, 39, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(8).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(8).Text = "Etat defauts permanents satellites avant:    " & Mid(datatrame6, 42, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(9).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(9).Text = "Etat defauts fugitives des lignes airbags fronteux:    " & Mid(datatrame6, 45, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(10).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(10).Text = "Etat defauts fugitives des lignes airbags lateral:    " & Mid(datatrame6, 48, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(11).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(11).Text = "Etat defauts fugitives des lignes prentensioneurs:    " & Mid(datatrame6, 51, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(12).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(12).Text = "Etat defauts fugitives internes:    " & Mid(datatrame6, 54, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(13).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(13).Text = "Etat defauts fugitives systeme DPP:    " & Mid(datatrame6, 57, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(14).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(14).Text = "Etat defauts fugitives configuration:    " & Mid(datatrame6, 60, 2)

            End If
            If Mid(TreeView1.Nodes(4).Nodes(15).Text, 1, 4) = "Etat" Then
                TreeView1.Nodes(4).Nodes(15).Text = "Etat defauts fugitives satellites avant:    " & Mid(datatrame6, 63, 2)

            End If

            datatrame7 = read_trame_2C_3152()
            If Mid(TreeView1.Nodes(5).Text, 1, 11) = "Trame 3152:" Then
                TreeView1.Nodes(5).Text = "Trame 3152: " & "(Defaut P) " & datatrame7

            End If

        End If

        If Form2.ComboBox1.Text = "53" Then
            TextBox4.Text = "10400,N,8,1"
            ' Identification for model 53 has no length gate. All fields are plain slices, so a
            ' short reply leaves them blank rather than raising an exception.
            datatrame1 = read_trame_id_0151()
            If Mid(TreeView1.Nodes(3).Text, 1, 9) = "Trame 51:" Then
                TreeView1.Nodes(3).Text = "Trame 51: " & "(identification) " & datatrame1

            End If
            If Mid(TreeView1.Nodes(3).Nodes(0).Text, 1, 14) = "Identification" Then
                ' Calculator, supplier and SAV identifiers are single byte pairs at 18, 21 and 24.
                TreeView1.Nodes(3).Nodes(0).Text = "Identification Calculateur:  " & Mid(datatrame1, 18, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(1).Text, 1, 14) = "Identification" Then
                TreeView1.Nodes(3).Nodes(1).Text = "Identification Fourniseur:  " & Mid(datatrame1, 21, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(2).Text, 1, 14) = "Identification" Then
                TreeView1.Nodes(3).Nodes(2).Text = "Identification SAV:  " & Mid(datatrame1, 24, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(3).Text, 1, 14) = "Identification" Then
                ' Fifteen characters from 27 cover five byte pairs with separators. This is why
                ' the next field starts at 42.
                TreeView1.Nodes(3).Nodes(3).Text = "Identification MPR:  " & Mid(datatrame1, 27, 15)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(4).Text, 1, 11) = "Indice MPR:" Then
                TreeView1.Nodes(3).Nodes(4).Text = "Indice MPR:  " & Mid(datatrame1, 42, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(5).Text, 1, 14) = "Identification" Then
                ' The software field takes eight characters from 45, and the following field
                ' starts at 54.
                TreeView1.Nodes(3).Nodes(5).Text = "Identification du logiciel:  " & Mid(datatrame1, 45, 8)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(6).Text, 1, 16) = "Reference Bosch:" Then
                TreeView1.Nodes(3).Nodes(6).Text = "Reference Bosch:  " & Mid(datatrame1, 54, 15)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(7).Text, 1, 17) = "Your fabrication:" Then
                ' The next nine nodes read single byte pairs at three-character steps from 69 to
                ' 90.
                TreeView1.Nodes(3).Nodes(7).Text = "Your fabrication:  " & Mid(datatrame1, 69, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(8).Text, 1, 17) = "Mois fabrication:" Then
                TreeView1.Nodes(3).Nodes(8).Text = "Mois fabrication:  " & Mid(datatrame1, 72, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(9).Text, 1, 18) = "Anneé fabrication:" Then
                TreeView1.Nodes(3).Nodes(9).Text = "Anneé fabrication:  " & Mid(datatrame1, 75, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(10).Text, 1, 9) = "Your sav:" Then
                TreeView1.Nodes(3).Nodes(10).Text = "Your sav:  " & Mid(datatrame1, 78, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(11).Text, 1, 9) = "Mois sav:" Then
                TreeView1.Nodes(3).Nodes(11).Text = "Mois sav:  " & Mid(datatrame1, 81, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(12).Text, 1, 10) = "Anneé sav:" Then
                TreeView1.Nodes(3).Nodes(12).Text = "Anneé sav:  " & Mid(datatrame1, 84, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(13).Text, 1, 8) = "Nclient:" Then
                TreeView1.Nodes(3).Nodes(13).Text = "Nclient:  " & Mid(datatrame1, 87, 2)

            End If
            If Mid(TreeView1.Nodes(3).Nodes(14).Text, 1, 20) = "Signature programme:" Then
                TreeView1.Nodes(3).Nodes(14).Text = "Signature programme:  " & Mid(datatrame1, 90, 2)

            End If
            ' Frames 58 and 71 are shown only as raw text on nodes 4 and 5.
            datatrame8 = read_trame_01_58()
            If Mid(TreeView1.Nodes(4).Text, 1, 9) = "Trame 58:" Then
                TreeView1.Nodes(4).Text = "Trame 58:  " & datatrame8

            End If
            datatrame9 = read_trame_01_71()
            If Mid(TreeView1.Nodes(5).Text, 1, 9) = "Trame 71:" Then
                TreeView1.Nodes(5).Text = "Trame 71:  " & datatrame9

            End If
        End If
        ' Model 63 takes no action on the tick, and TextBox4 is left unchanged.
        If Form2.ComboBox1.Text = "63" Then

        End If
    End Sub
End Class
